''' <summary>
''' 色を表示するラベル: Value is kept exactly, Color.Empty included, and shown as the back colour
''' and as the text RRGGBB (no text for Color.Empty).
''' </summary>
Public Class ColorLabel
    Inherits Label

    Private _value As Color = Color.Empty

    Public Property Value As Color
        Get
            Return _value
        End Get
        Set(value As Color)
            _value = value
            Me.BackColor = value
            Me.Text = If(value.IsEmpty, String.Empty, String.Format("{0:X2}{1:X2}{2:X2}", value.R, value.G, value.B))
        End Set
    End Property

End Class
