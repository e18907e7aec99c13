Option Strict On
Option Explicit On


''' <summary>
''' 座標の表示書式: composite formats for String.Format, see clsCursorFormat for the arguments.
''' </summary>
<Serializable()> Public Class clsConfigCursorFormat
  Public Format As String = String.Empty                    ' 通常時書式
  Public DragFormat As String = String.Empty                ' ドラッグ時書式
  Public UseDragFormat As Boolean                           ' ドラッグ時書式を使うか
End Class
