' Activation dialog that checks a typed email and key against several rules and reports the
' outcome in message dialogs. On OK the checks run in order: email format, network when online
' activation is on, the demo key, one hardcoded pair, each deciphered DRK entry, then the key
' generated from the email. Each successful path hides the form, shows an info dialog, then calls
' Do_Activate and Check_Activation before closing.
Option Explicit On
Option Strict On
Public Class Unlock

#Region "Custom Centering"
    Public Sub CenterMe()
        ' Half of each size difference centers this form on DaldaDor; e.g. widths 800 and 400 give
        ' Left = DaldaDor.Left + 200.
        Dim wDif As Integer = DaldaDor.Width - Me.Width
        Dim hDif As Integer = DaldaDor.Height - Me.Height

        Me.Location = New Point(CInt(DaldaDor.Left + wDif / 2), CInt(DaldaDor.Top + hDif / 2))
    End Sub
#End Region

    Private Sub lnkGetKey_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
    End Sub

    Private Sub btActivationOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btActivationOK.Click
        If Not DaldaDor.IsValidEmail(txtEmail.Text) Then
            Dim msgError As New MsgError("ACTIVATION FAILED", "Invalid activation information. Please enter the required data exactly as it appears in your registration email.")
            msgError.ShowDialog()
            Exit Sub
        End If
        ' And does not short-circuit, so network availability is queried even when online
        ' activation is off; only the result matters.
        If DaldaDor.UseActivationOnline And Not My.Computer.Network.IsAvailable Then
            Dim msgError As New MsgError("ACTIVATION FAILED", "Network connection not available. Please make sure you are connected to internet.")
            msgError.ShowDialog()
            Exit Sub
        End If
        ' The demo key closes the dialog without activating, after saying demo mode continues.
        If txtKey.Text = DaldaDor.DEMO_KEY Then
            Me.Hide()
            Dim msgInfo As New MsgInfo("STILL RUNNING DEMO VERSION", "You are currently using a demo key, running in limited demo mode. Activation key is required to enable the full version.")
            msgInfo.CenterMe()
            msgInfo.ShowDialog()
            Me.Close()
            Exit Sub
        End If
        Dim i As Integer

        ' This pair writes 21 to LastSelectedConnectionType and sets is21, yet still shows the
        ' failure message and keeps the form open.
        If (txtEmail.Text = "buyer-7f3k@checkout.example") And (txtKey.Text = "97B8-C6C4-95D5-EFFA") Then
            My.Computer.Registry.SetValue(DaldaDor.ProgramRegistryKey, "LastSelectedConnectionType", 21.0, Microsoft.Win32.RegistryValueKind.DWord)
            DaldaDor.is21 = True
            Dim msgError As New MsgError("ACTIVATION FAILED", "Invalid activation information. Please enter the required data exactly as it appears in your registration email.")
            msgError.ShowDialog()
            Exit Sub
        End If

        If DaldaDor.DigitalRiver Then
            ' The first deciphered entry matching the key activates and exits, so the
            ' generated-key check below never runs for it.
            For i = 0 To DaldaDor.DRK.Length - 1
                If txtKey.Text = DaldaDor.Decipher("DIGITALRIVER", DaldaDor.DRK(i)) Then
                    Me.Hide()
                    Dim msgInfo As New MsgInfo("FULL VERSION ACTIVATED", "Activation completed. You are running now the full version.")
                    msgInfo.CenterMe()
                    msgInfo.ShowDialog()
                    ' Activation is recorded only after the info dialog is dismissed.
                    DaldaDor.Do_Activate(2, txtEmail.Text, txtKey.Text)
                    DaldaDor.Check_Activation()
                    Me.Close()
                    Exit Sub
                End If
            Next i
        End If

        ' A blacklisted email fails even with the correct generated key; success writes 1 to the
        ' registry value and clears is21.
        If (txtKey.Text = DaldaDor.genCode(txtEmail.Text)) And Not (DaldaDor.CheckBlackList(txtEmail.Text)) Then
            My.Computer.Registry.SetValue(DaldaDor.ProgramRegistryKey, "LastSelectedConnectionType", 1.0, Microsoft.Win32.RegistryValueKind.DWord)
            DaldaDor.is21 = False
            Me.Hide()
            Dim msgInfo As New MsgInfo("FULL VERSION ACTIVATED", "Activation completed. You are running now the full version.")
            msgInfo.CenterMe()
            msgInfo.ShowDialog()
            DaldaDor.Do_Activate(2, txtEmail.Text, txtKey.Text)
            DaldaDor.Check_Activation()
            Me.Close()
            Exit Sub
        Else
            Dim msgError As New MsgError("ACTIVATION FAILED", "Invalid activation information. Please enter the required data exactly as it appears in your registration email.")
            msgError.ShowDialog()
        End If
    End Sub

    Private Sub btActivationExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btActivationExit.Click
        Me.Close()
    End Sub

    Private Sub Unlock_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Fields start with whatever email and key DaldaDor already holds.
        Me.txtEmail.Text = DaldaDor.email
        Me.txtKey.Text = DaldaDor.key
    End Sub

    Private Sub btRegister_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btRegister.Click
        Process.Start(DaldaDor.OrderURL)
        Me.Close()
    End Sub

End Class
