''' <summary>
''' The settings go through the given clsXmlFile as frmMain saves and loads them.
''' </summary>
Public Class ConfigTests

    <Fact>
    Public Sub ColoursFontFormatsHotkeysAndCustomMatrixComeBackFromTheFile()
        ' A fresh GUID-named temp folder keeps each run's file apart from other runs.
        Dim fname As String = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString(), "CrossPt.xml")
        Dim cnf As New clsConfig
        With cnf
            .Lines.Vert.BackColor = Color.FromArgb(10, 20, 30)
            .Lines.Horiz.TransparencyKey = Color.Lime
            .Tip.ToolTipFont = New Font(FontFamily.GenericMonospace, 12, FontStyle.Bold)
            .Tip.CursorFormat.Format = "x={0}"
            .Lupe.HotKey = New clsConfigHotKeyData With {.Enabled = True, .Modifiers = clsConfigHotKeyData.MOD_SHIFT, .VKey = Keys.F3}
            .Lupe.ColorFilter = New clsConfigZoomColorFilter With {.Id = clsColorFilterCollection.PRESET_CUSTOM, .Matrix = clsColorFilterCollection.Sepia.Matrix}
        End With
        ' One clsXmlFile instance saves and a separate one loads, so every value checked below has
        ' to come back from the file.
        Assert.True(New clsXmlFile(Of clsConfig)(fname, cnf).Save())

        Dim file As New clsXmlFile(Of clsConfig)(fname)
        Assert.True(file.Load())
        With file.Item
            ' ARGB values are compared because Color equality also weighs name and known-colour
            ' state.
            Assert.Equal(Color.FromArgb(10, 20, 30).ToArgb(), .Lines.Vert.BackColor.ToArgb())
            ' A colour that was never set comes back empty rather than black.
            Assert.True(.Lines.Vert.TransparencyKey.IsEmpty)
            ' Lime is compared directly, so its known-colour identity must survive the round trip.
            Assert.Equal(Color.Lime, .Lines.Horiz.TransparencyKey)
            Assert.Equal(cnf.Tip.ToolTipFont, .Tip.ToolTipFont)
            Assert.Equal("x={0}", .Tip.CursorFormat.Format)
            ' VKey is cast because it is not stored as the Keys type.
            Assert.Equal(Keys.F3, CType(.Lupe.HotKey.VKey, Keys))
            Assert.Equal(clsConfigHotKeyData.MOD_SHIFT, .Lupe.HotKey.Modifiers)
            Assert.Equal(clsColorFilterCollection.Sepia.Matrix, .Lupe.ColorFilter.Matrix)
        End With

        ' No font is saved as none.
        cnf.Tip.ToolTipFont = Nothing
        ' The same instance saves again, proving a cleared font replaces the one already in the
        ' file.
        file.Item = cnf
        Assert.True(file.Save())
        Assert.True(file.Load())
        Assert.Null(file.Item.Tip.ToolTipFont)
    End Sub

End Class
