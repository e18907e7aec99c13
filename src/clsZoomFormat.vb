''' <summary>
''' clsCursorFormat with the magnification as the argument after the others: {2} normally, {6}
''' while dragging.
''' </summary>
Public Class clsZoomFormat
    Inherits clsCursorFormat

    Private _zoom As Integer

    Public Property Zoom As Integer
        Get
            Return _zoom
        End Get
        Set(value As Integer)
            _zoom = value
            UpdateText()
        End Set
    End Property

    Protected Overrides Function GetArguments(ByVal dragging As Boolean) As List(Of Object)
        Dim args As List(Of Object) = MyBase.GetArguments(dragging)
        args.Add(_zoom)
        Return args
    End Function

End Class
