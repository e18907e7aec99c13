''' <summary>
''' Base form that relays events from the shared low-level mouse hook instance as its own Global
''' mouse events. The hook is taken in the constructor and wired through WithEvents. Each handler
''' raises its event only while GlobalMouseEventEnabled is True. The flag starts False and is set on
''' Load, so hook events that arrive before the form loads are dropped, and setting the flag to
''' False later stops the relay again.
''' </summary>
Public Class frmMouseHook

#Region " プロパティ -------------------------------------------------- "

    Private WithEvents _llmh As LLMouseHook

    Private _eventEnabled As Boolean

#End Region

#Region " イベント ------------"

    Public Event GlobalMouseDown As MouseEventHandler
    Public Event GlobalMouseUp As MouseEventHandler
    Public Event GlobalMouseMove As MouseEventHandler
    Public Event GlobalMouseWheel As MouseEventHandler

#End Region


#Region " イベントの実装 -------------------------------------------------- "

    Public Sub New()

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        Me._llmh = LLMouseHook.GetInstance()

    End Sub

    Private Sub frmMouseHook_Load(ByVal sender As System.Object, _
                                  ByVal e As System.EventArgs) Handles MyBase.Load

        ' Turns on double-buffered user painting done entirely in the paint message, which reduces
        ' flicker on the overlay forms.
        Me.SetStyle(ControlStyles.UserPaint Or ControlStyles.DoubleBuffer _
                                 Or ControlStyles.AllPaintingInWmPaint, True)

        Me.GlobalMouseEventEnabled = True

    End Sub

    Public Property GlobalMouseEventEnabled() As Boolean

        Get
            Return _eventEnabled
        End Get

        Set(ByVal Value As Boolean)
            _eventEnabled = Value
        End Set

    End Property

    Private Sub _llmh_MouseDown(ByVal sender As Object, _
                                ByVal e As MouseEventArgs) Handles _llmh.MouseDown

        If Me.GlobalMouseEventEnabled Then
            ' Sender and arguments pass through unchanged, so listeners see the coordinates the
            ' hook reported.
            RaiseEvent GlobalMouseDown(sender, e)
        End If

    End Sub

    Private Sub _llmh_MouseUp(ByVal sender As Object, _
                              ByVal e As MouseEventArgs) Handles _llmh.MouseUp

        If Me.GlobalMouseEventEnabled Then
            RaiseEvent GlobalMouseUp(sender, e)
        End If

    End Sub

    Private Sub _llmh_MouseMove(ByVal sender As Object, _
                                ByVal e As MouseEventArgs) Handles _llmh.MouseMove

        If Me.GlobalMouseEventEnabled Then
            RaiseEvent GlobalMouseMove(sender, e)
        End If

    End Sub

    Private Sub _llmh_MouseWheel(ByVal sender As Object, _
                                 ByVal e As MouseEventArgs) Handles _llmh.MouseWheel

        If Me.GlobalMouseEventEnabled Then
            RaiseEvent GlobalMouseWheel(sender, e)
        End If

    End Sub

#End Region

End Class
