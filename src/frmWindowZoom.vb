' A magnifier window that draws a clsZoom view at the current cursor position and shows a title
' built by a clsZoomFormat. Global mouse moves, a refresh timer, resizes and format changes all
' invalidate picClient, whose Paint updates the title and asks _zm to draw. The wheel steps the
' zoom, and the context menu toggles top-most and the grid. The menu also restores the zoom and
' bounds recorded by the public setters. Ctrl+C copies the view as a bitmap, and the close box
' hides the window rather than closing it.
Imports System.Drawing.Drawing2D

Public Class frmWindowZoom
    Private Const WM_SYSCOMMAND As Integer = &H112
    Private Const SC_CLOSE As Long = &HF060
    Private Const WM_CLOSE As Integer = &H10

    ''' <summary>
    ''' Set when the close box has hidden the window under Mono, which follows it with WM_CLOSE.
    ''' </summary>
    Private _closeBox As Boolean

    Private _zm As New clsZoom
    Private WithEvents _cf As New clsZoomFormat

    ''' <summary>
    ''' The zoom and bounds that the Rezoom and Resize menu items return to; the public Zoom,
    ''' Location and ClientSize setters record them.
    ''' </summary>
    Private _inizm As Integer
    Private _inirct As Rectangle

    Public Sub New()

        MyBase.New()

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。

        Me.ClientSize = New Size(8 * 20, 32)

        ' The outer size that results from the 160 by 32 client area becomes the minimum, so the
        ' window cannot shrink below its starting size.
        MyBase.MinimumSize = MyBase.Size

    End Sub

    Public Overridable Property Zoom As Integer
        Get
            Return _inizm
        End Get
        Set(value As Integer)
            LocalZoom = value
            ' Reads back _zm.Zoom rather than keeping value, so the recorded zoom is whatever _zm
            ' holds after the assignment.
            _inizm = LocalZoom
        End Set
    End Property

    Public Overridable Property InterpolationMode As InterpolationMode
        Get
            Return _zm.InterpolationMode
        End Get
        Set(value As InterpolationMode)
            _zm.InterpolationMode = value
        End Set
    End Property

    Public Overridable Property Mesh As Boolean
        Get
            Return _zm.Mesh
        End Get
        Set(value As Boolean)
            tsmiGrid.Checked = value
            _zm.Mesh = value
        End Set
    End Property

    ''' <summary>
    ''' Overloads hides the base member, so the menu checkmark stays in step only when set through
    ''' this type; a call through a plain Form reference bypasses it.
    ''' </summary>
    Public Overloads Property TopMost As Boolean
        Get
            Return MyBase.TopMost
        End Get
        Set(value As Boolean)
            tsmiTopMost.Checked = value
            MyBase.TopMost = value
        End Set
    End Property

    Public Overridable Property ColorFilter As clsConfigZoomColorFilter
        Get
            Return _zm.ColorFilter
        End Get
        Set(value As clsConfigZoomColorFilter)
            _zm.ColorFilter = value
        End Set
    End Property

    Public Overridable Property Format As String
        Get
            Return _cf.Format
        End Get
        Set(value As String)
            _cf.Format = value
        End Set
    End Property

    Public Overridable Property DragFormat As String
        Get
            Return _cf.DragFormat
        End Get
        Set(value As String)
            _cf.DragFormat = value
        End Set
    End Property

    Public Overridable Property UseDragFormat As Boolean
        Get
            Return _cf.UseDragFormat
        End Get
        Set(value As Boolean)
            _cf.UseDragFormat = value
        End Set
    End Property

    Public Overloads Property Location As Point
        Get
            Return MyBase.Location
        End Get
        Set(value As Point)
            ' Recorded for the Resize menu item; like the other Overloads properties, it is
            ' bypassed by calls made through a plain Form reference.
            _inirct.Location = value
            MyBase.Location = value
        End Set
    End Property

    Public Overloads Property ClientSize As Size
        Get
            Return MyBase.ClientSize
        End Get
        Set(value As Size)
            _inirct.Size = value
            MyBase.ClientSize = value
        End Set
    End Property

    Private Property LocalZoom As Integer
        Get
            Return _zm.Zoom
        End Get
        Set(value As Integer)
            _zm.Zoom = value
            ' The formatter is given the zoom _zm ended up with, keeping the title in step with
            ' what is drawn.
            _cf.Zoom = _zm.Zoom
        End Set
    End Property

    Private Sub frmWindowZoom_Load(sender As Object, e As EventArgs) Handles Me.Load
        _zm.CursorPos = Cursor.Position
        _zm.ImageSize = MyBase.ClientSize
        _inizm = Zoom
        ' Replaces the recorded rectangle with the actual outer bounds, so Resize returns to the
        ' window as first shown.
        _inirct = MyBase.Bounds
    End Sub

    Private Sub frmWindowZoom_GlobalMouseMove(sender As Object, e As MouseEventArgs) Handles Me.GlobalMouseMove
        ' Each reported position moves the point _zm draws from; a hidden window updates the
        ' position but skips the repaint.
        _zm.CursorPos = e.Location
        If Visible Then picClient.Invalidate()
    End Sub

    Private Sub frmWindowZoom_MouseWheel(sender As Object, e As MouseEventArgs) Handles Me.MouseWheel
        ' Only the sign of Delta counts. Each wheel event changes the zoom by one however far the
        ' wheel turned, and a zero delta just repaints.
        If e.Delta > 0 Then
            LocalZoom += 1
        ElseIf e.Delta < 0 Then
            LocalZoom -= 1
        End If
        picClient.Invalidate()
    End Sub

    Private Sub frmWindowZoom_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Comparison binds tighter than And, so this tests Ctrl being held and the key being C.
        If e.Control And e.KeyCode = Keys.C Then
            ' The bitmap matches picClient's client area, and the Using block disposes it after it
            ' has been handed to the clipboard.
            Using img As New Bitmap(picClient.ClientRectangle.Width, picClient.ClientRectangle.Height)
                picClient.DrawToBitmap(img, picClient.ClientRectangle)
                Clipboard.SetImage(img)
            End Using
        End If
    End Sub

    Private Sub picClient_MouseDown(sender As Object, e As MouseEventArgs) Handles picClient.MouseDown
        ' Under Mono the picture box never takes the focus, so the wheel and the keys would go to
        ' the window that had it: a click gives it to this window.
        Focus()
    End Sub

    Private Sub picClient_Paint(sender As Object, e As PaintEventArgs) Handles picClient.Paint
        ' The title is refreshed on every paint, so format or zoom changes appear together with
        ' the image.
        Me.Text = _cf.Text
        _zm.Draw(e.Graphics)
    End Sub

    Private Sub picClient_Resize(sender As Object, e As EventArgs) Handles picClient.Resize
        ' _zm draws into an area the size of the picture box, so it must follow every resize.
        _zm.ImageSize = picClient.Size
        picClient.Invalidate()
    End Sub

    Private Sub _cf_TextChanged(sender As Object, e As EventArgs) Handles _cf.TextChanged
        If Visible Then picClient.Invalidate()
    End Sub

    ''' <summary>
    ''' The periodic repaint keeps the view current even while the mouse does not move.
    ''' </summary>
    Private Sub tmrRefresh_Tick(sender As Object, e As EventArgs) Handles tmrRefresh.Tick
        picClient.Invalidate()
    End Sub

    Private Sub tsmiTopMost_Click(sender As Object, e As EventArgs) Handles tsmiTopMost.Click
        ' The checked state is flipped here because the TopMost setter writes it back to the menu
        ' item.
        TopMost = Not tsmiTopMost.Checked
    End Sub

    Private Sub tsmiGrid_Click(sender As Object, e As EventArgs) Handles tsmiGrid.Click
        Mesh = Not tsmiGrid.Checked
        picClient.Invalidate()
    End Sub

    Private Sub tsmiRezoom_Click(sender As Object, e As EventArgs) Handles tsmiRezoom.Click
        LocalZoom = _inizm
        picClient.Invalidate()
    End Sub

    Private Sub tsmiResize_Click(sender As Object, e As EventArgs) Handles tsmiResize.Click
        ' Setting Bounds goes past the Location and ClientSize overloads, so _inirct itself is not
        ' changed.
        Bounds = _inirct
    End Sub

    Protected Overrides Sub WndProc(ByRef m As Message)
        Select Case m.Msg
            Case WM_SYSCOMMAND
                ' The low four bits of the system-command value are used by the system, so they
                ' are masked off before comparing.
                Select Case (m.WParam.ToInt64() And &HFFF0L)
                    Case SC_CLOSE
                        ' SC_CLOSE is never passed to the base, so the close box hides the window
                        ' and the form stays alive.
                        Hide()
                        _closeBox = Type.GetType("Mono.Runtime") IsNot Nothing
                    Case Else
                        MyBase.WndProc(m)
                End Select
            Case WM_CLOSE
                ' Under Mono the window manager's close sends SC_CLOSE and then WM_CLOSE, which would
                ' close and dispose the hidden window: only that WM_CLOSE is dropped.
                If Not _closeBox Then MyBase.WndProc(m)
                ' Cleared after every WM_CLOSE, so only the one message right after a close-box
                ' hide is dropped. Later closes, such as Close called from code, go through.
                _closeBox = False
            Case Else
                MyBase.WndProc(m)
        End Select
    End Sub


End Class
