' Runs a TCP client link from the form to a receiver that takes semicolon-ended text commands, and
' shows the receiver's replies. StartListen opens the link and ConnectEnd reports the result.
' SendStart sends the text of txttcpSend, SendData arms one read through ReceiveStart once the
' send completes, and ReceiveData decodes the reply. ReceiveData routes each reply by the flags
' geteladmode and GetStepValueRX2, and clears both after every read. Socket callbacks arrive on
' pool threads, so ConnectEnd and ReceiveData are passed to the form's thread with BeginInvoke
' because they set controls. The connect, send, receive and close paths all share the one socket
' in myConnect, and the remaining handlers fill command boxes, toggle a panel, name modes, or move
' the pointer around calls on Form2.
Imports System.Net
Imports System.Net.Sockets
Imports System.Threading
Imports System.Text


Namespace WindowsApplication1
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shows the step size that ReceiveData reads from a step reply, in Hz below 1000 and in KHz
    ''' from 1000 up.
    ''' </summary>
    Friend WithEvents Label201 As System.Windows.Forms.Label

#Region " TCP / IP  S o c k e t   SW2/DUO RECEIVER RX ! "

    ''' <summary>
    ''' Holds the most recent background thread started by closemsg; each call replaces it.
    ''' </summary>
    Dim thrd As Thread
    ''' <summary>
    ''' The single socket used for connect, send, receive and close. It is Nothing until the first
    ''' StartListen, and the Catch in SendStart handles the exception a send raises before then.
    ''' </summary>
    Dim myConnect As Socket

    Private Sub StartListen()
        ' The controls belong to the form's thread, so the listener thread hands this on to it.
        If InvokeRequired Then
            Invoke(New MethodInvoker(AddressOf StartListen))
            Exit Sub
        End If
        txtMessage.Text = vbCrLf + "Wait for Connection..."
        Dim ipendpoint0 As IPEndPoint
        Dim intPort0 As Integer
        ' txtPort must hold an integer and txtAddress an IPv4 address, since the socket is made
        ' for InterNetwork. Parse throws on anything else, and these lines sit outside the Try, so
        ' its SocketException handler does not catch that.
        intPort0 = Int32.Parse(txtPort.Text)
        ipendpoint0 = New IPEndPoint(IPAddress.Parse(txtAddress.Text), intPort0)
        ' A connect again replaces the socket of the last one, which is closed first.
        If myConnect IsNot Nothing Then myConnect.Close()
        myConnect = New Socket(AddressFamily.InterNetwork, SocketType.Stream, ProtocolType.Tcp)

        Try
            ' ConnectEnd sets controls too, so it runs on the form's thread.
            Dim callback As New AsyncCallback(Sub(result) BeginInvoke(New AsyncCallback(AddressOf ConnectEnd), result))
            ' BeginConnect returns at once and the outcome arrives later in ConnectEnd, so the
            ' labels below only mark that an attempt started. Label131 names the entry still held
            ' in Label207, before Label207 is updated from ComboBox9.
            myConnect.BeginConnect(ipendpoint0, callback, myConnect)
            Label131.Text = "TCP Connection > " + Label207.Text + " is active."
            Label131.Visible = True

            Label207.Text = ComboBox9.Text
            Label205.Text = ComboBox9.Text

        Catch exp As SocketException
            ' Only a SocketException raised while starting the connect lands here; a refused or
            ' timed-out connect is reported by EndConnect in ConnectEnd instead.
            txtMessage.Text += vbCrLf + "Connection failed. Server must be connected first. Check IP Address and Port-Number."
            Label131.Text = "TCP Connection > " + Label207.Text + " is not active."
            Label131.Visible = False

            Label207.Text = "-"
            Label205.Text = "-"
            connectionstatus = Me.getConnectionStatus
            Label151.Text = connectionstatus.ToString
            Label209.Text = connectionstatus.ToString
            Button33.BackColor = Color.MidnightBlue
            MsgBox(exp.Message)

        End Try

    End Sub

    ''' <summary>
    ''' Runs on the form's thread through the BeginInvoke in StartListen. EndConnect throws if the
    ''' connect failed, and the Catch closes the socket so a later send fails and reports the link
    ''' as down. tcprunning becomes True only on success, and btnClose_Click and
    ''' cbxscanelad_CheckedChanged check it.
    ''' </summary>
    Private Sub ConnectEnd(ByVal pIAsyncResult As IAsyncResult)
        Try
            myConnect.EndConnect(pIAsyncResult)
            txtMessage.Text += vbCrLf + vbCrLf + "You are connected."
            Label131.Text = "TCP Connection > " + Label207.Text + " is active."
            Label131.Visible = True
            Label207.Text = ComboBox9.Text
            Label205.Text = ComboBox9.Text
            Button33.BackColor = Color.Red
            tcprunning = True
            connectionstatus = Me.getConnectionStatus
            Label151.Text = connectionstatus.ToString
            Label209.Text = connectionstatus.ToString

        Catch ex As Exception
            myConnect.Close()
            txtMessage.Text += vbCrLf + "Connection Failed. Server must be opened first. Check IP Address and Port-Number."
            Label131.Text = "TCP Connection > " + Label207.Text + " is not active."
            Label131.Visible = False
            Label207.Text = "-"
            Label205.Text = "-"
            Button33.BackColor = Color.MidnightBlue
            tcprunning = False
            connectionstatus = Me.getConnectionStatus
            Label151.Text = connectionstatus.ToString
            Label209.Text = connectionstatus.ToString

        End Try

    End Sub

    ''' <summary>
    ''' Runs on its own short-lived thread started by SendData; BeginReceive returns at once and the
    ''' thread then ends. The StateObject travels as AsyncState, so ReceiveData decodes from the
    ''' buffer of this very read.
    ''' </summary>
    Private Sub ReceiveStart()
        Dim callback As New AsyncCallback(Sub(result) BeginInvoke(New AsyncCallback(AddressOf ReceiveData), result))
        ' Arms one read of up to 65536 bytes into a buffer of its own, so reads armed by sends in
        ' quick succession do not overwrite each other's reply. Another read is armed only after
        ' the next send completes.
        Dim state As New StateObject
        myConnect.BeginReceive(state.buffer, 0, StateObject.BUFFER_SIZE, SocketFlags.None, callback, state)
    End Sub

    ''' <summary>
    ''' Handles one completed read on the form's thread. A read of 0 bytes means the peer closed its
    ''' side: only the count is shown and txtMessage stays empty. Because both flags are cleared
    ''' after every completed read, each one applies to a single reply.
    ''' </summary>
    Private Sub ReceiveData(ByVal pIAsyncResult As IAsyncResult)
        Dim bytesRead As Integer
        Try
            bytesRead = myConnect.EndReceive(pIAsyncResult)
        Catch ex As Exception
            ' The link was reset, or closed by [ Disconnect ], while the read waited; the next
            ' send reports a broken link.
            geteladmode = False
            GetStepValueRX2 = False
            Exit Sub
        End Try
        Label138.Text = bytesRead.ToString
        txtMessage.Text = ""
        If bytesRead > 0 Then
            ' byteread is a running total across reads and is shown in brackets after this read's
            ' count.
            byteread = byteread + bytesRead
            Label138.Text = bytesRead.ToString + " (" & byteread & ")"
            ' ASCII decoding turns any byte above 127 into "?". A reply split across reads is
            ' decoded and shown piece by piece, so the tests below see only this read's part.
            strMessage = Encoding.ASCII.GetString(CType(pIAsyncResult.AsyncState, StateObject).buffer, 0, bytesRead)

            ' A pending mode request takes precedence over the lock tests. RXLock and RXUnLock
            ' must equal the whole decoded text, so any extra character, such as a line end, sends
            ' the reply to the plain display.
            If geteladmode = True Then
                Me.ReturnEladMode(strMessage)
                geteladmode = False
            ElseIf strMessage = RXLock Then ' Lock RX
                txtMessage.Text = strMessage + " " + ComboBox9.Text + " is Locked"
            ElseIf strMessage = RXUnLock Then ' UnLock RX
                txtMessage.Text = strMessage + " " + ComboBox9.Text + " is Un-Locked"
            Else
                txtMessage.Text = strMessage
            End If

            ' Step Hz return
            Dim rfstepsw2 As Double
            If GetStepValueRX2 = True AndAlso strMessage.Contains(RXStep) Then
                ' Mid takes 11 characters starting at the sixth. Val reads a number up to the
                ' first character that cannot belong to one, so a trailing semicolon is dropped,
                ' and text that starts with a letter gives 0, shown as "0 Hz".
                rfstepsw2 = Val(Mid(strMessage, 6, 11))

                If rfstepsw2 < 1000 Then
                    Label201.Text = rfstepsw2.ToString + " Hz"
                Else
                    ' 2500 shows as "2.5 KHz".
                    Label201.Text = (rfstepsw2 / 1000) & " KHz"
                End If

            End If

            ' Past 4096 bytes in total the count restarts. With a total of 4090, a further 10
            ' bytes makes 4100 and resets it.
            If byteread > 4096 Then
                byteread = 0
            End If


        End If

        geteladmode = False
        GetStepValueRX2 = False
    End Sub

    ''' <summary>
    ''' Encodes txttcpSend as ASCII into the shared bteSend array; BeginSend returns at once and
    ''' SendData completes the send on a pool thread. Any exception while starting, including one
    ''' from a socket that is Nothing or closed, marks the link down. The warning box is skipped
    ''' while a step request is pending, and that flag is then cleared.
    ''' </summary>
    Private Sub SendStart()
        Try

            Dim callback As New AsyncCallback(AddressOf SendData)
            bteSend = Encoding.ASCII.GetBytes(txttcpSend.Text)
            myConnect.BeginSend(bteSend, 0, bteSend.Length, SocketFlags.DontRoute, callback, myConnect)

        Catch ex As Exception
            If GetStepValueRX2 = False Then
                FlexibleMessageBox.Show("Check the TCP connection > Elad SW2/DUO." + _
                                        vbCrLf + vbCrLf + _
                                        "When you close the Elad SW2/DUO and then Re-Open the SW2/DUO you must Re-CONNECT the TCP-Connection !" + vbCrLf + _
                                        "    If you fail the connection RadioFrequency could close itself.")
            End If

            GetStepValueRX2 = False

            Button33.BackColor = Color.MidnightBlue
            tcprunning = False
            Label131.Text = "TCP Connection > " + Label207.Text + " is not active."
            txtMessage.Text = vbCrLf + "Disconnected !"

        End Try

    End Sub

    ''' <summary>
    ''' Runs on a pool thread rather than the form's thread, so it touches no controls and hands the
    ''' read to a new thread.
    ''' </summary>
    Private Sub SendData(ByVal pIAsyncResult As IAsyncResult)
        ' A send that failed arms no read; the next send finds the link down and says so.
        Try
            myConnect.EndSend(pIAsyncResult)
        Catch ex As Exception
            Exit Sub
        End Try
        Dim threadtcp As Thread = New Thread(New ThreadStart(AddressOf ReceiveStart))
        threadtcp.Start()
    End Sub

    ''' <summary>
    ''' Acts only while tcprunning is True. The dialog's default is its second button, No, so
    ''' pressing Enter alone does not disconnect.
    ''' </summary>
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        If tcprunning = True Then
            Dim iAns As DialogResult
            iAns = MessageBox.Show("Before close the SW2/DUO Software otherwise ""RadioFrequency"" is closing with ""Error""!", "Proceed ?", MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2)
            If iAns = DialogResult.Yes Then
                Try
                    ' The flags and labels change before Shutdown, so they show disconnected even
                    ' if Shutdown throws into the empty Catch, as it does when the peer has
                    ' already dropped the link. The socket is closed either way.
                    Button33.BackColor = Color.MidnightBlue
                    tcprunning = False
                    Label131.Text = "TCP Connection > " + Label207.Text + " is not active."
                    txtMessage.Text = vbCrLf + "Disconnected !"

                    myConnect.Shutdown(SocketShutdown.Both)

                Catch ex As Exception
                Finally
                    myConnect.Close()

                    ' The status is read after Close, so both labels show the state that follows
                    ' it.
                    connectionstatus = Me.getConnectionStatus
                    Label151.Text = connectionstatus.ToString
                    Label209.Text = connectionstatus.ToString
                End Try
            End If
        End If

    End Sub

#End Region

    ''' <summary>
    ''' Shows fixed help text on using the TCP panel; it reads and changes no state.
    ''' </summary>
    Private Sub Label136_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label136.Click
        FlexibleMessageBox.Show("Connecting the TCP NetworkStream to the ELAD SW2/DUO Receiver." + vbCrLf + vbCrLf + _
                                "Example: MD015;. The command must end with a semicolon "" ; "". Only for experts! " + vbCrLf + vbCrLf + _
                                "With the Input-Field between the [Receive] and [Send] buttons you can input + send freq to the SW2/DUO." + vbCrLf + _
                                "   Example: 7150.50   or   7150.01   or  7100" + vbCrLf + _
                                "   (Must include 2 decimals or Nothing) - Divide DEC with a point "" . "" only." + vbCrLf + vbCrLf + _
                                "[ Stop ] Interrupt the TCP reading. Use the Input-Field for TCP Commands and Frequency Input." + vbCrLf + _
                                "         Example: 'SR031;'  > Set receiver RX4 to Active." + vbCrLf + vbCrLf + _
                                "Use this 3 Buttons:  (before click on the [ Stop ] Button. (interrupt TCP)" + vbCrLf + _
                                "[Freq RX] get the SW2/DUO RX Frequency > for request click [ Send ]." + vbCrLf + _
                                "[Lock RX] get the SW2/DUO RX Lock-STATE > for request click [ Send ]." + vbCrLf + _
                                "[Mode RX] get the SW2/DUO RX Mode-STATE > for request click [ Send ]." + vbCrLf + vbCrLf + _
                                """Lock to CF"" /Activate the RX receiver. Open or Close the TCP-View Panel [ T C P ] . (or do it manually)" + vbCrLf + vbCrLf + _
                                "When the SerialPort (RS-232) connection (COM3...) is active, or the OmniRig, not the Virtual-Port, then > " + vbCrLf + _
                                "   the ""Tuned"" Icom Radio Frequency + the Icom-MODE is sent to the SW2/DUO RX receiver." + vbCrLf + vbCrLf + _
                                "The [> SW2]Button is sending the Tuned Icom-Freq continuously to the SW2. If 'OFF' use the [Send]-Button if available." + vbCrLf + _
                                "The [< Icom]Button is sending the SW2 Frequency continuously to the Icom Radio. (with COM-Port/SerialPort connected)" + vbCrLf + vbCrLf + _
                                "The [ Send ] display field is always showing the last command sent to the SW2/DUO Receiver RX2..4." + vbCrLf + vbCrLf + _
                                "You should NOT [Disconnect] the TCP connection. The SW2 is not supporting it and would close with Error.")
    End Sub

    ''' <summary>
    ''' Calls Form2.SendClick with fixed arguments and then puts the pointer back where it was.
    ''' locatexy is a field shared by every helper below, and each of them saves and restores it the
    ''' same way.
    ''' </summary>
    Private Sub interruptmsg()
        locatexy = Cursor.Position
        Form2.SendClick(20, 15, 1)
        Cursor.Position = locatexy
    End Sub

    ''' <summary>
    ''' Each sw2 helper writes one command into txttcpSend, the text SendStart encodes, and
    ''' overwrites whatever was there. It then calls sendlistfreqtotcp and ends with the same
    ''' SendClick and pointer restore as interruptmsg.
    ''' </summary>
    Private Sub sw2readactivatestaterx2()
        locatexy = Cursor.Position
        txttcpSend.Text = RXActiveRequest
        sendlistfreqtotcp()
        Form2.SendClick(20, 15, 1)
        Cursor.Position = locatexy
    End Sub

    Private Sub sw2activaterx2()
        locatexy = Cursor.Position
        txttcpSend.Text = RXActiveSet
        sendlistfreqtotcp()
        Form2.SendClick(20, 15, 1)
        Cursor.Position = locatexy
    End Sub

    Private Sub sw2lockrx2()
        locatexy = Cursor.Position
        txttcpSend.Text = RXLock
        sendlistfreqtotcp()
        Form2.SendClick(20, 15, 1)
        Cursor.Position = locatexy
    End Sub

    Private Sub sw2unlockrx2()
        locatexy = Cursor.Position
        txttcpSend.Text = RXUnLock
        sendlistfreqtotcp()
        Form2.SendClick(20, 15, 1)
        Cursor.Position = locatexy
    End Sub

    ''' <summary>
    ''' sfreq here and smode below are untyped, so whatever is passed is converted to text when
    ''' assigned to Text.
    ''' </summary>
    Private Sub sw2sendfreqrx2(ByVal sfreq)
        locatexy = Cursor.Position
        txttcpSend.Text = sfreq
        sendlistfreqtotcp()
        Form2.SendClick(20, 15, 1)
        Cursor.Position = locatexy
    End Sub

    Private Sub sw2setmoderx2(ByVal smode)
        locatexy = Cursor.Position
        txttcpSend.Text = smode
        sendlistfreqtotcp()
        Form2.SendClick(20, 15, 1)
        Cursor.Position = locatexy
    End Sub

    ''' <summary>
    ''' Gives the form focus and lets DoEvents process pending messages, then starts a background
    ''' thread that presses Enter; IsBackground lets the application exit without waiting for it.
    ''' Any exception is swallowed, so a thread that fails to start goes unnoticed.
    ''' </summary>
    Private Sub closemsg()
        Try
            Me.Select()
            Application.DoEvents()
            thrd = New System.Threading.Thread(AddressOf ThreadTask)
            thrd.IsBackground = True
            thrd.Start()
        Catch ex As Exception
        End Try
        Me.Select()
    End Sub

    ''' <summary>
    ''' After a 10 ms pause, SendWait sends Enter to whichever window is active at that moment and
    ''' waits until it has been processed. The form is selected before and after so that window is
    ''' the form.
    ''' </summary>
    Private Sub ThreadTask()

        Try
            Thread.Sleep(10)
            Me.Select()
            ' SendWait needs no message loop on this thread.
            SendKeys.SendWait("{ENTER}")
            Me.Select()
        Catch ex As Exception
        End Try
        Me.Select()

    End Sub

    ''' <summary>
    ''' eladscanning follows the check box on every change. Checking it with no connection warns
    ''' first, and the lock reminder is then shown anyway.
    ''' </summary>
    Private Sub cbxscanelad_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbxscanelad.CheckedChanged
        eladscanning = cbxscanelad.Checked
        If eladscanning = True And tcprunning = False Then
            MsgBox("TCP is not connected.")
        End If

        If eladscanning = True Then
            FlexibleMessageBox.Show("The actual selected receiver "" RX "" must be Locked." + vbCrLf + vbCrLf + _
                                    "Open or Close the TCP-View > then the selected receiver is locked. (TCP must be active)")
        End If

    End Sub

    ''' <summary>
    ''' Panel8.Tag records whether the panel is shown, as 1 or 0. Before the first click Tag is
    ''' Nothing, which the late-bound comparison treats as 0, so the first click shows the panel.
    ''' Each showing refreshes TextBox56 from serialportconnected.
    ''' </summary>
    Private Sub Button34_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button34.Click
        If Panel8.Tag = 1 Then
            Panel8.Tag = 0
            Panel8.SendToBack()
            Panel8.Visible = False
        Else
            Panel8.Tag = 1
            Panel8.BringToFront()
            Panel8.Visible = True
            TextBox56.Text = serialportconnected

        End If

    End Sub

    ''' <summary>
    ''' These three labels only fill eladfreqinput with a request command; nothing goes out until
    ''' that text is sent.
    ''' </summary>
    Private Sub Label147_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label147.Click
        eladfreqinput.Text = RXFreqRequest
    End Sub

    Private Sub Label148_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label148.Click
        eladfreqinput.Text = RXLockRequest
    End Sub

    Private Sub Label149_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label149.Click
        ' geteladmode makes ReceiveData pass the next completed read to ReturnEladMode. Every read
        ' clears it, so if another reply arrives first the flag is used up and the mode reply is
        ' then shown raw.
        geteladmode = True
        eladfreqinput.Text = RXModeRequest
    End Sub

    ' Show the Elad-Mode as Text
    Private Sub ReturnEladMode(ByVal modestr)

        ' Substring tests in order, first match wins. RTTY and CW NW are looked for with the RX's
        ' prefix and before "3;" and "1;", so "MD0111;" is RTTY but "MD011;" CW SH+, and
        ' "MD0113;" CW NW but "MD013;" USB. No match leaves txtMessage as ReceiveData cleared it.
        If modestr.Contains("14;") And Len(modestr) = 7 Then ' ECSS
            ' The ECSS test needs no prefix, but the reply must be exactly 7 characters, counting
            ' any line end. An 8-character reply holding "14;" misses it and, unless an earlier
            ' digit test matches, ends at the "4;" test as LSB.
            txtMessage.Text = modestr & " = ECSS"
        ElseIf modestr.Contains(RXModeSet & "11;") Then ' RTTY
            txtMessage.Text = modestr & " = RTTY"
        ElseIf modestr.Contains(RXModeSet & "13;") Then ' CW NW
            txtMessage.Text = modestr & " = CW NW"
        ElseIf modestr.Contains("9;") Then ' SYNC/AM
            txtMessage.Text = modestr & " = SYNC/AM"
        ElseIf modestr.Contains("8;") Then ' WB/FM
            txtMessage.Text = modestr & " = WB/FM"
        ElseIf modestr.Contains("7;") Then ' DRM
            txtMessage.Text = modestr & " = DRM"
        ElseIf modestr.Contains("6;") Then ' FM
            txtMessage.Text = modestr & " = FM"
        ElseIf modestr.Contains("5;") Then ' AM
            txtMessage.Text = modestr & " = AM"
        ElseIf modestr.Contains("4;") Then ' LSB
            txtMessage.Text = modestr & " = LSB"
        ElseIf modestr.Contains("3;") Then ' USB
            txtMessage.Text = modestr & " = USB"
        ElseIf modestr.Contains("2;") Then ' CW SH-
            txtMessage.Text = modestr & " = CW SH-"
        ElseIf modestr.Contains("1;") Then ' CW SH+
            txtMessage.Text = modestr & " = CW SH+"
        ElseIf modestr.Contains("0;") Then ' CW
            txtMessage.Text = modestr & " = CW"
        End If
    End Sub

    ''' <summary>
    ''' Puts only the bare mode name into TextBox53, without the raw reply that ReturnEladMode
    ''' shows. modestr is untyped, so Contains and Len are resolved at run time.
    ''' </summary>
    Private Sub ReturnOnlyTCPEladMode(ByVal modestr)

        ' Same ordered matching, ECSS too with the RX's prefix in a 7-character reply; no match
        ' leaves TextBox53 unchanged.
        If modestr.Contains(RXModeSet & "14;") And Len(modestr) = 7 Then ' ECSS
            Me.TextBox53.Text = "ECSS"
        ElseIf modestr.Contains(RXModeSet & "11;") Then ' RTTY
            Me.TextBox53.Text = "RTTY"
        ElseIf modestr.Contains(RXModeSet & "13;") Then ' CW NW
            Me.TextBox53.Text = "CW NW"
        ElseIf modestr.Contains("9;") Then ' SYNC/AM
            Me.TextBox53.Text = "SYNC/AM"
        ElseIf modestr.Contains("8;") Then ' WB/FM
            Me.TextBox53.Text = "WB/FM"
        ElseIf modestr.Contains("7;") Then ' DRM
            Me.TextBox53.Text = "DRM"
        ElseIf modestr.Contains("6;") Then ' FM
            Me.TextBox53.Text = "FM"
        ElseIf modestr.Contains("5;") Then ' AM
            Me.TextBox53.Text = "AM"
        ElseIf modestr.Contains("4;") Then ' LSB
            Me.TextBox53.Text = "LSB"
        ElseIf modestr.Contains("3;") Then ' USB
            Me.TextBox53.Text = "USB"
        ElseIf modestr.Contains("2;") Then ' CW SH-
            Me.TextBox53.Text = "CW SH-"
        ElseIf modestr.Contains("1;") Then ' CW SH+
            Me.TextBox53.Text = "CW SH+"
        ElseIf modestr.Contains("0;") Then ' CW
            Me.TextBox53.Text = "CW"
        End If
    End Sub

End Class
End Namespace
