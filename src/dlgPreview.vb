Option Strict On
Option Explicit On
Imports System.Drawing.Drawing2D
Imports System.Windows.Forms

''' <summary>
''' 画像載せてバックグラウンドカラーを選択できるダイアログ
''' </summary>
''' <remarks></remarks>
Public Class dlgPreview

    ''' <summary>
    ''' 最大倍率
    ''' </summary>
    ''' <remarks></remarks>
    Const MAX_MAGNIFICATION As Integer = 8
    ''' <summary>
    ''' Side of one checker square in pixels. The tile built from it is 16x16 and holds two squares
    ''' per side.
    ''' </summary>
    Const BG_TEXTURE_SIZE As Integer = 8

    ''' <summary>
    ''' ファイル名
    ''' </summary>
    ''' <remarks></remarks>
    Dim _fname As String = String.Empty
    ''' <summary>
    ''' 返り値
    ''' </summary>
    ''' <remarks></remarks>
    Dim _ret As Color = Color.Empty
    ''' <summary>
    ''' 背景テクスチャ
    ''' </summary>
    ''' <remarks></remarks>
    Dim _bgtx As Bitmap = Nothing
    ''' <summary>
    ''' プレビュー元ビットマップ
    ''' </summary>
    ''' <remarks></remarks>
    Dim _bmp As Bitmap = Nothing
    ''' <summary>
    ''' ピクセル倍率
    ''' </summary>
    ''' <remarks></remarks>
    Dim _zoom As Integer = 1

    ''' <summary>
    ''' コンストラクタ
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New()
        MyBase.New()

        '---------------------------------------------------------
        '“InitializeComponent()” 前に必要なコード
        '---------------------------------------------------------

        InitializeComponent()

        '---------------------------------------------------------
        '“InitializeComponent()” 後に必要なコード
        '---------------------------------------------------------

    End Sub

    ''' <summary>
    ''' プレビューダイアログ展開
    ''' </summary>
    ''' <param name="fname">初期設定ファイル名</param>
    ''' <returns>なんか色</returns>
    ''' <remarks></remarks>
    Public Function PreviewDialog(ByVal fname As String) As Color
        ' Cleared first so a color from an earlier call is never returned. A missing file skips
        ' the dialog and returns Color.Empty.
        _ret = Color.Empty
        If IO.File.Exists(fname) Then
            _fname = fname
            Me.ShowDialog()
        End If
        Return _ret
    End Function

    Private Sub dlgPreview_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        '初期化
        Me.Text = _fname
        _bgtx = MakeTexture()
        _bmp = clsCommon.CreateImage(_fname)
        ZoomButtonsManage()
    End Sub

    ''' <summary>
    ''' 描画
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub picPreview_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles picPreview.Paint
        ' The box is sized to the zoomed bitmap so the AutoScroll panel can scroll it. For
        ' example, a 100x60 image at ×3 gives 300x180.
        picPreview.Size = New Size(_bmp.Width * _zoom, _bmp.Height * _zoom)
        With e.Graphics
            'VisibleClipBoundsが取れなくて、描画の必要がない部分も塗ってるけどあんま問題ない気がするので無視
            Using tb As New TextureBrush(_bgtx)
                ' The checkerboard goes under the image so transparent pixels show as a pattern
                ' instead of the black back color.
                .FillRectangle(tb, .VisibleClipBounds)
            End Using
            ' Nearest neighbour keeps each source pixel a solid square, so a click lands on one
            ' exact color. Half offset keeps the squares from shifting half a pixel.
            .InterpolationMode = InterpolationMode.NearestNeighbor
            .PixelOffsetMode = PixelOffsetMode.Half
            .ScaleTransform(_zoom, _zoom)
            .DrawImage(_bmp, 0, 0)
            ' The mesh is drawn in control pixels, so the scale must be undone before DrawMesh.
            .ResetTransform()
        End With
        ' The mesh is drawn only at ×8, the largest zoom.
        If _zoom = MAX_MAGNIFICATION Then
            DrawMesh(e.Graphics)
        End If
    End Sub

    ''' <summary>
    ''' マウスアップで整数色取得
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub picPreview_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picPreview.MouseUp
        ' Integer division maps the control point back to a source pixel. For example, at ×4 a
        ' click at (13, 9) reads pixel (3, 2). A button released outside the box reads nothing.
        If picPreview.ClientRectangle.Contains(e.Location) Then
            _ret = _bmp.GetPixel(e.X \ _zoom, e.Y \ _zoom)
        End If
    End Sub

    ''' <summary>
    ''' 拡大
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub cmdLarger_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLarger.Click
        If _zoom < MAX_MAGNIFICATION Then
            _zoom += 1
        End If
        ZoomButtonsManage()
        picPreview.Invalidate()
    End Sub

    ''' <summary>
    ''' 縮小
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub cmdSmaller_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSmaller.Click
        If _zoom > 1 Then
            _zoom -= 1
        End If
        ZoomButtonsManage()
        picPreview.Invalidate()
    End Sub

    ''' <summary>
    ''' 色を適応して終了
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        'まだ色が取れてない場合、使われてない色を取る
        If _ret.A = 0 Then
            ' Every color in the image, as a set. Both GetPixel and FromArgb build colors from
            ' ARGB values, so equal values match as keys.
            Dim ds As New Dictionary(Of Color, Boolean)
            For y As Integer = 0 To _bmp.Height - 1
                For x As Integer = 0 To _bmp.Width - 1
                    ds(_bmp.GetPixel(x, y)) = True
                Next x
            Next y
            ' The Integer range -16777216 to -1 is every opaque color, from black to white. The
            ' first color the image lacks is taken. If the image uses all 16,777,216 of them, _ret
            ' keeps alpha 0.
            For c As Integer = &HFF000000 To &HFFFFFFFF
                Dim d As Color = Color.FromArgb(c)
                If Not ds.ContainsKey(d) Then
                    _ret = d
                    Exit For
                End If
            Next c
        End If
        Me.Close()
    End Sub

    ''' <summary>
    ''' 取り消し
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        ' Cancel returns Color.Empty even after a pixel was clicked.
        _ret = Color.Empty
        Me.Close()
    End Sub

    ''' <summary>
    ''' ボタンの有効/無効
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub ZoomButtonsManage()
        ' The zoom stays between 1 and MAX_MAGNIFICATION. Each button is disabled at its limit.
        lblZoom.Text = String.Format("×{0}", _zoom)
        cmdSmaller.Enabled = _zoom > 1
        cmdLarger.Enabled = _zoom < MAX_MAGNIFICATION
    End Sub

    ''' <summary>
    ''' 市松模様ビットマップをつくる
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function MakeTexture() As Bitmap
        Dim r As Rectangle
        r.X = 0
        r.Y = 0
        r.Width = BG_TEXTURE_SIZE
        r.Height = BG_TEXTURE_SIZE
        ' White goes at (0,0) and (8,8), and light gray at (8,0) and (0,8). Tiling this gives an
        ' even checkerboard.
        Dim bg As New Bitmap(BG_TEXTURE_SIZE * 2, BG_TEXTURE_SIZE * 2)
        Using g As Graphics = Graphics.FromImage(bg)
            g.FillRectangle(Brushes.White, r)
            r.Offset(BG_TEXTURE_SIZE, 0)
            g.FillRectangle(Brushes.LightGray, r)
            r.Offset(0, BG_TEXTURE_SIZE)
            g.FillRectangle(Brushes.White, r)
            r.Offset(-BG_TEXTURE_SIZE, 0)
            g.FillRectangle(Brushes.LightGray, r)
        End Using
        Return bg
    End Function

    ''' <summary>
    ''' メッシュ描画
    ''' </summary>
    ''' <param name="g">グラフィック</param>
    ''' <remarks></remarks>
    Public Sub DrawMesh(ByVal g As Graphics)
        Using pen As New Pen(Color.Black)
            pen.DashStyle = Drawing2D.DashStyle.Dot
            With g
                ' The loop runs up to the width inclusive, so the right and bottom edges get a
                ' line. For example, a 3-pixel-wide image at ×8 gets lines at 0, 8, 16 and 24.
                For x As Integer = 0 To picPreview.Width Step _zoom
                    .DrawLine(pen, x, 0, x, picPreview.Height)
                Next x
                For y As Integer = 0 To picPreview.Height Step _zoom
                    .DrawLine(pen, 0, y, picPreview.Width, y)
                Next y
            End With
        End Using
    End Sub

End Class
