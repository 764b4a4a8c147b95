''' <summary>
''' Checks the program's start and its recovery when iTunes cannot be created; its collection name
''' sorts first, so it runs before the other test classes. The first test turns on showing the quick
''' reference at start, builds the main form and waits until QuickReference has been noted. It then
''' checks what start set up: the library XML path, the music folder read from it, the default save
''' path, the app folder, the running timer and the selected Summary tab. The second test clears
''' GlobalVars.iTApp and points ITUNES_LIBRARY_XML at a folder, so creating iTunes fails. The
''' DLG_iTunesLaunchFailure action restores the path and presses Try Again, and the test expects a
''' new iTApp.
''' </summary>
<Collection("1 Start")>
Public Class StartTests

    <Fact>
    Public Sub Start_ShowsSummaryWithITunesReachedAndScanningUnderWay()
        UI.Run(Sub()
                   ' This is set before MainForm shows the form, because the quick reference
                   ' dialog is expected while the form starts.
                   Settings.b_showQuickRefOnStart = True
                   UI.DialogsShown.Clear()
                   Dim form As PodRip = TestProgram.MainForm()
                   UI.WaitFor(Function() UI.DialogsShown.Contains("QuickReference"))
                   Assert.NotNull(GlobalVars.iTApp)
                   Assert.True(File.Exists(TestProgram.LibraryXML))
                   Assert.Equal(TestProgram.LibraryXML, Settings.iTunesMusicLibraryXMLpath)
                   ' The music folder came out of the library XML that the iTunes stand-in wrote.
                   Assert.EndsWith("iTunes Music\", GlobalVars.localMusicDir)
                   Assert.Equal(GlobalVars.localMusicDir, Settings.destinationSavePath)
                   Assert.True(Directory.Exists(GlobalVars.appDirectory))
                   Assert.True(form.Timer1.Enabled)
                   Assert.Same(form.tab_Summary, form.TabControl1.SelectedTab)
                   Assert.Equal("Initalizing iTunes Interface...", PodToPC.My.MyProject.Forms.SplashScreen1.splashText)
               End Sub)
    End Sub

    <Fact>
    Public Sub ITunesThatCannotBeCreated_IsTriedAgainFromTheLaunchFailureDialog()
        UI.Run(Sub()
                   ' The instance reached at start is kept so the new one can be shown to be a
                   ' different object.
                   Dim reached As iTunesLib.iTunesApp = GlobalVars.iTApp
                   GlobalVars.iTApp = Nothing
                   ' A folder where the library file belongs: the iTunes stand-in cannot start.
                   Directory.CreateDirectory(TestProgram.Folder)
                   Environment.SetEnvironmentVariable("ITUNES_LIBRARY_XML", TestProgram.Folder)
                   UI.DialogActions("DLG_iTunesLaunchFailure") = Sub(dialog)
                                                                     Environment.SetEnvironmentVariable("ITUNES_LIBRARY_XML", TestProgram.LibraryXML)
                                                                     CType(dialog, DLG_iTunesLaunchFailure).btn_TryAgain.PerformClick()
                                                                 End Sub
                   UI.DialogsShown.Clear()
                   GlobalVars.initiateGlobalVars()
                   UI.DialogActions.Remove("DLG_iTunesLaunchFailure")
                   Assert.Equal({"DLG_iTunesLaunchFailure"}, UI.DialogsShown)
                   Assert.NotNull(GlobalVars.iTApp)
                   Assert.NotSame(reached, GlobalVars.iTApp)
               End Sub)
    End Sub

End Class
