Option Strict On
Option Explicit On


''' <summary>
''' ツールチップの設定. XmlSerializer cannot store a Font, so it is saved through the string
''' beside it; no font is saved as no string.
''' </summary>
<Serializable()> Public Class clsConfigToolTip
  Public Enabled As Boolean = True                          ' ツールチップを表示するか
  Public Offset As New Point(16, 16)                        ' カーソルからの距離
  Public Opacity As Integer = 100                           ' 不透明度
  <Xml.Serialization.XmlIgnore()> Public ToolTipFont As Font                        ' フォント
  Public CursorFormat As New clsConfigCursorFormat          ' カーソル書式
  Public HotKey As New clsConfigHotKeyData                  ' ホットキー設定

  Public Property ToolTipFontText As String
    Get
      If ToolTipFont Is Nothing Then Return Nothing
      Return New FontConverter().ConvertToInvariantString(ToolTipFont)
    End Get
    Set(ByVal value As String)
      If String.IsNullOrEmpty(value) Then
        ToolTipFont = Nothing
      Else
        ToolTipFont = CType(New FontConverter().ConvertFromInvariantString(value), Font)
      End If
    End Set
  End Property

  Public Sub New()
    With CursorFormat
      .Format = "{0}, {1}"
      .DragFormat = "{0}, {1} ({2}, {3} - {4} x {5})"
      .UseDragFormat = True
    End With
  End Sub
End Class
