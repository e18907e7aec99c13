Partial Class dlgConfig
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    '      Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dlgConfig))
        Me.tlpResult = New System.Windows.Forms.TableLayoutPanel()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.tabctrlConfig = New System.Windows.Forms.TabControl()
        Me.tpGeneral = New System.Windows.Forms.TabPage()
        Me.chkGHotkey = New System.Windows.Forms.CheckBox()
        Me.chkGLupe = New System.Windows.Forms.CheckBox()
        Me.chkGToolTip = New System.Windows.Forms.CheckBox()
        Me.chkGCursor = New System.Windows.Forms.CheckBox()
        Me.tpCursor = New System.Windows.Forms.TabPage()
        Me.grpCOpacity = New System.Windows.Forms.GroupBox()
        Me.lblCOpacity100 = New System.Windows.Forms.Label()
        Me.lblCOpacity1 = New System.Windows.Forms.Label()
        Me.lblCOpacity = New System.Windows.Forms.Label()
        Me.tbCOpacity = New System.Windows.Forms.TrackBar()
        Me.grpCBColor = New System.Windows.Forms.GroupBox()
        Me.cmdCBCHColorDlg = New System.Windows.Forms.Button()
        Me.cmdCBCVColorDlg = New System.Windows.Forms.Button()
        Me.lblCBCHorizontal = New System.Windows.Forms.Label()
        Me.lblCBCVertical = New System.Windows.Forms.Label()
        Me.grpCWeight = New System.Windows.Forms.GroupBox()
        Me.nudCWHorizontal = New System.Windows.Forms.NumericUpDown()
        Me.nudCWVertical = New System.Windows.Forms.NumericUpDown()
        Me.lblCWHorizontal = New System.Windows.Forms.Label()
        Me.lblCWVertical = New System.Windows.Forms.Label()
        Me.grpCOffset = New System.Windows.Forms.GroupBox()
        Me.nudCOHorizontal = New System.Windows.Forms.NumericUpDown()
        Me.nudCOVertical = New System.Windows.Forms.NumericUpDown()
        Me.lblCOHorizontal = New System.Windows.Forms.Label()
        Me.lblCOVertical = New System.Windows.Forms.Label()
        Me.grpCVisible = New System.Windows.Forms.GroupBox()
        Me.radCVCross = New System.Windows.Forms.RadioButton()
        Me.radCVHorizontal = New System.Windows.Forms.RadioButton()
        Me.radCVVertical = New System.Windows.Forms.RadioButton()
        Me.cboCBackground = New System.Windows.Forms.ComboBox()
        Me.lblCBackground = New System.Windows.Forms.Label()
        Me.grpCBImage = New System.Windows.Forms.GroupBox()
        Me.cmdCBIHColorDlg = New System.Windows.Forms.Button()
        Me.cmdCBIHPreviewDlg = New System.Windows.Forms.Button()
        Me.chkCBIHRotate = New System.Windows.Forms.CheckBox()
        Me.chkCBIHTransparent = New System.Windows.Forms.CheckBox()
        Me.cmdCBIHFnameDlg = New System.Windows.Forms.Button()
        Me.lblCBIHFname = New System.Windows.Forms.Label()
        Me.txtCBIHFname = New System.Windows.Forms.TextBox()
        Me.cmdCBIVColorDlg = New System.Windows.Forms.Button()
        Me.cmdCBIVPreviewDlg = New System.Windows.Forms.Button()
        Me.chkCBIVRotate = New System.Windows.Forms.CheckBox()
        Me.chkCBIVTransparent = New System.Windows.Forms.CheckBox()
        Me.cmdCBIVFnameDlg = New System.Windows.Forms.Button()
        Me.lblCBIVFname = New System.Windows.Forms.Label()
        Me.txtCBIVFname = New System.Windows.Forms.TextBox()
        Me.tbToolTip = New System.Windows.Forms.TabPage()
        Me.grpTOpacity = New System.Windows.Forms.GroupBox()
        Me.lblTOpacity100 = New System.Windows.Forms.Label()
        Me.lblTOpacity1 = New System.Windows.Forms.Label()
        Me.lblTOpacity = New System.Windows.Forms.Label()
        Me.tbTOpacity = New System.Windows.Forms.TrackBar()
        Me.grpTFormat = New System.Windows.Forms.GroupBox()
        Me.grpTFSample = New System.Windows.Forms.GroupBox()
        Me.lblTFSSample = New System.Windows.Forms.Label()
        Me.txtTFNormal = New System.Windows.Forms.TextBox()
        Me.lblTFDrag = New System.Windows.Forms.Label()
        Me.txtTFDrag = New System.Windows.Forms.TextBox()
        Me.lblTFNormal = New System.Windows.Forms.Label()
        Me.cmdTFFontDlg = New System.Windows.Forms.Button()
        Me.lblTFFontString = New System.Windows.Forms.Label()
        Me.lblTFFont = New System.Windows.Forms.Label()
        Me.grpTOffset = New System.Windows.Forms.GroupBox()
        Me.nudTOY = New System.Windows.Forms.NumericUpDown()
        Me.nudTOX = New System.Windows.Forms.NumericUpDown()
        Me.lblTOY = New System.Windows.Forms.Label()
        Me.lblTOX = New System.Windows.Forms.Label()
        Me.tpLupe = New System.Windows.Forms.TabPage()
        Me.grpLVoption = New System.Windows.Forms.GroupBox()
        Me.lblLVMsec = New System.Windows.Forms.Label()
        Me.chkLVTopMost = New System.Windows.Forms.CheckBox()
        Me.chkLVSaveBounds = New System.Windows.Forms.CheckBox()
        Me.nudLVInterval = New System.Windows.Forms.NumericUpDown()
        Me.chkLVInterval = New System.Windows.Forms.CheckBox()
        Me.grpLOffset = New System.Windows.Forms.GroupBox()
        Me.nudLOY = New System.Windows.Forms.NumericUpDown()
        Me.nudLOX = New System.Windows.Forms.NumericUpDown()
        Me.lblLOY = New System.Windows.Forms.Label()
        Me.lblLOX = New System.Windows.Forms.Label()
        Me.grpLZoom = New System.Windows.Forms.GroupBox()
        Me.chkLZGrid = New System.Windows.Forms.CheckBox()
        Me.nudLZZoom = New System.Windows.Forms.NumericUpDown()
        Me.lblLZZoom = New System.Windows.Forms.Label()
        Me.grpLFormat = New System.Windows.Forms.GroupBox()
        Me.txtLFNormal = New System.Windows.Forms.TextBox()
        Me.lblLFDrag = New System.Windows.Forms.Label()
        Me.txtLFDrag = New System.Windows.Forms.TextBox()
        Me.lblLFNormal = New System.Windows.Forms.Label()
        Me.grpLColorFilter = New System.Windows.Forms.GroupBox()
        Me.lblLCCustom = New System.Windows.Forms.Label()
        Me.lblLCPreset = New System.Windows.Forms.Label()
        Me.cboLCPreset = New System.Windows.Forms.ComboBox()
        Me.lblLCMCw = New System.Windows.Forms.Label()
        Me.lblLCMRA = New System.Windows.Forms.Label()
        Me.lblLCMCA = New System.Windows.Forms.Label()
        Me.lblLCMRB = New System.Windows.Forms.Label()
        Me.lblLCMRG = New System.Windows.Forms.Label()
        Me.lblLCMCB = New System.Windows.Forms.Label()
        Me.lblLCMCG = New System.Windows.Forms.Label()
        Me.lblLCMRR = New System.Windows.Forms.Label()
        Me.lblLCMCR = New System.Windows.Forms.Label()
        Me.cmdLCInit = New System.Windows.Forms.Button()
        Me.grpLSize = New System.Windows.Forms.GroupBox()
        Me.nudLSHeight = New System.Windows.Forms.NumericUpDown()
        Me.nudLSWidth = New System.Windows.Forms.NumericUpDown()
        Me.lblLSHeight = New System.Windows.Forms.Label()
        Me.lblLSWidth = New System.Windows.Forms.Label()
        Me.grpLType = New System.Windows.Forms.GroupBox()
        Me.radLTWindow = New System.Windows.Forms.RadioButton()
        Me.radLTFollow = New System.Windows.Forms.RadioButton()
        Me.tpHotkey = New System.Windows.Forms.TabPage()
        Me.chkHLupe = New System.Windows.Forms.CheckBox()
        Me.chkHToolTip = New System.Windows.Forms.CheckBox()
        Me.chkHCursor = New System.Windows.Forms.CheckBox()
        Me.lblHTPlus = New System.Windows.Forms.Label()
        Me.cboHTVKey = New System.Windows.Forms.ComboBox()
        Me.cboHTModi = New System.Windows.Forms.ComboBox()
        Me.lblHLPlus = New System.Windows.Forms.Label()
        Me.cboHLVKey = New System.Windows.Forms.ComboBox()
        Me.cboHLModi = New System.Windows.Forms.ComboBox()
        Me.lblHCPlus = New System.Windows.Forms.Label()
        Me.cboHCVKey = New System.Windows.Forms.ComboBox()
        Me.cboHCModi = New System.Windows.Forms.ComboBox()
        Me.ttConfig = New System.Windows.Forms.ToolTip(Me.components)
        Me.clCBCHColor = New CrossPt.ColorLabel()
        Me.clCBCVColor = New CrossPt.ColorLabel()
        Me.clCBIHColor = New CrossPt.ColorLabel()
        Me.clCBIVColor = New CrossPt.ColorLabel()
        Me.txtLCMat44 = New CrossPt.NumericTextBox()
        Me.txtLCMat34 = New CrossPt.NumericTextBox()
        Me.txtLCMat24 = New CrossPt.NumericTextBox()
        Me.txtLCMat14 = New CrossPt.NumericTextBox()
        Me.txtLCMat04 = New CrossPt.NumericTextBox()
        Me.txtLCMat43 = New CrossPt.NumericTextBox()
        Me.txtLCMat33 = New CrossPt.NumericTextBox()
        Me.txtLCMat23 = New CrossPt.NumericTextBox()
        Me.txtLCMat13 = New CrossPt.NumericTextBox()
        Me.txtLCMat03 = New CrossPt.NumericTextBox()
        Me.txtLCMat42 = New CrossPt.NumericTextBox()
        Me.txtLCMat32 = New CrossPt.NumericTextBox()
        Me.txtLCMat22 = New CrossPt.NumericTextBox()
        Me.txtLCMat12 = New CrossPt.NumericTextBox()
        Me.txtLCMat02 = New CrossPt.NumericTextBox()
        Me.txtLCMat41 = New CrossPt.NumericTextBox()
        Me.txtLCMat31 = New CrossPt.NumericTextBox()
        Me.txtLCMat21 = New CrossPt.NumericTextBox()
        Me.txtLCMat11 = New CrossPt.NumericTextBox()
        Me.txtLCMat01 = New CrossPt.NumericTextBox()
        Me.txtLCMat40 = New CrossPt.NumericTextBox()
        Me.txtLCMat30 = New CrossPt.NumericTextBox()
        Me.txtLCMat20 = New CrossPt.NumericTextBox()
        Me.txtLCMat10 = New CrossPt.NumericTextBox()
        Me.txtLCMat00 = New CrossPt.NumericTextBox()
        Me.tlpResult.SuspendLayout()
        Me.tabctrlConfig.SuspendLayout()
        Me.tpGeneral.SuspendLayout()
        Me.tpCursor.SuspendLayout()
        Me.grpCOpacity.SuspendLayout()
        CType(Me.tbCOpacity, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpCBColor.SuspendLayout()
        Me.grpCWeight.SuspendLayout()
        CType(Me.nudCWHorizontal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudCWVertical, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpCOffset.SuspendLayout()
        CType(Me.nudCOHorizontal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudCOVertical, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpCVisible.SuspendLayout()
        Me.grpCBImage.SuspendLayout()
        Me.tbToolTip.SuspendLayout()
        Me.grpTOpacity.SuspendLayout()
        CType(Me.tbTOpacity, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpTFormat.SuspendLayout()
        Me.grpTFSample.SuspendLayout()
        Me.grpTOffset.SuspendLayout()
        CType(Me.nudTOY, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudTOX, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpLupe.SuspendLayout()
        Me.grpLVoption.SuspendLayout()
        CType(Me.nudLVInterval, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpLOffset.SuspendLayout()
        CType(Me.nudLOY, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudLOX, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpLZoom.SuspendLayout()
        CType(Me.nudLZZoom, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpLFormat.SuspendLayout()
        Me.grpLColorFilter.SuspendLayout()
        Me.grpLSize.SuspendLayout()
        CType(Me.nudLSHeight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudLSWidth, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpLType.SuspendLayout()
        Me.tpHotkey.SuspendLayout()
        Me.SuspendLayout()
        '
        'tlpResult
        '
        Me.tlpResult.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tlpResult.ColumnCount = 2
        Me.tlpResult.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpResult.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpResult.Controls.Add(Me.OK_Button, 0, 0)
        Me.tlpResult.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.tlpResult.Location = New System.Drawing.Point(530, 450)
        Me.tlpResult.Name = "tlpResult"
        Me.tlpResult.RowCount = 1
        Me.tlpResult.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpResult.Size = New System.Drawing.Size(146, 27)
        Me.tlpResult.TabIndex = 900
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Location = New System.Drawing.Point(3, 3)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(67, 21)
        Me.OK_Button.TabIndex = 901
        Me.OK_Button.Text = "OK"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(76, 3)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 21)
        Me.Cancel_Button.TabIndex = 902
        Me.Cancel_Button.Text = "キャンセル"
        '
        'tabctrlConfig
        '
        Me.tabctrlConfig.Controls.Add(Me.tpGeneral)
        Me.tabctrlConfig.Controls.Add(Me.tpCursor)
        Me.tabctrlConfig.Controls.Add(Me.tbToolTip)
        Me.tabctrlConfig.Controls.Add(Me.tpLupe)
        Me.tabctrlConfig.Controls.Add(Me.tpHotkey)
        Me.tabctrlConfig.Location = New System.Drawing.Point(12, 12)
        Me.tabctrlConfig.Name = "tabctrlConfig"
        Me.tabctrlConfig.SelectedIndex = 0
        Me.tabctrlConfig.Size = New System.Drawing.Size(664, 432)
        Me.tabctrlConfig.TabIndex = 0
        '
        'tpGeneral
        '
        Me.tpGeneral.Controls.Add(Me.chkGHotkey)
        Me.tpGeneral.Controls.Add(Me.chkGLupe)
        Me.tpGeneral.Controls.Add(Me.chkGToolTip)
        Me.tpGeneral.Controls.Add(Me.chkGCursor)
        Me.tpGeneral.Location = New System.Drawing.Point(4, 22)
        Me.tpGeneral.Name = "tpGeneral"
        Me.tpGeneral.Padding = New System.Windows.Forms.Padding(16)
        Me.tpGeneral.Size = New System.Drawing.Size(656, 406)
        Me.tpGeneral.TabIndex = 0
        Me.tpGeneral.Text = "全般"
        Me.tpGeneral.UseVisualStyleBackColor = True
        '
        'chkGHotkey
        '
        Me.chkGHotkey.AutoSize = True
        Me.chkGHotkey.Location = New System.Drawing.Point(19, 85)
        Me.chkGHotkey.Name = "chkGHotkey"
        Me.chkGHotkey.Size = New System.Drawing.Size(121, 16)
        Me.chkGHotkey.TabIndex = 104
        Me.chkGHotkey.Text = "ホットキーを使用する"
        Me.chkGHotkey.UseVisualStyleBackColor = True
        '
        'chkGLupe
        '
        Me.chkGLupe.AutoSize = True
        Me.chkGLupe.Location = New System.Drawing.Point(19, 63)
        Me.chkGLupe.Name = "chkGLupe"
        Me.chkGLupe.Size = New System.Drawing.Size(106, 16)
        Me.chkGLupe.TabIndex = 103
        Me.chkGLupe.Text = "ルーペを使用する"
        Me.chkGLupe.UseVisualStyleBackColor = True
        '
        'chkGToolTip
        '
        Me.chkGToolTip.AutoSize = True
        Me.chkGToolTip.Location = New System.Drawing.Point(19, 41)
        Me.chkGToolTip.Name = "chkGToolTip"
        Me.chkGToolTip.Size = New System.Drawing.Size(130, 16)
        Me.chkGToolTip.TabIndex = 102
        Me.chkGToolTip.Text = "ツールチップを使用する"
        Me.chkGToolTip.UseVisualStyleBackColor = True
        '
        'chkGCursor
        '
        Me.chkGCursor.AutoSize = True
        Me.chkGCursor.Location = New System.Drawing.Point(19, 19)
        Me.chkGCursor.Name = "chkGCursor"
        Me.chkGCursor.Size = New System.Drawing.Size(138, 16)
        Me.chkGCursor.TabIndex = 101
        Me.chkGCursor.Text = "十字カーソルを使用する"
        Me.chkGCursor.UseVisualStyleBackColor = True
        '
        'tpCursor
        '
        Me.tpCursor.Controls.Add(Me.grpCOpacity)
        Me.tpCursor.Controls.Add(Me.grpCBColor)
        Me.tpCursor.Controls.Add(Me.grpCWeight)
        Me.tpCursor.Controls.Add(Me.grpCOffset)
        Me.tpCursor.Controls.Add(Me.grpCVisible)
        Me.tpCursor.Controls.Add(Me.cboCBackground)
        Me.tpCursor.Controls.Add(Me.lblCBackground)
        Me.tpCursor.Controls.Add(Me.grpCBImage)
        Me.tpCursor.Location = New System.Drawing.Point(4, 22)
        Me.tpCursor.Name = "tpCursor"
        Me.tpCursor.Padding = New System.Windows.Forms.Padding(16)
        Me.tpCursor.Size = New System.Drawing.Size(656, 406)
        Me.tpCursor.TabIndex = 1
        Me.tpCursor.Text = "十字カーソル"
        Me.tpCursor.UseVisualStyleBackColor = True
        '
        'grpCOpacity
        '
        Me.grpCOpacity.Controls.Add(Me.lblCOpacity100)
        Me.grpCOpacity.Controls.Add(Me.lblCOpacity1)
        Me.grpCOpacity.Controls.Add(Me.lblCOpacity)
        Me.grpCOpacity.Controls.Add(Me.tbCOpacity)
        Me.grpCOpacity.Location = New System.Drawing.Point(152, 19)
        Me.grpCOpacity.Name = "grpCOpacity"
        Me.grpCOpacity.Size = New System.Drawing.Size(485, 94)
        Me.grpCOpacity.TabIndex = 230
        Me.grpCOpacity.TabStop = False
        Me.grpCOpacity.Text = "透明度"
        '
        'lblCOpacity100
        '
        Me.lblCOpacity100.AutoSize = True
        Me.lblCOpacity100.Location = New System.Drawing.Point(438, 69)
        Me.lblCOpacity100.Name = "lblCOpacity100"
        Me.lblCOpacity100.Size = New System.Drawing.Size(41, 12)
        Me.lblCOpacity100.TabIndex = 234
        Me.lblCOpacity100.Text = "不透明"
        '
        'lblCOpacity1
        '
        Me.lblCOpacity1.AutoSize = True
        Me.lblCOpacity1.Location = New System.Drawing.Point(6, 69)
        Me.lblCOpacity1.Name = "lblCOpacity1"
        Me.lblCOpacity1.Size = New System.Drawing.Size(29, 12)
        Me.lblCOpacity1.TabIndex = 232
        Me.lblCOpacity1.Text = "透明"
        '
        'lblCOpacity
        '
        Me.lblCOpacity.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCOpacity.Location = New System.Drawing.Point(218, 66)
        Me.lblCOpacity.Name = "lblCOpacity"
        Me.lblCOpacity.Size = New System.Drawing.Size(48, 19)
        Me.lblCOpacity.TabIndex = 233
        Me.lblCOpacity.Text = "99%"
        Me.lblCOpacity.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tbCOpacity
        '
        Me.tbCOpacity.LargeChange = 10
        Me.tbCOpacity.Location = New System.Drawing.Point(6, 18)
        Me.tbCOpacity.Maximum = 100
        Me.tbCOpacity.Minimum = 1
        Me.tbCOpacity.Name = "tbCOpacity"
        Me.tbCOpacity.Size = New System.Drawing.Size(473, 45)
        Me.tbCOpacity.TabIndex = 231
        Me.tbCOpacity.TickFrequency = 10
        Me.tbCOpacity.Value = 1
        '
        'grpCBColor
        '
        Me.grpCBColor.Controls.Add(Me.clCBCHColor)
        Me.grpCBColor.Controls.Add(Me.clCBCVColor)
        Me.grpCBColor.Controls.Add(Me.cmdCBCHColorDlg)
        Me.grpCBColor.Controls.Add(Me.cmdCBCVColorDlg)
        Me.grpCBColor.Controls.Add(Me.lblCBCHorizontal)
        Me.grpCBColor.Controls.Add(Me.lblCBCVertical)
        Me.grpCBColor.Location = New System.Drawing.Point(152, 145)
        Me.grpCBColor.Name = "grpCBColor"
        Me.grpCBColor.Size = New System.Drawing.Size(172, 80)
        Me.grpCBColor.TabIndex = 250
        Me.grpCBColor.TabStop = False
        Me.grpCBColor.Text = "背景色"
        '
        'cmdCBCHColorDlg
        '
        Me.cmdCBCHColorDlg.Location = New System.Drawing.Point(103, 43)
        Me.cmdCBCHColorDlg.Name = "cmdCBCHColorDlg"
        Me.cmdCBCHColorDlg.Size = New System.Drawing.Size(53, 22)
        Me.cmdCBCHColorDlg.TabIndex = 256
        Me.cmdCBCHColorDlg.Text = "参照..."
        Me.cmdCBCHColorDlg.UseVisualStyleBackColor = True
        '
        'cmdCBCVColorDlg
        '
        Me.cmdCBCVColorDlg.Location = New System.Drawing.Point(103, 15)
        Me.cmdCBCVColorDlg.Name = "cmdCBCVColorDlg"
        Me.cmdCBCVColorDlg.Size = New System.Drawing.Size(53, 22)
        Me.cmdCBCVColorDlg.TabIndex = 253
        Me.cmdCBCVColorDlg.Text = "参照..."
        Me.cmdCBCVColorDlg.UseVisualStyleBackColor = True
        '
        'lblCBCHorizontal
        '
        Me.lblCBCHorizontal.AutoSize = True
        Me.lblCBCHorizontal.Location = New System.Drawing.Point(6, 48)
        Me.lblCBCHorizontal.Name = "lblCBCHorizontal"
        Me.lblCBCHorizontal.Size = New System.Drawing.Size(29, 12)
        Me.lblCBCHorizontal.TabIndex = 254
        Me.lblCBCHorizontal.Text = "横線"
        '
        'lblCBCVertical
        '
        Me.lblCBCVertical.AutoSize = True
        Me.lblCBCVertical.Location = New System.Drawing.Point(6, 20)
        Me.lblCBCVertical.Name = "lblCBCVertical"
        Me.lblCBCVertical.Size = New System.Drawing.Size(29, 12)
        Me.lblCBCVertical.TabIndex = 251
        Me.lblCBCVertical.Text = "縦線"
        '
        'grpCWeight
        '
        Me.grpCWeight.Controls.Add(Me.nudCWHorizontal)
        Me.grpCWeight.Controls.Add(Me.nudCWVertical)
        Me.grpCWeight.Controls.Add(Me.lblCWHorizontal)
        Me.grpCWeight.Controls.Add(Me.lblCWVertical)
        Me.grpCWeight.Location = New System.Drawing.Point(18, 191)
        Me.grpCWeight.Name = "grpCWeight"
        Me.grpCWeight.Size = New System.Drawing.Size(104, 72)
        Me.grpCWeight.TabIndex = 220
        Me.grpCWeight.TabStop = False
        Me.grpCWeight.Text = "幅"
        '
        'nudCWHorizontal
        '
        Me.nudCWHorizontal.Location = New System.Drawing.Point(41, 43)
        Me.nudCWHorizontal.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.nudCWHorizontal.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudCWHorizontal.Name = "nudCWHorizontal"
        Me.nudCWHorizontal.Size = New System.Drawing.Size(48, 19)
        Me.nudCWHorizontal.TabIndex = 224
        Me.nudCWHorizontal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudCWHorizontal.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'nudCWVertical
        '
        Me.nudCWVertical.Location = New System.Drawing.Point(41, 18)
        Me.nudCWVertical.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.nudCWVertical.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudCWVertical.Name = "nudCWVertical"
        Me.nudCWVertical.Size = New System.Drawing.Size(48, 19)
        Me.nudCWVertical.TabIndex = 222
        Me.nudCWVertical.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudCWVertical.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblCWHorizontal
        '
        Me.lblCWHorizontal.AutoSize = True
        Me.lblCWHorizontal.Location = New System.Drawing.Point(6, 45)
        Me.lblCWHorizontal.Name = "lblCWHorizontal"
        Me.lblCWHorizontal.Size = New System.Drawing.Size(29, 12)
        Me.lblCWHorizontal.TabIndex = 223
        Me.lblCWHorizontal.Text = "横線"
        '
        'lblCWVertical
        '
        Me.lblCWVertical.AutoSize = True
        Me.lblCWVertical.Location = New System.Drawing.Point(6, 20)
        Me.lblCWVertical.Name = "lblCWVertical"
        Me.lblCWVertical.Size = New System.Drawing.Size(29, 12)
        Me.lblCWVertical.TabIndex = 221
        Me.lblCWVertical.Text = "縦線"
        '
        'grpCOffset
        '
        Me.grpCOffset.Controls.Add(Me.nudCOHorizontal)
        Me.grpCOffset.Controls.Add(Me.nudCOVertical)
        Me.grpCOffset.Controls.Add(Me.lblCOHorizontal)
        Me.grpCOffset.Controls.Add(Me.lblCOVertical)
        Me.grpCOffset.Location = New System.Drawing.Point(18, 113)
        Me.grpCOffset.Name = "grpCOffset"
        Me.grpCOffset.Size = New System.Drawing.Size(104, 72)
        Me.grpCOffset.TabIndex = 210
        Me.grpCOffset.TabStop = False
        Me.grpCOffset.Text = "オフセット"
        '
        'nudCOHorizontal
        '
        Me.nudCOHorizontal.Location = New System.Drawing.Point(41, 43)
        Me.nudCOHorizontal.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.nudCOHorizontal.Minimum = New Decimal(New Integer() {99, 0, 0, -2147483648})
        Me.nudCOHorizontal.Name = "nudCOHorizontal"
        Me.nudCOHorizontal.Size = New System.Drawing.Size(48, 19)
        Me.nudCOHorizontal.TabIndex = 214
        Me.nudCOHorizontal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'nudCOVertical
        '
        Me.nudCOVertical.Location = New System.Drawing.Point(41, 18)
        Me.nudCOVertical.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.nudCOVertical.Minimum = New Decimal(New Integer() {99, 0, 0, -2147483648})
        Me.nudCOVertical.Name = "nudCOVertical"
        Me.nudCOVertical.Size = New System.Drawing.Size(48, 19)
        Me.nudCOVertical.TabIndex = 212
        Me.nudCOVertical.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblCOHorizontal
        '
        Me.lblCOHorizontal.AutoSize = True
        Me.lblCOHorizontal.Location = New System.Drawing.Point(6, 45)
        Me.lblCOHorizontal.Name = "lblCOHorizontal"
        Me.lblCOHorizontal.Size = New System.Drawing.Size(29, 12)
        Me.lblCOHorizontal.TabIndex = 213
        Me.lblCOHorizontal.Text = "横線"
        '
        'lblCOVertical
        '
        Me.lblCOVertical.AutoSize = True
        Me.lblCOVertical.Location = New System.Drawing.Point(6, 20)
        Me.lblCOVertical.Name = "lblCOVertical"
        Me.lblCOVertical.Size = New System.Drawing.Size(29, 12)
        Me.lblCOVertical.TabIndex = 211
        Me.lblCOVertical.Text = "縦線"
        '
        'grpCVisible
        '
        Me.grpCVisible.Controls.Add(Me.radCVCross)
        Me.grpCVisible.Controls.Add(Me.radCVHorizontal)
        Me.grpCVisible.Controls.Add(Me.radCVVertical)
        Me.grpCVisible.Location = New System.Drawing.Point(18, 19)
        Me.grpCVisible.Name = "grpCVisible"
        Me.grpCVisible.Size = New System.Drawing.Size(104, 88)
        Me.grpCVisible.TabIndex = 200
        Me.grpCVisible.TabStop = False
        Me.grpCVisible.Text = "表示"
        '
        'radCVCross
        '
        Me.radCVCross.AutoSize = True
        Me.radCVCross.Location = New System.Drawing.Point(6, 18)
        Me.radCVCross.Name = "radCVCross"
        Me.radCVCross.Size = New System.Drawing.Size(59, 16)
        Me.radCVCross.TabIndex = 201
        Me.radCVCross.Text = "十字線"
        Me.radCVCross.UseVisualStyleBackColor = True
        '
        'radCVHorizontal
        '
        Me.radCVHorizontal.AutoSize = True
        Me.radCVHorizontal.Location = New System.Drawing.Point(6, 62)
        Me.radCVHorizontal.Name = "radCVHorizontal"
        Me.radCVHorizontal.Size = New System.Drawing.Size(68, 16)
        Me.radCVHorizontal.TabIndex = 203
        Me.radCVHorizontal.Text = "横線のみ"
        Me.radCVHorizontal.UseVisualStyleBackColor = True
        '
        'radCVVertical
        '
        Me.radCVVertical.AutoSize = True
        Me.radCVVertical.Location = New System.Drawing.Point(6, 40)
        Me.radCVVertical.Name = "radCVVertical"
        Me.radCVVertical.Size = New System.Drawing.Size(68, 16)
        Me.radCVVertical.TabIndex = 202
        Me.radCVVertical.Text = "縦線のみ"
        Me.radCVVertical.UseVisualStyleBackColor = True
        '
        'cboCBackground
        '
        Me.cboCBackground.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCBackground.FormattingEnabled = True
        Me.cboCBackground.Location = New System.Drawing.Point(185, 119)
        Me.cboCBackground.Name = "cboCBackground"
        Me.cboCBackground.Size = New System.Drawing.Size(63, 20)
        Me.cboCBackground.TabIndex = 242
        '
        'lblCBackground
        '
        Me.lblCBackground.AutoSize = True
        Me.lblCBackground.Location = New System.Drawing.Point(150, 122)
        Me.lblCBackground.Name = "lblCBackground"
        Me.lblCBackground.Size = New System.Drawing.Size(29, 12)
        Me.lblCBackground.TabIndex = 241
        Me.lblCBackground.Text = "背景"
        '
        'grpCBImage
        '
        Me.grpCBImage.Controls.Add(Me.clCBIHColor)
        Me.grpCBImage.Controls.Add(Me.cmdCBIHColorDlg)
        Me.grpCBImage.Controls.Add(Me.clCBIVColor)
        Me.grpCBImage.Controls.Add(Me.cmdCBIHPreviewDlg)
        Me.grpCBImage.Controls.Add(Me.chkCBIHRotate)
        Me.grpCBImage.Controls.Add(Me.chkCBIHTransparent)
        Me.grpCBImage.Controls.Add(Me.cmdCBIHFnameDlg)
        Me.grpCBImage.Controls.Add(Me.lblCBIHFname)
        Me.grpCBImage.Controls.Add(Me.txtCBIHFname)
        Me.grpCBImage.Controls.Add(Me.cmdCBIVColorDlg)
        Me.grpCBImage.Controls.Add(Me.cmdCBIVPreviewDlg)
        Me.grpCBImage.Controls.Add(Me.chkCBIVRotate)
        Me.grpCBImage.Controls.Add(Me.chkCBIVTransparent)
        Me.grpCBImage.Controls.Add(Me.cmdCBIVFnameDlg)
        Me.grpCBImage.Controls.Add(Me.lblCBIVFname)
        Me.grpCBImage.Controls.Add(Me.txtCBIVFname)
        Me.grpCBImage.Location = New System.Drawing.Point(152, 145)
        Me.grpCBImage.Name = "grpCBImage"
        Me.grpCBImage.Size = New System.Drawing.Size(485, 227)
        Me.grpCBImage.TabIndex = 260
        Me.grpCBImage.TabStop = False
        Me.grpCBImage.Text = "背景画像"
        '
        'cmdCBIHColorDlg
        '
        Me.cmdCBIHColorDlg.Location = New System.Drawing.Point(192, 162)
        Me.cmdCBIHColorDlg.Name = "cmdCBIHColorDlg"
        Me.cmdCBIHColorDlg.Size = New System.Drawing.Size(53, 22)
        Me.cmdCBIHColorDlg.TabIndex = 276
        Me.cmdCBIHColorDlg.Text = "参照..."
        Me.cmdCBIHColorDlg.UseVisualStyleBackColor = True
        '
        'cmdCBIHPreviewDlg
        '
        Me.cmdCBIHPreviewDlg.Location = New System.Drawing.Point(251, 162)
        Me.cmdCBIHPreviewDlg.Name = "cmdCBIHPreviewDlg"
        Me.cmdCBIHPreviewDlg.Size = New System.Drawing.Size(104, 22)
        Me.cmdCBIHPreviewDlg.TabIndex = 277
        Me.cmdCBIHPreviewDlg.Text = "プレビューから取得"
        Me.cmdCBIHPreviewDlg.UseVisualStyleBackColor = True
        Me.cmdCBIHPreviewDlg.Visible = False
        '
        'chkCBIHRotate
        '
        Me.chkCBIHRotate.AutoSize = True
        Me.chkCBIHRotate.Location = New System.Drawing.Point(111, 190)
        Me.chkCBIHRotate.Name = "chkCBIHRotate"
        Me.chkCBIHRotate.Size = New System.Drawing.Size(148, 16)
        Me.chkCBIHRotate.TabIndex = 278
        Me.chkCBIHRotate.Text = "画像がカーソルに追従する"
        Me.chkCBIHRotate.UseVisualStyleBackColor = True
        '
        'chkCBIHTransparent
        '
        Me.chkCBIHTransparent.AutoSize = True
        Me.chkCBIHTransparent.Location = New System.Drawing.Point(111, 140)
        Me.chkCBIHTransparent.Name = "chkCBIHTransparent"
        Me.chkCBIHTransparent.Size = New System.Drawing.Size(112, 16)
        Me.chkCBIHTransparent.TabIndex = 274
        Me.chkCBIHTransparent.Text = "透明色を指定する"
        Me.chkCBIHTransparent.UseVisualStyleBackColor = True
        '
        'cmdCBIHFnameDlg
        '
        Me.cmdCBIHFnameDlg.Location = New System.Drawing.Point(397, 113)
        Me.cmdCBIHFnameDlg.Name = "cmdCBIHFnameDlg"
        Me.cmdCBIHFnameDlg.Size = New System.Drawing.Size(53, 22)
        Me.cmdCBIHFnameDlg.TabIndex = 273
        Me.cmdCBIHFnameDlg.Text = "参照..."
        Me.cmdCBIHFnameDlg.UseVisualStyleBackColor = True
        '
        'lblCBIHFname
        '
        Me.lblCBIHFname.AutoSize = True
        Me.lblCBIHFname.Location = New System.Drawing.Point(6, 118)
        Me.lblCBIHFname.Name = "lblCBIHFname"
        Me.lblCBIHFname.Size = New System.Drawing.Size(99, 12)
        Me.lblCBIHFname.TabIndex = 271
        Me.lblCBIHFname.Text = "横線画像ファイル名"
        '
        'txtCBIHFname
        '
        Me.txtCBIHFname.Location = New System.Drawing.Point(111, 115)
        Me.txtCBIHFname.Name = "txtCBIHFname"
        Me.txtCBIHFname.Size = New System.Drawing.Size(280, 19)
        Me.txtCBIHFname.TabIndex = 272
        '
        'cmdCBIVColorDlg
        '
        Me.cmdCBIVColorDlg.Location = New System.Drawing.Point(192, 65)
        Me.cmdCBIVColorDlg.Name = "cmdCBIVColorDlg"
        Me.cmdCBIVColorDlg.Size = New System.Drawing.Size(53, 22)
        Me.cmdCBIVColorDlg.TabIndex = 266
        Me.cmdCBIVColorDlg.Text = "参照..."
        Me.cmdCBIVColorDlg.UseVisualStyleBackColor = True
        '
        'cmdCBIVPreviewDlg
        '
        Me.cmdCBIVPreviewDlg.Location = New System.Drawing.Point(251, 65)
        Me.cmdCBIVPreviewDlg.Name = "cmdCBIVPreviewDlg"
        Me.cmdCBIVPreviewDlg.Size = New System.Drawing.Size(104, 22)
        Me.cmdCBIVPreviewDlg.TabIndex = 267
        Me.cmdCBIVPreviewDlg.Text = "プレビューから取得"
        Me.cmdCBIVPreviewDlg.UseVisualStyleBackColor = True
        Me.cmdCBIVPreviewDlg.Visible = False
        '
        'chkCBIVRotate
        '
        Me.chkCBIVRotate.AutoSize = True
        Me.chkCBIVRotate.Location = New System.Drawing.Point(111, 93)
        Me.chkCBIVRotate.Name = "chkCBIVRotate"
        Me.chkCBIVRotate.Size = New System.Drawing.Size(148, 16)
        Me.chkCBIVRotate.TabIndex = 268
        Me.chkCBIVRotate.Text = "画像がカーソルに追従する"
        Me.chkCBIVRotate.UseVisualStyleBackColor = True
        '
        'chkCBIVTransparent
        '
        Me.chkCBIVTransparent.AutoSize = True
        Me.chkCBIVTransparent.Location = New System.Drawing.Point(111, 43)
        Me.chkCBIVTransparent.Name = "chkCBIVTransparent"
        Me.chkCBIVTransparent.Size = New System.Drawing.Size(112, 16)
        Me.chkCBIVTransparent.TabIndex = 264
        Me.chkCBIVTransparent.Text = "透明色を指定する"
        Me.chkCBIVTransparent.UseVisualStyleBackColor = True
        '
        'cmdCBIVFnameDlg
        '
        Me.cmdCBIVFnameDlg.Location = New System.Drawing.Point(397, 16)
        Me.cmdCBIVFnameDlg.Name = "cmdCBIVFnameDlg"
        Me.cmdCBIVFnameDlg.Size = New System.Drawing.Size(53, 22)
        Me.cmdCBIVFnameDlg.TabIndex = 263
        Me.cmdCBIVFnameDlg.Text = "参照..."
        Me.cmdCBIVFnameDlg.UseVisualStyleBackColor = True
        '
        'lblCBIVFname
        '
        Me.lblCBIVFname.AutoSize = True
        Me.lblCBIVFname.Location = New System.Drawing.Point(6, 21)
        Me.lblCBIVFname.Name = "lblCBIVFname"
        Me.lblCBIVFname.Size = New System.Drawing.Size(99, 12)
        Me.lblCBIVFname.TabIndex = 261
        Me.lblCBIVFname.Text = "縦線画像ファイル名"
        '
        'txtCBIVFname
        '
        Me.txtCBIVFname.Location = New System.Drawing.Point(111, 18)
        Me.txtCBIVFname.Name = "txtCBIVFname"
        Me.txtCBIVFname.Size = New System.Drawing.Size(280, 19)
        Me.txtCBIVFname.TabIndex = 262
        '
        'tbToolTip
        '
        Me.tbToolTip.Controls.Add(Me.grpTOpacity)
        Me.tbToolTip.Controls.Add(Me.grpTFormat)
        Me.tbToolTip.Controls.Add(Me.grpTOffset)
        Me.tbToolTip.Location = New System.Drawing.Point(4, 22)
        Me.tbToolTip.Name = "tbToolTip"
        Me.tbToolTip.Padding = New System.Windows.Forms.Padding(16)
        Me.tbToolTip.Size = New System.Drawing.Size(656, 406)
        Me.tbToolTip.TabIndex = 2
        Me.tbToolTip.Text = "ツールチップ"
        Me.tbToolTip.UseVisualStyleBackColor = True
        '
        'grpTOpacity
        '
        Me.grpTOpacity.Controls.Add(Me.lblTOpacity100)
        Me.grpTOpacity.Controls.Add(Me.lblTOpacity1)
        Me.grpTOpacity.Controls.Add(Me.lblTOpacity)
        Me.grpTOpacity.Controls.Add(Me.tbTOpacity)
        Me.grpTOpacity.Location = New System.Drawing.Point(152, 19)
        Me.grpTOpacity.Name = "grpTOpacity"
        Me.grpTOpacity.Size = New System.Drawing.Size(485, 94)
        Me.grpTOpacity.TabIndex = 310
        Me.grpTOpacity.TabStop = False
        Me.grpTOpacity.Text = "透明度"
        '
        'lblTOpacity100
        '
        Me.lblTOpacity100.AutoSize = True
        Me.lblTOpacity100.Location = New System.Drawing.Point(438, 69)
        Me.lblTOpacity100.Name = "lblTOpacity100"
        Me.lblTOpacity100.Size = New System.Drawing.Size(41, 12)
        Me.lblTOpacity100.TabIndex = 314
        Me.lblTOpacity100.Text = "不透明"
        '
        'lblTOpacity1
        '
        Me.lblTOpacity1.AutoSize = True
        Me.lblTOpacity1.Location = New System.Drawing.Point(6, 69)
        Me.lblTOpacity1.Name = "lblTOpacity1"
        Me.lblTOpacity1.Size = New System.Drawing.Size(29, 12)
        Me.lblTOpacity1.TabIndex = 312
        Me.lblTOpacity1.Text = "透明"
        '
        'lblTOpacity
        '
        Me.lblTOpacity.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTOpacity.Location = New System.Drawing.Point(218, 66)
        Me.lblTOpacity.Name = "lblTOpacity"
        Me.lblTOpacity.Size = New System.Drawing.Size(48, 19)
        Me.lblTOpacity.TabIndex = 313
        Me.lblTOpacity.Text = "99%"
        Me.lblTOpacity.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tbTOpacity
        '
        Me.tbTOpacity.LargeChange = 10
        Me.tbTOpacity.Location = New System.Drawing.Point(6, 18)
        Me.tbTOpacity.Maximum = 100
        Me.tbTOpacity.Minimum = 1
        Me.tbTOpacity.Name = "tbTOpacity"
        Me.tbTOpacity.Size = New System.Drawing.Size(473, 45)
        Me.tbTOpacity.TabIndex = 311
        Me.tbTOpacity.TickFrequency = 10
        Me.tbTOpacity.Value = 1
        '
        'grpTFormat
        '
        Me.grpTFormat.Controls.Add(Me.grpTFSample)
        Me.grpTFormat.Controls.Add(Me.txtTFNormal)
        Me.grpTFormat.Controls.Add(Me.lblTFDrag)
        Me.grpTFormat.Controls.Add(Me.txtTFDrag)
        Me.grpTFormat.Controls.Add(Me.lblTFNormal)
        Me.grpTFormat.Controls.Add(Me.cmdTFFontDlg)
        Me.grpTFormat.Controls.Add(Me.lblTFFontString)
        Me.grpTFormat.Controls.Add(Me.lblTFFont)
        Me.grpTFormat.Location = New System.Drawing.Point(152, 119)
        Me.grpTFormat.Name = "grpTFormat"
        Me.grpTFormat.Size = New System.Drawing.Size(485, 184)
        Me.grpTFormat.TabIndex = 320
        Me.grpTFormat.TabStop = False
        Me.grpTFormat.Text = "書式"
        '
        'grpTFSample
        '
        Me.grpTFSample.Controls.Add(Me.lblTFSSample)
        Me.grpTFSample.Location = New System.Drawing.Point(86, 46)
        Me.grpTFSample.Name = "grpTFSample"
        Me.grpTFSample.Size = New System.Drawing.Size(334, 80)
        Me.grpTFSample.TabIndex = 324
        Me.grpTFSample.TabStop = False
        Me.grpTFSample.Text = "サンプル"
        '
        'lblTFSSample
        '
        Me.lblTFSSample.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblTFSSample.Location = New System.Drawing.Point(3, 15)
        Me.lblTFSSample.Name = "lblTFSSample"
        Me.lblTFSSample.Size = New System.Drawing.Size(328, 62)
        Me.lblTFSSample.TabIndex = 325
        Me.lblTFSSample.Text = "0123456789ABCDEF" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "The quick brown fox jumps over the lazy dog." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "愛のあるユニークで豊かな書体"
        Me.lblTFSSample.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtTFNormal
        '
        Me.txtTFNormal.Location = New System.Drawing.Point(86, 132)
        Me.txtTFNormal.Name = "txtTFNormal"
        Me.txtTFNormal.Size = New System.Drawing.Size(334, 19)
        Me.txtTFNormal.TabIndex = 327
        '
        'lblTFDrag
        '
        Me.lblTFDrag.AutoSize = True
        Me.lblTFDrag.Location = New System.Drawing.Point(6, 160)
        Me.lblTFDrag.Name = "lblTFDrag"
        Me.lblTFDrag.Size = New System.Drawing.Size(74, 12)
        Me.lblTFDrag.TabIndex = 328
        Me.lblTFDrag.Text = "ドラッグ時書式"
        '
        'txtTFDrag
        '
        Me.txtTFDrag.Location = New System.Drawing.Point(86, 157)
        Me.txtTFDrag.Name = "txtTFDrag"
        Me.txtTFDrag.Size = New System.Drawing.Size(334, 19)
        Me.txtTFDrag.TabIndex = 329
        '
        'lblTFNormal
        '
        Me.lblTFNormal.AutoSize = True
        Me.lblTFNormal.Location = New System.Drawing.Point(6, 135)
        Me.lblTFNormal.Name = "lblTFNormal"
        Me.lblTFNormal.Size = New System.Drawing.Size(65, 12)
        Me.lblTFNormal.TabIndex = 326
        Me.lblTFNormal.Text = "通常時書式"
        '
        'cmdTFFontDlg
        '
        Me.cmdTFFontDlg.Location = New System.Drawing.Point(426, 18)
        Me.cmdTFFontDlg.Name = "cmdTFFontDlg"
        Me.cmdTFFontDlg.Size = New System.Drawing.Size(53, 22)
        Me.cmdTFFontDlg.TabIndex = 323
        Me.cmdTFFontDlg.Text = "参照..."
        Me.cmdTFFontDlg.UseVisualStyleBackColor = True
        '
        'lblTFFontString
        '
        Me.lblTFFontString.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTFFontString.Location = New System.Drawing.Point(86, 18)
        Me.lblTFFontString.Margin = New System.Windows.Forms.Padding(3)
        Me.lblTFFontString.Name = "lblTFFontString"
        Me.lblTFFontString.Size = New System.Drawing.Size(334, 22)
        Me.lblTFFontString.TabIndex = 322
        Me.lblTFFontString.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTFFont
        '
        Me.lblTFFont.AutoSize = True
        Me.lblTFFont.Location = New System.Drawing.Point(6, 23)
        Me.lblTFFont.Name = "lblTFFont"
        Me.lblTFFont.Size = New System.Drawing.Size(38, 12)
        Me.lblTFFont.TabIndex = 321
        Me.lblTFFont.Text = "フォント"
        '
        'grpTOffset
        '
        Me.grpTOffset.Controls.Add(Me.nudTOY)
        Me.grpTOffset.Controls.Add(Me.nudTOX)
        Me.grpTOffset.Controls.Add(Me.lblTOY)
        Me.grpTOffset.Controls.Add(Me.lblTOX)
        Me.grpTOffset.Location = New System.Drawing.Point(19, 19)
        Me.grpTOffset.Name = "grpTOffset"
        Me.grpTOffset.Size = New System.Drawing.Size(104, 72)
        Me.grpTOffset.TabIndex = 300
        Me.grpTOffset.TabStop = False
        Me.grpTOffset.Text = "オフセット"
        '
        'nudTOY
        '
        Me.nudTOY.Location = New System.Drawing.Point(41, 43)
        Me.nudTOY.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.nudTOY.Minimum = New Decimal(New Integer() {999, 0, 0, -2147483648})
        Me.nudTOY.Name = "nudTOY"
        Me.nudTOY.Size = New System.Drawing.Size(48, 19)
        Me.nudTOY.TabIndex = 304
        Me.nudTOY.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'nudTOX
        '
        Me.nudTOX.Location = New System.Drawing.Point(41, 18)
        Me.nudTOX.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.nudTOX.Minimum = New Decimal(New Integer() {999, 0, 0, -2147483648})
        Me.nudTOX.Name = "nudTOX"
        Me.nudTOX.Size = New System.Drawing.Size(48, 19)
        Me.nudTOX.TabIndex = 302
        Me.nudTOX.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblTOY
        '
        Me.lblTOY.AutoSize = True
        Me.lblTOY.Location = New System.Drawing.Point(6, 45)
        Me.lblTOY.Name = "lblTOY"
        Me.lblTOY.Size = New System.Drawing.Size(12, 12)
        Me.lblTOY.TabIndex = 303
        Me.lblTOY.Text = "Y"
        '
        'lblTOX
        '
        Me.lblTOX.AutoSize = True
        Me.lblTOX.Location = New System.Drawing.Point(6, 20)
        Me.lblTOX.Name = "lblTOX"
        Me.lblTOX.Size = New System.Drawing.Size(12, 12)
        Me.lblTOX.TabIndex = 301
        Me.lblTOX.Text = "X"
        '
        'tpLupe
        '
        Me.tpLupe.Controls.Add(Me.grpLVoption)
        Me.tpLupe.Controls.Add(Me.grpLOffset)
        Me.tpLupe.Controls.Add(Me.grpLZoom)
        Me.tpLupe.Controls.Add(Me.grpLFormat)
        Me.tpLupe.Controls.Add(Me.grpLColorFilter)
        Me.tpLupe.Controls.Add(Me.grpLSize)
        Me.tpLupe.Controls.Add(Me.grpLType)
        Me.tpLupe.Location = New System.Drawing.Point(4, 22)
        Me.tpLupe.Name = "tpLupe"
        Me.tpLupe.Padding = New System.Windows.Forms.Padding(16)
        Me.tpLupe.Size = New System.Drawing.Size(656, 406)
        Me.tpLupe.TabIndex = 3
        Me.tpLupe.Text = "ルーペ"
        Me.tpLupe.UseVisualStyleBackColor = True
        '
        'grpLVoption
        '
        Me.grpLVoption.Controls.Add(Me.lblLVMsec)
        Me.grpLVoption.Controls.Add(Me.chkLVTopMost)
        Me.grpLVoption.Controls.Add(Me.chkLVSaveBounds)
        Me.grpLVoption.Controls.Add(Me.nudLVInterval)
        Me.grpLVoption.Controls.Add(Me.chkLVInterval)
        Me.grpLVoption.Location = New System.Drawing.Point(152, 19)
        Me.grpLVoption.Name = "grpLVoption"
        Me.grpLVoption.Size = New System.Drawing.Size(485, 88)
        Me.grpLVoption.TabIndex = 440
        Me.grpLVoption.TabStop = False
        Me.grpLVoption.Text = "表示オプション"
        '
        'lblLVMsec
        '
        Me.lblLVMsec.AutoSize = True
        Me.lblLVMsec.Location = New System.Drawing.Point(184, 41)
        Me.lblLVMsec.Name = "lblLVMsec"
        Me.lblLVMsec.Size = New System.Drawing.Size(31, 12)
        Me.lblLVMsec.TabIndex = 444
        Me.lblLVMsec.Text = "ミリ秒"
        '
        'chkLVTopMost
        '
        Me.chkLVTopMost.AutoSize = True
        Me.chkLVTopMost.Location = New System.Drawing.Point(6, 18)
        Me.chkLVTopMost.Name = "chkLVTopMost"
        Me.chkLVTopMost.Size = New System.Drawing.Size(102, 16)
        Me.chkLVTopMost.TabIndex = 441
        Me.chkLVTopMost.Text = "常に手前に表示"
        Me.chkLVTopMost.UseVisualStyleBackColor = True
        '
        'chkLVSaveBounds
        '
        Me.chkLVSaveBounds.AutoSize = True
        Me.chkLVSaveBounds.Location = New System.Drawing.Point(6, 64)
        Me.chkLVSaveBounds.Name = "chkLVSaveBounds"
        Me.chkLVSaveBounds.Size = New System.Drawing.Size(118, 16)
        Me.chkLVSaveBounds.TabIndex = 445
        Me.chkLVSaveBounds.Text = "位置とサイズを記憶"
        Me.chkLVSaveBounds.UseVisualStyleBackColor = True
        '
        'nudLVInterval
        '
        Me.nudLVInterval.Location = New System.Drawing.Point(130, 39)
        Me.nudLVInterval.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.nudLVInterval.Minimum = New Decimal(New Integer() {100, 0, 0, 0})
        Me.nudLVInterval.Name = "nudLVInterval"
        Me.nudLVInterval.Size = New System.Drawing.Size(48, 19)
        Me.nudLVInterval.TabIndex = 443
        Me.nudLVInterval.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudLVInterval.Value = New Decimal(New Integer() {9999, 0, 0, 0})
        '
        'chkLVInterval
        '
        Me.chkLVInterval.AutoSize = True
        Me.chkLVInterval.Location = New System.Drawing.Point(6, 40)
        Me.chkLVInterval.Name = "chkLVInterval"
        Me.chkLVInterval.Size = New System.Drawing.Size(72, 16)
        Me.chkLVInterval.TabIndex = 442
        Me.chkLVInterval.Text = "更新間隔"
        Me.chkLVInterval.UseVisualStyleBackColor = True
        '
        'grpLOffset
        '
        Me.grpLOffset.Controls.Add(Me.nudLOY)
        Me.grpLOffset.Controls.Add(Me.nudLOX)
        Me.grpLOffset.Controls.Add(Me.lblLOY)
        Me.grpLOffset.Controls.Add(Me.lblLOX)
        Me.grpLOffset.Location = New System.Drawing.Point(19, 159)
        Me.grpLOffset.Name = "grpLOffset"
        Me.grpLOffset.Size = New System.Drawing.Size(104, 72)
        Me.grpLOffset.TabIndex = 420
        Me.grpLOffset.TabStop = False
        Me.grpLOffset.Text = "オフセット"
        '
        'nudLOY
        '
        Me.nudLOY.Location = New System.Drawing.Point(41, 43)
        Me.nudLOY.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.nudLOY.Minimum = New Decimal(New Integer() {999, 0, 0, -2147483648})
        Me.nudLOY.Name = "nudLOY"
        Me.nudLOY.Size = New System.Drawing.Size(48, 19)
        Me.nudLOY.TabIndex = 424
        Me.nudLOY.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudLOY.Value = New Decimal(New Integer() {99, 0, 0, -2147483648})
        '
        'nudLOX
        '
        Me.nudLOX.Location = New System.Drawing.Point(41, 18)
        Me.nudLOX.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.nudLOX.Minimum = New Decimal(New Integer() {999, 0, 0, -2147483648})
        Me.nudLOX.Name = "nudLOX"
        Me.nudLOX.Size = New System.Drawing.Size(48, 19)
        Me.nudLOX.TabIndex = 422
        Me.nudLOX.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblLOY
        '
        Me.lblLOY.AutoSize = True
        Me.lblLOY.Location = New System.Drawing.Point(6, 45)
        Me.lblLOY.Name = "lblLOY"
        Me.lblLOY.Size = New System.Drawing.Size(12, 12)
        Me.lblLOY.TabIndex = 423
        Me.lblLOY.Text = "Y"
        '
        'lblLOX
        '
        Me.lblLOX.AutoSize = True
        Me.lblLOX.Location = New System.Drawing.Point(6, 20)
        Me.lblLOX.Name = "lblLOX"
        Me.lblLOX.Size = New System.Drawing.Size(12, 12)
        Me.lblLOX.TabIndex = 421
        Me.lblLOX.Text = "X"
        '
        'grpLZoom
        '
        Me.grpLZoom.Controls.Add(Me.chkLZGrid)
        Me.grpLZoom.Controls.Add(Me.nudLZZoom)
        Me.grpLZoom.Controls.Add(Me.lblLZZoom)
        Me.grpLZoom.Location = New System.Drawing.Point(19, 89)
        Me.grpLZoom.Name = "grpLZoom"
        Me.grpLZoom.Size = New System.Drawing.Size(104, 64)
        Me.grpLZoom.TabIndex = 410
        Me.grpLZoom.TabStop = False
        Me.grpLZoom.Text = "倍率"
        '
        'chkLZGrid
        '
        Me.chkLZGrid.AutoSize = True
        Me.chkLZGrid.Location = New System.Drawing.Point(8, 43)
        Me.chkLZGrid.Name = "chkLZGrid"
        Me.chkLZGrid.Size = New System.Drawing.Size(68, 16)
        Me.chkLZGrid.TabIndex = 413
        Me.chkLZGrid.Text = "グリッド線"
        Me.chkLZGrid.UseVisualStyleBackColor = True
        '
        'nudLZZoom
        '
        Me.nudLZZoom.Location = New System.Drawing.Point(41, 18)
        Me.nudLZZoom.Maximum = New Decimal(New Integer() {32, 0, 0, 0})
        Me.nudLZZoom.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudLZZoom.Name = "nudLZZoom"
        Me.nudLZZoom.Size = New System.Drawing.Size(48, 19)
        Me.nudLZZoom.TabIndex = 412
        Me.nudLZZoom.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudLZZoom.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblLZZoom
        '
        Me.lblLZZoom.AutoSize = True
        Me.lblLZZoom.Location = New System.Drawing.Point(6, 20)
        Me.lblLZZoom.Name = "lblLZZoom"
        Me.lblLZZoom.Size = New System.Drawing.Size(29, 12)
        Me.lblLZZoom.TabIndex = 411
        Me.lblLZZoom.Text = "倍率"
        '
        'grpLFormat
        '
        Me.grpLFormat.Controls.Add(Me.txtLFNormal)
        Me.grpLFormat.Controls.Add(Me.lblLFDrag)
        Me.grpLFormat.Controls.Add(Me.txtLFDrag)
        Me.grpLFormat.Controls.Add(Me.lblLFNormal)
        Me.grpLFormat.Location = New System.Drawing.Point(152, 113)
        Me.grpLFormat.Name = "grpLFormat"
        Me.grpLFormat.Size = New System.Drawing.Size(485, 72)
        Me.grpLFormat.TabIndex = 450
        Me.grpLFormat.TabStop = False
        Me.grpLFormat.Text = "書式"
        '
        'txtLFNormal
        '
        Me.txtLFNormal.Location = New System.Drawing.Point(86, 18)
        Me.txtLFNormal.Name = "txtLFNormal"
        Me.txtLFNormal.Size = New System.Drawing.Size(334, 19)
        Me.txtLFNormal.TabIndex = 452
        '
        'lblLFDrag
        '
        Me.lblLFDrag.AutoSize = True
        Me.lblLFDrag.Location = New System.Drawing.Point(6, 46)
        Me.lblLFDrag.Name = "lblLFDrag"
        Me.lblLFDrag.Size = New System.Drawing.Size(74, 12)
        Me.lblLFDrag.TabIndex = 453
        Me.lblLFDrag.Text = "ドラッグ時書式"
        '
        'txtLFDrag
        '
        Me.txtLFDrag.Location = New System.Drawing.Point(86, 43)
        Me.txtLFDrag.Name = "txtLFDrag"
        Me.txtLFDrag.Size = New System.Drawing.Size(334, 19)
        Me.txtLFDrag.TabIndex = 454
        '
        'lblLFNormal
        '
        Me.lblLFNormal.AutoSize = True
        Me.lblLFNormal.Location = New System.Drawing.Point(6, 21)
        Me.lblLFNormal.Name = "lblLFNormal"
        Me.lblLFNormal.Size = New System.Drawing.Size(65, 12)
        Me.lblLFNormal.TabIndex = 451
        Me.lblLFNormal.Text = "通常時書式"
        '
        'grpLColorFilter
        '
        Me.grpLColorFilter.Controls.Add(Me.lblLCCustom)
        Me.grpLColorFilter.Controls.Add(Me.lblLCPreset)
        Me.grpLColorFilter.Controls.Add(Me.cboLCPreset)
        Me.grpLColorFilter.Controls.Add(Me.lblLCMCw)
        Me.grpLColorFilter.Controls.Add(Me.lblLCMRA)
        Me.grpLColorFilter.Controls.Add(Me.lblLCMCA)
        Me.grpLColorFilter.Controls.Add(Me.lblLCMRB)
        Me.grpLColorFilter.Controls.Add(Me.lblLCMRG)
        Me.grpLColorFilter.Controls.Add(Me.lblLCMCB)
        Me.grpLColorFilter.Controls.Add(Me.lblLCMCG)
        Me.grpLColorFilter.Controls.Add(Me.txtLCMat44)
        Me.grpLColorFilter.Controls.Add(Me.txtLCMat34)
        Me.grpLColorFilter.Controls.Add(Me.txtLCMat24)
        Me.grpLColorFilter.Controls.Add(Me.txtLCMat14)
        Me.grpLColorFilter.Controls.Add(Me.txtLCMat04)
        Me.grpLColorFilter.Controls.Add(Me.txtLCMat43)
        Me.grpLColorFilter.Controls.Add(Me.txtLCMat33)
        Me.grpLColorFilter.Controls.Add(Me.txtLCMat23)
        Me.grpLColorFilter.Controls.Add(Me.txtLCMat13)
        Me.grpLColorFilter.Controls.Add(Me.txtLCMat03)
        Me.grpLColorFilter.Controls.Add(Me.txtLCMat42)
        Me.grpLColorFilter.Controls.Add(Me.txtLCMat32)
        Me.grpLColorFilter.Controls.Add(Me.txtLCMat22)
        Me.grpLColorFilter.Controls.Add(Me.txtLCMat12)
        Me.grpLColorFilter.Controls.Add(Me.txtLCMat02)
        Me.grpLColorFilter.Controls.Add(Me.txtLCMat41)
        Me.grpLColorFilter.Controls.Add(Me.txtLCMat31)
        Me.grpLColorFilter.Controls.Add(Me.txtLCMat21)
        Me.grpLColorFilter.Controls.Add(Me.txtLCMat11)
        Me.grpLColorFilter.Controls.Add(Me.txtLCMat01)
        Me.grpLColorFilter.Controls.Add(Me.txtLCMat40)
        Me.grpLColorFilter.Controls.Add(Me.txtLCMat30)
        Me.grpLColorFilter.Controls.Add(Me.txtLCMat20)
        Me.grpLColorFilter.Controls.Add(Me.txtLCMat10)
        Me.grpLColorFilter.Controls.Add(Me.lblLCMRR)
        Me.grpLColorFilter.Controls.Add(Me.lblLCMCR)
        Me.grpLColorFilter.Controls.Add(Me.txtLCMat00)
        Me.grpLColorFilter.Controls.Add(Me.cmdLCInit)
        Me.grpLColorFilter.Location = New System.Drawing.Point(152, 191)
        Me.grpLColorFilter.Name = "grpLColorFilter"
        Me.grpLColorFilter.Size = New System.Drawing.Size(485, 196)
        Me.grpLColorFilter.TabIndex = 460
        Me.grpLColorFilter.TabStop = False
        Me.grpLColorFilter.Text = "カラーフィルター"
        '
        'lblLCCustom
        '
        Me.lblLCCustom.AutoSize = True
        Me.lblLCCustom.Location = New System.Drawing.Point(6, 62)
        Me.lblLCCustom.Name = "lblLCCustom"
        Me.lblLCCustom.Size = New System.Drawing.Size(41, 12)
        Me.lblLCCustom.TabIndex = 463
        Me.lblLCCustom.Text = "カスタム"
        '
        'lblLCPreset
        '
        Me.lblLCPreset.AutoSize = True
        Me.lblLCPreset.Location = New System.Drawing.Point(6, 20)
        Me.lblLCPreset.Name = "lblLCPreset"
        Me.lblLCPreset.Size = New System.Drawing.Size(46, 12)
        Me.lblLCPreset.TabIndex = 461
        Me.lblLCPreset.Text = "プリセット"
        '
        'cboLCPreset
        '
        Me.cboLCPreset.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLCPreset.FormattingEnabled = True
        Me.cboLCPreset.Location = New System.Drawing.Point(86, 17)
        Me.cboLCPreset.Name = "cboLCPreset"
        Me.cboLCPreset.Size = New System.Drawing.Size(264, 20)
        Me.cboLCPreset.TabIndex = 462
        '
        'lblLCMCw
        '
        Me.lblLCMCw.Location = New System.Drawing.Point(300, 40)
        Me.lblLCMCw.Name = "lblLCMCw"
        Me.lblLCMCw.Size = New System.Drawing.Size(48, 16)
        Me.lblLCMCw.TabIndex = 468
        Me.lblLCMCw.Text = "w"
        Me.lblLCMCw.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblLCMRA
        '
        Me.lblLCMRA.Location = New System.Drawing.Point(64, 135)
        Me.lblLCMRA.Name = "lblLCMRA"
        Me.lblLCMRA.Size = New System.Drawing.Size(16, 16)
        Me.lblLCMRA.TabIndex = 487
        Me.lblLCMRA.Text = "A'"
        Me.lblLCMRA.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblLCMCA
        '
        Me.lblLCMCA.Location = New System.Drawing.Point(246, 40)
        Me.lblLCMCA.Name = "lblLCMCA"
        Me.lblLCMCA.Size = New System.Drawing.Size(48, 16)
        Me.lblLCMCA.TabIndex = 467
        Me.lblLCMCA.Text = "A"
        Me.lblLCMCA.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblLCMRB
        '
        Me.lblLCMRB.Location = New System.Drawing.Point(64, 110)
        Me.lblLCMRB.Name = "lblLCMRB"
        Me.lblLCMRB.Size = New System.Drawing.Size(16, 16)
        Me.lblLCMRB.TabIndex = 481
        Me.lblLCMRB.Text = "B'"
        Me.lblLCMRB.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblLCMRG
        '
        Me.lblLCMRG.Location = New System.Drawing.Point(64, 85)
        Me.lblLCMRG.Name = "lblLCMRG"
        Me.lblLCMRG.Size = New System.Drawing.Size(16, 16)
        Me.lblLCMRG.TabIndex = 475
        Me.lblLCMRG.Text = "G'"
        Me.lblLCMRG.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblLCMCB
        '
        Me.lblLCMCB.Location = New System.Drawing.Point(192, 40)
        Me.lblLCMCB.Name = "lblLCMCB"
        Me.lblLCMCB.Size = New System.Drawing.Size(48, 16)
        Me.lblLCMCB.TabIndex = 466
        Me.lblLCMCB.Text = "B"
        Me.lblLCMCB.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblLCMCG
        '
        Me.lblLCMCG.Location = New System.Drawing.Point(138, 40)
        Me.lblLCMCG.Name = "lblLCMCG"
        Me.lblLCMCG.Size = New System.Drawing.Size(48, 16)
        Me.lblLCMCG.TabIndex = 465
        Me.lblLCMCG.Text = "G"
        Me.lblLCMCG.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblLCMRR
        '
        Me.lblLCMRR.Location = New System.Drawing.Point(64, 60)
        Me.lblLCMRR.Name = "lblLCMRR"
        Me.lblLCMRR.Size = New System.Drawing.Size(16, 16)
        Me.lblLCMRR.TabIndex = 469
        Me.lblLCMRR.Text = "R'"
        Me.lblLCMRR.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblLCMCR
        '
        Me.lblLCMCR.Location = New System.Drawing.Point(84, 40)
        Me.lblLCMCR.Name = "lblLCMCR"
        Me.lblLCMCR.Size = New System.Drawing.Size(48, 16)
        Me.lblLCMCR.TabIndex = 464
        Me.lblLCMCR.Text = "R"
        Me.lblLCMCR.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmdLCInit
        '
        Me.cmdLCInit.Location = New System.Drawing.Point(356, 157)
        Me.cmdLCInit.Name = "cmdLCInit"
        Me.cmdLCInit.Size = New System.Drawing.Size(60, 22)
        Me.cmdLCInit.TabIndex = 498
        Me.cmdLCInit.Text = "初期値"
        Me.cmdLCInit.UseVisualStyleBackColor = True
        '
        'grpLSize
        '
        Me.grpLSize.Controls.Add(Me.nudLSHeight)
        Me.grpLSize.Controls.Add(Me.nudLSWidth)
        Me.grpLSize.Controls.Add(Me.lblLSHeight)
        Me.grpLSize.Controls.Add(Me.lblLSWidth)
        Me.grpLSize.Location = New System.Drawing.Point(19, 237)
        Me.grpLSize.Name = "grpLSize"
        Me.grpLSize.Size = New System.Drawing.Size(104, 72)
        Me.grpLSize.TabIndex = 430
        Me.grpLSize.TabStop = False
        Me.grpLSize.Text = "サイズ"
        '
        'nudLSHeight
        '
        Me.nudLSHeight.Location = New System.Drawing.Point(41, 43)
        Me.nudLSHeight.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.nudLSHeight.Minimum = New Decimal(New Integer() {32, 0, 0, 0})
        Me.nudLSHeight.Name = "nudLSHeight"
        Me.nudLSHeight.Size = New System.Drawing.Size(48, 19)
        Me.nudLSHeight.TabIndex = 434
        Me.nudLSHeight.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudLSHeight.Value = New Decimal(New Integer() {9999, 0, 0, 0})
        '
        'nudLSWidth
        '
        Me.nudLSWidth.Location = New System.Drawing.Point(41, 18)
        Me.nudLSWidth.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.nudLSWidth.Minimum = New Decimal(New Integer() {160, 0, 0, 0})
        Me.nudLSWidth.Name = "nudLSWidth"
        Me.nudLSWidth.Size = New System.Drawing.Size(48, 19)
        Me.nudLSWidth.TabIndex = 432
        Me.nudLSWidth.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudLSWidth.Value = New Decimal(New Integer() {9999, 0, 0, 0})
        '
        'lblLSHeight
        '
        Me.lblLSHeight.AutoSize = True
        Me.lblLSHeight.Location = New System.Drawing.Point(6, 45)
        Me.lblLSHeight.Name = "lblLSHeight"
        Me.lblLSHeight.Size = New System.Drawing.Size(25, 12)
        Me.lblLSHeight.TabIndex = 433
        Me.lblLSHeight.Text = "高さ"
        '
        'lblLSWidth
        '
        Me.lblLSWidth.AutoSize = True
        Me.lblLSWidth.Location = New System.Drawing.Point(6, 20)
        Me.lblLSWidth.Name = "lblLSWidth"
        Me.lblLSWidth.Size = New System.Drawing.Size(29, 12)
        Me.lblLSWidth.TabIndex = 431
        Me.lblLSWidth.Text = "横幅"
        '
        'grpLType
        '
        Me.grpLType.Controls.Add(Me.radLTWindow)
        Me.grpLType.Controls.Add(Me.radLTFollow)
        Me.grpLType.Location = New System.Drawing.Point(19, 19)
        Me.grpLType.Name = "grpLType"
        Me.grpLType.Size = New System.Drawing.Size(104, 64)
        Me.grpLType.TabIndex = 400
        Me.grpLType.TabStop = False
        Me.grpLType.Text = "表示タイプ"
        '
        'radLTWindow
        '
        Me.radLTWindow.AutoSize = True
        Me.radLTWindow.Location = New System.Drawing.Point(6, 40)
        Me.radLTWindow.Name = "radLTWindow"
        Me.radLTWindow.Size = New System.Drawing.Size(66, 16)
        Me.radLTWindow.TabIndex = 402
        Me.radLTWindow.TabStop = True
        Me.radLTWindow.Text = "ウィンドウ"
        Me.radLTWindow.UseVisualStyleBackColor = True
        '
        'radLTFollow
        '
        Me.radLTFollow.AutoSize = True
        Me.radLTFollow.Location = New System.Drawing.Point(6, 18)
        Me.radLTFollow.Name = "radLTFollow"
        Me.radLTFollow.Size = New System.Drawing.Size(85, 16)
        Me.radLTFollow.TabIndex = 401
        Me.radLTFollow.TabStop = True
        Me.radLTFollow.Text = "カーソル追従"
        Me.radLTFollow.UseVisualStyleBackColor = True
        '
        'tpHotkey
        '
        Me.tpHotkey.Controls.Add(Me.chkHLupe)
        Me.tpHotkey.Controls.Add(Me.chkHToolTip)
        Me.tpHotkey.Controls.Add(Me.chkHCursor)
        Me.tpHotkey.Controls.Add(Me.lblHTPlus)
        Me.tpHotkey.Controls.Add(Me.cboHTVKey)
        Me.tpHotkey.Controls.Add(Me.cboHTModi)
        Me.tpHotkey.Controls.Add(Me.lblHLPlus)
        Me.tpHotkey.Controls.Add(Me.cboHLVKey)
        Me.tpHotkey.Controls.Add(Me.cboHLModi)
        Me.tpHotkey.Controls.Add(Me.lblHCPlus)
        Me.tpHotkey.Controls.Add(Me.cboHCVKey)
        Me.tpHotkey.Controls.Add(Me.cboHCModi)
        Me.tpHotkey.Location = New System.Drawing.Point(4, 22)
        Me.tpHotkey.Name = "tpHotkey"
        Me.tpHotkey.Padding = New System.Windows.Forms.Padding(16)
        Me.tpHotkey.Size = New System.Drawing.Size(656, 406)
        Me.tpHotkey.TabIndex = 4
        Me.tpHotkey.Text = "ホットキー"
        Me.tpHotkey.UseVisualStyleBackColor = True
        '
        'chkHLupe
        '
        Me.chkHLupe.AutoSize = True
        Me.chkHLupe.Location = New System.Drawing.Point(19, 71)
        Me.chkHLupe.Name = "chkHLupe"
        Me.chkHLupe.Size = New System.Drawing.Size(54, 16)
        Me.chkHLupe.TabIndex = 521
        Me.chkHLupe.Text = "ルーペ"
        Me.chkHLupe.UseVisualStyleBackColor = True
        '
        'chkHToolTip
        '
        Me.chkHToolTip.AutoSize = True
        Me.chkHToolTip.Location = New System.Drawing.Point(19, 45)
        Me.chkHToolTip.Name = "chkHToolTip"
        Me.chkHToolTip.Size = New System.Drawing.Size(78, 16)
        Me.chkHToolTip.TabIndex = 511
        Me.chkHToolTip.Text = "ツールチップ"
        Me.chkHToolTip.UseVisualStyleBackColor = True
        '
        'chkHCursor
        '
        Me.chkHCursor.AutoSize = True
        Me.chkHCursor.Location = New System.Drawing.Point(19, 19)
        Me.chkHCursor.Name = "chkHCursor"
        Me.chkHCursor.Size = New System.Drawing.Size(86, 16)
        Me.chkHCursor.TabIndex = 501
        Me.chkHCursor.Text = "十字カーソル"
        Me.chkHCursor.UseVisualStyleBackColor = True
        '
        'lblHTPlus
        '
        Me.lblHTPlus.AutoSize = True
        Me.lblHTPlus.Location = New System.Drawing.Point(213, 46)
        Me.lblHTPlus.Name = "lblHTPlus"
        Me.lblHTPlus.Size = New System.Drawing.Size(11, 12)
        Me.lblHTPlus.TabIndex = 513
        Me.lblHTPlus.Text = "+"
        '
        'cboHTVKey
        '
        Me.cboHTVKey.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboHTVKey.FormattingEnabled = True
        Me.cboHTVKey.Location = New System.Drawing.Point(230, 43)
        Me.cboHTVKey.Name = "cboHTVKey"
        Me.cboHTVKey.Size = New System.Drawing.Size(48, 20)
        Me.cboHTVKey.TabIndex = 514
        '
        'cboHTModi
        '
        Me.cboHTModi.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboHTModi.FormattingEnabled = True
        Me.cboHTModi.Location = New System.Drawing.Point(111, 43)
        Me.cboHTModi.Name = "cboHTModi"
        Me.cboHTModi.Size = New System.Drawing.Size(96, 20)
        Me.cboHTModi.TabIndex = 512
        '
        'lblHLPlus
        '
        Me.lblHLPlus.AutoSize = True
        Me.lblHLPlus.Location = New System.Drawing.Point(213, 72)
        Me.lblHLPlus.Name = "lblHLPlus"
        Me.lblHLPlus.Size = New System.Drawing.Size(11, 12)
        Me.lblHLPlus.TabIndex = 523
        Me.lblHLPlus.Text = "+"
        '
        'cboHLVKey
        '
        Me.cboHLVKey.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboHLVKey.FormattingEnabled = True
        Me.cboHLVKey.Location = New System.Drawing.Point(230, 69)
        Me.cboHLVKey.Name = "cboHLVKey"
        Me.cboHLVKey.Size = New System.Drawing.Size(48, 20)
        Me.cboHLVKey.TabIndex = 524
        '
        'cboHLModi
        '
        Me.cboHLModi.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboHLModi.FormattingEnabled = True
        Me.cboHLModi.Location = New System.Drawing.Point(111, 69)
        Me.cboHLModi.Name = "cboHLModi"
        Me.cboHLModi.Size = New System.Drawing.Size(96, 20)
        Me.cboHLModi.TabIndex = 522
        '
        'lblHCPlus
        '
        Me.lblHCPlus.AutoSize = True
        Me.lblHCPlus.Location = New System.Drawing.Point(213, 20)
        Me.lblHCPlus.Name = "lblHCPlus"
        Me.lblHCPlus.Size = New System.Drawing.Size(11, 12)
        Me.lblHCPlus.TabIndex = 503
        Me.lblHCPlus.Text = "+"
        '
        'cboHCVKey
        '
        Me.cboHCVKey.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboHCVKey.FormattingEnabled = True
        Me.cboHCVKey.Location = New System.Drawing.Point(230, 17)
        Me.cboHCVKey.Name = "cboHCVKey"
        Me.cboHCVKey.Size = New System.Drawing.Size(48, 20)
        Me.cboHCVKey.TabIndex = 504
        '
        'cboHCModi
        '
        Me.cboHCModi.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboHCModi.FormattingEnabled = True
        Me.cboHCModi.Location = New System.Drawing.Point(111, 17)
        Me.cboHCModi.Name = "cboHCModi"
        Me.cboHCModi.Size = New System.Drawing.Size(96, 20)
        Me.cboHCModi.TabIndex = 502
        '
        'clCBCHColor
        '
        Me.clCBCHColor.BackColor = System.Drawing.Color.White
        Me.clCBCHColor.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.clCBCHColor.ForeColor = System.Drawing.Color.Black
        Me.clCBCHColor.Location = New System.Drawing.Point(41, 43)
        Me.clCBCHColor.Name = "clCBCHColor"
        Me.clCBCHColor.Size = New System.Drawing.Size(56, 22)
        Me.clCBCHColor.TabIndex = 255
        Me.clCBCHColor.Text = "FFFFFF"
        Me.clCBCHColor.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.clCBCHColor.Value = System.Drawing.Color.White
        '
        'clCBCVColor
        '
        Me.clCBCVColor.BackColor = System.Drawing.Color.White
        Me.clCBCVColor.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.clCBCVColor.ForeColor = System.Drawing.Color.Black
        Me.clCBCVColor.Location = New System.Drawing.Point(41, 15)
        Me.clCBCVColor.Name = "clCBCVColor"
        Me.clCBCVColor.Size = New System.Drawing.Size(56, 22)
        Me.clCBCVColor.TabIndex = 252
        Me.clCBCVColor.Text = "FFFFFF"
        Me.clCBCVColor.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.clCBCVColor.Value = System.Drawing.Color.White
        '
        'clCBIHColor
        '
        Me.clCBIHColor.BackColor = System.Drawing.Color.White
        Me.clCBIHColor.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.clCBIHColor.ForeColor = System.Drawing.Color.Black
        Me.clCBIHColor.Location = New System.Drawing.Point(130, 162)
        Me.clCBIHColor.Name = "clCBIHColor"
        Me.clCBIHColor.Size = New System.Drawing.Size(56, 22)
        Me.clCBIHColor.TabIndex = 275
        Me.clCBIHColor.Text = "FFFFFF"
        Me.clCBIHColor.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.clCBIHColor.Value = System.Drawing.Color.White
        '
        'clCBIVColor
        '
        Me.clCBIVColor.BackColor = System.Drawing.Color.White
        Me.clCBIVColor.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.clCBIVColor.ForeColor = System.Drawing.Color.Black
        Me.clCBIVColor.Location = New System.Drawing.Point(130, 65)
        Me.clCBIVColor.Name = "clCBIVColor"
        Me.clCBIVColor.Size = New System.Drawing.Size(56, 22)
        Me.clCBIVColor.TabIndex = 265
        Me.clCBIVColor.Text = "FFFFFF"
        Me.clCBIVColor.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.clCBIVColor.Value = System.Drawing.Color.White
        '
        'txtLCMat44
        '
        Me.txtLCMat44.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtLCMat44.Location = New System.Drawing.Point(302, 159)
        Me.txtLCMat44.MaxLength = 6
        Me.txtLCMat44.Name = "txtLCMat44"
        Me.txtLCMat44.Size = New System.Drawing.Size(48, 19)
        Me.txtLCMat44.TabIndex = 497
        Me.txtLCMat44.Text = "-9.999"
        Me.txtLCMat44.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtLCMat34
        '
        Me.txtLCMat34.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtLCMat34.Location = New System.Drawing.Point(248, 159)
        Me.txtLCMat34.MaxLength = 6
        Me.txtLCMat34.Name = "txtLCMat34"
        Me.txtLCMat34.Size = New System.Drawing.Size(48, 19)
        Me.txtLCMat34.TabIndex = 496
        Me.txtLCMat34.Text = "-9.999"
        Me.txtLCMat34.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtLCMat24
        '
        Me.txtLCMat24.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtLCMat24.Location = New System.Drawing.Point(194, 159)
        Me.txtLCMat24.MaxLength = 6
        Me.txtLCMat24.Name = "txtLCMat24"
        Me.txtLCMat24.Size = New System.Drawing.Size(48, 19)
        Me.txtLCMat24.TabIndex = 495
        Me.txtLCMat24.Text = "-9.999"
        Me.txtLCMat24.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtLCMat14
        '
        Me.txtLCMat14.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtLCMat14.Location = New System.Drawing.Point(140, 159)
        Me.txtLCMat14.MaxLength = 6
        Me.txtLCMat14.Name = "txtLCMat14"
        Me.txtLCMat14.Size = New System.Drawing.Size(48, 19)
        Me.txtLCMat14.TabIndex = 494
        Me.txtLCMat14.Text = "-9.999"
        Me.txtLCMat14.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtLCMat04
        '
        Me.txtLCMat04.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtLCMat04.Location = New System.Drawing.Point(86, 159)
        Me.txtLCMat04.MaxLength = 6
        Me.txtLCMat04.Name = "txtLCMat04"
        Me.txtLCMat04.Size = New System.Drawing.Size(48, 19)
        Me.txtLCMat04.TabIndex = 493
        Me.txtLCMat04.Text = "-9.999"
        Me.txtLCMat04.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtLCMat43
        '
        Me.txtLCMat43.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtLCMat43.Location = New System.Drawing.Point(302, 134)
        Me.txtLCMat43.MaxLength = 6
        Me.txtLCMat43.Name = "txtLCMat43"
        Me.txtLCMat43.Size = New System.Drawing.Size(48, 19)
        Me.txtLCMat43.TabIndex = 492
        Me.txtLCMat43.Text = "-9.999"
        Me.txtLCMat43.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtLCMat33
        '
        Me.txtLCMat33.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtLCMat33.Location = New System.Drawing.Point(248, 134)
        Me.txtLCMat33.MaxLength = 6
        Me.txtLCMat33.Name = "txtLCMat33"
        Me.txtLCMat33.Size = New System.Drawing.Size(48, 19)
        Me.txtLCMat33.TabIndex = 491
        Me.txtLCMat33.Text = "-9.999"
        Me.txtLCMat33.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtLCMat23
        '
        Me.txtLCMat23.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtLCMat23.Location = New System.Drawing.Point(194, 134)
        Me.txtLCMat23.MaxLength = 6
        Me.txtLCMat23.Name = "txtLCMat23"
        Me.txtLCMat23.Size = New System.Drawing.Size(48, 19)
        Me.txtLCMat23.TabIndex = 490
        Me.txtLCMat23.Text = "-9.999"
        Me.txtLCMat23.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtLCMat13
        '
        Me.txtLCMat13.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtLCMat13.Location = New System.Drawing.Point(140, 134)
        Me.txtLCMat13.MaxLength = 6
        Me.txtLCMat13.Name = "txtLCMat13"
        Me.txtLCMat13.Size = New System.Drawing.Size(48, 19)
        Me.txtLCMat13.TabIndex = 489
        Me.txtLCMat13.Text = "-9.999"
        Me.txtLCMat13.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtLCMat03
        '
        Me.txtLCMat03.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtLCMat03.Location = New System.Drawing.Point(86, 134)
        Me.txtLCMat03.MaxLength = 6
        Me.txtLCMat03.Name = "txtLCMat03"
        Me.txtLCMat03.Size = New System.Drawing.Size(48, 19)
        Me.txtLCMat03.TabIndex = 488
        Me.txtLCMat03.Text = "-9.999"
        Me.txtLCMat03.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtLCMat42
        '
        Me.txtLCMat42.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtLCMat42.Location = New System.Drawing.Point(302, 109)
        Me.txtLCMat42.MaxLength = 6
        Me.txtLCMat42.Name = "txtLCMat42"
        Me.txtLCMat42.Size = New System.Drawing.Size(48, 19)
        Me.txtLCMat42.TabIndex = 486
        Me.txtLCMat42.Text = "-9.999"
        Me.txtLCMat42.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtLCMat32
        '
        Me.txtLCMat32.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtLCMat32.Location = New System.Drawing.Point(248, 109)
        Me.txtLCMat32.MaxLength = 6
        Me.txtLCMat32.Name = "txtLCMat32"
        Me.txtLCMat32.Size = New System.Drawing.Size(48, 19)
        Me.txtLCMat32.TabIndex = 485
        Me.txtLCMat32.Text = "-9.999"
        Me.txtLCMat32.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtLCMat22
        '
        Me.txtLCMat22.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtLCMat22.Location = New System.Drawing.Point(194, 109)
        Me.txtLCMat22.MaxLength = 6
        Me.txtLCMat22.Name = "txtLCMat22"
        Me.txtLCMat22.Size = New System.Drawing.Size(48, 19)
        Me.txtLCMat22.TabIndex = 484
        Me.txtLCMat22.Text = "-9.999"
        Me.txtLCMat22.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtLCMat12
        '
        Me.txtLCMat12.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtLCMat12.Location = New System.Drawing.Point(140, 109)
        Me.txtLCMat12.MaxLength = 6
        Me.txtLCMat12.Name = "txtLCMat12"
        Me.txtLCMat12.Size = New System.Drawing.Size(48, 19)
        Me.txtLCMat12.TabIndex = 483
        Me.txtLCMat12.Text = "-9.999"
        Me.txtLCMat12.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtLCMat02
        '
        Me.txtLCMat02.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtLCMat02.Location = New System.Drawing.Point(86, 109)
        Me.txtLCMat02.MaxLength = 6
        Me.txtLCMat02.Name = "txtLCMat02"
        Me.txtLCMat02.Size = New System.Drawing.Size(48, 19)
        Me.txtLCMat02.TabIndex = 482
        Me.txtLCMat02.Text = "-9.999"
        Me.txtLCMat02.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtLCMat41
        '
        Me.txtLCMat41.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtLCMat41.Location = New System.Drawing.Point(302, 84)
        Me.txtLCMat41.MaxLength = 6
        Me.txtLCMat41.Name = "txtLCMat41"
        Me.txtLCMat41.Size = New System.Drawing.Size(48, 19)
        Me.txtLCMat41.TabIndex = 480
        Me.txtLCMat41.Text = "-9.999"
        Me.txtLCMat41.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtLCMat31
        '
        Me.txtLCMat31.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtLCMat31.Location = New System.Drawing.Point(248, 84)
        Me.txtLCMat31.MaxLength = 6
        Me.txtLCMat31.Name = "txtLCMat31"
        Me.txtLCMat31.Size = New System.Drawing.Size(48, 19)
        Me.txtLCMat31.TabIndex = 479
        Me.txtLCMat31.Text = "-9.999"
        Me.txtLCMat31.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtLCMat21
        '
        Me.txtLCMat21.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtLCMat21.Location = New System.Drawing.Point(194, 84)
        Me.txtLCMat21.MaxLength = 6
        Me.txtLCMat21.Name = "txtLCMat21"
        Me.txtLCMat21.Size = New System.Drawing.Size(48, 19)
        Me.txtLCMat21.TabIndex = 478
        Me.txtLCMat21.Text = "-9.999"
        Me.txtLCMat21.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtLCMat11
        '
        Me.txtLCMat11.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtLCMat11.Location = New System.Drawing.Point(140, 84)
        Me.txtLCMat11.MaxLength = 6
        Me.txtLCMat11.Name = "txtLCMat11"
        Me.txtLCMat11.Size = New System.Drawing.Size(48, 19)
        Me.txtLCMat11.TabIndex = 477
        Me.txtLCMat11.Text = "-9.999"
        Me.txtLCMat11.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtLCMat01
        '
        Me.txtLCMat01.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtLCMat01.Location = New System.Drawing.Point(86, 84)
        Me.txtLCMat01.MaxLength = 6
        Me.txtLCMat01.Name = "txtLCMat01"
        Me.txtLCMat01.Size = New System.Drawing.Size(48, 19)
        Me.txtLCMat01.TabIndex = 476
        Me.txtLCMat01.Text = "-9.999"
        Me.txtLCMat01.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtLCMat40
        '
        Me.txtLCMat40.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtLCMat40.Location = New System.Drawing.Point(302, 59)
        Me.txtLCMat40.MaxLength = 6
        Me.txtLCMat40.Name = "txtLCMat40"
        Me.txtLCMat40.Size = New System.Drawing.Size(48, 19)
        Me.txtLCMat40.TabIndex = 474
        Me.txtLCMat40.Text = "-9.999"
        Me.txtLCMat40.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtLCMat30
        '
        Me.txtLCMat30.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtLCMat30.Location = New System.Drawing.Point(248, 59)
        Me.txtLCMat30.MaxLength = 6
        Me.txtLCMat30.Name = "txtLCMat30"
        Me.txtLCMat30.Size = New System.Drawing.Size(48, 19)
        Me.txtLCMat30.TabIndex = 473
        Me.txtLCMat30.Text = "-9.999"
        Me.txtLCMat30.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtLCMat20
        '
        Me.txtLCMat20.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtLCMat20.Location = New System.Drawing.Point(194, 59)
        Me.txtLCMat20.MaxLength = 6
        Me.txtLCMat20.Name = "txtLCMat20"
        Me.txtLCMat20.Size = New System.Drawing.Size(48, 19)
        Me.txtLCMat20.TabIndex = 472
        Me.txtLCMat20.Text = "-9.999"
        Me.txtLCMat20.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtLCMat10
        '
        Me.txtLCMat10.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtLCMat10.Location = New System.Drawing.Point(140, 59)
        Me.txtLCMat10.MaxLength = 6
        Me.txtLCMat10.Name = "txtLCMat10"
        Me.txtLCMat10.Size = New System.Drawing.Size(48, 19)
        Me.txtLCMat10.TabIndex = 471
        Me.txtLCMat10.Text = "-9.999"
        Me.txtLCMat10.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtLCMat00
        '
        Me.txtLCMat00.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtLCMat00.Location = New System.Drawing.Point(86, 59)
        Me.txtLCMat00.MaxLength = 6
        Me.txtLCMat00.Name = "txtLCMat00"
        Me.txtLCMat00.Size = New System.Drawing.Size(48, 19)
        Me.txtLCMat00.TabIndex = 470
        Me.txtLCMat00.Text = "-9.999"
        Me.txtLCMat00.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'dlgConfig
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(688, 489)
        Me.Controls.Add(Me.tabctrlConfig)
        Me.Controls.Add(Me.tlpResult)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgConfig"
        Me.tlpResult.ResumeLayout(False)
        Me.tabctrlConfig.ResumeLayout(False)
        Me.tpGeneral.ResumeLayout(False)
        Me.tpGeneral.PerformLayout()
        Me.tpCursor.ResumeLayout(False)
        Me.tpCursor.PerformLayout()
        Me.grpCOpacity.ResumeLayout(False)
        Me.grpCOpacity.PerformLayout()
        CType(Me.tbCOpacity, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpCBColor.ResumeLayout(False)
        Me.grpCBColor.PerformLayout()
        Me.grpCWeight.ResumeLayout(False)
        Me.grpCWeight.PerformLayout()
        CType(Me.nudCWHorizontal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudCWVertical, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpCOffset.ResumeLayout(False)
        Me.grpCOffset.PerformLayout()
        CType(Me.nudCOHorizontal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudCOVertical, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpCVisible.ResumeLayout(False)
        Me.grpCVisible.PerformLayout()
        Me.grpCBImage.ResumeLayout(False)
        Me.grpCBImage.PerformLayout()
        Me.tbToolTip.ResumeLayout(False)
        Me.grpTOpacity.ResumeLayout(False)
        Me.grpTOpacity.PerformLayout()
        CType(Me.tbTOpacity, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpTFormat.ResumeLayout(False)
        Me.grpTFormat.PerformLayout()
        Me.grpTFSample.ResumeLayout(False)
        Me.grpTOffset.ResumeLayout(False)
        Me.grpTOffset.PerformLayout()
        CType(Me.nudTOY, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudTOX, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpLupe.ResumeLayout(False)
        Me.grpLVoption.ResumeLayout(False)
        Me.grpLVoption.PerformLayout()
        CType(Me.nudLVInterval, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpLOffset.ResumeLayout(False)
        Me.grpLOffset.PerformLayout()
        CType(Me.nudLOY, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudLOX, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpLZoom.ResumeLayout(False)
        Me.grpLZoom.PerformLayout()
        CType(Me.nudLZZoom, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpLFormat.ResumeLayout(False)
        Me.grpLFormat.PerformLayout()
        Me.grpLColorFilter.ResumeLayout(False)
        Me.grpLColorFilter.PerformLayout()
        Me.grpLSize.ResumeLayout(False)
        Me.grpLSize.PerformLayout()
        CType(Me.nudLSHeight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudLSWidth, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpLType.ResumeLayout(False)
        Me.grpLType.PerformLayout()
        Me.tpHotkey.ResumeLayout(False)
        Me.tpHotkey.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
