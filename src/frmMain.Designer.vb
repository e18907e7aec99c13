<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
    Inherits CrossPt.niBase

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.cmsPopup = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiConfig = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiAboutBox = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiSep = New System.Windows.Forms.ToolStripSeparator
        Me.tsmiExit = New System.Windows.Forms.ToolStripMenuItem
        Me.tmrCapture = New System.Windows.Forms.Timer(Me.components)
        Me.cmsPopup.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmsPopup
        '
        Me.cmsPopup.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiConfig, Me.tsmiAboutBox, Me.tsmiSep, Me.tsmiExit})
        Me.cmsPopup.Name = "cmsPopup"
        Me.cmsPopup.Size = New System.Drawing.Size(191, 76)
        '
        'tsmiConfig
        '
        Me.tsmiConfig.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.tsmiConfig.Name = "tsmiConfig"
        Me.tsmiConfig.Size = New System.Drawing.Size(190, 22)
        Me.tsmiConfig.Text = "設定(&S)..."
        '
        'tsmiAboutBox
        '
        Me.tsmiAboutBox.Name = "tsmiAboutBox"
        Me.tsmiAboutBox.Size = New System.Drawing.Size(190, 22)
        Me.tsmiAboutBox.Text = "バージョン情報(&A)..."
        '
        'tsmiSep
        '
        Me.tsmiSep.Name = "tsmiSep"
        Me.tsmiSep.Size = New System.Drawing.Size(187, 6)
        '
        'tsmiExit
        '
        Me.tsmiExit.Name = "tsmiExit"
        Me.tsmiExit.Size = New System.Drawing.Size(190, 22)
        Me.tsmiExit.Text = "終了(&X)"
        '
        'tmrCapture
        '
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.ClientSize = New System.Drawing.Size(268, 224)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmMain"
        Me.TaskTrayIcon = CType(resources.GetObject("$this.TaskTrayIcon"), System.Drawing.Icon)
        Me.cmsPopup.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cmsPopup As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmiConfig As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiAboutBox As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiSep As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmiExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tmrCapture As System.Windows.Forms.Timer
End Class
