''' <summary>
''' clsHotKey through the stand-in's RegisterHotKey: a press reaches the window as WM_HOTKEY.
''' </summary>
Public Class HotKeyTests

    Private Class HotKeyWindow
        Inherits Form
        Public ReadOnly Received As New List(Of Integer)
        Protected Overrides Sub WndProc(ByRef m As Message)
            ' &H312 is WM_HOTKEY, and its wParam carries the id that was passed to Register.
            If m.Msg = &H312 Then Received.Add(m.WParam.ToInt32())
            MyBase.WndProc(m)
        End Sub
    End Class

    <Fact>
    Public Sub AChangedKeyReplacesTheOldOneAndUnregisterFreesIt()
        Using w As New HotKeyWindow
            w.Show()
            Dim hk As New clsHotKey
            hk.Register(w.Handle, 7, clsConfigHotKeyData.MOD_CONTROL Or clsConfigHotKeyData.MOD_ALT, Keys.D5)
            ' Registering id 7 again with new keys must drop Ctrl+Alt+5, as the next two steps
            ' check.
            hk.Register(w.Handle, 7, clsConfigHotKeyData.MOD_SHIFT Or clsConfigHotKeyData.MOD_ALT, Keys.F6)
            XDo("key ctrl+alt+5")
            ' The result must be False, so the wait runs its full two seconds with nothing
            ' received.
            Assert.False(PumpUntil(Function() w.Received.Count > 0))
            XDo("key shift+alt+F6")
            Assert.True(PumpUntil(Function() w.Received.Count = 1))
            Assert.Equal(7, w.Received(0))

            hk.Unregister()
            XDo("key shift+alt+F6")
            ' After Unregister, the same keys must not deliver a second message.
            Assert.False(PumpUntil(Function() w.Received.Count > 1))
        End Using
    End Sub

End Class
