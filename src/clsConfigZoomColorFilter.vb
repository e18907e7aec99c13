Option Strict On
Option Explicit On


''' <summary>
''' 色変換: one preset of clsColorFilterCollection, or the user's custom matrix.
''' </summary>
<Serializable()> Public Class clsConfigZoomColorFilter
  Public Id As Integer                    ' プリセット番号 (PRESET_*)
  Public Name As String                   ' 表示名
  Public Matrix As Single()()             ' 色変換行列 (5 x 5)

  ''' <summary>
  ''' Matrix as the ColorMatrix that ImageAttributes takes, built anew on each read. Matrix holds
  ''' one output channel a row (R' = ..., as the dialog shows it); ColorMatrix holds one a column.
  ''' </summary>
  Public ReadOnly Property ColorMatrix As Imaging.ColorMatrix
    Get
      Dim cm As New Imaging.ColorMatrix
      For row As Integer = 0 To 4
        For col As Integer = 0 To 4
          cm(col, row) = Matrix(row)(col)
        Next
      Next
      Return cm
    End Get
  End Property

End Class
