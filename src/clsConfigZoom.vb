' Holds the magnifier window's settings as plain public fields. The nested cursor format, color
' filter and hotkey settings are grouped into it, so the whole set can be serialized as one
' object.
Option Strict On
Option Explicit On


<Serializable()> Public Class clsConfigZoom
  Public Enabled As Boolean               ' 拡大鏡を有効にするか
  Public Follow As Boolean                ' マウスについてくるか
  Public Zoom As Integer                  ' 拡大倍率
  Public InterpolationMode As Drawing2D.InterpolationMode   ' 補間モード
  Public Mesh As Boolean
  Public Offset As Point
  Public ClientSize As Size               ' クライアントサイズ
  Public Opacity As Integer               ' 不透明度
  Public TopMost As Boolean               ' 最前面表示するか
  Public Interval As Integer              ' 更新間隔
  Public SaveBounds As Boolean            ' 最後に表示した場所として保存する
  ''' <summary>
  ''' The class has no constructor, so these three nested settings stay Nothing, and the numeric
  ''' fields 0, until something assigns them.
  ''' </summary>
  Public CursorFormat As clsConfigCursorFormat              ' カーソル書式
  Public ColorFilter As clsConfigZoomColorFilter            ' 色変換
  Public HotKey As clsConfigHotKeyData                      ' ホットキー設定
  Public Location As Point                                  ' 表示場所

End Class
