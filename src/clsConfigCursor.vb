Option Strict On
Option Explicit On


''' <summary>
''' 線一本の設定. XmlSerializer stores no Color, so each colour is saved through the string
''' beside it; Color.Empty is saved as an empty string.
''' </summary>
<Serializable()> Public Class clsConfigCursor
  Public Offset As Integer = 1                              ' カーソルから線までの距離
  Public Weight As Integer = 1                              ' 線の太さ
  <Xml.Serialization.XmlIgnore()> Public BackColor As Color = Color.Red             ' 背景色
  Public BackgroundImageFile As String = String.Empty       ' 背景画像ファイル名
  <Xml.Serialization.XmlIgnore()> Public TransparencyKey As Color = Color.Empty     ' 透過色
  Public BackgroundImageRotate As Boolean                   ' 背景画像をカーソルに追従させるか

  Public Property BackColorText As String
    Get
      Return ColorTranslator.ToHtml(BackColor)
    End Get
    Set(ByVal value As String)
      BackColor = ColorTranslator.FromHtml(value)
    End Set
  End Property

  Public Property TransparencyKeyText As String
    Get
      Return ColorTranslator.ToHtml(TransparencyKey)
    End Get
    Set(ByVal value As String)
      TransparencyKey = ColorTranslator.FromHtml(value)
    End Set
  End Property
End Class
