''' <summary>
''' The options dialog, the language dialog and the registration key.
''' </summary>
<Collection("6 Settings")>
Public Class SettingsTests

    <Fact>
    Public Sub Options_NextTransferFollowsTheChosenFolderAndNames()
        ' This test builds its own ConnectedIPhone instead of using a class fixture. It disposes
        ' it in Finally, so the device is unplugged even when an assertion fails.
        Dim device As New ConnectedIPhone()
        Try
            UI.Run(Sub()
                       Dim form As PodRip = TestProgram.MainForm()
                       ' Now.Ticks makes the folder name unique, so files left by an earlier run
                       ' cannot satisfy the File.Exists check below.
                       Dim chosenFolder As String = Path.Combine(TestProgram.Destination, "chosen" & Now.Ticks)
                       ' The action fills in the dialog and presses OK as a user would. A
                       ' subfolder by artist plus artist-title naming is expected to give the
                       ' pattern "%a\%a - %t".
                       UI.DialogActions("DLG_Prefs") = Sub(dialog)
                                                           Dim prefs As DLG_Prefs = CType(dialog, DLG_Prefs)
                                                           prefs.txt_destination.Text = chosenFolder
                                                           prefs.rb_subArtist.Checked = True
                                                           prefs.rb_nameArtistTitle.Checked = True
                                                           prefs.OK_Button.PerformClick()
                                                       End Sub
                       UI.DialogsShown.Clear()
                       form.OptionsToolStripMenuItem.PerformClick()
                       ' The action is removed so that any later DLG_Prefs is cancelled by the
                       ' answerer instead of changing the settings again.
                       UI.DialogActions.Remove("DLG_Prefs")
                       Assert.Contains("DLG_Prefs", UI.DialogsShown)
                       Assert.Equal("%a\%a - %t", Settings.fileSaveStructure)
                       Assert.Equal(chosenFolder, Settings.destinationSavePath)

                       ' Row 0 is Morning Light by The Larks. Under the chosen pattern it lands in
                       ' chosenFolder\The Larks\The Larks - Morning Light.mp3.
                       form.ListView2.Items(0).Checked = True
                       form.TextBox5.Text = "Options"
                       form.btn_Transfer.PerformClick()
                       ' WaitFor pumps messages until the answerer has noted the completion
                       ' dialog, so the transfer can finish while the test waits.
                       UI.WaitFor(Function() UI.DialogsShown.Contains("DLG_TransferComplete"))
                       Assert.True(File.Exists(Path.Combine(chosenFolder, "The Larks", "The Larks - Morning Light.mp3")))
                       ' An unregistered copy is reminded after each transfer. The reminder is
                       ' closed here so it does not stay open into later tests.
                       UI.OpenForm("DLG_RegisterNow").Close()
                   End Sub)
        Finally
            device.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub Language_SpanishAndGermanRelabelTheFormsAndAreRemembered()
        UI.Run(Sub()
                   Dim form As PodRip = TestProgram.MainForm()
                   form.TranslateToolStripMenuItem.PerformClick()
                   ' The menu click returns with Translate found open, so Translate was shown
                   ' modelessly and its language button can be pressed directly.
                   CType(UI.OpenForm("Translate"), Translate).btn_Spanish.PerformClick()
                   Assert.Equal({"Archivo", "Resumen", "Marcar Todos"}, {form.FileToolStripMenuItem1.Text, form.tab_Summary.Text, form.SelectAllToolStripMenuItem.Text})
                   ' The default instances of QuickReference and DLG_Prefs are checked as well,
                   ' which shows the language also reaches forms that are not shown.
                   Assert.NotEqual("Quick Reference Guide - Pod to PC", PodToPC.My.MyProject.Forms.QuickReference.Text)
                   Assert.NotEqual("Preferences - Pod to PC", PodToPC.My.MyProject.Forms.DLG_Prefs.Text)
                   ' The chosen language code is written to language.txt in appDirectory; this
                   ' file is what remembers the choice.
                   Assert.Equal("es", File.ReadAllText(GlobalVars.appDirectory & "language.txt").Trim())
                   Assert.Null(UI.OpenForm("Translate"))

                   form.TranslateToolStripMenuItem.PerformClick()
                   CType(UI.OpenForm("Translate"), Translate).btn_German.PerformClick()
                   Assert.Equal({"Datei", "Übersicht", "Bearbeiten"}, {form.FileToolStripMenuItem1.Text, form.tab_Summary.Text, form.EditToolStripMenuItem.Text})
                   Assert.Equal("de", File.ReadAllText(GlobalVars.appDirectory & "language.txt").Trim())

                   form.TranslateToolStripMenuItem.PerformClick()
                   ' Ending on English leaves the labels and language.txt as the later test
                   ' classes expect.
                   CType(UI.OpenForm("Translate"), Translate).btn_English.PerformClick()
                   Assert.Equal("File", form.FileToolStripMenuItem1.Text)
                   Assert.Equal("en", File.ReadAllText(GlobalVars.appDirectory & "language.txt").Trim())
               End Sub)
    End Sub

    <Fact>
    Public Sub Unlock_RecognisesNoKey_AndNothingIsRegistered()
        UI.Run(Sub()
                   Dim form As PodRip = TestProgram.MainForm()
                   form.EnterRegistrationCodeToolStripMenuItem.PerformClick()
                   ' Enter Key is expected to switch the main form to the About tab, where the
                   ' four key boxes are.
                   CType(UI.OpenForm("DLG_RegisterNow"), DLG_RegisterNow).btn_EnterKey.PerformClick()
                   Assert.Same(form.tab_About, form.TabControl1.SelectedTab)
                   ' Four blocks of "AB12" fill every box, so the test reaches the key check
                   ' itself rather than an empty-field case.
                   For Each part As TextBox In {form.TextBox1, form.TextBox2, form.TextBox3, form.TextBox4}
                       part.Text = "AB12"
                   Next
                   form.Button1.PerformClick()
                   Assert.True(form.lbl_regKeyError.Visible)
                   Assert.Equal("Registration Key Not Recognized.", form.lbl_regKeyError.Text)
                   Assert.False(Settings.isRegistered)
                   Assert.False(form.isRegistered)
                   ' While the copy is unregistered, the Register menu item stays in the menu
                   ' strip.
                   Assert.Contains(form.RegisterPodToPCToolStripMenuItem, form.MenuStrip1.Items.Cast(Of ToolStripItem))
                   form.TabControl1.SelectTab(form.tab_Summary)
               End Sub)
    End Sub

End Class
