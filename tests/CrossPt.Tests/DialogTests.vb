''' <summary>
''' The settings dialog and the image preview.
''' </summary>
Public Class DialogTests

    ''' <summary>
    ''' The dialog is shown modelessly so its controls are created and filled from the config. The
    ''' test then sets the controls directly and clicks OK instead of typing. The first asserts are
    ''' the defaults: the cross type, red shown as the hex text "FF0000", and the tooltip format
    ''' "{0}, {1}".
    ''' </summary>
    <Fact>
    Public Sub DialogShowsTheSettingsAndOkSavesWhatWasChanged()
        ' The XML file is built around an item only, with no path, so OK writes into file.Item in
        ' memory and nothing goes to disk.
        Dim file As New clsXmlFile(Of clsConfig)(New clsConfig)
        Using dlg As New dlgConfig With {.Config = file}
            dlg.Show()
            Assert.True(dlg.radCVCross.Checked)
            Assert.Equal("FF0000", dlg.clCBCVColor.Text)
            Assert.Equal("{0}, {1}", dlg.txtTFNormal.Text)

            dlg.radCVVertical.Checked = True
            dlg.clCBCVColor.Value = Color.Blue
            dlg.cboLCPreset.SelectedItem = clsColorFilterCollection.Monochrome
            dlg.chkGHotkey.Checked = True
            dlg.chkHCursor.Checked = True
            dlg.cboHCModi.SelectedItem = clsConfigHotKeyData.MOD_CONTROL Or clsConfigHotKeyData.MOD_ALT
            dlg.cboHCVKey.SelectedItem = CInt(Keys.D1)
            ' OK copies the controls back into file.Item, and a DialogResult of OK shows that
            ' every check passed.
            dlg.OK_Button.PerformClick()
            Assert.Equal(DialogResult.OK, dlg.DialogResult)
        End Using
        ' These are read after the dialog is disposed, so the changed values must live in the
        ' config object, not in the controls.
        With file.Item
            Assert.Equal(clsCommon.CLINE_VERTICAL, .Lines.TypeDisp)
            Assert.Equal(Color.Blue, .Lines.Vert.BackColor)
            Assert.Equal(clsColorFilterCollection.PRESET_MONOCHROME, .Lupe.ColorFilter.Id)
            Assert.True(.HotKeysEnabled)
            Assert.Equal(CInt(Keys.D1), .Lines.HotKey.VKey)
        End With
    End Sub

    ''' <summary>
    ''' Each of the three bad states makes OK show a message box captioned with the application
    ''' name. The dialog stays open and switches to the tab holding the offending setting, and
    ''' fixing one state lets the next check be reached.
    ''' </summary>
    <Fact>
    Public Sub ChecksShowTheirMessageAndKeepTheDialogOpenWithTheSettingsUntouched()
        Dim file As New clsXmlFile(Of clsConfig)(New clsConfig)
        Using dlg As New dlgConfig With {.Config = file}
            dlg.Show()
            ' Two features on the same keys.
            dlg.chkHCursor.Checked = True
            dlg.chkHToolTip.Checked = True
            ' The cursor hotkey and the tooltip hotkey get the same Alt+A combination, which is
            ' the conflict this step checks.
            For Each cbo As ComboBox In {dlg.cboHCModi, dlg.cboHTModi}
                cbo.SelectedItem = clsConfigHotKeyData.MOD_ALT
            Next
            For Each cbo As ComboBox In {dlg.cboHCVKey, dlg.cboHTVKey}
                cbo.SelectedItem = CInt(Keys.A)
            Next
            ' CloseNextMessageBox returns the caption of the box it closed, or Nothing if no box
            ' appeared.
            Assert.Equal(clsCommon.ApplicationName, CloseNextMessageBox(AddressOf dlg.OK_Button.PerformClick))
            Assert.True(dlg.Visible)
            Assert.Same(dlg.tpHotkey, dlg.tabctrlConfig.SelectedTab)

            ' A custom matrix cell that is not a number.
            dlg.chkHToolTip.Checked = False
            dlg.cboLCPreset.SelectedItem = clsColorFilterCollection.Custom
            dlg.txtLCMat22.Text = "-"
            Assert.Equal(clsCommon.ApplicationName, CloseNextMessageBox(AddressOf dlg.OK_Button.PerformClick))
            Assert.Same(dlg.tpLupe, dlg.tabctrlConfig.SelectedTab)

            ' A line with no background colour.
            dlg.txtLCMat22.Text = "1"
            ' Color.Empty counts as no colour for the horizontal line, which is what the cursor
            ' tab is checked for.
            dlg.clCBCHColor.Value = Color.Empty
            Assert.Equal(clsCommon.ApplicationName, CloseNextMessageBox(AddressOf dlg.OK_Button.PerformClick))
            Assert.Same(dlg.tpCursor, dlg.tabctrlConfig.SelectedTab)
            Assert.True(dlg.Visible)
            ' chkHCursor was ticked, yet the config's hotkey is still off: a rejected OK writes
            ' nothing into the config.
            Assert.False(file.Item.Lines.HotKey.Enabled)
        End Using
    End Sub

    ''' <summary>
    ''' The image holds black and (0, 0, 1). Closing the preview with OK and no click must return
    ''' (0, 0, 2), a colour that neither pixel uses.
    ''' </summary>
    <Fact>
    Public Sub PreviewOkWithNoClickPicksAColourTheImageDoesNotUse()
        Dim fname As String = IO.Path.GetTempFileName()
        Using img As New Bitmap(2, 1)
            img.SetPixel(0, 0, Color.Black)
            img.SetPixel(1, 0, Color.FromArgb(0, 0, 1))
            img.Save(fname, Imaging.ImageFormat.Png)
        End Using
        Dim errors As New List(Of Exception)
        Dim onError As Threading.ThreadExceptionEventHandler = Sub(s, e) errors.Add(e.Exception)
        AddHandler Application.ThreadException, onError
        Using dlg As New dlgPreview
            ' A press on the image that is released beside it is no click.
            AddHandler dlg.Shown, Sub()
                                      ' This waits until the picture box has been laid out at the
                                      ' image's width of two pixels.
                                      PumpUntil(Function() dlg.picPreview.Width = 2)
                                      Dim p As Point = dlg.picPreview.PointToScreen(Point.Empty)
                                      ' The press is at the image's top-left corner, and the
                                      ' release is 40 pixels to the right, outside the image.
                                      XDo(String.Format("mousemove {0} {1} mousedown 1 mousemove {2} {1} mouseup 1", p.X, p.Y, p.X + 40))
                                      ' Unless an error arrives, this waits the full two seconds,
                                      ' which gives the mouse events time to be handled.
                                      PumpUntil(Function() errors.Any())
                                      dlg.OK_Button.PerformClick()
                                  End Sub
            ' PreviewDialog runs modally, so the Shown handler runs inside its message loop and
            ' PreviewDialog returns the chosen colour.
            Assert.Equal(Color.FromArgb(0, 0, 2).ToArgb(), dlg.PreviewDialog(fname).ToArgb())
        End Using
        ' The handler is removed before the assert, so a failure here leaves no handler behind for
        ' later tests.
        RemoveHandler Application.ThreadException, onError
        Assert.Empty(errors)
    End Sub

End Class
