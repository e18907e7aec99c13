' Makes a click-through overlay form that does not take focus, on top of the global-mouse base
' form. CreateParams gives the window the layered, transparent and no-activate styles when it is
' created outside the designer. The shadowed Opacity and TransparencyKey properties work in whole
' percent, and keep the layered alpha at full when there is neither fading nor a color key. Load
' applies Opacity again once the window exists, so that rule reaches the real handle.
Imports System.Runtime.InteropServices

Public Class frmLayerTrans
    Inherits frmMouseHook

#Region " プロパティ -------------------------------------------------- "

    Private Const WS_EX_TRANSPARENT As Integer = &H20
    Private Const WS_EX_LAYERED As Integer = &H80000
    Private Const WS_EX_NOACTIVATE As Integer = &H8000000
    Private Const WS_EX_DLGMODALFRAME As Integer = &H1
    Private Const LWA_COLORKEY As Integer = 1
    Private Const LWA_ALPHA As Integer = 2

    <DllImport("user32.dll", EntryPoint:="SetLayeredWindowAttributes")> _
    Private Shared Function SetLayeredWindowAttributes(hWnd As IntPtr, _
                                                       ByVal crKey As Integer, _
                                                       ByVal bAlpha As Byte, _
                                                       ByVal dwFlags As Integer) As Boolean
    End Function

    Public Sub New()

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。

    End Sub

    ''' <summary>
    ''' Gives a percent view of the base Opacity: the getter scales the 0.0–1.0 value up, so 0.5
    ''' reads as 50.
    ''' </summary>
    Public Shadows Property Opacity() As Integer

        Get

            Return (MyBase.Opacity * 100)

        End Get

        Set(ByVal Value As Integer)

            ' Any value of 100 or more clamps to fully opaque, so 250 ends as 1.0.
            If Value >= 100 Then

                If Me.TransparencyKey.IsEmpty Then
                    ' The window is created layered, so when no color key is in use full alpha is
                    ' set on it directly.
                    SetLayeredWindowAttributes(Me.Handle, 0, 255, LWA_ALPHA)
                End If
                MyBase.Opacity = 1

            Else
                ' This division is floating-point, so 35 becomes 0.35 rather than 0.
                MyBase.Opacity = Value / 100
            End If

        End Set

    End Property

    Public Shadows Property TransparencyKey() As Color

        Get
            Return MyBase.TransparencyKey
        End Get

        Set(ByVal Value As Color)
            ' Clearing the key while at full opacity resets the layered alpha to 255 before the
            ' base property changes.
            If Value.IsEmpty AndAlso Me.Opacity >= 100 Then
                SetLayeredWindowAttributes(Me.Handle, 0, 255, LWA_ALPHA)
            End If
            MyBase.TransparencyKey = Value
        End Set

    End Property

    Protected Overrides ReadOnly Property CreateParams() As CreateParams

        Get
            Dim cp As CreateParams = MyBase.CreateParams

            ' Layered plus transparent makes clicks fall through; no-activate keeps focus on the
            ' application under the cursor. ShowIcon = False adds a modal frame, which Mono draws as
            ' a border around the overlay, so it is taken off.
            If Me.DesignMode = False Then
                cp.ExStyle = (cp.ExStyle Or WS_EX_LAYERED Or WS_EX_TRANSPARENT _
                             Or WS_EX_NOACTIVATE) And Not WS_EX_DLGMODALFRAME
            End If

            Return cp
        End Get

    End Property

    Protected Overrides ReadOnly Property ShowWithoutActivation() As Boolean

        Get
            Return True
        End Get

    End Property

#End Region

#Region " イベントの実装 -------------------------------------------------- "

    Private Sub frmLayerTrans_Load(ByVal sender As System.Object, _
                                   ByVal e As System.EventArgs) _
                                   Handles MyBase.Load

        ' Assigning the property to itself runs the setter after the handle exists, so the layered
        ' alpha call reaches the created window.
        Opacity = Opacity

    End Sub

#End Region

End Class
