''' <summary>
''' Runs as a hidden tray helper that reads a stored license from the registry and reports its
''' status in a balloon tip. Load first replaces the two tick-count fields with registry values.
''' Shown then hides the form and calls Check_Activation, which deciphers the registry entry "2nd"
''' with the passwords "DEMO" and "FULL" and sets Activation and StatusString. Decipher and Cipher
''' both seed the VB generator through NumericPassword, so the same password always gives the same
''' shift sequence. A full license is accepted when Generate_Code of the stored address equals the
''' stored key.
''' </summary>
Public Class DaldaDorStartUp
    Private email As String = ""
    Private key As String = ""
    Private DEMO_KEY As String = "DEMO-KEY0-1234-0107"
    Private StatusString As String = "DEMO / EVALUATION VERSION"
    ''' <summary>
    ''' 0 means not activated, 1 means a demo key within the trial, 2 means a full license.
    ''' </summary>
    Private Activation As Integer = 0
    Private ProgramRegistryKey As String = "HKEY_CURRENT_USER\Software\GARNOVO Software\SCXP"

    ''' <summary>
    ''' Both fields hold ticks taken when the form is built and are kept only if the registry lacks
    ''' a value; Load runs before Shown, so Check_Activation sees the registry values.
    ''' </summary>
    Dim LastSetT As Long = DateTime.Now.Ticks
    Dim LastSetI As Long = DateTime.Now.Ticks

    Private Sub DaldaDorStartUp_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Hides the tray icon so it does not stay in the notification area after the process ends.
        NotifyIcon.Visible = False
    End Sub

    Private Sub DaldaDorStartUp_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        If My.Computer.Registry.GetValue(ProgramRegistryKey, "LastSetT", Nothing) IsNot Nothing Then
            LastSetT = CLng(My.Computer.Registry.GetValue(ProgramRegistryKey, "LastSetT", LastSetT))
        End If

        If My.Computer.Registry.GetValue(ProgramRegistryKey, "LastSetI", Nothing) IsNot Nothing Then
            LastSetI = CLng(My.Computer.Registry.GetValue(ProgramRegistryKey, "LastSetI", LastSetI))
        End If
        
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Application.Exit()
    End Sub

    Private Sub ShowDaldaDorToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowDaldaDorToolStripMenuItem.Click
        ' Starts the companion executable from this program's own folder.
        Process.Start(System.IO.Path.Combine(Application.StartupPath, "NorreRix.exe"))
    End Sub

    Private Sub DaldaDorStartUp_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        Hide()
        Check_Activation()
        NotifyIcon.BalloonTipText = "RUNNING " & StatusString
        NotifyIcon.ShowBalloonTip(100)
    End Sub

#Region "Activation"
    Sub Check_Activation()
        Dim ne As String
        Dim tpd As Integer
        Dim ly As Integer

        If My.Computer.Registry.GetValue(ProgramRegistryKey, "2nd", Nothing) Is Nothing Then
            Activation = 0
        Else
            ne = CStr(My.Computer.Registry.GetValue(ProgramRegistryKey, "2nd", ""))
            ' The deciphered text must read address:key, because element 1 of the split is read as
            ' soon as element 0 passes the address check.
            If IsValidEmail(Decipher("DEMO", ne).Split(":")(0)) Then
                email = Decipher("DEMO", ne).Split(":")(0)
                key = Decipher("DEMO", ne).Split(":")(1)
                If (key = DEMO_KEY) Then
                    Activation = 1
                End If
            End If

            ' This runs after the demo check, so a matching full key overrides Activation 1 with
            ' 2. A full-key mismatch leaves any demo result in place.
            If IsValidEmail(Decipher("FULL", ne).Split(":")(0)) Then
                email = Decipher("FULL", ne).Split(":")(0)
                key = Decipher("FULL", ne).Split(":")(1)
                If (Generate_Code(email) = key) Then
                    Activation = 2
                End If
            End If
        End If

        If (Activation = 0) Then
            StatusString = "NOT ACTIVATED"
        ElseIf (Activation = 1) Then
            'SET TIME TRAIL SECTION
            tpd = 10 - (DateTime.Now - New DateTime(LastSetI)).Days
            ' Whole seconds since LastSetT; a clock set earlier than that value makes this
            ' negative.
            ly = (DateTime.Now - New DateTime(LastSetT)).TotalSeconds

            ' Both the day count (1 to 10) and a positive ly are required. A LastSetI in the
            ' future gives tpd above 10 and also ends the trial.
            If ((tpd > 0) And (tpd < 11) And (ly > 0)) Then
                StatusString = "DEMO / EVALUATION VERSION " & vbCrLf & "(" & tpd.ToString & " days left for trial)"

            Else
                StatusString = "DEMO / EVALUATION VERSION" & vbCrLf & "( TRIAL PERIOD EXPIRED )"
                Activation = 0
                ' An expired trial opens the companion executable and skips the status lines, so
                ' the balloon shows the expired message.
                Process.Start(System.IO.Path.Combine(Application.StartupPath, "NorreRix.exe"))
                Exit Sub
            End If
        ElseIf (Activation = 2) Then
            StatusString = "FULL VERSION " & vbCrLf & "(Licensed to " & LCase(email) & ")"
        End If
    End Sub
#End Region

#Region "Cipher/Encipher"
    Function IsValidEmail(ByVal strIn As String) As Boolean
        Return System.Text.RegularExpressions.Regex.IsMatch(strIn, "^([\w-\.]+)@((\[[0-9]{1,3}\.[0-9]{1,3}\.[0-9]{1,3}\.)|(([\w-]+\.)+))([a-zA-Z]{2,4}|[0-9]{1,3})(\]?)$")
    End Function

    Private Function Cipher(ByVal password As String, ByVal from_text As String) As String
        ' Perform repetitive encription.
        Dim ch As Integer
        Dim str_len As Integer
        Dim i As Integer
        Dim rng_lng As Long
        Dim ciphertext As String

        ciphertext = ""

        ' Seed the random number generator.
        rng_lng = NumericPassword(password)
        ' Rnd(-1) resets the generator so that Randomize with the same seed repeats exactly the
        ' same sequence for Decipher.
        Rnd(-1)
        Randomize(rng_lng)

        ' Perform the encryption.
        str_len = Len(from_text)
        For i = 1 To str_len
            ' Get the next character.
            ch = Asc(Mid(from_text, i, 1))

            ' Encrypt.
            If (ch >= 32) And (ch <= 126) Then
                ' Only encrypt values between 32 and 126.

                ' Subtract 32 to bring the value within range
                ' 0 to 94 (95 characters)
                ch = ch - 32

                ' Get the next random number.
                rng_lng = Int(96 * Rnd())

                ' Add the random value.
                ch = (ch + rng_lng) Mod 95

                ' Add 32 to give a value in the range 32 to 126.
                ch = ch + 32

                ' Characters outside 32 to 126 are dropped, not copied, so the output can be
                ' shorter than the input.
                ciphertext = ciphertext & Chr(ch)
            End If
        Next i

        Return (ciphertext)
    End Function

    Private Function Decipher(ByVal password As String, ByVal from_text As String) As String
        ' Perform repetitive decription.
        Dim ch As Integer
        Dim str_len As Integer
        Dim i As Integer
        Dim rng_lng As Long
        Dim plaintext As String

        plaintext = ""

        ' Seed the random number generator.
        rng_lng = NumericPassword(password)
        Rnd(-1)
        Randomize(rng_lng)

        ' Perform the decryption.
        str_len = Len(from_text)
        For i = 1 To str_len
            ' Get the next character.
            ch = Asc(Mid(from_text, i, 1))

            ' Decrypt.
            If (ch >= 32) And (ch <= 126) Then
                ' Only decrypt values between 32 and 126.

                ' Subtract 32 to bring the value within range
                ' 0 to 94 (95 characters)
                ch = ch - 32

                ' Get the next random number.
                rng_lng = Int(96 * Rnd())

                ' Subtract the random value.
                ch = (ch - rng_lng) Mod 95

                ' If the value is negative, add 95; then add 32
                ' to give a value in the range 32 to 126.
                If ch < 0 Then
                    ch = (ch + 95)
                End If
                ch = ch + 32

                plaintext = plaintext & Chr(ch)
            End If
        Next i

        Return (plaintext)
    End Function

#End Region

#Region "Generate Key"
    Private Function NumericPassword(ByVal password As String) As Long
        ' Convert the password into a long so we can seed
        ' the random number generator and make the actual
        ' encoding appear random.
        Dim ch As Long
        Dim rng_lng As Long
        Dim rng_lo As Long
        Dim rng_hi As Long
        Dim str_len As Integer
        Dim i As Integer

        str_len = Len(password)
        rng_lo = 0
        rng_hi = 0
        For i = 1 To str_len
            ch = CInt(Asc(Mid(password, i, 1)))
            ' For the first character both shifts are 0, so its two XORs cancel. The shifts then
            ' cycle through 0 to 18 and 0 to 22.
            rng_lng = rng_lng Xor CLng(ch * 2 ^ (rng_lo))
            rng_lng = rng_lng Xor CLng(ch * 2 ^ (rng_hi))
            rng_lo = (rng_lo + 7) Mod 19
            rng_hi = (rng_hi + 13) Mod 23
        Next i
        NumericPassword = rng_lng
    End Function
#End Region

    Public Function Generate_Code(ByVal email As String) As String
        Dim r As String
        Dim i, x As Integer
        i = 0
        r = ""
        While i <= 15

            ' x runs from 80 at i=0 to 335 at i=15. Example: 'a' (97) at i=0 gives Hex(177) =
            ' "B1".
            x = (i ^ 2) + (2 * i) + 80

            If (i <= email.Length - 1) Then
                r = r & Hex(Asc(email.Substring(i, 1)) + x)
            Else
                ' Past the address's end, only x is encoded. Addresses longer than 16 characters
                ' ignore the extra characters.
                r = r & Hex(x)
            End If

            i = i + 1
        End While
        ' Each piece is at least two hex digits, so 32 or more characters exist; only the first 16
        ' are kept, as four dash-separated groups. Hex digits are uppercase and the address case
        ' is kept, so matching is case-sensitive.
        r = r.Substring(0, 4) & "-" & r.Substring(4, 4) & "-" & r.Substring(8, 4) & "-" & r.Substring(12, 4)
        Return r
    End Function
End Class
