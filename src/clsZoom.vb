' Draws a magnified copy of the desktop around a cursor point onto a Graphics target. DrawImage
' works out a source rectangle from ImageSize and Zoom and takes those pixels from the clsDesktop
' instance. It then draws them scaled by Zoom, optionally through the color matrix from
' ColorFilter. Draw adds a dotted grid once the factor reaches 8. Zoom and ColorFilter must both
' be set before drawing, because Zoom starts at 0 and is used as a divisor, and _zcm is read for
' its Id.
Imports System.Drawing.Imaging
Imports System.Drawing.Drawing2D
Public Class clsZoom
    Private Const MAX_MAGNIFICATION = 32

    Private _zoom As Integer
    Private _cursorPos As Point
    Private _imageSize As Size
    Private _interpolationMode As InterpolationMode
    Private _mesh As Boolean
    Private _zcm As clsConfigZoomColorFilter
    Private _ia As New ImageAttributes

    Public Overridable Property Zoom() As Integer
        Get
            Return _zoom
        End Get
        Set(ByVal value As Integer)
            ' Values outside 1 to 32 are ignored, so Zoom keeps its previous value.
            If value > 0 And value <= MAX_MAGNIFICATION AndAlso value <> _zoom Then
                _zoom = value
            End If
        End Set
    End Property

    Public Overridable Property CursorPos() As Point
        Get
            Return _cursorPos
        End Get
        Set(ByVal value As Point)
            _cursorPos = value
        End Set
    End Property

    Public Overridable Property ImageSize() As Size
        Get
            Return _imageSize
        End Get
        Set(ByVal value As Size)
            If value.Width <> _imageSize.Width Or value.Height <> _imageSize.Height Then
                _imageSize = value
            End If
        End Set
    End Property

    Public Overridable Property InterpolationMode() As InterpolationMode
        Get
            Return _interpolationMode
        End Get
        Set(ByVal value As InterpolationMode)
            _interpolationMode = value
        End Set
    End Property

    Public Overridable Property Mesh() As Boolean
        Get
            Return _mesh
        End Get
        Set(ByVal value As Boolean)
            _mesh = value
        End Set
    End Property

    Public Overridable Property ColorFilter() As clsConfigZoomColorFilter
        Get
            Return _zcm
        End Get
        Set(ByVal value As clsConfigZoomColorFilter)
            _zcm = value
            ' The matrix is applied to the shared ImageAttributes only at assignment, so
            ' ColorMatrix is read here and not at draw time.
            _ia.SetColorMatrix(_zcm.ColorMatrix)
        End Set
    End Property

    Public Sub Draw(ByVal g As Graphics)
        DrawImage(g)

        If Mesh AndAlso Zoom >= 8 Then
            DrawMesh(g)
        End If
    End Sub

    Public Sub DrawImage(ByVal g As Graphics)
        Dim d As clsDesktop = clsDesktop.GetInstance
        Dim r, dr As Rectangle
        Dim bmp As Bitmap

        r = New Rectangle
        r.X = CursorPos.X
        r.Y = CursorPos.Y
        ' The source area covers the output plus a margin. For a width of 100 at Zoom 8: 100 \ 8 =
        ' 12, plus 1 gives 13, and the remainder of 4 adds one more, giving 14 pixels.
        r.Width = ImageSize.Width \ Zoom + 1
        If ImageSize.Width Mod Zoom > 0 Then r.Width += 1
        r.Height = ImageSize.Height \ Zoom + 1
        If ImageSize.Height Mod Zoom > 0 Then r.Height += 1
        ' This centers the area on the cursor. With width 14 the shift is -(13) \ 2 = -6, so X
        ' runs from the cursor minus 6 to the cursor plus 7.
        r.Offset(-(r.Width - 1) \ 2, -(r.Height - 1) \ 2)

        bmp = d.GetImage(r)

        With g
            .InterpolationMode = InterpolationMode
            .PixelOffsetMode = PixelOffsetMode.Half

            .ScaleTransform(Zoom, Zoom)

            ' When Id is true, the image goes through _ia and its color matrix. Otherwise it is
            ' drawn unchanged.
            If _zcm.Id Then
                dr = New Rectangle(0, 0, bmp.Width, bmp.Height)
                .DrawImage(bmp, dr, 0, 0, bmp.Width, bmp.Height, GraphicsUnit.Pixel, _ia)
            Else
                .DrawImage(bmp, 0, 0)
            End If

            ' The scale is undone so that DrawMesh, which Draw calls next, works in output pixel
            ' coordinates.
            .ResetTransform()
        End With

        ' The bitmap returned by GetImage is disposed here after a single use.
        bmp.Dispose()
    End Sub

    Public Sub DrawMesh(ByVal g As Graphics)
        Dim p As Pen = New Pen(Color.Black)
        Dim x, y As Integer

        p.DashStyle = DashStyle.Dot

        With g
            ' Lines fall every Zoom output pixels, on the edges of the magnified source pixels.
            ' The Zoom >= 8 check in Draw keeps them from crowding at low factors.
            For x = 0 To ImageSize.Width Step Zoom
                .DrawLine(p, x, 0, x, ImageSize.Height)
            Next

            For y = 0 To ImageSize.Height Step Zoom
                .DrawLine(p, 0, y, ImageSize.Width, y)
            Next
        End With

        p.Dispose()
    End Sub
End Class
