Public Class MainStartTests
    <Fact>
    Sub NotActivatedShowsTheActivationBoxAndHelp()
        UI.Run(Sub()
                   ClearRegistry()
                   Dim f = StartMain()
                   Assert.True(f.BoxActivation.Visible)
                   Assert.Equal("NOT ACTIVATED", f.statusLabel.Text)
                   Assert.Equal(f.DEMO_KEY, f.txtKey.Text)
                   Assert.True(NorreRix.DaldaDor.hlp.Visible)
               End Sub)
    End Sub
End Class
