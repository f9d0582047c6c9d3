' Probes the largest ICMP echo payload that reaches a chosen host without fragmentation and lists
' each attempt. PingHost sends one Don't Fragment echo of a given size and turns the reply into a
' round-trip time, "FRAGMENTED" or a no-network message. The RTT button handler compares those
' strings to drive a coarse downward search, then a fine upward one. Reported MTU values add 28
' bytes to the payload. Other methods show a single fixed-size ping, IPv4 inbound counters, filter
' the timeout box and slide the RTT panel.
Imports System.Net.NetworkInformation

Public Class FindRWIN

    ''' <summary>
    ''' Sends one echo with Don't Fragment set to a fixed host and lists the reply fields; a
    ''' 1472-byte payload plus 28 header bytes makes a 1500-byte packet.
    ''' </summary>
    Private Sub btnPing_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If My.Computer.Network.IsAvailable = True Then

            lstOutput.Items.Clear()
            Dim pingSender As New Ping
            Dim options As New PingOptions()
            Dim sError As String = ""
            Dim data As String = ""
            Dim PingReply As System.Net.NetworkInformation.PingReply
            Dim HostName As String = "www.google.com"
            Dim NumberOfBytes As Integer = 1464

            ' Create a buffer of 1472 bytes of data to be transmitted.
            options.DontFragment = True
            For i = 1 To 1472
                data += "b"
            Next

            Dim buffer As Byte() = System.Text.Encoding.ASCII.GetBytes(data)

            Dim timeout As Integer = 120
            Try
                ' A failed send, such as an unresolvable host, throws, and the catch shows only
                ' its message.
                PingReply = pingSender.Send(HostName, timeout, buffer, options)

                lstOutput.Items.Add("Reply: " & PingReply.Status.ToString)
                If PingReply.Status = IPStatus.Success Then
                    lstOutput.Items.Add("Address: " & PingReply.Address.ToString)
                    lstOutput.Items.Add("RoundTrip time: " & PingReply.RoundtripTime.ToString)
                    lstOutput.Items.Add("Time to live: " & PingReply.Options.Ttl.ToString)
                    lstOutput.Items.Add("Don't fragment: " & PingReply.Options.DontFragment.ToString)
                    lstOutput.Items.Add("Buffer size: " & PingReply.Buffer.Length.ToString)
                Else
                    lstOutput.Items.Add("Reply: " & PingReply.ToString)
                End If
            Catch ex As Exception
                lstOutput.Items.Add(ex.Message)
            End Try
        Else
            lstOutput.Items.Add("Network connection not available!")
        End If
    End Sub

    ''' <summary>
    ''' Returns the round-trip time in milliseconds as text on success. Every other status,
    ''' including a timeout, and any exception return "FRAGMENTED", so a lost echo counts the same
    ''' as a too-large one.
    ''' </summary>
    Private Function PingHost(ByVal NumberOfBytes As Integer, ByVal HostName As String, Optional ByVal timeout As Integer = 120) As String
        Dim sError As String = ""
        Dim sResult As String = ""
        Dim TimeToString As String = ""

        If My.Computer.Network.IsAvailable = True Then

            Dim pingSender As New Ping
            Dim options As New PingOptions()
            Dim data As String = ""
            Dim PingReply As System.Net.NetworkInformation.PingReply

            ' Create a buffer of NumberOfBytes bytes of data to be transmitted.
            options.DontFragment = True
            For i = 1 To NumberOfBytes
                data += "b"
            Next

            Dim buffer As Byte() = System.Text.Encoding.ASCII.GetBytes(data)

            Try
                PingReply = pingSender.Send(HostName, timeout, buffer, options)

                If PingReply.Status = IPStatus.Success Then
                    Return PingReply.RoundtripTime.ToString
                Else
                    Return "FRAGMENTED"
                End If
            Catch ex As Exception
                Return "FRAGMENTED"
            Finally
                ' Runs on each return path inside the Try, so the Ping is released whichever
                ' string is returned.
                pingSender.Dispose()
            End Try

        Else
            ' The RTT handler matches this exact text to stop its search, so both must keep the
            ' same wording.
            Return "Network connection not available."
        End If

    End Function

    Private Sub btnStats_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        lstOutput.Items.Clear()
        ' These are machine-wide IPv4 totals, not counts for this form's pings alone.
        Dim wcprops As IPGlobalProperties = IPGlobalProperties.GetIPGlobalProperties()
        Dim wcstats As IPGlobalStatistics = wcprops.GetIPv4GlobalStatistics()

        lstOutput.Items.Add("Inbound Packet Data:")
        lstOutput.Items.Add("Received : " & wcstats.ReceivedPackets.ToString)
        lstOutput.Items.Add("Forwarded :" & wcstats.ReceivedPacketsForwarded.ToString)
        lstOutput.Items.Add("Delivered : " & wcstats.ReceivedPacketsDelivered.ToString)
        lstOutput.Items.Add("Discarded : " & wcstats.ReceivedPacketsDiscarded.ToString)
    End Sub

    Private Sub btFindMTU_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btRTT.Click

        Dim lastMTU As Integer = 0
        Dim i As Integer
        Dim counter As Integer = 0
        ' Each probe adds 2 to the bar, and the coarse pass alone can run 93 probes, so any value
        ' over 100 is pulled back to 90.
        Dim step_progress As Integer = 2
        progress.Value = counter
        ' An empty or non-numeric timeout falls back to PingHost's own default of 120 ms.
        If Not IsNumeric(txtTimeout.Text) Then txtTimeout.Text = "120"

        ' Coarse pass that steps down by 10 bytes and stops at the first size that gets through.
        ' If every size fails, lastMTU stays 0 and no best MTU is reported.
        For i = 1472 To 548 Step -10
            Dim sResult As String = ""
            ' The timeout text is converted implicitly to the Integer parameter; the key filter
            ' and the IsNumeric check keep it numeric.
            sResult = PingHost(i, cbTestHost.SelectedItem.ToString, txtTimeout.Text)
            If sResult = "Network connection not available." Then
                lstOutput.Items.Add(sResult)
                lstOutput.SelectedIndex = lstOutput.Items.Count - 1
                Exit Sub
            Else
                counter = counter + step_progress
                If counter > 100 Then
                    counter = 90
                End If
                progress.Value = counter
                ' The shown size is payload plus 28; for example, i = 1462 is shown as MTU 1490.
                lstOutput.Items.Add("Testing MTU = " & (i + 28).ToString & "... " & sResult)
                lstOutput.SelectedIndex = lstOutput.Items.Count - 1
            End If
            If sResult <> "FRAGMENTED" Then
                lastMTU = i
                Exit For
            End If
        Next
        If lastMTU = 0 Then
            lstOutput.Items.Add("")
            lstOutput.Items.Add("BEST MTU not found.")
            lstOutput.SelectedIndex = lstOutput.Items.Count - 1
            Exit Sub
        End If

        ' Walks upward from the size that got through, and the first failure makes the previous
        ' size the best. Example: 1472 fails and 1462 passes; if 1465 then fails, lastMTU becomes
        ' 1464 and 1492 is reported. If all eleven sizes pass, no BEST line is written.
        For i = lastMTU To lastMTU + 10
            Dim sResult As String = ""
            sResult = PingHost(i, cbTestHost.SelectedItem.ToString, txtTimeout.Text)
            counter = counter + step_progress
            If counter > 100 Then
                counter = 90
            End If
            progress.Value = counter
            lstOutput.Items.Add("Testing MTU = " & (i + 28).ToString & "... " & sResult)
            lstOutput.SelectedIndex = lstOutput.Items.Count - 1
            If sResult = "FRAGMENTED" Then
                lastMTU = i - 1
                lstOutput.Items.Add("")
                lstOutput.Items.Add("BEST MTU = " & (lastMTU + 28).ToString)
                lstOutput.SelectedIndex = lstOutput.Items.Count - 1
                Exit For
            End If

        Next

    End Sub

    Private Sub Timeout_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTimeout.KeyPress
        ' Lets through digits and control keys such as Backspace; any other key press is
        ' discarded.
        If Not Char.IsNumber(e.KeyChar) And Not Char.IsControl(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    Private Sub btCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btCancel.Click
        Me.Close()
    End Sub

    Private Sub FindRWIN_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Picks the first host so SelectedItem is set before the RTT handler reads it.
        cbTestHost.SelectedIndex = 0
        lbSubtitle.Text = "To find RTT you must be connected to the internet." & vbCrLf & "Click Calculate RWIN to begin."
    End Sub

    Private Sub PictureBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click, btRWIN.Click
        ' Toggles between two positions: a Left below 404 moves to 404, and 404 or more moves back
        ' to 4.
        If PanelRTT.Left < 404 Then
            PanelRTT.Left = 404
        ElseIf PanelRTT.Left > 4 Then
            PanelRTT.Left = 4
        End If
    End Sub
End Class
