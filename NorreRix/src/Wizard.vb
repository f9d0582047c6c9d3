''' <summary>
''' Walks the user through seven panels, one visible at a time, and on Finish copies the answers
''' into controls of the DaldaDor form. Screen holds the current panel number. btNext_Click and
''' btBack_Click change it, skipping the connection-details panel in both directions when rb1 is
''' checked, and ShowScreen redraws the titles and the matching panel. Before the mode panel
''' appears, Next on the bandwidth panel preselects a mode from the chosen speed. WizardFinished is
''' set only by Next on the last panel, and the FormClosing handler transfers settings only when it
''' is True, so Cancel or the close box discards the answers.
''' </summary>
Public Class Wizard

    ''' <summary>
    ''' Current panel number, from 1 to LAST_SCREEN; it starts at 1 and Wizard_Load sets it to 1
    ''' again.
    ''' </summary>
    Private Screen As Integer = 1
    Private Const LAST_SCREEN As Integer = 7
    ''' <summary>
    ''' Read by the FormClosing handler to decide whether to copy the answers; it stays False when
    ''' the form is closed by Cancel or the close box.
    ''' </summary>
    Public WizardFinished As Boolean = False

    Private Sub btCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btCancel.Click
        ' Closing raises FormClosing, which returns at once because WizardFinished is still False
        ' here.
        Me.Close()
    End Sub

    Private Sub Wizard_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        If WizardFinished = False Then Exit Sub
        'DialUp Wizard
        If rb1.Checked = True Then
            ' The rb1 path selects index 0 of DaldaDor's connection list and pairs it below with
            ' the Bandwidths_DialUp list.
            DaldaDor.cbConnection.SelectedIndex = 0
            'Bandwidth
            If rbBW1.Checked = True Then
                DaldaDor.ckBandwidth.Checked = False
            End If
            If rbBW2.Checked = True Then
                DaldaDor.ckBandwidth.Checked = True
                ' The text is converted to Double implicitly; the trackbar writes one of its fixed
                ' speeds here, or the user types one when ckBWEdit allows editing.
                Dim set_bw As Double = txtBandWidth.Text
                Dim bandwidths As String() = DaldaDor.Bandwidths_DialUp
                Dim last_bw As Object = CDbl(bandwidths(bandwidths.Length - 1))
                Dim first_bw As Object = CDbl(bandwidths(0))
                'Find the best matching available bandwidth
                For x As Integer = 0 To bandwidths.Length - 1
                    Dim bw As Double = bandwidths(x)
                    If set_bw > last_bw Then
                        DaldaDor.cbBandwidth.SelectedIndex = bandwidths.Length - 1
                        Exit For
                    End If
                    If set_bw < first_bw Then
                        DaldaDor.cbBandwidth.SelectedIndex = 0
                        Exit For
                    End If
                    If set_bw = bw Then
                        DaldaDor.cbBandwidth.SelectedIndex = x
                        Exit For
                    End If
                Next
            End If
        End If
        'LAN/Cable/xDSL
        If rb1.Checked = False And rbLANCableDSL.Checked = True Then
            ' Reached only when rb1 is unchecked. PPPoE follows rb2 or rb3 and is left unchanged
            ' if neither is checked.
            DaldaDor.cbConnection.SelectedIndex = 1
            If rb2.Checked = True Then
                DaldaDor.ckPPPoE.Checked = True
            End If
            If rb3.Checked = True Then
                DaldaDor.ckPPPoE.Checked = False
            End If
            'Bandwidth
            If rbBW1.Checked = True Then
                DaldaDor.ckBandwidth.Checked = False
            End If
            If rbBW2.Checked = True Then
                DaldaDor.ckBandwidth.Checked = True
                Dim set_bw As Double = txtBandWidth.Text
                ' Same matching as the first loop, against the LAN/cable list. For example, a
                ' value equal to the list's third entry selects index 2.
                Dim bandwidths As String() = DaldaDor.Bandwidths_LANCable
                Dim last_bw As Object = CDbl(bandwidths(bandwidths.Length - 1))
                Dim first_bw As Object = CDbl(bandwidths(0))
                'Find the best matching available bandwidth
                For x As Integer = 0 To bandwidths.Length - 1
                    Dim bw As Double = bandwidths(x)
                    If set_bw > last_bw Then
                        DaldaDor.cbBandwidth.SelectedIndex = bandwidths.Length - 1
                        Exit For
                    End If
                    If set_bw < first_bw Then
                        DaldaDor.cbBandwidth.SelectedIndex = 0
                        Exit For
                    End If
                    If set_bw = bw Then
                        DaldaDor.cbBandwidth.SelectedIndex = x
                        Exit For
                    End If
                Next
            End If
        End If
        'LAN High Speed
        If rb1.Checked = False And rbLANHighSpeed.Checked = True Then
            ' Index 2 of the connection list pairs with Bandwidths_HighSpeed below, and the
            ' matching loop follows the same three rules.
            DaldaDor.cbConnection.SelectedIndex = 2
            If rb2.Checked = True Then
                DaldaDor.ckPPPoE.Checked = True
            End If
            If rb3.Checked = True Then
                DaldaDor.ckPPPoE.Checked = False
            End If
            'Bandwidth
            If rbBW1.Checked = True Then
                DaldaDor.ckBandwidth.Checked = False
            End If
            If rbBW2.Checked = True Then
                DaldaDor.ckBandwidth.Checked = True
                Dim set_bw As Double = txtBandWidth.Text
                Dim bandwidths As String() = DaldaDor.Bandwidths_HighSpeed
                Dim last_bw As Object = CDbl(bandwidths(bandwidths.Length - 1))
                Dim first_bw As Object = CDbl(bandwidths(0))
                'Find the best matching available bandwidth
                For x As Integer = 0 To bandwidths.Length - 1
                    Dim bw As Double = bandwidths(x)
                    If set_bw > last_bw Then
                        DaldaDor.cbBandwidth.SelectedIndex = bandwidths.Length - 1
                        Exit For
                    End If
                    If set_bw < first_bw Then
                        DaldaDor.cbBandwidth.SelectedIndex = 0
                        Exit For
                    End If
                    If set_bw = bw Then
                        DaldaDor.cbBandwidth.SelectedIndex = x
                        Exit For
                    End If
                Next
            End If
        End If
        'Optimization Mode
        If rbOptAuto.Checked = True Then
            ' Each checked mode button is mirrored on DaldaDor; if none of these is checked,
            ' DaldaDor's mode is left as it was.
            DaldaDor.rbOptAuto.Checked = True
        End If
        If rbOpt1.Checked = True Then
            DaldaDor.rbOpt1.Checked = True
        End If
        If rbOpt2.Checked = True Then
            DaldaDor.rbOpt2.Checked = True
        End If
        If rbOpt3.Checked = True Then
            DaldaDor.rbOpt3.Checked = True
        End If
        If rbOpt4.Checked = True Then
            DaldaDor.rbOpt4.Checked = True
        End If
        If rbOpt5.Checked = True Then
            DaldaDor.rbOpt5.Checked = True
        End If
        'Network Adapters
        If rb1.Checked = True Then
            ' With rb1 checked, the wizard's two-item list maps index for index onto DaldaDor's
            ' adapter list.
            DaldaDor.comboAdapters.SelectedIndex = cbAdapters.SelectedIndex
        Else
            If cbAdapters.SelectedIndex = 0 Then
                DaldaDor.comboAdapters.SelectedIndex = 0
            Else
                ' Otherwise index 0 stays 0 and every later index is shifted up by one. The first
                ' adapter name, at index 1 here, therefore selects index 2 in DaldaDor's list.
                DaldaDor.comboAdapters.SelectedIndex = cbAdapters.SelectedIndex + 1
            End If
        End If
        DaldaDor.lbInfo.Text = "Click Optimize!"
        ' The prompt and the flashing button point the user to the Optimize step, which the text
        ' on the last panel also asks for.
        DaldaDor.btOptimize.Flashing = True
    End Sub

    Private Sub Wizard_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Screen = 1
        Call ShowScreen(Screen)
    End Sub
    ''' <summary>
    ''' The parameter shadows the Screen field, so this draws whatever panel is passed without
    ''' changing the stored position. Each case hides every panel first so that only one is visible.
    ''' </summary>
    Private Sub ShowScreen(ByVal Screen As Integer)
        Select Case Screen
            Case 1 'Welcome
                btBack.Enabled = False
                HideAllPanels()
                lbTitle.Text = "Welcome"
                lbSubtitle.Text = "Click Next to begin."
                Panel1.Visible = True
            Case 2 'Dial-up/Broadband
                ' Back is enabled from panel 2 on; btBack_Click sets it again after each step
                ' back, since later cases leave it alone.
                btBack.Enabled = True
                HideAllPanels()
                lbTitle.Text = "Internet Connection Type"
                lbSubtitle.Text = "How do you connect to the Internet?"
                Panel2.Visible = True
            Case 3 'info connection type
                HideAllPanels()
                lbTitle.Text = "Internet Connection Details"
                lbSubtitle.Text = "Please select what best describes your internet connection. " & vbNewLine & "Click Next to continue."
                Panel3.Visible = True
            Case 4 'Network Adapter
                HideAllPanels()
                lbTitle.Text = "Network Adapter To Optimize"
                lbSubtitle.Text = "Please select the network adapter used by your internet connection. " & _
                    "If not sure, select All Adapters. Click Next to continue."
                ' The adapter list is rebuilt only when it does not already fit the current
                ' connection choice, so an earlier selection survives moving Back and Next.
                If rb1.Checked Then
                    'Dial-up
                    If Not cbAdapters.Items.Contains("Dial-Up Adapter") Then
                        cbAdapters.Items.Clear()
                        cbAdapters.Items.Add("All Adapters")
                        cbAdapters.Items.Add("Dial-Up Adapter")
                        cbAdapters.SelectedIndex = 1
                    End If
                Else
                    ' A list with fewer than three items, such as the two-item rb1 list, is
                    ' replaced by All Adapters plus each name from
                    ' DaldaDor.viewSet.NetworkAdapters. An exception while reading names stops the
                    ' fill but keeps the names already added. With fewer than two adapters the
                    ' list stays under three items, so it is rebuilt and reset to All Adapters on
                    ' every visit.
                    If cbAdapters.Items.Count < 3 Or cbAdapters.Items.Count = 0 Then
                        cbAdapters.Items.Clear()
                        cbAdapters.Items.Add("All Adapters")
                        If DaldaDor.viewSet.NetworkAdapters IsNot Nothing Then
                            Try
                                For index As Integer = 0 To DaldaDor.viewSet.NetworkAdapters.Length - 1
                                    Dim adapter As NetworkAdapter = DaldaDor.viewSet.NetworkAdapters(index)
                                    cbAdapters.Items.Add(adapter.AdapterName)
                                Next
                            Catch
                            End Try
                        End If
                        cbAdapters.SelectedIndex = 0
                    End If
                End If
                Panel4.Visible = True
            Case 5 'info bandwidth
                HideAllPanels()
                lbTitle.Text = "Maximum Bandwidth (Optional)"
                lbSubtitle.Text = "Please choose the maximum available bandwidth for your connection, if known. " & _
                    "This is the advertised download speed of your connection. Click Next to continue."
                Panel5.Visible = True
            Case 6 'Optimization Mode
                HideAllPanels()
                lbTitle.Text = "Optimization Mode"
                lbSubtitle.Text = "Please select one optimization mode for DaldaDor. Click Next to continue."
                Panel6.Visible = True
            Case 7
                HideAllPanels()
                lbTitle.Text = "Finished"
                lbSubtitle.Text = "Wizard has finished. Click Finish to continue with DaldaDor."
                Dim finish_info As String = "DaldaDor Wizard has finished collecting all the infomation needed to " & _
                                    "apply the selected optimization mode to your internet connection." & vbNewLine & vbNewLine & _
                                    "Click Finish to pass the information to DaldaDor, or Cancel to abort." & vbNewLine & vbNewLine & _
                                    "IMPORTANT!" & vbNewLine & "Don't forget to click the ""Optimize"" and ""Apply Changes"" buttons " & _
                                    "in next DaldaDor screen, in order to calculate and save the optimized network settings."
                lbFinish.Text = finish_info
                Panel7.Visible = True
        End Select
    End Sub

    Private Sub HideAllPanels()
        Panel1.Visible = False
        Panel2.Visible = False
        Panel3.Visible = False
        Panel4.Visible = False
        Panel5.Visible = False
        Panel6.Visible = False
        Panel7.Visible = False
    End Sub

    ''' <summary>
    ''' Per-panel work runs first, then Screen advances by one. From panel 2 with rb1 checked, case
    ''' 2 adds one before the common step, so 2 becomes 4.
    ''' </summary>
    Private Sub btNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btNext.Click
        'Check if there's a next screen
        If Screen = 0 Then
            Me.Close()
        End If
        'Control the finish of every screen
        Select Case Screen
            Case 1 'Welcome
            Case 2 'Dial-up/Broadband
                'On Dial-Up the next screen (Net Connection Type) is omitted
                If rb1.Checked Then
                    Screen += 1
                End If
            Case 3 'info connection type
            Case 4 'Network Adapter
            Case 5 'info bandwidth
                'Set optimization mode
                If rb1.Checked Then
                    If rbBW2.Checked Then
                        Dim finish_bw As Double = txtBandWidth.Text
                        If finish_bw <= 28.8 Then rbOptAuto.Checked = True
                        If finish_bw > 28.8 And finish_bw <= 33.6 Then rbOpt1.Checked = True
                        If finish_bw > 33.6 And finish_bw <= 56 Then rbOpt2.Checked = True
                        If finish_bw > 56 And finish_bw <= 128 Then rbOpt3.Checked = True
                        If finish_bw > 128 And finish_bw <= 256 Then rbOpt4.Checked = True
                    Else
                        'no bandwidth reference so smart mode
                        rbOptAuto.Checked = True
                    End If
                Else
                    If rbBW2.Checked Then
                        ' This path uses wider bands: 2000 lies above 1500 and up to 4000, so it
                        ' checks rbOpt2. Only speeds up to 100000 map to a mode.
                        Dim finish_bw As Double = txtBandWidth.Text
                        If finish_bw <= 256 Then rbOptAuto.Checked = True
                        If finish_bw > 256 And finish_bw <= 1500 Then rbOpt1.Checked = True
                        If finish_bw > 1500 And finish_bw <= 4000 Then rbOpt2.Checked = True
                        If finish_bw > 4000 And finish_bw <= 10000 Then rbOpt3.Checked = True
                        If finish_bw > 10000 And finish_bw <= 35000 Then rbOpt4.Checked = True
                        If finish_bw > 35000 And finish_bw <= 100000 Then rbOpt5.Checked = True
                    Else
                        'no bandwidth reference so smart mode
                        rbOptAuto.Checked = True
                    End If
                End If
            Case 6 'Optimization Mode
        End Select

        'Make sure you can't go beyond the last screen
        If Screen > LAST_SCREEN Then
            Screen = LAST_SCREEN
        End If
        ' Next on the last panel acts as Finish. It marks the wizard finished before closing so
        ' that FormClosing copies the answers.
        If Screen = LAST_SCREEN Then
            WizardFinished = True
            Me.Close()
            Exit Sub
        Else
            WizardFinished = False
            Screen += 1
            ' The caption turns to Finish as soon as the last panel is shown, matching the check
            ' above on the next click.
            If Screen = LAST_SCREEN Then
                btNext.Text = "Finish"
            Else
                btNext.Text = "Next  >"
            End If
            Call ShowScreen(Screen)
        End If
    End Sub

    ''' <summary>
    ''' Steps back one panel, or two from panel 4 when rb1 is checked, mirroring the skip in
    ''' btNext_Click: 4 becomes 2. The Next caption is reset because leaving the last panel means
    ''' Finish no longer applies.
    ''' </summary>
    Private Sub btBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btBack.Click
        'Check if there's a screen to go back to
        If Screen = 0 Then
            Me.Close()
        End If
        'On Dial-Up, the screen "Net. Connection Type" is omitted on Back
        If Screen = 4 And rb1.Checked Then
            Screen -= 1
        End If
        Screen -= 1
        btNext.Text = "Next  >"
        If Screen = 1 Then
            btBack.Enabled = False
        Else
            btBack.Enabled = True
        End If
        Call ShowScreen(Screen)
    End Sub

    Private Sub TrackBar1_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar1.Scroll
        Dim tvalue As Double
        ' Maps trackbar positions 1 to 21 onto fixed speeds in ascending order; for example,
        ' position 9 writes 1500. These values line up with the band limits used in btNext_Click.
        ' Any other position leaves tvalue at 0 and writes 0.
        If TrackBar1.Value = 1 Then tvalue = 28.8
        If TrackBar1.Value = 2 Then tvalue = 33.6
        If TrackBar1.Value = 3 Then tvalue = 56
        If TrackBar1.Value = 4 Then tvalue = 128
        If TrackBar1.Value = 5 Then tvalue = 256
        If TrackBar1.Value = 6 Then tvalue = 512
        If TrackBar1.Value = 7 Then tvalue = 768
        If TrackBar1.Value = 8 Then tvalue = 1024
        If TrackBar1.Value = 9 Then tvalue = 1500
        If TrackBar1.Value = 10 Then tvalue = 2000
        If TrackBar1.Value = 11 Then tvalue = 3000
        If TrackBar1.Value = 12 Then tvalue = 4000
        If TrackBar1.Value = 13 Then tvalue = 5000
        If TrackBar1.Value = 14 Then tvalue = 7000
        If TrackBar1.Value = 15 Then tvalue = 10000
        If TrackBar1.Value = 16 Then tvalue = 15000
        If TrackBar1.Value = 17 Then tvalue = 20000
        If TrackBar1.Value = 18 Then tvalue = 35000
        If TrackBar1.Value = 19 Then tvalue = 50000
        If TrackBar1.Value = 20 Then tvalue = 75000
        If TrackBar1.Value = 21 Then tvalue = 100000
        txtBandWidth.Text = tvalue.ToString
    End Sub

    Private Sub ckBWEdit_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckBWEdit.CheckedChanged
        ' The box is read-only unless ckBWEdit is checked, so by default only the trackbar sets
        ' the speed.
        txtBandWidth.ReadOnly = Not ckBWEdit.Checked
    End Sub

    Private Sub txtBandWidth_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtBandWidth.KeyPress
        ' And binds tighter than Or, so the test accepts digits, control keys such as Backspace,
        ' and a dot only while the text has none yet. Any other key is swallowed by setting
        ' Handled.
        If Not (Char.IsNumber(e.KeyChar) Or Char.IsControl(e.KeyChar) Or (e.KeyChar = "."c) And Not txtBandWidth.Text.Contains(".")) Then
            e.Handled = True
        End If
    End Sub
End Class
