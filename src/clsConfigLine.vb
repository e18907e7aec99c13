Option Strict On
Option Explicit On


''' <summary>
''' 十字線の設定
''' </summary>
<Serializable()> Public Class clsConfigLine
  Public Enabled As Boolean = True                          ' 十字線を表示するか
  Public TypeDisp As Integer = clsCommon.CLINE_CROSS        ' 表示する線 (CLINE_*)
  Public TypeBackground As Integer = clsCommon.CUSAGE_NONE  ' 背景の種類 (CUSAGE_*)
  Public Opacity As Integer = 100                           ' 不透明度
  Public Vert As New clsConfigCursor                        ' 縦線
  Public Horiz As New clsConfigCursor                       ' 横線
  Public HotKey As New clsConfigHotKeyData                  ' ホットキー設定
End Class
