''' <summary>
''' One global hotkey of a window: while it is registered, pressing it sends the window WM_HOTKEY
''' with the id in WParam.
''' </summary>
Public Class clsHotKey

    <Runtime.InteropServices.DllImport("user32.dll", SetLastError:=True)> _
    Private Shared Function RegisterHotKey(ByVal hWnd As IntPtr, ByVal id As Integer, _
                                           ByVal fsModifiers As UInt32, ByVal vk As UInt32) As Boolean
    End Function

    <Runtime.InteropServices.DllImport("user32.dll", SetLastError:=True)> _
    Private Shared Function UnregisterHotKey(ByVal hWnd As IntPtr, ByVal id As Integer) As Boolean
    End Function

    ''' <summary>
    ''' 登録中のウィンドウ: IntPtr.Zero while nothing is held.
    ''' </summary>
    Private _hWnd As IntPtr = IntPtr.Zero
    Private _id As Integer

    ''' <summary>
    ''' What this object held is freed first, so a changed key replaces the old one. A key that
    ''' another program holds is not registered.
    ''' </summary>
    Public Sub Register(ByVal hWnd As IntPtr, ByVal id As Integer, ByVal modifiers As UInt32, ByVal vkey As Integer)
        Unregister()
        If RegisterHotKey(hWnd, id, modifiers, CUInt(vkey)) Then
            _hWnd = hWnd
            _id = id
        End If
    End Sub

    Public Sub Unregister()
        If _hWnd = IntPtr.Zero Then Return
        UnregisterHotKey(_hWnd, _id)
        _hWnd = IntPtr.Zero
    End Sub

End Class
