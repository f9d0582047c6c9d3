Imports NorreRix

''' <summary>
''' Each test begins with ClearRegistry, so activation, trial and backup values cannot carry over
''' between tests, and the assembly attribute makes the tests run one at a time.
''' </summary>
Public Class ActivationTests
    <Fact>
    Sub ActivationBoxRejectsBadInputAndTheDemoKeyStartsTheTrial()
        UI.Run(Sub()
                   ClearRegistry()
                   Dim f = StartMain()
                   ' A malformed address is refused with the error box alone. Seen is asserted
                   ' afresh after each Answering call, so it holds only the boxes raised during
                   ' that call.
                   f.txtEmail.Text = "not an email"
                   Answering(Sub() f.btActivationOK.PerformClick())
                   Assert.Equal({"MsgError: ACTIVATION FAILED"}, Seen)
                   f.txtEmail.Text = "user@example.com"
                   ' A well-formed address paired with a key other than the demo key is refused
                   ' the same way, and the activation box stays open.
                   f.txtKey.Text = "1234-5678-9ABC-DEF0"
                   Answering(Sub() f.btActivationOK.PerformClick())
                   Assert.Equal({"MsgError: ACTIVATION FAILED"}, Seen)
                   Assert.True(f.BoxActivation.Visible)

                   ' The LinkClicked event is raised directly through Fire with the label's first
                   ' link, with no mouse involved.
                   f.lnkGetDemoKey.Links(0).Visited = False
                   Fire(f.lnkGetDemoKey, "LinkClicked", New LinkLabelLinkClickedEventArgs(f.lnkGetDemoKey.Links(0)))
                   ' The demo-key link only fills txtKey. Activation still needs the OK click that
                   ' follows.
                   Assert.Equal(DaldaDor.DEMO_KEY, f.txtKey.Text)
                   Answering(Sub() f.btActivationOK.PerformClick())
                   ' Accepting the demo key on a cleared registry counts as a first run, so the
                   ' backup message appears in place of an error.
                   Assert.Equal({"MsgInfo: First Run! Saving ""Original Settings""."}, Seen)
                   Assert.False(f.BoxActivation.Visible)
                   Assert.Equal("Trial Version. Click here to enable Full Optimization features!", f.statusLabel.Text)
                   ' Only the presence of the "2nd" value is checked, not its content.
                   Assert.NotNull(Registry.GetValue(ProgramKey, "2nd", Nothing))
               End Sub)
    End Sub

    <Fact>
    Sub UnlockDialogKeepsTheDemoAndRejectsBadInput()
        UI.Run(Sub()
                   ClearRegistry()
                   Dim f = StartTrial()
                   Dim typed As String = ""
                   ' unlock answers Unlock boxes only and returns False for any other box. It
                   ' reads typed when the box appears, so setting typed before each Answering call
                   ' changes the address entered.
                   Dim unlock = Function(box As Form)
                                    If Not TypeOf box Is Unlock Then Return False
                                    Dim u = CType(box, Unlock)
                                    u.txtEmail.Text = typed
                                    u.btActivationOK.PerformClick()
                                    ' Exit is clicked only if OK left the box open, so the dialog
                                    ' is closed whichever way OK went.
                                    If u.Visible Then u.btActivationExit.PerformClick()
                                    Return True
                                End Function
                   typed = "user@example.com"
                   Answering(Sub() f.ActivateFullVersionToolStripMenuItem.PerformClick(), unlock)
                   ' A well-formed address with no full key keeps the demo running, which is
                   ' reported as information rather than as an error.
                   Assert.Equal({"Unlock: ", "MsgInfo: STILL RUNNING DEMO VERSION"}, Seen)
                   typed = "nobody"
                   ' Clicking statusLabel opens the same Unlock dialog as the menu item. An
                   ' invalid address there gives the error box instead.
                   Answering(Sub() Fire(f.statusLabel, "Click", EventArgs.Empty), unlock)
                   Assert.Equal({"Unlock: ", "MsgError: ACTIVATION FAILED"}, Seen)
               End Sub)
    End Sub

    <Fact>
    Sub FirstRunBacksUpTheOriginalSettings()
        UI.Run(Sub()
                   ClearRegistry()
                   ' A known DefaultTTL is written before the first trial start, so the backup has
                   ' a value to compare.
                   Registry.SetValue(Tcpip, "DefaultTTL", 64)
                   StartTrial()
                   ' The backup stores the integer 64 as the string "64" under OriginalSettings.
                   ' It also writes a file whose first line is the section header.
                   Assert.Equal("64", Registry.GetValue(ProgramKey & "\OriginalSettings", "DefaultTTL", Nothing))
                   Dim file As String = IO.File.ReadAllText(OriginalFile)
                   Assert.StartsWith("[General Settings]", file)
                   Assert.Contains("DefaultTTL = 64", file)
                   Assert.Equal(0, Registry.GetValue(ProgramKey, "1st", Nothing))
               End Sub)
    End Sub

    <Fact>
    Sub ExpiredTrialRestoresTheOriginalSettings()
        UI.Run(Sub()
                   ClearRegistry()
                   Registry.SetValue(Tcpip, "DefaultTTL", 64)
                   ' The first UI.Run only sets up the trial. Between the two runs, the live TTL
                   ' is changed to 32 and LastSetI is moved back eleven days in ticks, far enough
                   ' for the next start to treat the trial as expired.
                   StartTrial()
               End Sub)
        Registry.SetValue(Tcpip, "DefaultTTL", 32)
        Registry.SetValue(ProgramKey, "LastSetI", Date.Now.AddDays(-11).Ticks)
        ' The program starts again eleven days later.
        UI.Run(Sub()
                   Dim f = StartMain()
                   Assert.Equal({"MsgInfo: DEMO EXPIRED. Original Settings Restored."}, Seen)
                   ' The restore writes the backed-up 64 back over the 32, as an integer again.
                   Assert.Equal(64, Registry.GetValue(Tcpip, "DefaultTTL", Nothing))
                   Assert.True(f.BoxActivation.Visible)
               End Sub)
    End Sub
End Class
