''' <summary>
''' The magnifier: clsDesktop's capture, clsZoom's scaling and colour filter, clsZoomMan's modes.
''' </summary>
Public Class ZoomTests

    ''' <summary>
    ''' A white window at (100, 100) with a 10 x 10 red square at (145, 145).
    ''' </summary>
    Private Shared Function ShowTarget() As Form
        Dim f As New Form With {.FormBorderStyle = FormBorderStyle.None, .StartPosition = FormStartPosition.Manual,
                                .Bounds = New Rectangle(100, 100, 100, 100), .BackColor = Color.White}
        f.Controls.Add(New Panel With {.Bounds = New Rectangle(45, 45, 10, 10), .BackColor = Color.Red})
        f.Show()
        PumpUntil(Function() False)
        Return f
    End Function

    <Fact>
    Public Sub CaptureLeavesThePartOutsideTheScreenBlank()
        Using target As Form = ShowTarget()
            Dim d As clsDesktop = clsDesktop.GetInstance()
            d.SetCaptureSize()
            d.Capture()
            Using bmp As Bitmap = d.GetImage(New Rectangle(-5, 140, 160, 10))
                Assert.Equal(0, bmp.GetPixel(0, 5).A)
                Assert.Equal(Color.White.ToArgb(), bmp.GetPixel(105 + 5, 0).ToArgb())
                Assert.Equal(Color.Red.ToArgb(), bmp.GetPixel(150 + 5, 5).ToArgb())
            End Using
            d.Release()
        End Using
    End Sub

    <Fact>
    Public Sub ZoomScalesTheAreaAroundThePointerThroughTheColourFilter()
        Using target As Form = ShowTarget()
            Dim d As clsDesktop = clsDesktop.GetInstance()
            d.SetCaptureSize()
            d.Capture()
            Dim zm As New clsZoom With {.Zoom = 4, .ImageSize = New Size(80, 80), .CursorPos = New Point(150, 150),
                                        .InterpolationMode = Drawing2D.InterpolationMode.NearestNeighbor}
            Dim draw As Func(Of clsConfigZoomColorFilter, Bitmap) =
                Function(cf)
                    zm.ColorFilter = cf
                    Dim bmp As New Bitmap(80, 80)
                    Using g As Graphics = Graphics.FromImage(bmp)
                        zm.Draw(g)
                    End Using
                    Return bmp
                End Function

            Using plain As Bitmap = draw(clsColorFilterCollection.E)
                ' The square is 40 pixels wide at x4 and the pointer at the centre of the view.
                Dim red As Integer = Enumerable.Range(0, 80).Count(Function(x) plain.GetPixel(x, 40).ToArgb() = Color.Red.ToArgb())
                Assert.True(red = 40, red & " " & String.Join(",", Enumerable.Range(0, 80).Select(Function(x) plain.GetPixel(x, 40).Name)))
            End Using
            Using mono As Bitmap = draw(clsColorFilterCollection.Monochrome)
                Dim c As Color = mono.GetPixel(40, 40)
                Assert.Equal(c.R, c.G)
                Assert.InRange(CInt(c.R), 70, 82)
            End Using
            Dim swap As New clsConfigZoomColorFilter With {.Id = clsColorFilterCollection.PRESET_CUSTOM, .Matrix = {
                New Single() {0, 0, 1, 0, 0}, New Single() {0, 1, 0, 0, 0}, New Single() {1, 0, 0, 0, 0},
                New Single() {0, 0, 0, 1, 0}, New Single() {0, 0, 0, 0, 1}}}
            Using blue As Bitmap = draw(swap)
                Assert.Equal(Color.Blue.ToArgb(), blue.GetPixel(40, 40).ToArgb())
            End Using
            d.Release()
        End Using
    End Sub

    <Fact>
    Public Sub FollowModeMovesTheMagnifierWithThePointerAndWindowModeHidesIt()
        UseFormsContext()
        XDo("mousemove 300 200")
        LLMouseHook.GetInstance().Start()
        Threading.Thread.Sleep(50)
        Dim zm As New clsZoomMan With {.Zoom = 2, .Offset = New Point(16, 16), .ClientSize = New Size(160, 120), .ColorFilter = clsColorFilterCollection.E}
        zm.Follow = True
        zm.Visible = True
        Dim fz As frmFollowZoom = Application.OpenForms.OfType(Of frmFollowZoom)().Single()
        XDo("mousemove 400 300")
        Assert.True(PumpUntil(Function() fz.Location = New Point(416, 316)), fz.Location.ToString())

        ' A new mode takes the visibility its own form had; the other form is hidden.
        zm.Follow = False
        zm.Visible = True
        Dim wz As frmWindowZoom = Application.OpenForms.OfType(Of frmWindowZoom)().Single()
        Assert.True(wz.Visible)
        Assert.False(fz.Visible)

        Detach()
        LLMouseHook.GetInstance().Quit()
        zm.Close()
    End Sub

End Class
