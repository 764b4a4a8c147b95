''' <summary>
''' The Help menu.
''' </summary>
<Collection("8 Help")>
Public Class HelpTests

    <Fact>
    Public Sub HelpMenu_OpensTheEventLoggerWelcomeQuickReferenceAndAbout()
        UI.Run(Sub()
                   Dim form As PodRip = TestProgram.MainForm()
                   ' The event is written on a separate thread and joined before the logger window
                   ' opens. The text box must therefore hold text that was logged off the UI
                   ' thread before the window was shown.
                   Dim worker As New Threading.Thread(Sub() GlobalVars.EventLogger.WriteEvent("written from a worker"))
                   worker.Start()
                   worker.Join()
                   form.ShowEventLoggerToolStripMenuItem.PerformClick()
                   Dim logger As EventLoggerClass = CType(UI.OpenForm("EventLoggerClass"), EventLoggerClass)
                   Assert.Contains("written from a worker", logger.TextBox1.Text)
                   GlobalVars.EventLogger.WriteEvent("written while shown")
                   Assert.Contains("written while shown", logger.TextBox1.Text)
                   ' The test expects that closing the window leaves the shared
                   ' GlobalVars.EventLogger undisposed, so writes later in the run still have a
                   ' live logger.
                   logger.Close()
                   Assert.False(GlobalVars.EventLogger.IsDisposed)

                   Dim welcomeText As String = ""
                   ' UI's answerer timer runs this action when the modal WelcomeScreen appears.
                   ' QuickReference has no action, so the timer cancels it.
                   UI.DialogActions("WelcomeScreen") = Sub(dialog)
                                                           welcomeText = dialog.Controls("Label1").Text
                                                           dialog.Close()
                                                       End Sub
                   ' The list is cleared so that the ordered comparison below sees only the two
                   ' dialogs opened by these clicks.
                   UI.DialogsShown.Clear()
                   form.WelcomeScreenToolStripMenuItem.PerformClick()
                   form.QuickReferenceToolStripMenuItem.PerformClick()
                   ' The action is removed so that a later WelcomeScreen is cancelled instead of
                   ' handled here.
                   UI.DialogActions.Remove("WelcomeScreen")
                   Assert.Equal({"WelcomeScreen", "QuickReference"}, UI.DialogsShown)
                   Assert.Contains("disk mode", welcomeText)

                   form.AboutToolStripMenuItem1.PerformClick()
                   Assert.NotNull(UI.OpenForm("AboutBox"))
                   UI.OpenForm("AboutBox").Close()
               End Sub)
    End Sub

End Class

''' <summary>
''' File > Exit.
''' </summary>
<Collection("9 Exit")>
Public Class ExitTests

    <Fact>
    Public Sub Exit_ClosesTheWindowAndRemovesTheTempFolder()
        UI.Run(Sub()
                   Dim form As PodRip = TestProgram.MainForm()
                   ' The file written into appDirectory makes sure Exit removes the folder with
                   ' its contents, not just an empty folder.
                   File.WriteAllText(GlobalVars.appDirectory & "tempTrk.mp3", "preview")
                   form.ExitToolStripMenuItem1.PerformClick()
                   Assert.True(form.IsDisposed)
                   Assert.False(Directory.Exists(GlobalVars.appDirectory))
               End Sub)
    End Sub

End Class
