Option Strict On
Option Explicit On

''' <summary>
''' Constants and helpers shared by the forms, the dialog and the settings.
''' </summary>
Public Class clsCommon

#Region " 定数 -------------------------------------------------- "

  ''' <summary>
  ''' アプリケーション名: the tray tooltip, the dialog title and the message box caption.
  ''' </summary>
  Public Const ApplicationName As String = "CrossPt"

  ''' <summary>
  ''' 背景の種類 (clsConfigLine.TypeBackground): the values of clsConfig.CrossBackgroundType.
  ''' </summary>
  Public Const CUSAGE_NONE As Integer = 1       ' 背景色
  Public Const CUSAGE_IMAGE As Integer = 2      ' 背景画像

  ''' <summary>
  ''' 表示する線 (clsConfigLine.TypeDisp)
  ''' </summary>
  Public Const CLINE_CROSS As Integer = 1       ' 十字線
  Public Const CLINE_VERTICAL As Integer = 2    ' 縦線のみ
  Public Const CLINE_HORIZONTAL As Integer = 3  ' 横線のみ

#End Region

  ''' <summary>
  ''' 全てのスクリーンを覆う領域
  ''' </summary>
  Public Shared Function GetTotalScreenRect() As Rectangle
    Dim r As Rectangle = Screen.PrimaryScreen.Bounds
    For Each s As Screen In Screen.AllScreens
      r = Rectangle.Union(r, s.Bounds)
    Next
    Return r
  End Function

  ''' <summary>
  ''' 画像ファイルを読み込む. The file is read into memory first, so it is not kept locked.
  ''' </summary>
  ''' <returns>Nothing for an empty name or a missing file</returns>
  Public Shared Function CreateImage(ByVal fname As String) As Bitmap
    If String.IsNullOrEmpty(fname) OrElse Not IO.File.Exists(fname) Then Return Nothing
    Using ms As New IO.MemoryStream(IO.File.ReadAllBytes(fname))
      Using img As Image = Image.FromStream(ms)
        Return New Bitmap(img)
      End Using
    End Using
  End Function

  ''' <summary>
  ''' エラーメッセージを表示する
  ''' </summary>
  Public Shared Sub ErrorMsgBox(ByVal msg As String)
    MessageBox.Show(msg, ApplicationName, MessageBoxButtons.OK, MessageBoxIcon.Error)
  End Sub

End Class
