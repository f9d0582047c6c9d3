Imports NorreRix

Public Class MainStartTests
    <Fact>
    Sub StartShowsTheMainWindowAndAnUnhandledErrorOpensTheCrashDialog()
        UI.Run(Sub()
                   ClearRegistry()
                   ' The real application object is run, so the Startup handler that hooks
                   ' Application.ThreadException is in effect, unlike a form created directly.
                   Dim app = NorreRix.My.MyProject.Application
                   Dim mainShown As Boolean
                   Dim message As String = ""
                   ' Once the main window is up, an error reaches Windows Forms as an unhandled one does.
                   Dim fault As New System.Windows.Forms.Timer With {.Interval = 4000}
                   AddHandler fault.Tick, Sub()
                                              ' The timer is stopped before anything else so the
                                              ' fault fires exactly once; a later tick would raise
                                              ' a second dialog.
                                              fault.Stop()
                                              mainShown = NorreRix.My.MyProject.Forms.DaldaDor.Visible
                                              ' OnThreadException raises
                                              ' Application.ThreadException, the event the Startup
                                              ' handler subscribed to.
                                              Application.OnThreadException(New InvalidOperationException("fault in a handler"))
                                          End Sub
                   fault.Start()
                   Answering(Sub() app.Run(New String() {}),
                             Function(f As Form)
                                 If Not TypeOf f Is ThreadExceptionDialog Then Return False
                                 message = CType(f, ThreadExceptionDialog).txtExceptionMessage.Text
                                 ' app.Run has to return for the asserts below to run, and
                                 ' clicking the dialog's Abort button is the answer given here.
                                 CType(f, ThreadExceptionDialog).Abort_Button.PerformClick()
                                 Return True
                             End Function)
                   Assert.True(mainShown)
                   Assert.Contains("fault in a handler", message)
               End Sub)
    End Sub

    <Fact>
    Sub NotActivatedShowsTheActivationBoxAndHelp()
        UI.Run(Sub()
                   ClearRegistry()
                   Dim f = StartMain()
                   ' With nothing activated, the activation box opens with the demo key already
                   ' filled in, help is shown, and no message box appears.
                   Assert.True(f.BoxActivation.Visible)
                   Assert.Equal("NOT ACTIVATED", f.statusLabel.Text)
                   Assert.Equal(DaldaDor.DEMO_KEY, f.txtKey.Text)
                   Assert.True(DaldaDor.hlp.Visible)
                   Assert.Empty(Seen)
               End Sub)
    End Sub
End Class
