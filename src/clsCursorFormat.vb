''' <summary>
''' Formats the pointer position for display. It follows the shared LLMouseHook itself, so it knows
''' where a drag started. Arguments: {0}, {1} the position; while a button is held and
''' UseDragFormat is on, also {2}, {3} the point where it went down and {4}, {5} the width and
''' height from there.
''' </summary>
Public Class clsCursorFormat

    Private WithEvents _llmh As LLMouseHook = LLMouseHook.GetInstance()

    Private _format As String = String.Empty
    Private _dragFormat As String = String.Empty
    Private _useDragFormat As Boolean
    Private _location As Point
    ''' <summary>
    ''' ボタンを押した位置
    ''' </summary>
    Private _dragStart As Point
    ''' <summary>
    ''' ボタンを押しているか
    ''' </summary>
    Private _dragging As Boolean
    Private _text As String = String.Empty

    Public Event TextChanged As EventHandler

    Public Property Format As String
        Get
            Return _format
        End Get
        Set(value As String)
            _format = value
            UpdateText()
        End Set
    End Property

    Public Property DragFormat As String
        Get
            Return _dragFormat
        End Get
        Set(value As String)
            _dragFormat = value
            UpdateText()
        End Set
    End Property

    Public Property UseDragFormat As Boolean
        Get
            Return _useDragFormat
        End Get
        Set(value As Boolean)
            _useDragFormat = value
            UpdateText()
        End Set
    End Property

    Public Property Location As Point
        Get
            Return _location
        End Get
        Set(value As Point)
            _location = value
            UpdateText()
        End Set
    End Property

    Public ReadOnly Property Text As String
        Get
            Return _text
        End Get
    End Property

    ''' <summary>
    ''' The values the format is given; a subclass adds its own after these.
    ''' </summary>
    Protected Overridable Function GetArguments(ByVal dragging As Boolean) As List(Of Object)
        Dim args As New List(Of Object) From {_location.X, _location.Y}
        If dragging Then
            args.AddRange(New Object() {_dragStart.X, _dragStart.Y, _
                                        Math.Abs(_location.X - _dragStart.X), Math.Abs(_location.Y - _dragStart.Y)})
        End If
        Return args
    End Function

    ''' <summary>
    ''' Formats the text again and raises TextChanged when it differs. A format that String.Format
    ''' rejects is shown as it was typed.
    ''' </summary>
    Protected Sub UpdateText()
        Dim dragging As Boolean = _dragging And _useDragFormat
        Dim fmt As String = If(dragging, _dragFormat, _format)
        Dim s As String
        Try
            s = String.Format(fmt, GetArguments(dragging).ToArray())
        Catch ex As FormatException
            s = fmt
        End Try
        If s <> _text Then
            _text = s
            RaiseEvent TextChanged(Me, EventArgs.Empty)
        End If
    End Sub

    Private Sub _llmh_MouseMove(sender As Object, e As MouseEventArgs) Handles _llmh.MouseMove
        Location = e.Location
    End Sub

    Private Sub _llmh_MouseDown(sender As Object, e As MouseEventArgs) Handles _llmh.MouseDown
        _dragStart = e.Location
        _dragging = True
        Location = e.Location
    End Sub

    Private Sub _llmh_MouseUp(sender As Object, e As MouseEventArgs) Handles _llmh.MouseUp
        _dragging = False
        Location = e.Location
    End Sub

End Class
