''' <summary>
''' The tray program as My.Application starts it: frmMain loads the settings file and places the
''' overlays, and its hotkeys toggle them.
''' </summary>
Public Class MainTests

    ''' <summary>
    ''' Hidden line forms stay in OpenForms, so only the visible ones are counted.
    ''' </summary>
    Private Shared Function VisibleLines() As List(Of frmCusor)
        Return Application.OpenForms.OfType(Of frmCusor)().Where(Function(f) f.Visible).ToList()
    End Function

    <Fact>
    Public Sub FirstStartShowsTheDefaultCrosshairThatFollowsThePointerAndExitClosesIt()
        FreshSettingsFile()
        UseFormsContext()
        ' The pointer is placed before frmMain starts, so the lines first appear at (300, 200).
        XDo("mousemove 300 200")
        Dim main As New frmMain
        main.Show()
        Assert.True(PumpUntil(Function() VisibleLines().Count = 2))
        ' The vertical line sits one pixel right of the pointer (300 + 1 = 301), spans the
        ' display's full 768 height and has the red default colour. The horizontal line sits at
        ' 200 + 1 = 201 and spans the 1024 width.
        Assert.Contains(VisibleLines(), Function(f) TypeOf f Is frmVertical AndAlso f.Left = 301 AndAlso f.Height = 768 AndAlso f.BackColor = Color.Red)
        Assert.Contains(VisibleLines(), Function(f) TypeOf f Is frmHorizontal AndAlso f.Top = 201 AndAlso f.Width = 1024)
        XDo("mousemove 600 500")
        ' After the move, each line tracks its own axis: the vertical line to Left 601 and the
        ' horizontal line to Top 501.
        Assert.True(PumpUntil(Function() VisibleLines().All(Function(f) f.Left = 601 OrElse f.Top = 501)))

        ' Events are switched off first, so hook calls cannot reach forms while they close.
        Detach()
        main.tsmiExit.PerformClick()
        ' Exit closes the line forms rather than hiding them.
        Assert.Empty(Application.OpenForms.OfType(Of frmCusor)())
    End Sub

    <Fact>
    Public Sub SettingsFileThatIsNotXmlStartsOnTheDefaultsAndIsLeftAsItIs()
        Dim fname As String = FreshSettingsFile()
        ' FreshSettingsFile only deletes the file, so the folder may not exist yet.
        IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(fname))
        IO.File.WriteAllText(fname, "not xml")
        UseFormsContext()
        Dim main As New frmMain
        main.Show()
        Assert.True(PumpUntil(Function() VisibleLines().Count = 2))
        Detach()
        main.Close()
        ' The text that failed to load must survive Close, so the defaults are not saved over it.
        Assert.Equal("not xml", IO.File.ReadAllText(fname))
    End Sub

    <Fact>
    Public Sub SavedSettingsAreUsedAtStartAndHotkeysToggleTheirFeature()
        Dim cnf As New clsConfig
        With cnf
            .Lines.TypeDisp = clsCommon.CLINE_VERTICAL
            ' The three features get Ctrl+Alt with the digits 1, 2 and 3, which the key presses
            ' below use.
            .Lines.HotKey = New clsConfigHotKeyData With {.Enabled = True, .Modifiers = clsConfigHotKeyData.MOD_CONTROL Or clsConfigHotKeyData.MOD_ALT, .VKey = Keys.D1}
            .Tip.HotKey = New clsConfigHotKeyData With {.Enabled = True, .Modifiers = clsConfigHotKeyData.MOD_CONTROL Or clsConfigHotKeyData.MOD_ALT, .VKey = Keys.D2}
            .Lupe.HotKey = New clsConfigHotKeyData With {.Enabled = True, .Modifiers = clsConfigHotKeyData.MOD_CONTROL Or clsConfigHotKeyData.MOD_ALT, .VKey = Keys.D3}
            .HotKeysEnabled = True
            ' Lupe.Enabled is left at its default, which the later steps show to be off.
            .Lupe.Follow = False
            .Lupe.SaveBounds = True
        End With
        ' The settings are saved before frmMain exists, so its startup load reads them.
        Assert.True(New clsXmlFile(Of clsConfig)(FreshSettingsFile(), cnf).Save())
        UseFormsContext()
        Dim main As New frmMain
        main.Show()
        Dim tip As frmToolTip = Application.OpenForms.OfType(Of frmToolTip)().Single()
        ' With the vertical type, only one line form is visible.
        Assert.True(PumpUntil(Function() VisibleLines().Count = 1 AndAlso TypeOf VisibleLines()(0) Is frmVertical))

        XDo("key ctrl+alt+1")
        Assert.True(PumpUntil(Function() VisibleLines().Count = 0))
        XDo("key ctrl+alt+2")
        Assert.True(PumpUntil(Function() Not tip.Visible))
        ' The magnifier is off, so its key does nothing.
        XDo("key ctrl+alt+3")
        ' A second press of the same key shows the line again.
        XDo("key ctrl+alt+1")
        Assert.True(PumpUntil(Function() VisibleLines().Count = 1))
        ' Ctrl+Alt+3 did not bring up the window magnifier.
        Assert.Empty(Application.OpenForms.OfType(Of frmWindowZoom)().Where(Function(f) f.Visible))

        Detach()
        main.Close()
        ' Nor does the size of its unused window replace the saved one at exit.
        Dim saved As New clsXmlFile(Of clsConfig)(clsConfig.FileName)
        Assert.True(saved.Load())
        ' cnf never set ClientSize, so 160 x 120 is what was saved, and exit did not replace it.
        Assert.Equal(New Size(160, 120), saved.Item.Lupe.ClientSize)
    End Sub

    <Fact>
    Public Sub TrayMenuOpensTheAboutBoxAndTheSettingsDialog()
        Dim cnf As New clsConfig
        With cnf.Lupe
            ' The magnifier is on, in window mode and with SaveBounds set, so the frmWindowZoom
            ' form exists for the last step.
            .Enabled = True
            .Follow = False
            .SaveBounds = True
        End With
        Assert.True(New clsXmlFile(Of clsConfig)(FreshSettingsFile(), cnf).Save())
        UseFormsContext()
        Dim main As New frmMain
        main.Show()
        ' A second request while a dialog is open only brings it forward: 終了 stays off until no
        ' dialog is left open.
        Dim exitWhileOpen As New List(Of Boolean)
        ' The About box opens modally. Once the timer finds it, whileOpen clicks About again and
        ' records whether Exit is enabled.
        Dim about As String = CloseNextForm(Function(f) TypeOf f Is dlgAboutMe, AddressOf main.tsmiAboutBox.PerformClick, _
                                            Sub()
                                                main.tsmiAboutBox.PerformClick()
                                                exitWhileOpen.Add(main.tsmiExit.Enabled)
                                            End Sub)
        Assert.EndsWith("のバージョン情報", about)
        ' Once the last dialog closes, Exit is enabled again.
        Assert.True(main.tsmiExit.Enabled)
        Dim config As String = CloseNextForm(Function(f) TypeOf f Is dlgConfig, AddressOf main.tsmiConfig.PerformClick, _
                                             Sub()
                                                 main.tsmiConfig.PerformClick()
                                                 exitWhileOpen.Add(main.tsmiExit.Enabled)
                                                 ' This opens About on top of the open settings
                                                 ' dialog and closes it with a nested CloseNextForm.
                                                 ' Exit must stay off, because the settings dialog is
                                                 ' still open.
                                                 CloseNextForm(Function(f) TypeOf f Is dlgAboutMe, AddressOf main.tsmiAboutBox.PerformClick)
                                                 exitWhileOpen.Add(main.tsmiExit.Enabled)
                                             End Sub)
        Assert.Equal("CrossPtの設定", config)
        ' All three recorded states, one from the About step and two from the settings step, must
        ' be off.
        Assert.Equal({False, False, False}, exitWhileOpen)
        Assert.True(main.tsmiExit.Enabled)

        ' OK gives the magnifier window the size set in the dialog.
        CloseNextForm(Function(f) TypeOf f Is dlgConfig, AddressOf main.tsmiConfig.PerformClick, _
                      Sub()
                          Dim dlg As dlgConfig = Application.OpenForms.OfType(Of dlgConfig)().Single()
                          dlg.nudLSWidth.Value = 300
                          dlg.OK_Button.PerformClick()
                      End Sub)
        Dim wz As frmWindowZoom = Application.OpenForms.OfType(Of frmWindowZoom)().Single()
        Assert.True(wz.Visible)
        ' A range is accepted rather than exactly 300.
        Assert.InRange(wz.ClientSize.Width, 300, 310)
        Detach()
        main.Close()
    End Sub

End Class
