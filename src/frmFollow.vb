' Places a window beside the cursor and keeps it inside the working area of the monitor the cursor
' is on. Each global mouse move records the cursor point in _curpos. While Follow is true, that
' point is assigned to the shadowed Location, whose Left and Top setters turn it plus Offset into
' a window edge. When the window would cross the working-area edge, the setters flip it to the
' other side of the cursor. _curpos must be updated before Location is set, because both setters
' pick the monitor from it.
Option Strict On
Option Explicit On

Imports System.Drawing.Drawing2D
Imports System.Windows.Forms

''' <summary>
''' 座標に追従するフレーム　ウィンドウ移動対応
''' </summary>
Partial Public Class frmFollow
    Inherits frmLayerTrans

    ''' <summary>
    ''' オフセット
    ''' </summary>
    ''' <remarks></remarks>
    Private _offset As Point

    ''' <summary>
    ''' オフセット
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property Offset() As Point
        Get
            Return _offset
        End Get
        Set(ByVal value As Point)
            _offset = value
        End Set
    End Property

    ''' <summary>
    ''' 座標
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shadows Property Location() As Point
        Get
            ' Returns the window's actual top-left corner, not the cursor point that was assigned.
            Return New Point(MyBase.Left, MyBase.Top)
        End Get
        Set(ByVal value As Point)
            ' Shadows hides the base Location only for calls made through this type; setting Left
            ' and then Top runs both clamping setters. A call made through a Form reference
            ' bypasses them.
            Me.Left = value.X
            Me.Top = value.Y
        End Set
    End Property

    ''' <summary>
    ''' はみ出ないように
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shadows Property Left() As Integer
        Get
            Return MyBase.Left
        End Get
        Set(ByVal value As Integer)
            ' Uses the working area of the monitor under the last recorded cursor, not under the
            ' window, so the window follows the cursor across monitors.
            Dim r As Rectangle = Screen.GetWorkingArea(_curpos)
            ' A non-negative Offset.X puts the window to the right of the cursor. Example with a
            ' working area of 0..1920, Width 200 and Offset.X 16: a cursor at 1800 would put the
            ' right edge at 2016, past the area. The window therefore flips to 1800 - 16 - 200 =
            ' 1584.
            If (Me.Offset.X >= 0) Then
                If (value < r.Left) Then
                    ' A cursor beyond the working area, such as over the taskbar, pins the window
                    ' just inside that edge.
                    MyBase.Left = r.Left + Me.Offset.X
                ElseIf (value > r.Right) Then
                    MyBase.Left = r.Right - Me.Offset.X - Me.Width
                ElseIf (value + Me.Offset.X + Me.Width > r.Right) Then
                    MyBase.Left = value - Me.Offset.X - Me.Width
                Else
                    MyBase.Left = value + Me.Offset.X
                End If
            Else
                ' A negative Offset.X puts the window to the left of the cursor. With Offset.X
                ' -16, Width 200 and the cursor at 100, the left edge would be 100 - 16 - 200 =
                ' -116, which lies left of an area starting at 0. The window therefore flips to
                ' 100 + 16 = 116.
                If (value < r.Left) Then
                    MyBase.Left = r.Left - Me.Offset.X
                ElseIf (value > r.Right) Then
                    MyBase.Left = r.Right + Me.Offset.X - Me.Width
                ElseIf (value + Me.Offset.X - Me.Width < r.Left) Then
                    MyBase.Left = value - Me.Offset.X
                Else
                    MyBase.Left = value + Me.Offset.X - Me.Width
                End If
            End If
        End Set
    End Property


    ''' <summary>
    ''' はみ出ないように
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shadows Property Top() As Integer
        Get
            Return MyBase.Top
        End Get
        Set(ByVal value As Integer)
            Dim r As Rectangle = Screen.GetWorkingArea(_curpos)
            ' Follows the same placement rules as Left, applied vertically with Offset.Y, Height
            ' and the top and bottom of the working area.
            If (Me.Offset.Y >= 0) Then
                If (value < r.Top) Then
                    MyBase.Top = r.Top + Me.Offset.Y
                ElseIf (value > r.Bottom) Then
                    MyBase.Top = r.Bottom - Me.Offset.Y - Me.Height
                ElseIf (value + Me.Offset.Y + Me.Height > r.Bottom) Then
                    MyBase.Top = value - Me.Offset.Y - Me.Height
                Else
                    MyBase.Top = value + Me.Offset.Y
                End If
            Else
                If (value < r.Top) Then
                    MyBase.Top = r.Top - Me.Offset.Y
                ElseIf (value > r.Bottom) Then
                    MyBase.Top = r.Bottom + Me.Offset.Y - Me.Height
                ElseIf (value + Me.Offset.Y - Me.Height < r.Top) Then
                    MyBase.Top = value - Me.Offset.Y
                Else
                    MyBase.Top = value + Me.Offset.Y - Me.Height
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' 追従中かどうか
    ''' </summary>
    ''' <remarks></remarks>
    Private _follow As Boolean

    ''' <summary>
    ''' 追従中かどうか
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Overridable Property Follow() As Boolean
        Get
            Return Me._follow
        End Get
        Set(ByVal value As Boolean)
            ' Turning Follow off leaves the window where it is. _curpos keeps updating, so the
            ' next placement still uses the current monitor.
            If Me._follow <> value Then
                Me._follow = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' マウスの位置
    ''' </summary>
    ''' <remarks></remarks>
    Private _curpos As Point


    Private Sub frmFollow_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' _curpos is set first because the Left and Top setters read it to choose the monitor.
        _curpos = Cursor.Position
        Me.Location = _curpos
    End Sub

    Private Sub frmFollow_GlobalMouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.GlobalMouseMove
        _curpos = e.Location
        If (Follow) Then
            Me.Location = _curpos
        End If
    End Sub

End Class
