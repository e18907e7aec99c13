Option Strict On
Option Explicit On


''' <summary>
''' Root of the settings file. A new object holds the defaults of the first start: the crosshair
''' and the tooltip on, the magnifier and the hotkeys off.
''' </summary>
<Serializable()> Public Class clsConfig

  ''' <summary>
  ''' 十字線の背景の種類: the values of clsConfigLine.TypeBackground (CUSAGE_NONE, CUSAGE_IMAGE).
  ''' </summary>
  Public Enum CrossBackgroundType
    Color = 1                             ' 背景色
    Image = 2                             ' 背景画像
  End Enum

  ''' <summary>
  ''' 設定ファイル名: under the user's application data folder, so it always has a folder part.
  ''' </summary>
  Public Shared ReadOnly FileName As String = _
    IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), _
                    clsCommon.ApplicationName, clsCommon.ApplicationName & ".xml")

  Public Lines As clsConfigLine           ' 十字線
  Public Tip As clsConfigToolTip          ' ツールチップ
  Public Lupe As clsConfigZoom            ' 拡大鏡
  Public HotKeysEnabled As Boolean        ' ホットキーを使用するか

  Public Sub New()
    Lines = New clsConfigLine
    Tip = New clsConfigToolTip
    Lupe = New clsConfigZoom
    With Lupe
      .Follow = True
      .Zoom = 4
      .InterpolationMode = Drawing2D.InterpolationMode.NearestNeighbor
      .Offset = New Point(16, 48)
      .ClientSize = New Size(160, 120)
      .Opacity = 100
      .CursorFormat = New clsConfigCursorFormat
      .CursorFormat.Format = "{0}, {1} x{2}"
      .ColorFilter = clsColorFilterCollection.E
      .HotKey = New clsConfigHotKeyData
    End With
  End Sub

End Class
