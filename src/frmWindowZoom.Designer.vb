<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmWindowZoom
    Inherits CrossPt.frmMouseHook

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The formatter follows the shared hook; letting go of its events frees this form.
        If disposing Then _cf = Nothing
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.tmrRefresh = New System.Windows.Forms.Timer(Me.components)
        Me.cmsPopup = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiTopMost = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiGrid = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiRezoom = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiResize = New System.Windows.Forms.ToolStripMenuItem()
        Me.picClient = New System.Windows.Forms.PictureBox()
        Me.cmsPopup.SuspendLayout()
        CType(Me.picClient, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tmrRefresh
        '
        '
        'cmsPopup
        '
        Me.cmsPopup.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiTopMost, Me.tsmiGrid, Me.tsmiRezoom, Me.tsmiResize})
        Me.cmsPopup.Name = "cmsPopup"
        Me.cmsPopup.Size = New System.Drawing.Size(173, 92)
        '
        'tsmiTopMost
        '
        Me.tsmiTopMost.Name = "tsmiTopMost"
        Me.tsmiTopMost.Size = New System.Drawing.Size(172, 22)
        Me.tsmiTopMost.Text = "常に手前に表示"
        '
        'tsmiGrid
        '
        Me.tsmiGrid.Name = "tsmiGrid"
        Me.tsmiGrid.Size = New System.Drawing.Size(172, 22)
        Me.tsmiGrid.Text = "グリッド線"
        '
        'tsmiRezoom
        '
        Me.tsmiRezoom.Name = "tsmiRezoom"
        Me.tsmiRezoom.Size = New System.Drawing.Size(172, 22)
        Me.tsmiRezoom.Text = "元の倍率に戻す"
        '
        'tsmiResize
        '
        Me.tsmiResize.Name = "tsmiResize"
        Me.tsmiResize.Size = New System.Drawing.Size(172, 22)
        Me.tsmiResize.Text = "元のサイズに戻す"
        '
        'picClient
        '
        Me.picClient.BackColor = System.Drawing.Color.Black
        Me.picClient.Dock = System.Windows.Forms.DockStyle.Fill
        Me.picClient.Location = New System.Drawing.Point(0, 0)
        Me.picClient.Name = "picClient"
        Me.picClient.Size = New System.Drawing.Size(284, 262)
        Me.picClient.TabIndex = 1
        Me.picClient.TabStop = False
        '
        'frmWindowZoom
        '
        Me.ClientSize = New System.Drawing.Size(284, 262)
        Me.ContextMenuStrip = Me.cmsPopup
        Me.ControlBox = True
        Me.Controls.Add(Me.picClient)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Sizable
        Me.GlobalMouseEventEnabled = True
        Me.KeyPreview = True
        Me.MinimizeBox = True
        Me.MinimumSize = New System.Drawing.Size(160, 32)
        Me.Name = "frmWindowZoom"
        Me.ShowInTaskbar = True
        Me.cmsPopup.ResumeLayout(False)
        CType(Me.picClient, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tmrRefresh As Timer
    Friend WithEvents cmsPopup As ContextMenuStrip
    Friend WithEvents tsmiTopMost As ToolStripMenuItem
    Friend WithEvents tsmiGrid As ToolStripMenuItem
    Friend WithEvents tsmiRezoom As ToolStripMenuItem
    Friend WithEvents tsmiResize As ToolStripMenuItem
    Friend WithEvents picClient As PictureBox
End Class
