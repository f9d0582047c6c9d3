Imports NorreRix

Public Class ToolsTests
    <Fact>
    Sub WizardFinishCopiesItsAnswersToTheMainWindow()
        UI.Run(Sub()
                   ClearRegistry()
                   Dim f = StartTrial()
                   Answering(Sub() f.DaldaDorWizardToolStripMenuItem.PerformClick(),
                             Function(box As Form)
                                 If Not TypeOf box Is Wizard Then Return False
                                 Dim w = CType(box, Wizard)
                                 w.rb2.Checked = True
                                 w.rbLANCableDSL.Checked = True
                                 w.rbBW2.Checked = True
                                 w.txtBandWidth.Text = "2000"
                                 For i As Integer = 1 To 7
                                     w.btNext.PerformClick()
                                 Next
                                 Return True
                             End Function)
                   ' The answers land on the main window: connection index 1, PPPoE and bandwidth
                   ' checked with 2000, mode 2, and comboAdapters reset to 0.
                   Assert.Equal(1, f.cbConnection.SelectedIndex)
                   Assert.True(f.ckPPPoE.Checked)
                   Assert.True(f.ckBandwidth.Checked)
                   Assert.Equal("2000", f.cbBandwidth.SelectedItem)
                   Assert.True(f.rbOpt2.Checked)
                   Assert.Equal(0, f.comboAdapters.SelectedIndex)
                   Assert.Equal("Click Optimize!", f.lbInfo.Text)
                   Assert.True(f.Visible)
               End Sub)
    End Sub

    <Fact>
    Sub MtuToolPingsTheChosenHostWithDontFragmentPayloads()
        UI.Run(Sub()
                   ClearRegistry()
                   Dim f = StartTrial()
                   ' lines holds the output of the localhost run, and failed holds the output of
                   ' the unresolvable host.
                   Dim lines As New List(Of String), failed As New List(Of String)
                   Dim panelLeft As Integer
                   Answering(Sub() f.FindBestMTUToolStripMenuItem.PerformClick(),
                             Function(box As Form)
                                 If Not TypeOf box Is FindRWIN Then Return False
                                 Dim tool = CType(box, FindRWIN)
                                 ' Clicking btRWIN first positions PanelRTT; its Left is read
                                 ' right after and must be 4.
                                 tool.btRWIN.PerformClick()
                                 panelLeft = tool.PanelRTT.Left
                                 ' This machine stands in for the far host.
                                 tool.cbTestHost.Items.Add("localhost")
                                 ' The host is selected after it has been added, so the selection
                                 ' matches an existing item.
                                 tool.cbTestHost.SelectedItem = "localhost"
                                 tool.btRTT.PerformClick()
                                 lines.AddRange(tool.lstOutput.Items.Cast(Of String))
                                 ' A host that cannot be resolved fails every ping by exception;
                                 ' an empty timeout box takes the default.
                                 tool.lstOutput.Items.Clear()
                                 tool.txtTimeout.Text = ""
                                 tool.cbTestHost.Items.Add("nosuch.invalid")
                                 tool.cbTestHost.SelectedItem = "nosuch.invalid"
                                 tool.btRTT.PerformClick()
                                 failed.AddRange(tool.lstOutput.Items.Cast(Of String))
                                 ' Cancel closes the tool so the Answering call can return.
                                 tool.btCancel.PerformClick()
                                 Return True
                             End Function)
                   ' The tool itself is the only box raised by the menu click.
                   Assert.Single(Seen)
                   Assert.Equal(4, panelLeft)
                   ' The first probe is MTU 1500 followed by a number. The run produces twelve
                   ' lines, and the last one probes 1510.
                   Assert.Matches("^Testing MTU = 1500\.\.\. \d+$", lines(0))
                   Assert.Equal(12, lines.Count)
                   Assert.StartsWith("Testing MTU = 1510... ", lines(11))
                   ' When every ping fails, each probe reads FRAGMENTED and the run ends with
                   ' "BEST MTU not found.".
                   Assert.Equal("Testing MTU = 1500... FRAGMENTED", failed(0))
                   Assert.Equal("BEST MTU not found.", failed.Last)
               End Sub)
    End Sub

    <Fact>
    Sub SpeedGraphFollowsTheBusiestInterfaceAndTimesATest()
        UI.Run(Sub()
                   ClearRegistry()
                   Dim f = StartMain()
                   ' Not activated: the demo graphs run.
                   Assert.True(f.demoTimer.Enabled)
                   Pump(1000)
                   Assert.True(f.ScGraphDemo2.MaxValue > 1)
                   ' Starting the trial switches from the demo timer to the graph timer.
                   f = StartTrial()
                   Assert.False(f.demoTimer.Enabled)
                   Assert.True(f.graphTimer.Enabled)
                   ' Clicking the picture box shows the speed-test group.
                   Fire(f.MyPictureBoxFlash2, "Click", EventArgs.Empty)
                   Assert.True(f.groupTestSpeed.Visible)
                   Answering(Sub() f.btTestSpeed.PerformClick())
                   ' The test asks for a download to be started before timing begins, and the
                   ' button then becomes the stop button.
                   Assert.Equal({"MsgInfo: Start a download now, then click OK."}, Seen)
                   Assert.Equal("Stop Test", f.btTestSpeed.Text)
                   ' Pumping for 1200 ms between start and stop puts the duration near 1.2 s. The
                   ' pattern accepts either decimal separator.
                   Pump(1200)
                   f.btTestSpeed.PerformClick()
                   Assert.Equal("Run New Test", f.btTestSpeed.Text)
                   ' Stopping the test also stops the graph timer.
                   Assert.False(f.graphTimer.Enabled)
                   Assert.Matches("^\d+ KiB/s$", f.lbDLSpeedAverage.Text)
                   Assert.Matches("^1[.,]\d\d sec$", f.lbDLSpeedDuration.Text)
                   Fire(f.MyPictureBoxFlash1, "Click", EventArgs.Empty)
                   Assert.True(f.grupInfo.Visible)
               End Sub)
    End Sub

    <Fact>
    Sub HelpWindowAndAboutDialogOpen()
        UI.Run(Sub()
                   ClearRegistry()
                   Dim f = StartTrial()
                   ' Help is closed first, so its being visible afterwards shows that Contents
                   ' reopened it.
                   DaldaDor.hlp.Close()
                   f.ContentsToolStripMenuItem.PerformClick()
                   Assert.True(DaldaDor.hlp.Visible)
                   Answering(Sub() f.AboutDaldaDorToolStripMenuItem.PerformClick())
                   ' The only box raised is the About box, whose title starts with "About ".
                   Assert.StartsWith("About: About ", Seen.Single)
                   Assert.True(f.Visible)
               End Sub)
    End Sub

    <Fact>
    Sub OptionsAreKeptInTheRegistryAtExitAfterTheUnappliedQuestion()
        UI.Run(Sub()
                   ClearRegistry()
                   Dim f = StartTrial()
                   ' Checking the audio option also changes the menu item's text.
                   f.AudioEfectsToolStripMenuItem.Checked = True
                   Assert.Equal("Audio Notify is On", f.AudioEfectsToolStripMenuItem.Text)
                   f.RunWizardAtStartupToolStripMenuItem.Checked = True
                   ' rbOpt1 is chosen last, so the mode saved at exit is 1.
                   f.rbOptAuto.Checked = True
                   f.rbOpt1.Checked = True
                   Dim reply As String = "No"
                   Dim answer = Function(box As Form)
                                    ' Buttons are matched with "&" removed from their text, and
                                    ' reply is read when the box appears, so changing it between
                                    ' calls changes the button clicked.
                                    Dim button = Controls(box).OfType(Of Button).FirstOrDefault(Function(b) b.Text.Replace("&", "") = reply)
                                    If button Is Nothing Then Return False
                                    button.PerformClick()
                                    Return True
                                End Function
                   Answering(Sub() f.btExit.PerformClick(), answer)
                   ' Answering "No" to the unapplied-settings question keeps the window open and
                   ' writes nothing.
                   Assert.Equal({"MessageBoxForm: Exit without saving new settings?"}, Seen)
                   Assert.True(f.Visible)
                   Assert.Null(Registry.GetValue(ProgramKey, "AudioEnabled", Nothing))
                   reply = "Yes"
                   Answering(Sub() f.ExitToolStripMenuItem.PerformClick(), answer)
                   ' Answering "Yes" exits and saves the options, with the checked ones stored as
                   ' -1. Only the presence of LastSetT is checked.
                   Assert.Equal(-1, Registry.GetValue(ProgramKey, "AudioEnabled", Nothing))
                   Assert.Equal(-1, Registry.GetValue(ProgramKey, "RunWizardAtStartUp", Nothing))
                   Assert.Equal(1, Registry.GetValue(ProgramKey, "OptimizationMode", Nothing))
                   Assert.NotNull(Registry.GetValue(ProgramKey, "LastSetT", Nothing))

                   ' The next start runs the wizard once and comes back to the main window.
                   f = StartMain()
                   ' The saved RunWizardAtStartUp option makes the next start show the wizard
                   ' exactly once.
                   Assert.Equal(1, Seen.Where(Function(s) s.StartsWith("Wizard")).Count)
                   Assert.True(f.Visible)
               End Sub)
    End Sub
End Class
