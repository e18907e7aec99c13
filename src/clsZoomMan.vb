''' <summary>
''' Presents a frmFollowZoom and a frmWindowZoom, both created with this object, as a single unit.
''' Settings that apply to both are written to each form. Getters read back from frmFollowZoom, or
''' from frmWindowZoom for the settings only it receives. Follow chooses the active form, and
''' Visible and ClientSize act on that one; setting Visible always hides the other form. Close
''' closes whichever of the two is still open.
''' </summary>
Public Class clsZoomMan
    Private _fzm As New frmFollowZoom
    Private _wzm As New frmWindowZoom

    Private _follow As Boolean

    Public Overridable Property Follow() As Boolean
        Get
            Return _follow
        End Get
        Set(ByVal value As Boolean)
            ' The visibility is read before _follow changes, so the newly selected form takes
            ' the one the magnifier had and the other is hidden.
            Dim v As Boolean = Visible
            _follow = value
            ' Only the follow form is given the mode itself.
            _fzm.Follow = value

            Visible = v
        End Set
    End Property

    Public Overridable Property Zoom() As Integer
        Get
            ' Both forms are given the same zoom, so reading it from the follow form alone stands
            ' for both. InterpolationMode, Mesh and ColorFilter work the same way.
            Return _fzm.Zoom
        End Get
        Set(ByVal value As Integer)
            _fzm.Zoom = value
            _wzm.Zoom = value
        End Set
    End Property

    Public Overridable Property InterpolationMode() As Drawing.Drawing2D.InterpolationMode
        Get
            Return _fzm.InterpolationMode
        End Get
        Set(ByVal value As Drawing.Drawing2D.InterpolationMode)
            _fzm.InterpolationMode = value
            _wzm.InterpolationMode = value
        End Set
    End Property

    Public Overridable Property Mesh() As Boolean
        Get
            Return _fzm.Mesh
        End Get
        Set(ByVal value As Boolean)
            _fzm.Mesh = value
            _wzm.Mesh = value
        End Set
    End Property

    ''' <summary>
    ''' Offset and Opacity are set on the follow form only.
    ''' </summary>
    Public Overridable Property Offset() As Point
        Get
            Return _fzm.Offset
        End Get
        Set(ByVal value As Point)
            _fzm.Offset = value
        End Set
    End Property

    Public Overridable Property ClientSize() As Size
        Get
            ' The getter reports the active form's size, and the setter sizes both forms, so they
            ' match after Follow changes.
            If Follow Then
                Return _fzm.ClientSize
            Else
                Return _wzm.ClientSize
            End If
        End Get
        Set(ByVal value As Size)
            _fzm.ClientSize = value
            _wzm.ClientSize = value
        End Set
    End Property

    Public Overridable Property Opacity() As Integer
        Get
            Return _fzm.Opacity
        End Get
        Set(ByVal value As Integer)
            _fzm.Opacity = value
        End Set
    End Property

    Public Overridable Property TopMost() As Boolean
        Get
            Return _wzm.TopMost
        End Get
        Set(ByVal value As Boolean)
            _wzm.TopMost = value
            ' Sending a topmost window to the back would take its topmost state away.
            If Not value Then _wzm.SendToBack()
        End Set
    End Property

    Public Overridable Property Interval() As Integer
        Get
            ' Only the follow form's timer is checked. Through this property, both timers are
            ' always stopped or started together.
            If _fzm.tmrRefresh.Enabled Then
                Return _fzm.tmrRefresh.Interval
            Else
                Return 0
            End If
        End Get
        Set(ByVal value As Integer)
            ' An interval of 0 means no refresh: both timers stop, and the getter then reports 0.
            If value = 0 Then
                _fzm.tmrRefresh.Stop()
                _wzm.tmrRefresh.Stop()
            Else
                ' Any other value must be positive, because the Windows Forms Timer rejects an
                ' interval below 1. Both timers then run at the same rate.
                _fzm.tmrRefresh.Interval = value
                _fzm.tmrRefresh.Start()

                _wzm.tmrRefresh.Interval = value
                _wzm.tmrRefresh.Start()
            End If
        End Set
    End Property

    ''' <summary>
    ''' Format, DragFormat, UseDragFormat, TopMost and Location belong to the window form only.
    ''' </summary>
    Public Overridable Property Format() As String
        Get
            Return _wzm.Format
        End Get
        Set(ByVal value As String)
            _wzm.Format = value
        End Set
    End Property

    Public Overridable Property DragFormat() As String
        Get
            Return _wzm.DragFormat
        End Get
        Set(ByVal value As String)
            _wzm.DragFormat = value
        End Set
    End Property

    Public Overridable Property UseDragFormat() As Boolean
        Get
            Return _wzm.UseDragFormat
        End Get
        Set(ByVal value As Boolean)
            _wzm.UseDragFormat = value
        End Set
    End Property

    Public Overridable Property ColorFilter() As clsConfigZoomColorFilter
        Get
            Return _fzm.ColorFilter
        End Get
        Set(ByVal value As clsConfigZoomColorFilter)
            _fzm.ColorFilter = value
            _wzm.ColorFilter = value
        End Set
    End Property

    Public Overridable Property Location() As Point
        Get
            Return _wzm.Location
        End Get
        Set(ByVal value As Point)
            _wzm.Location = value
        End Set
    End Property

    Public Overridable Property Visible() As Boolean
        Get
            If Follow Then
                Return _fzm.Visible
            Else
                Return _wzm.Visible
            End If
        End Get
        Set(ByVal value As Boolean)
            ' The inactive form is hidden even when value is True, so at most one form shows
            ' through this property.
            If Follow Then
                _fzm.Visible = value
                _wzm.Visible = False
            Else
                _fzm.Visible = False
                _wzm.Visible = value
            End If
        End Set
    End Property

    Public Sub Close()
        Dim f As Form

        ' A form is closed only if it is still in Application.OpenForms, so one that is already
        ' closed is skipped. Exit For leaves the loop right after Close, which removes the form
        ' from the collection being enumerated.
        For Each f In Application.OpenForms
            If f Is _wzm Then
                _wzm.Close()
                Exit For
            End If
        Next

        For Each f In Application.OpenForms
            If f Is _fzm Then
                _fzm.Close()
                Exit For
            End If
        Next
    End Sub
End Class
