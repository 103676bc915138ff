' Handles form events that save the shown radio frequency and mode as a fixed-width row in the
' saved-stations list, send an AF gain level to the radio over comm, open and close the Omni-Rig
' connection through F9, toggle side panels and drive the TCP link. The handlers share form fields
' such as omnirigstatusOK, eladsd2, RadioConnected, tcprunning, StopTcp and scanrunning, and these
' decide which of Timer1 to Timer6 run after each action. TCP work runs on a new thread for each
' click or call (StartListen, ReceiveStart, SendStart). The sending paths put their text in
' txttcpSend before SendStart starts. Panels keep their shown state in Tag as 1 or 0, and
' Panel9.Tag and Button7.Tag are read here as that state.
Imports System.IO
Imports System.IO.Ports
Imports System.Drawing.Drawing2D
Imports System.Threading
Imports System.Net.Sockets
Imports System.Net.NetworkInformation

Namespace WindowsApplication1
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' After a Yes answer, builds one fixed-width row in ListBox4 from the frequency in TextBox51,
    ''' the text in TextBox52 and the mode in TextBox53, then shows the new item count in Label17.
    ''' TextBox51 is taken only when it contains a dot. Otherwise Frequency stays empty and the row
    ''' is refused. After the Yes branch, Timer1 is switched on and Timer2 and Timer3 off, whether a
    ''' row was added or not.
    ''' </summary>
    Private Sub Button43_Click(sender As Object, e As EventArgs) Handles Button43.Click

        Dim pass As Boolean = False
        Dim Frequency As String = ""
        Dim textdot As String
        Dim p As Integer = 0
        Dim result As DialogResult
        pass = False
        Dim textfreq As String = ""
        Dim text1 As String
        Dim min As Double

        p = 0
        textdot = ""
        min = 0

        If Trim(TextBox51.Text) <> "" And TextBox51.Text <> "-" And TextBox51.Text.Contains(".") Then
            Frequency = TextBox51.Text
        End If

        ' Button2, No, is the default, so pressing Enter closes the box without saving.
        result = FlexibleMessageBox.Show("Save actual Radio Frequency.", "Copy Frequency + Mode into [ Saved Radio Stations ].", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)

        If result = Windows.Forms.DialogResult.Yes Then
            Try
                If Len(Trim(Frequency)) > 0 Then
                    ' TextBox51 holds the N2 text of the current culture: its group separators are
                    ' dropped and its decimal mark becomes a dot, so "14,074,000.00" (or
                    ' "14.074.000,00") becomes "14074000.00".
                    Frequency = Replace(Frequency, Globalization.NumberFormatInfo.CurrentInfo.NumberGroupSeparator, "")
                    Frequency = Replace(Frequency, Globalization.NumberFormatInfo.CurrentInfo.NumberDecimalSeparator, ".")
                    ' InStr is 1-based, so p counts the characters up to and including the dot,
                    ' and Substring(p, ...) takes everything after it. "14074000.00" gives p = 9
                    ' and textdot "00".
                    p = InStr(Frequency, ".", CompareMethod.Text)
                    If p > 0 Then
                        textdot = Frequency.Substring(p, Len(Frequency) - p)
                        min = Val(textdot)
                        If min > 10 Then
                            pass = False
                        Else
                            If textdot = "" Then
                                pass = False
                            Else
                                pass = True
                            End If
                        End If
                    Else
                        pass = False
                    End If
                End If

                ' This assignment sets pass from one test only: exactly two digits after the dot,
                ' as the N2 text gives. IsNumeric must then hold as well. "14074000.5" gives
                ' textdot "5" and is refused.
                pass = Len(textdot) = 2

                If pass Then
                    pass = IsNumeric(Trim(Frequency))
                End If

                If pass Then
                    pass = Trim(Frequency) > ""
                End If


                Dim max As Integer


                ' The first column is 11 characters wide. A value shorter than 9 characters gets 9
                ' - Len leading spaces and is then padded on the right to fill the 11. "7100.00"
                ' (7 characters) gets 2 spaces and LSet to 9, giving "  7100.00  ". A longer value
                ' is only padded or cut to 11 by LSet.
                If Len(Frequency) < 9 Then
                    text1 = ""
                    For max = 1 To 9 - Len(Frequency)
                        text1 = text1 + " "
                    Next

                    textfreq = text1 + textfreq + LSet(Frequency, 11 - Len(text1))
                Else
                    textfreq = LSet(Frequency, 11)
                End If

                ' The other columns are fixed too: the label 24 wide, the hours 11, a gap of 18,
                ' "Utc: " plus TextBox52 padded or cut to 34, and two blank gaps of 22. That puts
                ' the mode tag after 142 characters in every row built here. The hours column is
                ' always "0000-2400" for a frequency saved this way.
                textfreq = textfreq + LSet("Saved Frequency", 24)

                Frequency = "0000-2400"
                textfreq = textfreq + LSet(Frequency, 11)
                textfreq = textfreq + LSet(" ", 18)

                textfreq = textfreq + LSet("Utc: " + Trim(TextBox52.Text), 34)
                textfreq = textfreq + LSet(" ", 22)
                textfreq = textfreq + LSet(" ", 22)

                Frequency = TextBox53.Text

                ' A known mode becomes a tag in angle brackets, and the narrow and wide variants
                ' are spelled out. Any other mode text, empty included, appends "-" and clears
                ' pass, so the row is refused even when the frequency is valid.
                Select Case Trim(Frequency)
                    Case "WFM"
                        textfreq = textfreq + "<" + Frequency + ">"
                    Case "FM"
                        textfreq = textfreq + "<" + Frequency + ">"
                    Case "FM/N"
                        textfreq = textfreq + "<FM Narrow>"
                    Case "AM"
                        textfreq = textfreq + "<" + Frequency + ">"
                    Case "AM/W"
                        textfreq = textfreq + "<AM Wide>"
                    Case "AM/N"
                        textfreq = textfreq + "<AM Narrow>"
                    Case "USB"
                        textfreq = textfreq + "<" + Frequency + ">"
                    Case "LSB"
                        textfreq = textfreq + "<" + Frequency + ">"
                    Case "CW"
                        textfreq = textfreq + "<" + Frequency + ">"
                    Case "CW/N"
                        textfreq = textfreq + "<CW Narrow>"
                    Case Else
                        textfreq = textfreq + "-"
                        pass = False


                End Select

                If pass = True Then
                    ListBox4.Items.Add(textfreq)
                    Label17.Text = ListBox4.Items.Count.ToString("0")
                Else
                    MsgBox("No valid Frequency present.")
                End If

            Catch ex As Exception
                ' An exception anywhere in parsing or formatting ends here, and no row is added.
                MsgBox("No valid data present.")
            End Try

            Timer1.Enabled = True
            Timer2.Enabled = False
            Timer3.Enabled = False

        End If

    End Sub

    ''' <summary>
    ''' Does the same save as Button43_Click, step for step, but it leaves the timers untouched and
    ''' leaves the handler at once when the row is refused or an exception occurs.
    ''' </summary>
    Private Sub Button30_Click(sender As Object, e As EventArgs) Handles Button30.Click
        Dim pass As Boolean = False
        Dim Frequency As String = ""
        Dim textdot As String
        Dim p As Integer = 0
        Dim result As DialogResult
        pass = False
        Dim textfreq As String = ""
        Dim text1 As String
        Dim min As Double

        p = 0
        textdot = ""
        min = 0

        If Trim(TextBox51.Text) <> "" And TextBox51.Text <> "-" And TextBox51.Text.Contains(".") Then
            Frequency = TextBox51.Text
        End If

        result = FlexibleMessageBox.Show("Save actual Radio Frequency.", "Copy Frequency + Mode into [ Saved Radio Stations ].", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)

        If result = Windows.Forms.DialogResult.Yes Then
            Try
                If Len(Trim(Frequency)) > 0 Then
                    Frequency = Replace(Frequency, Globalization.NumberFormatInfo.CurrentInfo.NumberGroupSeparator, "")
                    Frequency = Replace(Frequency, Globalization.NumberFormatInfo.CurrentInfo.NumberDecimalSeparator, ".")
                    p = InStr(Frequency, ".", CompareMethod.Text)
                    If p > 0 Then
                        textdot = Frequency.Substring(p, Len(Frequency) - p)
                        min = Val(textdot)
                        If min > 10 Then
                            pass = False
                        Else
                            If textdot = "" Then
                                pass = False
                            Else
                                pass = True
                            End If
                        End If
                    Else
                        pass = False
                    End If
                End If

                pass = Len(textdot) = 2

                If pass Then
                    pass = IsNumeric(Trim(Frequency))
                End If

                If pass Then
                    pass = Trim(Frequency) > ""
                End If

                Dim max As Integer

                If Len(Frequency) < 9 Then
                    text1 = ""
                    For max = 1 To 9 - Len(Frequency)
                        text1 = text1 + " "
                    Next

                    textfreq = text1 + textfreq + LSet(Frequency, 11 - Len(text1))
                Else
                    textfreq = LSet(Frequency, 11)
                End If

                textfreq = textfreq + LSet("Saved Frequency", 24)

                Frequency = "0000-2400"
                textfreq = textfreq + LSet(Frequency, 11)
                textfreq = textfreq + LSet(" ", 18)
                textfreq = textfreq + LSet("Utc: " + Trim(TextBox52.Text), 34)
                textfreq = textfreq + LSet(" ", 22)
                textfreq = textfreq + LSet(" ", 22)
                Frequency = TextBox53.Text

                Select Case Trim(Frequency)
                    Case "WFM"
                        textfreq = textfreq + "<" + Frequency + ">"
                    Case "FM"
                        textfreq = textfreq + "<" + Frequency + ">"
                    Case "FM/N"
                        textfreq = textfreq + "<FM Narrow>"
                    Case "AM"
                        textfreq = textfreq + "<" + Frequency + ">"
                    Case "AM/W"
                        textfreq = textfreq + "<AM Wide>"
                    Case "AM/N"
                        textfreq = textfreq + "<AM Narrow>"
                    Case "USB"
                        textfreq = textfreq + "<" + Frequency + ">"
                    Case "LSB"
                        textfreq = textfreq + "<" + Frequency + ">"
                    Case "CW"
                        textfreq = textfreq + "<" + Frequency + ">"
                    Case "CW/N"
                        textfreq = textfreq + "<CW Narrow>"
                    Case Else
                        textfreq = textfreq + "-"
                        pass = False

                End Select

                If pass = True Then
                    ListBox4.Items.Add(textfreq)
                    Label17.Text = ListBox4.Items.Count.ToString("0")
                Else
                    MsgBox("No valid Frequency present.")
                    Exit Sub
                End If

            Catch ex As Exception
                MsgBox("No valid data present.")
                Exit Sub
            End Try


        End If

    End Sub

    ''' <summary>
    ''' Sends the AF gain level as a space-separated hexadecimal text frame through comm. Values
    ''' below 10 get a leading zero, so 7 gives "07". From 10 up, the decimal text is read as hex
    ''' and printed back as hex, which keeps the same digits. So 25 gives "25", not "19": the
    ''' decimal digits go into the frame as they are.
    ''' </summary>
    Private Sub afgain_Scroll(sender As Object, e As ScrollEventArgs) Handles afgain.Scroll
        Dim gain As String
        Dim msgcontrol As String = ""
        Dim hIntval As Integer = afgain.Value
        Dim gainval As Integer

        If hIntval < 10 Then
            gain = "0" + hIntval.ToString
        Else
            gainval = Convert.ToInt32(CStr(hIntval), 16)
            gain = gainval.ToString("X")
        End If

        ' Frame layout: the FE FE preamble, the radio address held in IcomHexID, E0, the command
        ' 14 01, the level, and FD as the end marker.
        msgcontrol = "FE FE " + IcomHexID + " E0 14 01 " + gain + " FD"

        ' Count becomes 1 after the first event, so the first scroll only stores the value in
        ' HScroll4 and sends nothing. After that, the two branches below together send on any
        ' change from HScroll4, and only while comm.comPort is open.
        If Count = 1 Then

            If afgain.Value > HScroll4 Then
                If comm.comPort.IsOpen = True Then
                    If msgcontrol <> "" Then
                        comm.Message = msgcontrol
                        comm.Type = CommManager.MessageType.Normal
                        comm.WriteData(msgcontrol)
                    End If
                End If
            End If

            If afgain.Value < HScroll4 Then
                If comm.comPort.IsOpen = True Then
                    If msgcontrol <> "" Then
                        comm.Message = msgcontrol
                        comm.Type = CommManager.MessageType.Normal
                        comm.WriteData(msgcontrol)
                    End If
                End If
            End If

        End If

        ' HScroll4 keeps the last value seen, whether sent or not, for the comparison on the next
        ' event.
        HScroll4 = afgain.Value
        Count = 1

    End Sub

    ''' <summary>
    ''' Toggles Panel6 and keeps its Tag at 1 when shown and 0 when hidden.
    ''' </summary>
    Private Sub Label130_Click(sender As Object, e As EventArgs) Handles Label130.Click

        If Panel6.Visible = True Then
            Panel6.Visible = False
            Panel6.Tag = 0
        Else
            Panel6.Visible = True
            Panel6.Tag = 1
        End If

    End Sub

    ''' <summary>
    ''' The left button opens or closes the Omni-Rig connection through F9, depending on
    ''' omnirigstatusOK. The right button opens F9's data dialog, but only while the connection is
    ''' on-line. Timer4 is stopped for the whole handler and started again at the end for any mouse
    ''' button.
    ''' </summary>
    Private Sub Button32_MouseUp(sender As Object, e As Windows.Forms.MouseEventArgs) Handles Button32.MouseUp

        If e.Button = MouseButtons.Left Then
            Timer4.Enabled = False

            If omnirigstatusOK Then
                'Detect if Elad SW2/DUO is connected.
                If eladsd2 Then
                    FlexibleMessageBox.Show("The [ELAD SW2 / DUO] connection must be closed before disconnecting Omni-Rig.")
                    ' The status labels are refreshed and Timer4 is started again here because
                    ' Exit Sub skips the end.
                    connectionstatus = getConnectionStatus()
                    Label151.Text = connectionstatus.ToString
                    Label209.Text = connectionstatus.ToString
                    Timer4.Enabled = True
                    Exit Sub
                End If
                Dim result As DialogResult
                result = FlexibleMessageBox.Show("Close the Omni-Rig ? ", AppTitle, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
                Try
                    If result = Windows.Forms.DialogResult.Yes Then
                        ' After F9.StopOmniRig, Label133 shows the new omnirigstatus text and the
                        ' connection controls are hidden. The guidance box below appears only when
                        ' a direct radio connection is still flagged while neither eladsd2 nor
                        ' Omni-Rig is active.
                        F9.StopOmniRig()
                        Label133.Text = omnirigstatus
                        Label135.Text = "Omni-Rig is not connected."
                        Label135.Visible = False
                        RichTextBox1.Visible = False
                        CheckBox1.Visible = False

                        If RadioConnected And eladsd2 = False And omnirigstatusOK = False Then
                            FlexibleMessageBox.Show("Pls. close the Com-Port [ Close Port ]." + vbNewLine + vbNewLine + "For sending/reading Freq/Mode/S-Meter to/from the Elad SW2/DUO RX:" + vbNewLine + "   - Open the [ OMNI-RIG ]. Should be opened before accesing the Elad receiver!" + vbNewLine + "   - Select the virtual Com-Port connecting to the Elad RX (example: '11' if Elad RX is using RX2 with virtual Com-Port 10)" + vbNewLine + "   - Re-Open the Port [ Open Port ]-Button. RadioFrequency is connected to SW2/DUO + Icom receiver." + vbNewLine + "   - Open the connection to the Elad RX:  [ ELAD SW2 / DUO ]-Button." + vbNewLine + vbNewLine + "Connect ELAD with your ICOM Radio directly." + vbNewLine + "Select your SerialPort (RS-232) COM-Port [ Open Port ] then open the Port > click on [ Open Port ]" + vbNewLine, "RadioFrequency > ELAD RX > Omni-Rig / ELAD > ICOM.", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
                        End If

                    End If

                Catch ex As Exception

                End Try

            Else
                Dim result As DialogResult
                result = FlexibleMessageBox.Show("Open the Omni-Rig (" & OmnirigRig & ") ?", AppTitle, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)

                Try

                    If result = Windows.Forms.DialogResult.Yes Then

                        ' Timers 1, 2, 3, 5 and 6 are stopped before F9.StartOmniRig. Only the
                        ' on-line branch below can start Timer5 again, and only when TCP is
                        ' running and not stopped. A failed start or an exception leaves all five
                        ' off.
                        Timer5.Enabled = False
                        Timer6.Enabled = False
                        Timer1.Enabled = False
                        Timer2.Enabled = False
                        Timer3.Enabled = False
                        F9.StartOmniRig()
                        Label133.Text = omnirigstatus

                        ' Success is judged by the exact text "On-line" in omnirigstatus. Any
                        ' other text shows the port-conflict help instead.
                        If omnirigstatus = "On-line" Then
                            hldtcpfreq = "" ' The next SW2 frequency reply goes to the rig.
                            If omnirigstatusOK And eladsd2 = False And RadioConnected = False Then
                                ' TextBox53, the mode field, is shown only when Button7.Tag is 0
                                ' and there is no direct radio or eladsd2 connection.
                                If Button7.Tag = 0 Then
                                    TextBox53.Visible = True
                                End If
                            End If
                            If omnirigstatusOK And eladsd2 = False And RadioConnected = False And tcprunning = True And StopTcp = False Then
                                Timer5.Enabled = True
                            End If
                            ' When eladsd2 and a direct radio are also connected, the connection
                            ' controls are shown, but the user is told to reopen the eladsd2
                            ' connection after Omni-Rig.
                            If eladsd2 And RadioConnected And omnirigstatusOK Then
                                Label135.Text = "Omni-Rig is connected."
                                Label135.Visible = True
                                RichTextBox1.Visible = True
                                CheckBox1.Visible = True

                                FlexibleMessageBox.Show("Omni-Rig should be opened before connecting to the Elad Receiver. Open the Program with administrator privileges." + vbNewLine +
                                                    vbNewLine + "Close the ELAD Connection. Click on [ ELAD SW2 / DUO ] then Re-Open [ ELAD SW2 / DUO ].")
                            End If
                        Else

                            FlexibleMessageBox.Show("Control the Com-Port. (RS-232) Com-Port must be initialized. A Com-Port can't be accessed by Omni-Rig + SerialPort COM3... alternatively." + vbNewLine + vbNewLine +
                                                    "Open the program with administrator privileges!" + vbNewLine + vbNewLine +
                                                    "There could be another program using the same Com-Port." + vbNewLine + vbNewLine +
                                                    "The ELAD Receiver could access the same Com-Port. Check and connect a Virtual Com-Port." + vbNewLine + vbNewLine +
                                                        "The Omni-Rig could access the same Com-Port. Close it. Close your radio and re-open it." + vbNewLine +
                                                    "    Or " + vbNewLine +
                                                    "Close RadioFrequency > Re-Open RadioFrequency." + vbNewLine +
                                                    "    Connect RadioFrequency via ComPort directly > 1. select (COM3 ecc...) 2. [ Open Port ] 3. Close and Re-Open the Radio." + vbNewLine +
                                                            "              Connect SW2/DUO with your ICOM Radio directly." + vbNewLine +
                                                            "              Select your SerialPort COM-Port [ Open Port ] then open the Port > click on [ Open Port ]" + vbNewLine +
                                                    "    Connect RadioFrequency via OmniRig >  Close and Re-Open the Radio. Now Select Omni-Rig before opening the Connection View [ Connect > IC... ]." + vbNewLine + vbNewLine +
                                                    "Did you change the PC-USB Port ?" + vbNewLine, "Com-Port / Omni-Rig Conflict.", MessageBoxButtons.OK, MessageBoxIcon.Error)


                            If eladsd2 Then
                                FlexibleMessageBox.Show("Omni-Rig should be opened before connecting to the Elad Receiver." + vbNewLine +
                                                    vbNewLine + "Open the program with administrator privileges!" + vbNewLine +
                                                    vbNewLine + "Close the ELAD Connection. Click on [ ELAD SW2 / DUO ] then Re-Open [ ELAD SW2 / DUO ].")
                            End If
                        End If
                    End If
                Catch ex As Exception

                    ' An exception during the open path shows two help boxes in a row and leaves
                    ' the timers stopped above switched off.
                    FlexibleMessageBox.Show("There is a Omni-Rig conflict with Elad Omni-Rig or SerialPort same as Omnirig previously selected." + vbNewLine +
                                                    vbNewLine + "Open the program with administrator privileges!" + vbNewLine +
                                                    vbNewLine + "Pls. read the Help. Click on the [ H ] Buttons. near the (Omni-Rig / Elad SW2/DUO) Buttons")

                    FlexibleMessageBox.Show("Connect to the ELAD RX without Omni-Rig." + vbNewLine +
                                                    vbNewLine + "Open the program with administrator privileges!" + vbNewLine +
                                                    vbNewLine + "For Reading Freq/Mode/S-Meter Elad RX:" + vbNewLine +
                                                    "   - The Virtual Com-Port Emulator must be open!" + vbNewLine +
                                                    "   - Select the Com-Port connecting to the Elad RX (example: '11' if Elad RX is using RX2 with virtual Com-Port 10)" + vbNewLine +
                                                    "   - Re-Open the Port [ Open Port ]-Button. (on the [ Connect > ]-Button View)   - Open the connection to the Elad RX:  [ ELAD SW2 / DUO ]-Button." + vbNewLine + vbNewLine +
                                                    "Connect ELAD with your ICOM Radio directly." + vbNewLine +
                                                    "Select your SerialPort (RS-232) COM-Port [ Open Port ] then open the Port > click on [ Open Port ]" + vbNewLine, "RadioFrequency > ELAD RX / ELAD > ICOM.", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)

                End Try

            End If

            ' Both status labels are refreshed from getConnectionStatus after either left-button
            ' path, whether the answer was Yes or No.
            connectionstatus = getConnectionStatus()
            Label151.Text = connectionstatus.ToString
            Label209.Text = connectionstatus.ToString

        ElseIf e.Button = MouseButtons.Right Then

            If omnirigstatusOK Then
                F9.OmnirigOpenDialog()
            Else
                MsgBox("The OMNI-Rig Data-Dialog is opening with the Omni-Rig [ on-line ] only.")
            End If

        End If

        Timer4.Enabled = True

    End Sub

    ''' <summary>
    ''' Looks for Help_Connection.txt in the current working directory returned by CurDir, which is
    ''' not necessarily the program's folder. A missing file and a failed Notepad start show the
    ''' same message.
    ''' </summary>
    Private Sub Label134_Click(sender As Object, e As EventArgs) Handles Label134.Click

        Dim filetxt As String = "Help_Connection.txt"

        filetxt = CurDir() + "\" + filetxt

        Try
            If My.Computer.FileSystem.FileExists(filetxt) Then
                Process.Start("Notepad.exe", filetxt)
            Else
                MsgBox("The Help File ""Help_Connection.txt"" is missing.")
            End If
        Catch ex As Exception
            MsgBox("The Help File ""Help_Connection.txt"" is missing.")
        End Try

    End Sub

    ''' <summary>
    ''' Shows or hides Panel9, using Panel9.Tag as the state, and does nothing while a scan runs.
    ''' With TCP running, RXLock is placed in txttcpSend, sw2lockrx2 is called on both paths and
    ''' Button33 turns red. Otherwise Button33 turns midnight blue.
    ''' </summary>
    Private Sub Button33_Click(sender As Object, e As EventArgs) Handles Button33.Click
        If scanrunning Then
            Exit Sub
        End If
        If tcprunning Then
            txttcpSend.Text = RXLock
        End If
        If Panel9.Tag = 1 Then
            Panel9.Visible = False
            Panel9.SendToBack()
            Panel9.Tag = 0
            If tcprunning Then
                Button33.BackColor = Color.Red
                sw2lockrx2()
            Else
                Button33.BackColor = Color.MidnightBlue
            End If
            If Panel2.Visible = False And Panel11.Visible = False And Panel9.Visible = False And Panel10.Visible = False And Button7.Tag = 0 Then
                ' The saved size form1lastxy comes back only when Panel2, Panel11, Panel9 and
                ' Panel10 are all hidden and Button7.Tag is 0. Closing one panel while another
                ' stays open keeps the larger size.
                Me.Size = form1lastxy
            End If

        Else
            ' Before the panel shows, the form grows to at least 568 by 466 and keeps any larger
            ' size, so an 800 by 400 form becomes 800 by 466.
            form1sizexy = Me.Size
            If form1sizexy.X < 568 Then
                form1sizexy.X = 568
            End If
            If form1sizexy.Y < 466 Then
                form1sizexy.Y = 466
            End If
            Me.Size = form1sizexy
            Panel9.Tag = 1
            Panel9.Visible = True
            Panel9.BringToFront()
            If tcprunning Then
                Button33.BackColor = Color.Red
                sw2lockrx2()
            Else
                Button33.BackColor = Color.MidnightBlue
            End If
        End If
        ' With no radio, Omni-Rig or eladsd2 connection, only Timer4 runs, plus Timer5 when TCP is
        ' running and not stopped. The test below gives Timer5 the same rule when Omni-Rig alone
        ' is on-line. In any other state the timers stay as they are.
        If eladsd2 = False And omnirigstatusOK = False And RadioConnected = False Then
            Timer1.Enabled = False
            Timer2.Enabled = False
            Timer3.Enabled = False
            Timer4.Enabled = True
            Timer5.Enabled = False
            Timer6.Enabled = False
            If scanrunning = False And RadioConnected = False And tcprunning = True And omnirigstatusOK = False And StopTcp = False Then
                Timer5.Enabled = True
            End If
        End If
        If omnirigstatusOK And eladsd2 = False And RadioConnected = False And tcprunning = True And StopTcp = False Then
            Timer5.Enabled = True
        End If
        connectionstatus = getConnectionStatus()
        Label151.Text = connectionstatus.ToString
        Label209.Text = connectionstatus.ToString
        TextBox55.Focus()
    End Sub

    Private Sub Label146_Click(sender As Object, e As EventArgs) Handles Label146.Click

        FlexibleMessageBox.Show("Use it only if the detected (RS-232) COM-PORT / SerialPort is not corrisponding to the actual one selected. (Message Alert)" + vbNewLine +
                            vbNewLine + "ComPort / Serialport x Icom Radios. Syntax: COM1, COM3 ec..." + vbNewLine + vbNewLine + vbNewLine +
                            "This is NOT concerning the Virtual Ports connecting to the Elad-SW2/DUO Receiver.")

    End Sub

    ''' <summary>
    ''' Toggles Panel8 with Tag as 1 or 0, and refills TextBox56 from serialportconnected each time
    ''' the panel is shown.
    ''' </summary>
    Private Sub Button35_Click(sender As Object, e As EventArgs) Handles Button35.Click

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
    ''' After a Yes, stores TextBox57's text as typed in serialportconnected. Blank input is
    ''' ignored. The name is not checked against the ports present, which is why the message asks
    ''' the user to check.
    ''' </summary>
    Private Sub Button36_Click(sender As Object, e As EventArgs) Handles Button36.Click

        Dim result1 As DialogResult
        result1 = FlexibleMessageBox.Show("Confirm Com-Port change ? ", AppTitle, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
        Try
            If result1 = Windows.Forms.DialogResult.Yes Then
                If Trim(TextBox57.Text) <> "" Then
                    serialportconnected = TextBox57.Text
                    FlexibleMessageBox.Show("Pls. check if the selected com-port is present in the com-ports >    PORT [    ]" + vbNewLine +
                                            "If not, Re-Start the program.")
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Each click starts one more thread running StartListen.
    ''' </summary>
    Private Sub btnListener_Click(sender As Object, e As EventArgs) Handles btnListener.Click
        ' ( StartListen Thread) wait for client's connection
        Dim thdListener As New Thread(New ThreadStart(AddressOf StartListen))
        thdListener.Start()

    End Sub

    ''' <summary>
    ''' ReceiveStart gets its own thread only while tcprunning. Otherwise the hint goes to
    ''' txtMessage.
    ''' </summary>
    Private Sub btnReceive_Click(sender As Object, e As EventArgs) Handles btnReceive.Click
        ' (ReceiveStart Thread) Receive messages from client
        If tcprunning Then
            Dim thdReceive As New Thread(New ThreadStart(AddressOf ReceiveStart))
            thdReceive.Start()
        Else
            txtMessage.Text = vbNewLine + "TCP is not connected. Start the Server first."  ' Place to monitor the message
        End If

    End Sub

    ''' <summary>
    ''' Starts SendStart on a new thread on every call. The command and raw-text paths in
    ''' btntcpSend_Click set txttcpSend before calling this.
    ''' </summary>
    Private Sub sendlistfreqtotcp()
        Dim thdSend As New Thread(New ThreadStart(AddressOf SendStart))
        thdSend.Start()
    End Sub

    ''' <summary>
    ''' A numeric entry of three or more characters, while StopTcp is True, becomes RXFreqSet, then
    ''' 11 digits of Hz, then ";". A non-numeric entry with TCP running goes into txttcpSend as
    ''' typed when StopTcp is True. When StopTcp is False, the text already in txttcpSend is left
    ''' for the send. Every other case shows the failure text and resets Label205 and Label207,
    ''' including a numeric entry while StopTcp is False.
    ''' </summary>
    Private Sub btntcpSend_Click(sender As Object, e As EventArgs) Handles btntcpSend.Click

        Dim newfreq As String
        Dim pos As Integer
        Dim pass As Boolean

        newfreq = eladfreqinput.Text

        pos = 0
        pass = False

        ' Commas become dots first, so "7100,5" reads as 7100.5 kHz. IsNumeric then picks between
        ' the command path and the raw-text path.
        newfreq = Replace(newfreq, ",", ".")
        pass = IsNumeric(newfreq)

        If newfreq <> "" And Len(newfreq) > 2 And StopTcp And pass Then
            pos = InStr(1, newfreq, ".", CompareMethod.Text)
            ' Input is read as kHz, its decimals padded or cut to three, which are Hz. "7100"
            ' becomes "7100.00", then "7100.000" and "7100000" Hz; "7100.5" gives "7100500".
            If pos = 0 Then
                newfreq = newfreq + ".00"
            End If
            ' Mid keeps at most three decimals, so "7100.12345" becomes "7100.123" and then
            ' "7100123" Hz.
            newfreq = Mid(newfreq + "000", 1, InStr(newfreq, ".") + 3)
            newfreq = Replace(newfreq, ".", "")

            Dim Hz As String = newfreq
            Dim txtFreq As String = ""
            Dim zeros As String = "00000000000"
            ' Left-pads Hz with zeros to 11 digits, so "7100000" takes 4 zeros and gives
            ' "00007100000". More than 11 digits is more than the command holds.
            If Len(Hz) > 11 Then
                txtMessage.Text = vbNewLine + "The frequency is too high: the command holds 11 digits of Hz."
                Exit Sub
            End If
            zeros = Mid(zeros, 1, 11 - Len(Hz))
            txtFreq = RXFreqSet + zeros + Hz + ";"

            txttcpSend.Text = txtFreq
            sendlistfreqtotcp()
        Else
            If tcprunning And pass = False Then
                If StopTcp Then
                    txttcpSend.Text = newfreq
                    sendlistfreqtotcp()
                Else
                    sendlistfreqtotcp()
                End If
            Else
                txtMessage.Text = vbNewLine + "Connection failed. Server must be connected first. Check IP Address and Port-Number."  ' Place to monitor the message
                Label207.Text = "-"
                Label205.Text = "-"
            End If
        End If

    End Sub

End Class

End Namespace
