''' <summary>
''' Single shared copy of the whole desktop: frmMain captures it on a timer, and the magnifiers cut
''' their part out of the last frame.
''' </summary>
Public Class clsDesktop

    ''' <summary>
    ''' 全てのスクリーンを覆う領域
    ''' </summary>
    Private _bounds As Rectangle
    ''' <summary>
    ''' 最後にキャプチャした画面
    ''' </summary>
    Private _frame As Bitmap

    Private Shared _core As clsDesktop = New clsDesktop()

    Protected Sub New()
    End Sub

    Public Shared Function GetInstance() As clsDesktop
        Return _core
    End Function

    ''' <summary>
    ''' The frame covers all screens as they are now.
    ''' </summary>
    Public Sub SetCaptureSize()
        Release()
        _bounds = clsCommon.GetTotalScreenRect()
        _frame = New Bitmap(_bounds.Width, _bounds.Height)
    End Sub

    Public Sub Capture()
        Using g As Graphics = Graphics.FromImage(_frame)
            g.CopyFromScreen(_bounds.Location, Point.Empty, _bounds.Size)
        End Using
    End Sub

    Public Sub Release()
        If _frame IsNot Nothing Then
            _frame.Dispose()
            _frame = Nothing
        End If
    End Sub

    ''' <summary>
    ''' A new bitmap of r's size holding that part of the last frame, r in screen coordinates; what
    ''' lies outside the screens is black. The caller disposes it.
    ''' </summary>
    Public Function GetImage(ByVal r As Rectangle) As Bitmap
        Dim bmp As New Bitmap(r.Width, r.Height)
        Using g As Graphics = Graphics.FromImage(bmp)
            g.Clear(Color.Black)
            g.DrawImageUnscaled(_frame, _bounds.X - r.X, _bounds.Y - r.Y)
        End Using
        Return bmp
    End Function

End Class
