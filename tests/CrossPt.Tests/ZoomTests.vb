''' <summary>
''' The magnifier: clsDesktop's capture, clsZoom's scaling and colour filter, clsZoomMan's modes.
''' </summary>
Public Class ZoomTests

    ''' <summary>
    ''' Xlib is bound directly so the test can send an X event to a form's window.
    ''' </summary>
    Private Declare Function XOpenDisplay Lib "libX11.so.6" (ByVal name As IntPtr) As IntPtr
    Private Declare Ansi Function XInternAtom Lib "libX11.so.6" (ByVal dpy As IntPtr, ByVal name As String, ByVal onlyIfExists As Boolean) As IntPtr
    Private Declare Function XSendEvent Lib "libX11.so.6" (ByVal dpy As IntPtr, ByVal w As IntPtr, ByVal propagate As Boolean, ByVal mask As IntPtr, ByVal ev As Long()) As Integer
    Private Declare Function XCloseDisplay Lib "libX11.so.6" (ByVal dpy As IntPtr) As Integer

    ''' <summary>
    ''' Sends the window WM_DELETE_WINDOW, as a window manager's close box does: an XClientMessageEvent
    ''' of type 33, in format 32, laid out a 64-bit word a field.
    ''' </summary>
    Private Shared Sub CloseBox(ByVal w As IntPtr)
        ' A zero name makes XOpenDisplay open the display named by the DISPLAY environment
        ' variable.
        Dim dpy As IntPtr = XOpenDisplay(IntPtr.Zero)
        ' The array is 24 longs, the size of Xlib's XEvent union on 64-bit, which is what
        ' XSendEvent reads. Serial, send_event and display, in elements 1 to 3, stay zero.
        Dim ev(23) As Long
        ev(0) = 33
        ev(4) = w.ToInt64()
        ' Element 5 is message_type, and element 7 is data.l[0], the protocol atom named by
        ' WM_PROTOCOLS.
        ev(5) = XInternAtom(dpy, "WM_PROTOCOLS", False).ToInt64()
        ev(6) = 32
        ev(7) = XInternAtom(dpy, "WM_DELETE_WINDOW", False).ToInt64()
        ' With propagate False and an empty mask, the event goes to the client that created the
        ' window.
        XSendEvent(dpy, w, False, IntPtr.Zero, ev)
        ' Closing the display flushes its output, so the event is actually sent before the
        ' connection goes away.
        XCloseDisplay(dpy)
    End Sub

    ''' <summary>
    ''' A white window at (100, 100) with a 10 x 10 red square at (145, 145).
    ''' </summary>
    Private Shared Function ShowTarget() As Form
        ' A manual start position makes the bounds screen coordinates, so the window's white area
        ' covers 100 to 199 on both axes.
        Dim f As New Form With {.FormBorderStyle = FormBorderStyle.None, .StartPosition = FormStartPosition.Manual,
                                .Bounds = New Rectangle(100, 100, 100, 100), .BackColor = Color.White}
        f.Controls.Add(New Panel With {.Bounds = New Rectangle(45, 45, 10, 10), .BackColor = Color.Red})
        f.Show()
        ' The condition never holds, so this always pumps for two seconds, giving the window time
        ' to be shown and painted before the capture.
        PumpUntil(Function() False)
        Return f
    End Function

    <Fact>
    Public Sub CaptureShowsThePartOutsideTheScreenBlack()
        Using target As Form = ShowTarget()
            Dim d As clsDesktop = clsDesktop.GetInstance()
            ' Each test calls SetCaptureSize, then Capture, and calls Release at the end.
            d.SetCaptureSize()
            d.Capture()
            ' The rectangle starts at x = -5, so bitmap x equals screen x plus 5, and its rows
            ' cover screen y 140 to 149.
            Using bmp As Bitmap = d.GetImage(New Rectangle(-5, 140, 160, 10))
                ' Pixel (0, 5) is screen point (-5, 145), which lies off screen and so must be
                ' black.
                Assert.Equal(Color.Black.ToArgb(), bmp.GetPixel(0, 5).ToArgb())
                ' Pixel (110, 0) is screen point (105, 140), inside the window but above the
                ' square, so it is white.
                Assert.Equal(Color.White.ToArgb(), bmp.GetPixel(105 + 5, 0).ToArgb())
                ' Pixel (155, 5) is screen point (150, 145), inside the red square, which covers
                ' 145 to 154.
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
            ' At 4x an 80-pixel view covers 20 screen pixels around (150, 150), that is 140 to
            ' 159. The 10-pixel square therefore becomes 10 x 4 = 40 output pixels.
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
                ' Monochrome gives equal channels, and pure red must map to a grey level from 70
                ' to 82.
                Assert.InRange(CInt(c.R), 70, 82)
            End Using
            d.Release()
        End Using
    End Sub

    <Fact>
    Public Sub FollowModeMovesTheMagnifierWithThePointerAndTheWindowsCloseBoxOnlyHidesIt()
        ' The follow window is moved by hook calls that arrive through this forms context.
        UseFormsContext()
        XDo("mousemove 300 200")
        LLMouseHook.GetInstance().Start()
        Threading.Thread.Sleep(50)
        ' The window magnifier draws from the last capture.
        clsDesktop.GetInstance().SetCaptureSize()
        clsDesktop.GetInstance().Capture()
        ' The format reads x, y and then zoom, so the pointer at (400, 300) at 2x gives "400, 300
        ' x2".
        Dim zm As New clsZoomMan With {.Zoom = 2, .Format = "{0}, {1} x{2}", .Offset = New Point(16, 16), .ClientSize = New Size(160, 120), .ColorFilter = clsColorFilterCollection.E}
        zm.Follow = True
        zm.Visible = True
        Dim fz As frmFollowZoom = Application.OpenForms.OfType(Of frmFollowZoom)().Single()
        XDo("mousemove 400 300")
        ' The follow window sits at the pointer plus the offset: (400 + 16, 300 + 16).
        Assert.True(PumpUntil(Function() fz.Location = New Point(416, 316)), fz.Location.ToString())

        ' A new mode keeps the magnifier shown, now in the window; the other form is hidden.
        zm.Follow = False
        Dim wz As frmWindowZoom = Application.OpenForms.OfType(Of frmWindowZoom)().Single()
        Assert.True(wz.Visible)
        Assert.False(fz.Visible)
        Assert.True(PumpUntil(Function() wz.Text = "400, 300 x2"), wz.Text)

        ' The window manager's close box only hides the window magnifier. The same undisposed form
        ' comes back when Visible is set.
        CloseBox(wz.Handle)
        Assert.True(PumpUntil(Function() Not wz.Visible))
        Assert.False(wz.IsDisposed)
        zm.Visible = True
        Assert.True(wz.Visible)

        Detach()
        ' The events are switched off and the hook stopped before Close, so no hook call reaches a
        ' closing form.
        LLMouseHook.GetInstance().Quit()
        zm.Close()
        ' zm.Close disposes the magnifier's window form, unlike the close box.
        Assert.True(wz.IsDisposed)
        ' Release pairs with the Capture made above.
        clsDesktop.GetInstance().Release()
    End Sub

End Class
