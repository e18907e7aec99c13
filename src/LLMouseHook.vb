' Installs a process-wide low-level mouse hook and turns each reported mouse message into a
' MouseDown, MouseUp, MouseMove or MouseWheel event on one shared instance. Start and Quit flip
' Enabled, which installs or removes the hook, and a non-zero hhk marks the hook as installed.
' Windows calls LLMouseHookProc, which copies the native record out of lParam. It then either
' raises the event directly or posts it to the synchronization context captured at install time.
' Finally it passes the message on to the next hook.
Imports System.Runtime.InteropServices

Public Class LLMouseHook

    Private Const WH_MOUSE_LL As Integer = 14'フック・プロシージャの型

    Private Const HC_ACTION As Integer = 0

    Private Const WM_MOUSEMOVE As Integer = &H200   'MOUSEタイプ

    Private Const WM_LBUTTONDOWN As Integer = &H201 'BUTTONタイプ
    Private Const WM_LBUTTONUP As Integer = &H202   'BUTTONタイプ
    Private Const WM_RBUTTONDOWN As Integer = &H204 'BUTTONタイプ
    Private Const WM_RBUTTONUP As Integer = &H205   'BUTTONタイプ
    Private Const WM_MBUTTONDOWN As Integer = &H207 'BUTTONタイプ
    Private Const WM_MBUTTONUP As Integer = &H208   'BUTTONタイプ

    Private Const WM_MOUSEWHEEL As Integer = &H20A  'WHEELタイプ

    ''' <summary>
    ''' Zero means no hook is installed; AddHook and RemoveHook both test it, so repeated calls do
    ''' nothing.
    ''' </summary>
    Private hhk As IntPtr = IntPtr.Zero
    ''' <summary>
    ''' Holds the delegate for as long as the instance lives. Windows keeps only a function pointer
    ''' to it, so a collected delegate would leave the next callback pointing at freed code.
    ''' </summary>
    Private lowLevelMouseHookProc As HookProc

    Private _Enabled As Boolean = False

    ''' <summary>
    ''' The installing thread's context. Windows calls the hook on that thread; a call from another
    ''' thread (the stand-in of stubs/win32 polls on its own) is handed over to it.
    ''' </summary>
    Private _context As Threading.SynchronizationContext

    <DllImport("Kernel32", SetLastError:=True)> _
    Private Shared Function GetModuleHandle(ByVal moduleName As String) As IntPtr
    End Function

    <DllImport("User32", SetLastError:=True)> _
    Private Shared Function SetWindowsHookEx(ByVal id As Integer, ByVal lpfn As HookProc, ByVal hmod As IntPtr, ByVal threadId As Integer) As IntPtr
    End Function

    <DllImport("User32", SetLastError:=True)> _
    Private Shared Function UnhookWindowsHookEx(ByVal hhk As IntPtr) As Boolean
    End Function

    <DllImport("User32", SetLastError:=True)> _
    Private Shared Function CallNextHookEx(ByVal hhk As IntPtr, ByVal nCode As Integer, ByVal wParam As IntPtr, ByVal lParam As IntPtr) As IntPtr
    End Function

    ''' <summary>
    ''' Sequential layout lines the fields up with the native record so Marshal.PtrToStructure can
    ''' fill it; Point is two 32-bit integers, matching the native point.
    ''' </summary>
    <StructLayoutAttribute(LayoutKind.Sequential)> _
    Private Structure MSLLHOOKSTRUCT
        Public pt As Point'カーソル座標
        Public mouseData As Int32'WHEELタイプ時のWPARAM,ボタンタイプ
        Public flags As Int32'イベントタイプ
        Public time As Int32'DO NOT USE
        Public dwExtraInfo As IntPtr'DO NOT USE
    End Structure

    Private Delegate Function HookProc(ByVal code As Int32, ByVal wParam As IntPtr, ByVal lParam As IntPtr) As IntPtr

    ''' <summary>
    ''' The only instance. The constructor is Protected, so outside callers go through GetInstance
    ''' and all subscribers share one hook.
    ''' </summary>
    Private Shared _core As LLMouseHook = New LLMouseHook()

    Protected Sub New()
        Initialize()
    End Sub

    Public Shared Function GetInstance() As LLMouseHook
        Return _core
    End Function

    Public Property Enabled() As Boolean
        Get
            Return _Enabled
        End Get

        Set(ByVal value As Boolean)
            ' Assigning the current value returns early, so calling Start twice does not install a
            ' second hook, and calling Quit when already stopped does not unhook.
            If _Enabled = value Then Return
            If value Then
                AddHook()
            Else
                RemoveHook()
            End If
            _Enabled = value
        End Set
    End Property

    Public Event MouseDown As MouseEventHandler
    Protected Overridable Sub OnMouseDown(ByVal e As MouseEventArgs)
        RaiseEvent MouseDown(Me, e)
    End Sub

    Public Event MouseUp As MouseEventHandler
    Protected Overridable Sub OnMouseUp(ByVal e As MouseEventArgs)
        RaiseEvent MouseUp(Me, e)
    End Sub

    Public Event MouseMove As MouseEventHandler
    Protected Overridable Sub OnMouseMove(ByVal e As MouseEventArgs)
        RaiseEvent MouseMove(Me, e)
    End Sub

    Public Event MouseWheel As MouseEventHandler
    Protected Overridable Sub OnMouseWheel(ByVal e As MouseEventArgs)
        RaiseEvent MouseWheel(Me, e)
    End Sub

    Public Sub Start()
        Enabled = True
    End Sub

    Public Sub Quit()
        Enabled = False
    End Sub

    Private Sub Initialize()
        lowLevelMouseHookProc = New HookProc(AddressOf LLMouseHookProc)
    End Sub

    Private Sub AddHook()
        If hhk <> IntPtr.Zero Then Return
        ' Captured before installing, because Windows calls a low-level hook on the thread that
        ' installed it and events are later posted to this context. If the installing thread has
        ' no context, this stays Nothing and events are raised on the callback thread.
        _context = Threading.SynchronizationContext.Current
        ' A thread id of 0 makes the hook global, so mouse activity anywhere on the desktop is
        ' reported, not only activity over this program's windows.
        hhk = SetWindowsHookEx(WH_MOUSE_LL, lowLevelMouseHookProc, GetModuleHandle(Process.GetCurrentProcess().MainModule.ModuleName), 0)
    End Sub

    Private Sub RemoveHook()
        If hhk = IntPtr.Zero Then Return
        Dim tmphhk As IntPtr = hhk
        hhk = IntPtr.Zero
        UnhookWindowsHookEx(tmphhk)
    End Sub

    Private Function LLMouseHookProc(ByVal code As Int32, ByVal wParam As IntPtr, ByVal lParam As IntPtr) As IntPtr
        ' Negative codes are passed straight on without reading lParam; only HC_ACTION carries a
        ' record to read.
        If code = HC_ACTION Then
            ' The record is copied out now because lParam points at memory valid only during this
            ' callback; the posted lambda captures the copy, not the pointer.
            Dim mouseHookStruct As MSLLHOOKSTRUCT = Marshal.PtrToStructure(lParam, GetType(MSLLHOOKSTRUCT))
            Dim msg As Integer = wParam.ToInt32()
            ' On a thread other than the captured context's, the event is posted and raised later.
            ' Post does not wait, so the callback returns without running any handlers.
            If _context IsNot Nothing AndAlso Threading.SynchronizationContext.Current IsNot _context Then
                _context.Post(Sub() RaiseMouseEvent(msg, mouseHookStruct), Nothing)
            Else
                RaiseMouseEvent(msg, mouseHookStruct)
            End If
        End If
        ' Always forwarded, so the mouse input is never swallowed and other hooks still see it.
        Return CallNextHookEx(hhk, code, wParam, lParam)
    End Function

    ''' <summary>
    ''' Maps a message to one event, and any message not listed raises nothing. Positions come from
    ''' the record; button events report a click count of 1, while move and wheel events report no
    ''' button.
    ''' </summary>
    Private Sub RaiseMouseEvent(ByVal msg As Integer, ByVal mouseHookStruct As MSLLHOOKSTRUCT)
        Select Case msg
            Case WM_MOUSEWHEEL
                OnMouseWheel(New MouseEventArgs(Windows.Forms.MouseButtons.None, 0, mouseHookStruct.pt.X, mouseHookStruct.pt.Y, HighValue(mouseHookStruct.mouseData)))
            Case WM_MOUSEMOVE
                OnMouseMove(New MouseEventArgs(Windows.Forms.MouseButtons.None, 0, mouseHookStruct.pt.X, mouseHookStruct.pt.Y, 0))
            Case WM_LBUTTONDOWN
                OnMouseDown(New MouseEventArgs(Windows.Forms.MouseButtons.Left, 1, mouseHookStruct.pt.X, mouseHookStruct.pt.Y, 0))
            Case WM_RBUTTONDOWN
                OnMouseDown(New MouseEventArgs(Windows.Forms.MouseButtons.Right, 1, mouseHookStruct.pt.X, mouseHookStruct.pt.Y, 0))
            Case WM_MBUTTONDOWN
                OnMouseDown(New MouseEventArgs(Windows.Forms.MouseButtons.Middle, 1, mouseHookStruct.pt.X, mouseHookStruct.pt.Y, 0))
            Case WM_LBUTTONUP
                OnMouseUp(New MouseEventArgs(Windows.Forms.MouseButtons.Left, 1, mouseHookStruct.pt.X, mouseHookStruct.pt.Y, 0))
            Case WM_RBUTTONUP
                OnMouseUp(New MouseEventArgs(Windows.Forms.MouseButtons.Right, 1, mouseHookStruct.pt.X, mouseHookStruct.pt.Y, 0))
            Case WM_MBUTTONUP
                OnMouseUp(New MouseEventArgs(Windows.Forms.MouseButtons.Middle, 1, mouseHookStruct.pt.X, mouseHookStruct.pt.Y, 0))
        End Select
    End Sub

    Private Function HighValue(ByVal value As Int32) As Int16
        ' The arithmetic shift keeps the sign of the high word. For example, mouseData &H00780000
        ' gives 120 and &HFF880000 gives -120, the delta of one wheel notch up or down.
        Return value >> &H10
    End Function
End Class
