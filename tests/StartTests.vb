Imports TALRATIX

''' <summary>
''' Checks the main window at start, the settings folder helper and the language switch.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub MainWindowOpensWithVersionAndTranslatedMenus()
        UiThread.Run(Sub()
                         Dim f = UiThread.MainForm()
                         ' Form1.io is the same instance as the main form on the UI thread.
                         Assert.Same(f, Form1.io)
                         Assert.StartsWith(SW_VERSION, f.Text)
                         ' The expected text is read from the language table rather than fixed.
                         Assert.Equal(Language.mui.Get_String_From_Tag("TAG2", "Slot di memoria"), f.SlotDiMemoriaToolStripMenuItem.Text)
                         Assert.True(f.LinguaToolStrip.DropDownItems.Count >= 2)
                     End Sub)
    End Sub

    <Fact>
    Public Sub SettingsFolderKeepsTheDotsOfItsPath()
        ' The folder name contains a dot, "v1.2", which must survive unchanged in the returned
        ' path.
        Dim cartella = IO.Path.Combine(IO.Path.GetTempPath(), "talratix v1.2", "Sett")
        Assert.Equal(cartella, FunzioniVarie.CreaFile(cartella))
        Assert.True(IO.Directory.Exists(cartella))
    End Sub

    <Fact>
    Public Sub LanguageSwitchTranslatesAndIsRemembered()
        UiThread.Run(Sub()
                         Dim f = UiThread.MainForm()
                         Dim pick = Sub(name As String) f.LinguaToolStrip.DropDownItems.Cast(Of ToolStripItem).First(Function(i) i.Text = name).PerformClick()
                         Try
                             pick("English")
                             Assert.Equal("Memory slots", f.SlotDiMemoriaToolStripMenuItem.Text)
                             ' The choice is written to the locale config, which reads back "en".
                             Assert.Equal("en", Language.readLocaleConfig())
                             pick("italiano")
                             Assert.Equal("Slot di memoria", f.SlotDiMemoriaToolStripMenuItem.Text)
                         Finally
                             ' Put back to the base language in Finally so later tests see the
                             ' default menu texts.
                             Language.changeLanguage(Language.LINGUA_BASE)
                         End Try
                     End Sub)
    End Sub
End Class
