' Base form that runs as a notification-area icon, with no taskbar button and no visible window
' area. Its properties pass straight through to the niTaskTray icon. Load fills in a missing icon
' or tooltip, and double-clicks on the icon are re-raised as TaskTrayDoubleClick.
Option Strict On
Option Explicit On


Public Class niBase

#Region " Windowsスタイル定義 "
  ''' <summary>
  ''' Win32 window style bits used by CreateParams below.
  ''' </summary>
  Private Const WS_EX_TOOLWINDOW As Integer = &H80
  Private Const WS_POPUP As Integer = &H80000000
  Private Const WS_VISIBLE As Integer = &H10000000
  Private Const WS_SYSMENU As Integer = &H80000
  Private Const WS_MAXIMIZEBOX As Integer = &H10000

#End Region
#Region " イベント通知: TaskTrayDoubleClick "
  ''' <summary>ダブルクリック時のイベント</summary>
  Public Event TaskTrayDoubleClick As EventHandler
#End Region

  ''' <summary>タスクトレイアイコン変更</summary>
  Public Property TaskTrayIcon() As Icon
    Get
      Return niTaskTray.Icon
    End Get
    Set(ByVal value As Icon)
      niTaskTray.Icon = value
    End Set
  End Property
  ''' <summary>タスクトレイアイコンツールチップ</summary>
  Public Property TaskTrayToolTip() As String
    Get
      Return niTaskTray.Text
    End Get
    Set(ByVal value As String)
      niTaskTray.Text = value
    End Set
  End Property
  ''' <summary>タスクトレイポップアップメニュー</summary>
  Public Property TaskTrayPopup() As ContextMenuStrip
    Get
      Return niTaskTray.ContextMenuStrip
    End Get
    Set(ByVal value As ContextMenuStrip)
      niTaskTray.ContextMenuStrip = value
    End Set
  End Property

  ''' <summary>ウィンドウ作成時の属性設定</summary>
  Protected Overrides ReadOnly Property CreateParams() As System.Windows.Forms.CreateParams
    <System.Security.Permissions.SecurityPermission(System.Security.Permissions.SecurityAction.Demand, Flags:=System.Security.Permissions.SecurityPermissionFlag.UnmanagedCode)> Get
      ' Starting from the base parameters keeps everything else Windows Forms already set up for
      ' this window.
      Dim cp As System.Windows.Forms.CreateParams = MyBase.CreateParams
      ' Skipped in the designer so the form can still be laid out there.
      If Me.DesignMode = False Then
        ' Both styles are assigned outright rather than combined, so any style bits from the base
        ' are discarded, leaving a borderless popup.
        With cp
          ' タスクバーに表示させないため
          .ExStyle = WS_EX_TOOLWINDOW
          ' 最小化してタスクトレイに格納するため
          .Style = WS_POPUP Or WS_VISIBLE
          ' 表示、大きさを表示
          .Height = 0
          .Width = 0
        End With
      End If
      Return cp
    End Get
  End Property

  Private Sub niBase_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
    ' A notify icon with no Icon is not shown, so the form's own icon is used when none was set.
    If TaskTrayIcon Is Nothing Then TaskTrayIcon = Me.Icon
    ' A tooltip that is Nothing, empty or only whitespace is replaced by the application name.
    If String.IsNullOrWhiteSpace(TaskTrayToolTip) Then TaskTrayToolTip = clsCommon.ApplicationName
  End Sub

  Private Sub niTaskTray_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles niTaskTray.DoubleClick
    ' Passes the tray icon's sender along, so handlers receive that object rather than this form.
    RaiseEvent TaskTrayDoubleClick(sender, e)
  End Sub
End Class
