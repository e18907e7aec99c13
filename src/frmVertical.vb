''' <summary>
''' A full-height vertical strip that follows the cursor horizontally at CursorX plus Offset and can
''' scroll its tiled background vertically with CursorY.
''' </summary>
Public Class frmVertical
    Public Sub New()
        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()
        ' InitializeComponent() 呼び出しの後で初期化を追加します。
    End Sub

    Public Overrides Property CursorX As Integer
        Get
            Return MyBase.CursorX
        End Get
        Set(value As Integer)
            If MyBase.CursorX <> value Then
                MyBase.CursorX = value
                ' Repositioning goes through OnMove, which computes the location from CursorX.
                OnMove(New EventArgs)
            End If
        End Set
    End Property
    Public Overrides Property CursorY As Integer
        Get
            Return MyBase.CursorY
        End Get
        Set(value As Integer)
            If MyBase.CursorY <> value Then
                MyBase.CursorY = value
                ' Only a rotating background depends on CursorY, so other CursorY changes need no
                ' repaint.
                If MyBase.BackgroundImageRotate Then Refresh()
            End If
        End Set
    End Property

    Protected Overrides Sub OnMove(e As EventArgs)
        ' The base OnMove is not called, and the form is pinned to the screen top whatever
        ' position was requested.
        Location = New Point(CursorX + Offset, ScreenBounds.Top)
    End Sub

    Protected Overrides Sub OnResize(e As EventArgs)
        Size = New Size(Weight, ScreenBounds.Height)
    End Sub

    Protected Overrides Sub OnPaintBackground(e As System.Windows.Forms.PaintEventArgs)
        ' VB Mod keeps the dividend's sign: CursorY 130 with a 50-pixel image shifts the tiles 30
        ' pixels down, and -130 shifts them 30 up.
        If Not BackgroundImage Is Nothing AndAlso MyBase.BackgroundImageRotate Then e.Graphics.TranslateTransform(0, CursorY Mod BackgroundImage.Height)
        MyBase.OnPaintBackground(e)
    End Sub
End Class
