''' <summary>
''' The tooltip follows the pointer through LLMouseHook and the stand-in.
''' </summary>
Public Class OverlayTests
    Implements IDisposable

    ''' <summary>
    ''' Each test starts the hook on its own thread, with the pointer at (300, 200).
    ''' </summary>
    Private Shared Sub StartHook()
        UseFormsContext()
        XDo("mousemove 300 200")
        LLMouseHook.GetInstance().Start()
        ' The stand-in reports moves from its first poll on.
        Threading.Thread.Sleep(50)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        LLMouseHook.GetInstance().Quit()
    End Sub

    <Fact>
    Public Sub TooltipShowsThePositionBesideThePointerAndFlipsAtTheEdge()
        StartHook()
        Dim tt As New frmToolTip
        Using tt
            tt.Offset = New Point(16, 16)
            tt.Format = "{0}, {1}"
            tt.Follow = True
            tt.Visible = True
            Assert.True(PumpUntil(Function() tt.ToolTipText = "300, 200"), tt.ToolTipText)
            Assert.Equal(New Point(316, 216), tt.Location)

            XDo("mousemove 600 500")
            Assert.True(PumpUntil(Function() tt.ToolTipText = "600, 500" AndAlso tt.Location = New Point(616, 516)), tt.ToolTipText & tt.Location.ToString())

            XDo("mousemove 1010 760")
            Assert.True(PumpUntil(Function() tt.ToolTipText = "1010, 760"), tt.ToolTipText)
            ' Flipped to the left of and above the pointer.
            Assert.True(tt.Right < 1010, tt.Bounds.ToString())

            Assert.Equal(760 - 16 - tt.Height, tt.Top)
        End Using
        ' Disposed, it leaves the shared hook and stays where it was.
        Dim last As Point = tt.Location
        XDo("mousemove 500 400")
        Assert.False(PumpUntil(Function() tt.Location <> last), tt.Location.ToString())
    End Sub

    <Fact>
    Public Sub DragFormatShowsTheStartAndTheSizeWhileAButtonIsHeld()
        StartHook()
        Dim cf As New clsCursorFormat With {.Format = "{0}, {1}", .DragFormat = "{2}, {3} - {0}, {1} ({4} x {5})", .UseDragFormat = True}
        XDo("mousemove 100 100")
        Assert.True(PumpUntil(Function() cf.Text = "100, 100"), cf.Text)
        XDo("mousedown 1")
        Assert.True(PumpUntil(Function() cf.Text = "100, 100 - 100, 100 (0 x 0)"), cf.Text)
        XDo("mousemove 160 130")

        Assert.True(PumpUntil(Function() cf.Text = "100, 100 - 160, 130 (60 x 30)"), cf.Text)
        XDo("mouseup 1")
        Assert.True(PumpUntil(Function() cf.Text = "160, 130"), cf.Text)
    End Sub

End Class

''' <summary>
''' What the tooltip's format class makes of its formats, without the pointer.
''' </summary>
Public Class CursorFormatTests

    <Fact>
    Public Sub TextChangesWithTheFormatAndARejectedFormatIsShownAsTyped()
        Dim cf As New clsCursorFormat With {.Location = New Point(3, 4)}
        Dim changes As Integer = 0
        AddHandler cf.TextChanged, Sub() changes += 1
        cf.Format = "x={0} y={1}"
        Assert.Equal("x=3 y=4", cf.Text)
        cf.Format = "{0"
        Assert.Equal("{0", cf.Text)
        ' The drag format is used only while a button is held.
        cf.DragFormat = "{5}"
        cf.UseDragFormat = True
        Assert.Equal("{0", cf.Text)
        Assert.Equal(2, changes)
    End Sub

End Class
