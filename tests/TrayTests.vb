Imports DaldaDorStartUp

''' <summary>
''' Tests the tray form's start-up balloon text and its menu. Each test runs through UI.Run on its
''' own STA thread and starts by clearing the registry, so licence state from earlier tests cannot
''' leak in. It then shows the form through StartTray and checks the NotifyIcon.
''' </summary>
Public Class TrayTests
    ''' <summary>
    ''' Shows the tray form as the program does and returns the balloon text that Shown sets.
    ''' </summary>
    Private Function StartTray() As DaldaDorStartUp.DaldaDorStartUp
        Dim f As DaldaDorStartUp.DaldaDorStartUp = DaldaDorStartUp.My.MyProject.Forms.DaldaDorStartUp
        f.Show()
        ' Pumping lets the Shown handler run and set the balloon text before the test reads it.
        Pump(500)
        Return f
    End Function

    <Fact>
    Sub WithoutLicenceValueTheBalloonSaysNotActivated()
        UI.Run(Sub()
                   ClearRegistry()
                   Dim f = StartTray()
                   Assert.False(f.Visible)
                   Assert.Equal("RUNNING NOT ACTIVATED", f.NotifyIcon.BalloonTipText)
                   f.Dispose()
               End Sub)
    End Sub

    <Fact>
    Sub DemoKeyWithinTheTrialGivesTheDaysLeft()
        UI.Run(Sub()
                   ClearRegistry()
                   ' The main program writes the demo licence and, at its last exit, LastSetT.
                   Dim main = StartMain()
                   main.Do_Activate(1, "user@example.com", main.DEMO_KEY)
                   ' With a demo licence just written and a LastSetT one hour old, the balloon is
                   ' expected to report 10 days left.
                   Registry.SetValue(ProgramKey, "LastSetT", Date.Now.AddHours(-1).Ticks)
                   Dim f = StartTray()
                   Assert.Equal("RUNNING DEMO / EVALUATION VERSION " & vbCrLf & "(10 days left for trial)", f.NotifyIcon.BalloonTipText)
                   f.Dispose()
               End Sub)
    End Sub

    <Fact>
    Sub MenuOpensTheMainProgramAndExitCloses()
        UI.Run(Sub()
                   ClearRegistry()
                   Dim f = StartTray()
                   f.ShowDaldaDorToolStripMenuItem.PerformClick()
                   Dim started As Process = Nothing
                   ' Polls up to 50 times, 100 ms apart, giving the process about five seconds to
                   ' appear.
                   For i As Integer = 1 To 50
                       started = Programs("NorreRix.exe").FirstOrDefault
                       If started IsNot Nothing Then Exit For
                       Pump(100)
                   Next
                   Assert.NotNull(started)
                   ' It comes up: it is still running a few seconds later.
                   Assert.False(started.WaitForExit(5000))
                   ' Killed so the started program does not outlive the test.
                   started.Kill()
                   f.ExitToolStripMenuItem.PerformClick()
                   ' Pumping lets the Exit handler finish before the icon's visibility is checked.
                   Pump()
                   Assert.False(f.NotifyIcon.Visible)
                   f.Dispose()
               End Sub)
    End Sub
End Class
