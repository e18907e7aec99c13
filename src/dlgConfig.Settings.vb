' Moves settings between a clsConfig object and the controls of this dialog, in both directions,
' and validates the input before anything is written back. InitControls fills the combo lists and
' tooltips once, and SetConfigInfo then pushes each section (line, tooltip, zoom window, hotkeys)
' into the controls. After each load step, and from the matching change handlers, a *Manage helper
' runs so that dependent controls follow the checkbox or radio state. Save runs CheckInput first
' and calls GetConfigInfo on _cnf.Item only when every check passes. The combo lists hold raw
' values (filter objects, modifier bit flags, key codes), and the Format handlers turn them into
' display text.
Option Strict On
Option Explicit On
Option Infer Off

Imports System.IO
Imports System.Drawing
Imports System.Drawing.Drawing2D


Partial Public Class dlgConfig
    Inherits System.Windows.Forms.Form

#Region "Event Handler"

#Region "Form Event Handler"

    ''' <summary>
    ''' チェックボックス「背景の透過色を使用」のチェック変更イベントハンドラ
    ''' </summary>
    Private Sub chkCBIHTransparent_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkCBIHTransparent.CheckedChanged
        ' Runs the same helper that SetConfigLine calls after loading, so the dependent controls
        ' end up in the same state whether the user changed the checkbox or the stored config did.
        chkCBIHTransparentManage()
    End Sub

    ''' <summary>
    ''' ボタン「プレビュー...」クリックイベントハンドラ (for CURSOR|SHAPE|BACKGROUND|IMAGE|VERTICAL Group)
    ''' </summary>
    Private Sub cmdCBIVPreviewDlg_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdCBIVPreviewDlg.Click
        ' The Using block disposes the preview dialog even if PreviewDialog throws.
        Using dlg As New dlgPreview
            Dim clr As Color = dlg.PreviewDialog(txtCBIVFname.Text)
            ' An empty Color means no colour was picked in the preview, so the current
            ' transparency colour stays as it is.
            If clr.IsEmpty = False Then
                clCBIVColor.Value = clr
            End If
        End Using
    End Sub

    ''' <summary>
    ''' ボタン「プレビュー...」クリックイベントハンドラ (for CURSOR|SHAPE|BACKGROUND|IMAGE|HORIZONTAL Group)
    ''' </summary>
    Private Sub cmdCBIHPreviewDlg_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdCBIHPreviewDlg.Click
        Using dlg As New dlgPreview
            Dim clr As Color = dlg.PreviewDialog(txtCBIHFname.Text)
            ' The horizontal-line counterpart of the vertical handler: only a non-empty result
            ' replaces the colour in clCBIHColor.
            If clr.IsEmpty = False Then
                clCBIHColor.Value = clr
            End If
        End Using
    End Sub

    ''' <summary>
    ''' 透過度変更スクロールイベントハンドラ (for TOOLTIP|OPACITY Group)
    ''' </summary>
    Private Sub tbTOpacity_Scroll(ByVal sender As Object, ByVal e As EventArgs) Handles tbTOpacity.Scroll
        ' Uses the same STR_FMT_OPACITY format as SetConfigToolTip, so the label reads the same
        ' after a scroll as after loading.
        lblTOpacity.Text = tbTOpacity.Value.ToString(STR_FMT_OPACITY)
    End Sub

    ''' <summary>
    ''' ラジオボタン「カーソル位置に追随する」チェック変更イベントハンドラ (for Zoom Window|TYPE Group)
    ''' </summary>
    Private Sub radLTFollow_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles radLTFollow.CheckedChanged
        ' WinForms raises CheckedChanged on both the radio being unchecked and the one being
        ' checked, so radLTypeManage runs twice per switch and must give the same result either
        ' way.
        radLTypeManage()
    End Sub

    ''' <summary>
    ''' ラジオボタン「指定位置に固定する」チェック変更イベントハンドラ (for Zoom Window|TYPE Group)
    ''' </summary>
    Private Sub radLTWindow_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles radLTWindow.CheckedChanged
        radLTypeManage()
    End Sub

    ''' <summary>
    ''' 時間(ミリ秒)指定有無変更イベントハンドラ (for Zoom Window|REFRESH Group)
    ''' </summary>
    Private Sub chkLVInterval_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkLVInterval.CheckedChanged
        chkLVIntervalManage()
    End Sub

    ''' <summary>
    ''' 色彩フィルタ選択リストボックスフォーマットイベントハンドラ (for Zoom Window|COLOR FILTER Group)
    ''' </summary>
    Private Sub cboLCPreset_Format(ByVal sender As Object, ByVal e As ListControlConvertEventArgs) Handles cboLCPreset.Format
        ' Every item in cboLCPreset is a clsConfigZoomColorFilter added in InitControls, and the
        ' list shows its Name; any other item type would make this cast throw.
        Dim cnf As clsConfigZoomColorFilter = CType(e.ListItem, clsConfigZoomColorFilter)
        e.Value = cnf.Name
    End Sub

    ''' <summary>
    ''' 変更チェックボックス「１：１座標表示ボタン」チェック変更イベントハンドラ (for HOTKEY|1:1 DISPLAY Group)
    ''' </summary>
    Private Sub chkHCursor_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkHCursor.CheckedChanged
        chkHCursorManage()
    End Sub

    ''' <summary>
    ''' 変更チェックボックス「座標テキスト表示ボタン」チェック変更イベントハンドラ (for HOTKEY|TEXT DISPLAY Group)
    ''' </summary>
    Private Sub chkHToolTip_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkHToolTip.CheckedChanged
        chkHToolTipManage()
    End Sub

    ''' <summary>
    ''' 変更チェックボックス「拡大鏡表示ボタン」チェック変更イベントハンドラ (for HOTKEY|MAGNIFER DISPLAY Group)
    ''' </summary>
    Private Sub chkHLupe_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkHLupe.CheckedChanged
        chkHLupeManage()
    End Sub

    ''' <summary>
    ''' 修飾キー選択コンボボックスフォーマットイベントハンドラ (for HOTKEY)
    ''' </summary>
    Private Sub cboHModi_Format(ByVal sender As Object, ByVal e As ListControlConvertEventArgs) Handles cboHCModi.Format, cboHTModi.Format, cboHLModi.Format
        ' DirectCast needs the boxed item to be exactly UInt32; no numeric conversion is done
        ' here.
        Dim val As UInt32 = DirectCast(e.ListItem, UInt32)
        Dim str As String = String.Empty

        ' The names are always built in the order Ctrl, Alt, Shift, whatever order the bits were
        ' combined in, and "+" is added only once something is already in str. For example,
        ' MOD_SHIFT Or MOD_CONTROL gives "Ctrl+Shift", and a value with none of the three bits
        ' gives an empty string.
        If (val And clsConfigHotKeyData.MOD_CONTROL) <> 0 Then
            If (String.IsNullOrEmpty(str) = False) Then str = str & "+"
            str = str & "Ctrl"
        End If

        If (val And clsConfigHotKeyData.MOD_ALT) <> 0 Then
            If (String.IsNullOrEmpty(str) = False) Then str = str & "+"
            str = str & "Alt"
        End If

        If (val And clsConfigHotKeyData.MOD_SHIFT) <> 0 Then
            If (String.IsNullOrEmpty(str) = False) Then str = str & "+"
            str = str & "Shift"
        End If

        e.Value = str
    End Sub

    ''' <summary>
    ''' 仮想キー選択コンボボックスフォーマットイベントハンドラ (for HOTKEY)
    ''' </summary>
    Private Sub cboHVKey_Format(ByVal sender As Object, ByVal e As ListControlConvertEventArgs) Handles cboHCVKey.Format, cboHTVKey.Format, cboHLVKey.Format
        Dim key As Keys = DirectCast(e.ListItem, Keys)

        ' Keys.D0 to Keys.D9 have the values 48 to 57, the character codes of '0' to '9', so Chr
        ' gives the bare digit where ToString would give "D5". Letters and function keys show
        ' their enum name, such as "A" or "F12".
        If (key >= Keys.D0 And key <= Keys.D9) Then
            e.Value = CStr(Chr(key))
        Else
            e.Value = key.ToString
        End If
    End Sub

    ''' <summary>
    ''' 色彩フィルタ選択リストボックスSelectedIndexChangedイベントハンドラ (for Zoom Window|COLOR FILTER Group)
    ''' </summary>
    Private Sub cboLCPreset_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cboLCPreset.SelectedIndexChanged
        ' The same helper runs after SetConfigZoomColorFilter selects a preset, so the matrix text
        ' boxes follow the selection in both cases.
        cboLCPresetManage()
    End Sub

    ''' <summary>
    ''' ボタン「初期化」クリックイベントハンドラ (for Zoom Window|COLOR FILTER Group)
    ''' </summary>
    Private Sub cmdLCInit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdLCInit.Click
        ' Only the custom preset can be reset. The matrix of clsColorFilterCollection.E is written
        ' into the text boxes only, and cf.Matrix itself changes only when GetConfigZoom parses
        ' those boxes on save.
        Dim cnf As clsConfigZoomColorFilter = CType(cboLCPreset.SelectedItem, clsConfigZoomColorFilter)
        If cnf IsNot Nothing AndAlso cnf.Id = clsColorFilterCollection.PRESET_CUSTOM Then
            SetConfigZoomColorMatrix(clsColorFilterCollection.E.Matrix)
        End If
    End Sub

#End Region

#End Region

#Region "Set data to Control Method"

    ''' <summary>
    ''' Fills the selectable values that the Set* and Get* methods match against, so it has to run
    ''' before SetConfigInfo selects stored values.
    ''' </summary>
    Private Sub InitControls()

        With cboCBackground.Items
            .Clear()
            .Add(CUSAGE_NONE) '1
            .Add(CUSAGE_IMAGE) '2
        End With

        ' The list items are the shared preset objects themselves, not copies. E comes first, and
        ' GetConfigZoom falls back to it when nothing is selected.
        With cboLCPreset.Items
            .Clear()
            .Add(clsColorFilterCollection.E)
            .Add(clsColorFilterCollection.Monochrome)
            .Add(clsColorFilterCollection.Sepia)
            .Add(clsColorFilterCollection.Protanopia)
            .Add(clsColorFilterCollection.Deuteranopia)
            .Add(clsColorFilterCollection.Tritanopia)
            .Add(clsColorFilterCollection.Custom)
        End With

        ' The seven entries are every non-empty combination of Ctrl, Alt and Shift. The three
        ' hotkey combos get identical lists, so a stored Modifiers value can be selected only if
        ' it equals one of these.
        With cboHCModi.Items
            .Clear()
            .Add(clsConfigHotKeyData.MOD_CONTROL)
            .Add(clsConfigHotKeyData.MOD_ALT)
            .Add(clsConfigHotKeyData.MOD_SHIFT)
            .Add(clsConfigHotKeyData.MOD_ALT Or clsConfigHotKeyData.MOD_CONTROL)
            .Add(clsConfigHotKeyData.MOD_SHIFT Or clsConfigHotKeyData.MOD_CONTROL)
            .Add(clsConfigHotKeyData.MOD_SHIFT Or clsConfigHotKeyData.MOD_ALT)
            .Add(clsConfigHotKeyData.MOD_SHIFT Or clsConfigHotKeyData.MOD_ALT Or clsConfigHotKeyData.MOD_CONTROL)
        End With

        With cboHTModi.Items
            .Clear()
            .Add(clsConfigHotKeyData.MOD_CONTROL)
            .Add(clsConfigHotKeyData.MOD_ALT)
            .Add(clsConfigHotKeyData.MOD_SHIFT)
            .Add(clsConfigHotKeyData.MOD_ALT Or clsConfigHotKeyData.MOD_CONTROL)
            .Add(clsConfigHotKeyData.MOD_SHIFT Or clsConfigHotKeyData.MOD_CONTROL)
            .Add(clsConfigHotKeyData.MOD_SHIFT Or clsConfigHotKeyData.MOD_ALT)
            .Add(clsConfigHotKeyData.MOD_SHIFT Or clsConfigHotKeyData.MOD_ALT Or clsConfigHotKeyData.MOD_CONTROL)
        End With

        With cboHLModi.Items
            .Clear()
            .Add(clsConfigHotKeyData.MOD_CONTROL)
            .Add(clsConfigHotKeyData.MOD_ALT)
            .Add(clsConfigHotKeyData.MOD_SHIFT)
            .Add(clsConfigHotKeyData.MOD_ALT Or clsConfigHotKeyData.MOD_CONTROL)
            .Add(clsConfigHotKeyData.MOD_SHIFT Or clsConfigHotKeyData.MOD_CONTROL)
            .Add(clsConfigHotKeyData.MOD_SHIFT Or clsConfigHotKeyData.MOD_ALT)
            .Add(clsConfigHotKeyData.MOD_SHIFT Or clsConfigHotKeyData.MOD_ALT Or clsConfigHotKeyData.MOD_CONTROL)
        End With

        ' The key lists hold Integer values taken from three contiguous Keys ranges: 10 digits, 26
        ' letters and 24 function keys, so each combo gets 60 entries. GetConfigHotKey reads them
        ' back with CInt.
        Dim key As Integer

        For key = Keys.D0 To Keys.D9
            cboHCVKey.Items.Add(key)
            cboHTVKey.Items.Add(key)
            cboHLVKey.Items.Add(key)
        Next

        For key = Keys.A To Keys.Z
            cboHCVKey.Items.Add(key)
            cboHTVKey.Items.Add(key)
            cboHLVKey.Items.Add(key)
        Next

        For key = Keys.F1 To Keys.F24
            cboHCVKey.Items.Add(key)
            cboHTVKey.Items.Add(key)
            cboHLVKey.Items.Add(key)
        Next

        ' Each label and its numeric box get the same nudGetToolTipMsg text, so hovering over
        ' either one shows the same hint.
        With ttConfig
            .SetToolTip(lblCOVertical, nudGetToolTipMsg(nudCOVertical))
            .SetToolTip(nudCOVertical, nudGetToolTipMsg(nudCOVertical))
            .SetToolTip(lblCOHorizontal, nudGetToolTipMsg(nudCOHorizontal))
            .SetToolTip(nudCOHorizontal, nudGetToolTipMsg(nudCOHorizontal))
            .SetToolTip(lblCWVertical, nudGetToolTipMsg(nudCWVertical))
            .SetToolTip(nudCWVertical, nudGetToolTipMsg(nudCWVertical))
            .SetToolTip(lblCWHorizontal, nudGetToolTipMsg(nudCWHorizontal))
            .SetToolTip(nudCWHorizontal, nudGetToolTipMsg(nudCWHorizontal))

            .SetToolTip(lblTOX, nudGetToolTipMsg(nudTOX))
            .SetToolTip(nudTOX, nudGetToolTipMsg(nudTOX))
            .SetToolTip(lblTOY, nudGetToolTipMsg(nudTOY))
            .SetToolTip(nudTOY, nudGetToolTipMsg(nudTOY))

            .SetToolTip(lblLZZoom, nudGetToolTipMsg(nudLZZoom))
            .SetToolTip(nudLZZoom, nudGetToolTipMsg(nudLZZoom))
            .SetToolTip(lblLOX, nudGetToolTipMsg(nudLOX))
            .SetToolTip(nudLOX, nudGetToolTipMsg(nudLOX))
            .SetToolTip(lblLOY, nudGetToolTipMsg(nudLOY))
            .SetToolTip(nudLOY, nudGetToolTipMsg(nudLOY))
            .SetToolTip(lblLSWidth, nudGetToolTipMsg(nudLSWidth))
            .SetToolTip(nudLSWidth, nudGetToolTipMsg(nudLSWidth))
            .SetToolTip(lblLSHeight, nudGetToolTipMsg(nudLSHeight))
            .SetToolTip(nudLSHeight, nudGetToolTipMsg(nudLSHeight))
            .SetToolTip(nudLVInterval, nudGetToolTipMsg(nudLVInterval))
            .SetToolTip(lblLVMsec, nudGetToolTipMsg(nudLVInterval))
        End With

    End Sub

    ''' <summary>
    ''' The enable flags are set first, then each section. Hotkeys go last because SetConfigHotKey
    ''' reads the HotKey of all three section objects.
    ''' </summary>
    Private Sub SetConfigInfo(ByVal cnf As clsConfig)
        With cnf
            chkGCursor.Checked = .Lines.Enabled
            chkGToolTip.Checked = .Tip.Enabled
            chkGLupe.Checked = .Lupe.Enabled
            chkGHotkey.Checked = .HotKeysEnabled

            SetConfigLine(.Lines)
            SetConfigToolTip(.Tip)
            SetConfigZoom(.Lupe)
            SetConfigHotKey(.Lines, .Tip, .Lupe)
        End With
    End Sub

    Private Sub SetConfigLine(ByVal cnf As clsConfigLine)
        With cnf

            ' An unknown TypeDisp shows the cross, which is the same fallback GetConfigLine uses
            ' when no radio is checked.
            Select Case .TypeDisp
                Case CLINE_CROSS
                    radCVCross.Checked = True
                Case CLINE_VERTICAL
                    radCVVertical.Checked = True
                Case CLINE_HORIZONTAL
                    radCVHorizontal.Checked = True
                Case Else
                    radCVCross.Checked = True
            End Select
            radCVTypeManage()

            ' NumericUpDown.Value and TrackBar.Value throw ArgumentOutOfRangeException when the
            ' stored value lies outside the control's Minimum and Maximum, so stored values must
            ' fit those ranges.
            nudCOVertical.Value = .Vert.Offset
            nudCOHorizontal.Value = .Horiz.Offset
            nudCWVertical.Value = .Vert.Weight
            nudCWHorizontal.Value = .Horiz.Weight
            tbCOpacity.Value = .Opacity
            lblCOpacity.Text = tbCOpacity.Value.ToString(STR_FMT_OPACITY)

            ' The stored value is matched against the items added in InitControls. CheckLine
            ' refuses to save while cboCBackground has no selected index.
            cboCBackground.SelectedItem = .TypeBackground
            cboCBackgroundManage()

            ' Both background colours are loaded whatever TypeDisp and background type are, so
            ' switching options in the dialog still shows the stored values.
            clCBCVColor.Value = .Vert.BackColor
            clCBCHColor.Value = .Horiz.BackColor

            With .Vert
                txtCBIVFname.Text = .BackgroundImageFile
                ' An empty TransparencyKey means transparency is off. This mirrors GetConfigLine,
                ' which writes Color.Empty when the checkbox is cleared.
                If .TransparencyKey = Color.Empty Then
                    chkCBIVTransparent.Checked = False
                    clCBIVColor.Value = Color.Empty
                Else
                    chkCBIVTransparent.Checked = True
                    clCBIVColor.Value = .TransparencyKey
                End If
                chkCBIVTransparentManage()
                chkCBIVRotate.Checked = .BackgroundImageRotate
            End With

            With .Horiz
                txtCBIHFname.Text = .BackgroundImageFile
                If .TransparencyKey = Color.Empty Then
                    chkCBIHTransparent.Checked = False
                    clCBIHColor.Value = Color.Empty
                Else
                    chkCBIHTransparent.Checked = True
                    clCBIHColor.Value = .TransparencyKey
                End If
                chkCBIHTransparentManage()
                chkCBIHRotate.Checked = .BackgroundImageRotate
            End With
        End With
    End Sub

    Private Sub SetConfigToolTip(ByVal cnf As clsConfigToolTip)
        With cnf
            ' The offsets widen implicitly from Integer to the Decimal Value of the numeric boxes.
            nudTOX.Value = .Offset.X
            nudTOY.Value = .Offset.Y

            tbTOpacity.Value = .Opacity
            lblTOpacity.Text = tbTOpacity.Value.ToString(STR_FMT_OPACITY)

            SetConfigToolTipFont(.ToolTipFont)

            txtTFNormal.Text = .CursorFormat.Format
            txtTFDrag.Text = .CursorFormat.DragFormat
        End With
    End Sub

    ''' <summary>
    ''' With a null font, the sample label keeps its current font, and that font is described
    ''' instead. The size is rounded with CInt, which rounds halves to even, so 10.5 pt shows as 10
    ''' and 11.5 pt as 12. Whether this label text is empty is what CheckToolTip and
    ''' GetConfigToolTip treat as "a font is chosen".
    ''' </summary>
    Private Sub SetConfigToolTipFont(ByVal fnt As Font)
        If fnt IsNot Nothing Then
            lblTFSSample.Font = fnt
        Else
            fnt = lblTFSSample.Font
        End If
        With fnt
            lblTFFontString.Text = String.Format(STR_FMT_FONT, .Name, CInt(.SizeInPoints))
        End With
    End Sub

    Private Sub SetConfigZoom(ByVal cnf As clsConfigZoom)
        With cnf
            ' Follow selects the window that moves with the cursor. Otherwise the window is fixed
            ' in place, and radLTypeManage sets the controls for that mode.
            If .Follow Then
                radLTFollow.Checked = True
            Else
                radLTWindow.Checked = True
            End If
            radLTypeManage()
            nudLZZoom.Value = .Zoom
            chkLZGrid.Checked = .Mesh

            ' Offsets apply only in follow mode, so fixed mode shows 0, the same value
            ' GetConfigZoom stores for it.
            If .Follow Then
                nudLOX.Value = .Offset.X
                nudLOY.Value = .Offset.Y
            Else
                nudLOX.Value = 0
                nudLOY.Value = 0
            End If

            nudLSWidth.Value = .ClientSize.Width
            nudLSHeight.Value = .ClientSize.Height

            chkLVTopMost.Checked = .TopMost
            ' A positive Interval means a custom refresh time. Zero or less leaves the checkbox
            ' clear and the box blank, and GetConfigZoom stores 0 again while it stays unchecked.
            If .Interval > 0 Then
                chkLVInterval.Checked = True
                nudLVInterval.Value = .Interval
            Else
                chkLVInterval.Checked = False
                nudLVInterval.Text = String.Empty
            End If
            chkLVIntervalManage()
            chkLVSaveBounds.Checked = .SaveBounds

            ' The cursor text formats belong to the fixed window only, so follow mode shows them
            ' blank.
            If .Follow Then
                txtLFNormal.Text = String.Empty
                txtLFDrag.Text = String.Empty
            Else
                txtLFNormal.Text = .CursorFormat.Format
                txtLFDrag.Text = .CursorFormat.DragFormat
            End If

            SetConfigZoomColorFilter(.ColorFilter)

        End With
    End Sub

    ''' <summary>
    ''' Matches presets by Id, not by reference, against the items in cboLCPreset. For the custom
    ''' preset, the stored matrix is assigned onto the shared Custom list item before it is
    ''' selected. If no Id matches, the selection is left as it was.
    ''' </summary>
    Private Sub SetConfigZoomColorFilter(ByVal cnf As clsConfigZoomColorFilter)
        For Each cf As clsConfigZoomColorFilter In cboLCPreset.Items
            If cf.Id = cnf.Id Then
                If cf.Id = clsColorFilterCollection.PRESET_CUSTOM Then
                    cf.Matrix = cnf.Matrix
                End If
                cboLCPreset.SelectedItem = cf
                cboLCPresetManage()
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' Needs a jagged matrix with at least 5 rows of at least 5 values. Each cell goes to the text
    ''' box at the same row and column of txtLCMat, formatted with STR_FMT_COLFIL.
    ''' </summary>
    Private Sub SetConfigZoomColorMatrix(ByVal mat As Single()())
        For row As Integer = 0 To 4
            For col As Integer = 0 To 4
                txtLCMat(row, col).Text = mat(row)(col).ToString(STR_FMT_COLFIL)
            Next
        Next
    End Sub

    ''' <summary>
    ''' For each of the three hotkeys, the combos are preselected only when the hotkey is enabled
    ''' and are cleared otherwise. The *Manage helper then runs after that hotkey's combos are set.
    ''' </summary>
    Private Sub SetConfigHotKey(ByVal lines As clsConfigLine, ByVal tip As clsConfigToolTip, ByVal lupe As clsConfigZoom)
        With lines.HotKey
            chkHCursor.Checked = .Enabled
            If chkHCursor.Checked Then
                cboHCModi.SelectedItem = .Modifiers
                cboHCVKey.SelectedItem = .VKey
            Else
                cboHCModi.SelectedItem = Nothing
                cboHCVKey.SelectedItem = Nothing
            End If
        End With
        chkHCursorManage()

        With tip.HotKey
            chkHToolTip.Checked = .Enabled
            If chkHToolTip.Checked Then
                cboHTModi.SelectedItem = .Modifiers
                cboHTVKey.SelectedItem = .VKey
            Else
                cboHTModi.SelectedItem = Nothing
                cboHTVKey.SelectedItem = Nothing
            End If
        End With
        chkHToolTipManage()

        With lupe.HotKey
            chkHLupe.Checked = .Enabled
            If chkHLupe.Checked Then
                cboHLModi.SelectedItem = .Modifiers
                cboHLVKey.SelectedItem = .VKey
            Else
                cboHLModi.SelectedItem = Nothing
                cboHLVKey.SelectedItem = Nothing
            End If
        End With
        chkHLupeManage()

    End Sub

#End Region

#Region "Get data from Control Method"

    ''' <summary>
    ''' Mirror of SetConfigInfo. It writes into cnf in place and is called only from Save after
    ''' CheckInput has passed.
    ''' </summary>
    Private Sub GetConfigInfo(ByVal cnf As clsConfig)
        With cnf
            .Lines.Enabled = chkGCursor.Checked
            .Tip.Enabled = chkGToolTip.Checked
            .Lupe.Enabled = chkGLupe.Checked
            .HotKeysEnabled = chkGHotkey.Checked
            GetConfigLine(.Lines)
            GetConfigToolTip(.Tip)
            GetConfigZoom(.Lupe)
            GetConfigHotKey(.Lines, .Tip, .Lupe)

        End With
    End Sub

    Private Sub GetConfigLine(ByVal cnf As clsConfigLine)
        With cnf

            ' If no radio is checked, the cross is stored, matching the fallback in SetConfigLine.
            If radCVCross.Checked Then
                .TypeDisp = CLINE_CROSS
            ElseIf radCVVertical.Checked Then
                .TypeDisp = CLINE_VERTICAL
            ElseIf radCVHorizontal.Checked Then
                .TypeDisp = CLINE_HORIZONTAL
            Else
                .TypeDisp = CLINE_CROSS
            End If


            ' Only the lines that are shown keep their entered values. A hidden line gets offset 0
            ' and weight 1, so a vertical-only setup stores Horiz.Offset = 0 and Horiz.Weight = 1.
            Select Case .TypeDisp
                Case CLINE_CROSS
                    .Vert.Offset = Convert.ToInt32(nudCOVertical.Value)
                    .Horiz.Offset = Convert.ToInt32(nudCOHorizontal.Value)

                    .Vert.Weight = Convert.ToInt32(nudCWVertical.Value)
                    .Horiz.Weight = Convert.ToInt32(nudCWHorizontal.Value)
                Case CLINE_VERTICAL
                    .Vert.Offset = Convert.ToInt32(nudCOVertical.Value)
                    .Horiz.Offset = 0

                    .Vert.Weight = Convert.ToInt32(nudCWVertical.Value)
                    .Horiz.Weight = 1
                Case CLINE_HORIZONTAL
                    .Vert.Offset = 0
                    .Horiz.Offset = Convert.ToInt32(nudCOHorizontal.Value)

                    .Vert.Weight = 1
                    .Horiz.Weight = Convert.ToInt32(nudCWHorizontal.Value)
            End Select
            .Opacity = tbCOpacity.Value

            ' Every background field is reset before the selected mode fills its own fields.
            ' Values from the other mode or from a hidden line never survive; for example,
            ' switching from image to colour clears both file names.
            .TypeBackground = CUSAGE_NONE

            With .Vert
                .BackColor = Color.Empty
                .BackgroundImageFile = String.Empty
                .TransparencyKey = Color.Empty
                .BackgroundImageRotate = False
            End With

            With .Horiz
                .BackColor = Color.Empty
                .BackgroundImageFile = String.Empty
                .TransparencyKey = Color.Empty
                .BackgroundImageRotate = False
            End With

            ' Reads as (SelectedItem Is Nothing) = False. With no selection, the cleared defaults
            ' and CUSAGE_NONE set above remain.
            If cboCBackground.SelectedItem Is Nothing = False Then
                .TypeBackground = CInt(cboCBackground.SelectedItem)

                Select Case .TypeBackground
                    Case CUSAGE_NONE
                        If .TypeDisp = CLINE_CROSS Or .TypeDisp = CLINE_VERTICAL Then
                            With .Vert
                                .BackColor = clCBCVColor.Value
                            End With
                        End If
                        If .TypeDisp = CLINE_CROSS Or .TypeDisp = CLINE_HORIZONTAL Then
                            With .Horiz
                                .BackColor = clCBCHColor.Value
                            End With
                        End If

                    ' In image mode, the chosen transparency colour is stored both as BackColor
                    ' and as TransparencyKey. With transparency off, both are Color.Empty.
                    Case CUSAGE_IMAGE
                        If .TypeDisp = CLINE_CROSS Or .TypeDisp = CLINE_VERTICAL Then
                            With .Vert
                                .BackgroundImageFile = txtCBIVFname.Text
                                If chkCBIVTransparent.Checked Then
                                    .BackColor = clCBIVColor.Value
                                    .TransparencyKey = clCBIVColor.Value
                                Else
                                    .BackColor = Color.Empty
                                    .TransparencyKey = Color.Empty
                                End If
                                .BackgroundImageRotate = chkCBIVRotate.Checked
                            End With
                        End If
                        If .TypeDisp = CLINE_CROSS Or .TypeDisp = CLINE_HORIZONTAL Then
                            With .Horiz
                                .BackgroundImageFile = txtCBIHFname.Text
                                If chkCBIHTransparent.Checked Then
                                    .BackColor = clCBIHColor.Value
                                    .TransparencyKey = clCBIHColor.Value
                                Else
                                    .BackColor = Color.Empty
                                    .TransparencyKey = Color.Empty
                                End If
                                .BackgroundImageRotate = chkCBIHRotate.Checked
                            End With
                        End If

                End Select
            End If
        End With
    End Sub

    Private Sub GetConfigToolTip(ByVal cnf As clsConfigToolTip)
        With cnf
            .Offset.X = Convert.ToInt32(nudTOX.Value)
            .Offset.Y = Convert.ToInt32(nudTOY.Value)
            .Opacity = tbTOpacity.Value
            ' The sample label's font is stored only while the font description is non-blank,
            ' which is the same test CheckToolTip applies.
            If String.IsNullOrWhiteSpace(lblTFFontString.Text) = False Then
                .ToolTipFont = lblTFSSample.Font
            Else
                .ToolTipFont = Nothing
            End If

            With .CursorFormat
                .Format = txtTFNormal.Text
                .DragFormat = txtTFDrag.Text
                ' UseDragFormat is derived rather than shown in the dialog: a drag format that is
                ' empty or whitespace only, such as "  ", turns it off.
                If String.IsNullOrWhiteSpace(.DragFormat) Then
                    .UseDragFormat = False
                Else
                    .UseDragFormat = True
                End If
            End With
        End With
    End Sub

    Private Sub GetConfigZoom(ByVal cnf As clsConfigZoom)
        With cnf
            ' If neither radio is checked, follow mode is stored, matching the default the load
            ' path assumes.
            If radLTFollow.Checked Then
                .Follow = True
            ElseIf radLTWindow.Checked Then
                .Follow = False
            Else
                .Follow = True
            End If

            .Zoom = Convert.ToInt32(nudLZZoom.Value)
            .Mesh = chkLZGrid.Checked

            If .Follow Then
                .Offset.X = Convert.ToInt32(nudLOX.Value)
                .Offset.Y = Convert.ToInt32(nudLOY.Value)
            Else
                .Offset.X = 0
                .Offset.Y = 0
            End If

            .ClientSize.Width = Convert.ToInt32(nudLSWidth.Value)
            .ClientSize.Height = Convert.ToInt32(nudLSHeight.Value)

            'チェックがない場合は決して前面にしない
            If .Follow = False Then
                .TopMost = chkLVTopMost.Checked
            Else
                .TopMost = False
            End If
            ' When unchecked, the interval is stored as 0, which SetConfigZoom reads back as
            ' "unchecked" because it tests for Interval > 0.
            If chkLVInterval.Checked Then
                .Interval = Convert.ToInt32(nudLVInterval.Value)
            Else
                .Interval = 0
            End If
            'チェックがない場合は決してサイズ変更しない
            If .Follow = False Then
                ' SaveBounds and the cursor formats are kept only for the fixed window. Follow
                ' mode clears them, just as SetConfigZoom blanks these text boxes for follow mode.
                .SaveBounds = chkLVSaveBounds.Checked
                With .CursorFormat
                    .Format = txtLFNormal.Text
                    .DragFormat = txtLFDrag.Text
                End With
            Else
                .SaveBounds = False
                With .CursorFormat
                    .Format = String.Empty
                    .DragFormat = String.Empty
                End With
            End If
            ' This is recomputed after both branches, so follow mode, whose DragFormat is empty,
            ' always ends with UseDragFormat False.
            With .CursorFormat
                If String.IsNullOrWhiteSpace(.DragFormat) Then
                    .UseDragFormat = False
                Else
                    .UseDragFormat = True
                End If
            End With

            ' DirectCast lets Nothing through, so an empty selection reaches the fallback to E
            ' below.
            Dim cf As clsConfigZoomColorFilter = DirectCast(cboLCPreset.SelectedItem, clsConfigZoomColorFilter)
            If cf IsNot Nothing Then
                If cf.Id = clsColorFilterCollection.PRESET_CUSTOM Then
                    For row As Integer = 0 To 4
                        For col As Integer = 0 To 4
                            ' Each cell is parsed in place into the shared preset's Matrix.
                            ' Single.TryParse uses the current culture and sets the cell to 0 when
                            ' the text does not parse, so "abc" is saved as 0.
                            Single.TryParse(txtLCMat(row, col).Text, cf.Matrix(row)(col))
                        Next
                    Next
                End If
                ' The selected list item itself becomes the config's ColorFilter, so it is the
                ' same object as the shared preset.
                .ColorFilter = cf
            Else
                .ColorFilter = clsColorFilterCollection.E
            End If

        End With
    End Sub

    ''' <summary>
    ''' A missing modifier or key selection is stored as 0 rather than rejected. A disabled cursor
    ''' hotkey stores 0 for both fields.
    ''' </summary>
    Private Sub GetConfigHotKey(ByVal lines As clsConfigLine, ByVal tip As clsConfigToolTip, ByVal lupe As clsConfigZoom)
        With lines.HotKey
            .Enabled = chkHCursor.Checked
            If .Enabled Then
                If cboHCModi.SelectedItem Is Nothing = False Then
                    .Modifiers = DirectCast(cboHCModi.SelectedItem, UInt32)
                Else
                    .Modifiers = 0
                End If
                If cboHCVKey.SelectedItem Is Nothing = False Then
                    .VKey = CInt(cboHCVKey.SelectedItem)
                Else
                    .VKey = 0
                End If

            Else
                .Modifiers = 0
                .VKey = 0
            End If
        End With

        With tip.HotKey
            .Enabled = chkHToolTip.Checked
            If .Enabled Then
                If cboHTModi.SelectedItem Is Nothing = False Then
                    .Modifiers = DirectCast(cboHTModi.SelectedItem, UInt32)
                Else
                    .Modifiers = 0
                End If
                If cboHTVKey.SelectedItem Is Nothing = False Then
                    .VKey = CInt(cboHTVKey.SelectedItem)
                Else
                    .VKey = 0
                End If
            End If
        End With

        With lupe.HotKey
            .Enabled = chkHLupe.Checked
            If .Enabled Then
                If cboHLModi.SelectedItem Is Nothing = False Then
                    .Modifiers = DirectCast(cboHLModi.SelectedItem, UInt32)
                Else
                    .Modifiers = 0
                End If
                If cboHLVKey.SelectedItem Is Nothing = False Then
                    .VKey = CInt(cboHLVKey.SelectedItem)
                Else
                    .VKey = 0
                End If
            End If
        End With

    End Sub

#End Region

#Region "Save data"

    ''' <summary>
    ''' 入力内容をチェックし、画面の内容を設定オブジェクトに取り込む
    ''' </summary>
    ''' <returns>成功時にはTrue、エラー時にはFalseを返す。</returns>
    Private Function Save() As Boolean

        ' The check runs first, so a failed check leaves _cnf.Item exactly as it was, and the
        ' caller learns the result from the return value.
        Dim ret As Boolean = CheckInput()

        If ret Then
            GetConfigInfo(_cnf.Item)
        End If

        Return ret
    End Function

#End Region

#Region "Private method used only for check and manage control state"

    ' チェック関連
    Private Function CheckInput() As Boolean
        ' AndAlso stops at the first failing section, so only one error box appears and the focus
        ' lands on the first problem in the order line, tooltip, zoom, hotkey.
        Return CheckLine() AndAlso CheckToolTip() AndAlso CheckZoom() AndAlso CheckHotKey()
    End Function

    Private Function CheckLine() As Boolean

        ' Each failing check first switches to the tab that holds the control, then shows the
        ' message, then focuses the control the user has to fix.
        If radCVCross.Checked = False And radCVVertical.Checked = False And radCVHorizontal.Checked = False Then
            ' The tab is selected so that the focused control is visible.
            tabctrlConfig.SelectTab(IDX_TAB_LINE)
            clsCommon.ErrorMsgBox(My.Resources.MSG_ERR_CU_NOSELECT_DISP)
            radCVCross.Focus()
            Return False
        End If

        ' SelectedIndex is -1 when no item is selected, for example when the stored background
        ' type matched none of the items.
        If cboCBackground.SelectedIndex = -1 Then
            tabctrlConfig.SelectTab(IDX_TAB_LINE)
            clsCommon.ErrorMsgBox(My.Resources.MSG_ERR_CU_NOSELECT_BG)
            cboCBackground.Focus()
            Return False
        End If

        ' Only the lines shown under the chosen display type are checked. For a vertical-only
        ' display, a missing horizontal colour or image is not an error.
        Select Case CInt(cboCBackground.SelectedItem)
            Case CUSAGE_NONE
                If radCVCross.Checked Or radCVVertical.Checked Then
                    If clCBCVColor.Value.IsEmpty Then
                        tabctrlConfig.SelectTab(IDX_TAB_LINE)
                        clsCommon.ErrorMsgBox(My.Resources.MSG_ERR_CU_NOSELECT_BGCOLOR)
                        cmdCBCVColorDlg.Focus()
                        Return False
                    End If
                End If
                If radCVCross.Checked Or radCVHorizontal.Checked Then
                    If clCBCHColor.Value.IsEmpty Then
                        tabctrlConfig.SelectTab(IDX_TAB_LINE)
                        clsCommon.ErrorMsgBox(My.Resources.MSG_ERR_CU_NOSELECT_BGCOLOR)
                        cmdCBCHColorDlg.Focus()
                        Return False
                    End If
                End If
            Case CUSAGE_IMAGE
                If radCVCross.Checked Or radCVVertical.Checked Then
                    ' File.Exists returns False for an empty or invalid path as well as for a
                    ' missing file, so a blank file name is rejected here.
                    If File.Exists(txtCBIVFname.Text) = False Then
                        tabctrlConfig.SelectTab(IDX_TAB_LINE)
                        clsCommon.ErrorMsgBox(My.Resources.MSG_ERR_CU_NOEXIST_IMAGE)
                        txtCBIVFname.Focus()
                        Return False
                    End If
                    ' A transparency colour is required only while its checkbox is on; with it
                    ' off, any value in the picker is ignored on save.
                    If chkCBIVTransparent.Checked Then
                        If clCBIVColor.Value.IsEmpty Then
                            tabctrlConfig.SelectTab(IDX_TAB_LINE)
                            clsCommon.ErrorMsgBox(My.Resources.MSG_ERR_CU_NOSELECT_TRCOLOR)
                            cmdCBIVColorDlg.Focus()
                            Return False
                        End If
                    End If
                End If
                If radCVCross.Checked Or radCVHorizontal.Checked Then
                    If File.Exists(txtCBIHFname.Text) = False Then
                        tabctrlConfig.SelectTab(IDX_TAB_LINE)
                        clsCommon.ErrorMsgBox(My.Resources.MSG_ERR_CU_NOEXIST_IMAGE)
                        txtCBIHFname.Focus()
                        Return False
                    End If
                    If chkCBIHTransparent.Checked Then
                        If clCBIHColor.Value.IsEmpty Then
                            tabctrlConfig.SelectTab(IDX_TAB_LINE)
                            clsCommon.ErrorMsgBox(My.Resources.MSG_ERR_CU_NOSELECT_TRCOLOR)
                            cmdCBIHColorDlg.Focus()
                            Return False
                        End If
                    End If
                End If
        End Select

        Return True

    End Function

    Private Function CheckToolTip() As Boolean

        ' A blank font description is how the dialog marks "no font chosen". GetConfigToolTip
        ' would otherwise store Nothing as the tooltip font.
        If String.IsNullOrWhiteSpace(lblTFFontString.Text) Then
            tabctrlConfig.SelectTab(IDX_TAB_TOOLTIP)
            clsCommon.ErrorMsgBox(My.Resources.MSG_ERR_TT_NOSELECT_FONT)
            lblTFFontString.Focus()
            Return False
        End If
        Return True
    End Function

#End Region

End Class
