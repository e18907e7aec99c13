''' <summary>
''' A tooltip form whose label shows text produced by a clsCursorFormat. Format settings go to _cf,
''' whose TextChanged invalidates the label. The label's Paint then copies _cf.Text into itself, and
''' each label resize makes the form's client area match the label.
''' </summary>
Public Class frmToolTip

    ''' <summary>
    ''' Shown in place of an empty text, both at construction and whenever _cf.Text is empty.
    ''' </summary>
    Private Const STR_FMT_DEF As String = " "

    Private WithEvents _cf As New clsCursorFormat

    Public Sub New()

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        lblToolTip.Text = STR_FMT_DEF
    End Sub

    Public Overridable Property Format As String
        Get
            Return _cf.Format
        End Get
        Set(value As String)
            _cf.Format = value
        End Set
    End Property

    Public Overridable Property DragFormat As String
        Get
            Return _cf.DragFormat
        End Get
        Set(value As String)
            _cf.DragFormat = value
        End Set
    End Property

    Public Overridable Property UseDragFormat As Boolean
        Get
            Return _cf.UseDragFormat
        End Get
        Set(value As Boolean)
            _cf.UseDragFormat = value
        End Set
    End Property

    Public ReadOnly Property ToolTipText As String
        Get
            Return lblToolTip.Text
        End Get
    End Property

    Public Property ToolTipFont As Font
        Get
            Return lblToolTip.Font
        End Get
        Set(value As Font)
            ' A Nothing font is ignored, and the label keeps its current font.
            If Not value Is Nothing Then
                With lblToolTip
                    .Font = value
                End With
            End If
        End Set
    End Property


    ''' <summary>
    ''' Left empty so the form's background is never painted; the label, which the form is sized to,
    ''' covers the client area.
    ''' </summary>
    Protected Overrides Sub OnPaintBackground(e As System.Windows.Forms.PaintEventArgs)

    End Sub

    Private Sub frmToolTip_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Seeds the formatter with the cursor position at the moment the form first loads.
        _cf.Location = Cursor.Position
    End Sub

    Private Sub lblToolTip_Resize(sender As Object, e As EventArgs) Handles lblToolTip.Resize
        With lblToolTip
            ' Resizing only when a dimension differs keeps the form from re-running layout on
            ' label resizes that already match.
            If Me.ClientSize.Width <> .Size.Width _
                Or Me.ClientSize.Height <> .Size.Height Then
                Me.SuspendLayout()
                Me.ClientSize = .Size
                Me.ResumeLayout(True)
                .Refresh()
            End If
        End With
    End Sub

    Private Sub lblToolTip_Paint(sender As Object, e As PaintEventArgs) Handles lblToolTip.Paint

        ' Reading _cf.Text at paint time rather than in _cf_TextChanged means the label text only
        ' changes when the label is actually painted.
        Dim s As String = _cf.Text
        If Not String.IsNullOrEmpty(s) Then
            lblToolTip.Text = s
        Else
            lblToolTip.Text = STR_FMT_DEF
        End If
    End Sub

    Private Sub _cf_TextChanged(sender As Object, e As EventArgs) Handles _cf.TextChanged
        ' A hidden form skips the invalidate; the current text is picked up by the next paint
        ' after the form is shown.
        If Visible Then lblToolTip.Invalidate()
    End Sub
End Class
