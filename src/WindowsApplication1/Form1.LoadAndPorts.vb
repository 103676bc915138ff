' Handles the main window's startup and the switching of the serial-port connection. At load it
' restores the window position, radio model, device ID, timer speed and other choices from
' LastLoc1.txt, falling back to defaults. It also picks an IPv4 address from an active Ethernet
' adapter. The port combo boxes are filled and defaulted, and their change handlers push each
' setting into comm, so cmdOpen_Click only copies them once more before OpenPort. cmdOpen_Click
' and Button31_Click are toggles that share RadioConnected, eladsd2 and the timer set: opening the
' port starts Timer3 or, unless StopTcp is set, Timer5. The toggle handlers then rewrite Label151
' and Label209 from getConnectionStatus.
Imports System.Net.NetworkInformation

Namespace WindowsApplication1
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Window caption passed to ActivatePrevInstance at startup to find an instance that is already
    ''' running.
    ''' </summary>
    Const AppTitle As String = "Radio Frequency  x86 v. 1.6.2  (fw 3.5) - Copyright by JalviRa, Padova/Italy"

    Friend WithEvents Button13 As System.Windows.Forms.Button
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents SMeter As System.Windows.Forms.Panel
    ''' <summary>
    ''' Timer1, Timer2, Timer3, Timer5 and Timer6 all take their interval from ComboBox7, while
    ''' Timer4 is fixed at 1000 ms in Form1_Load.
    ''' </summary>
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Label121 As System.Windows.Forms.Label
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents Label123 As System.Windows.Forms.Label
    Friend WithEvents ComboBox6 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox7 As System.Windows.Forms.ComboBox
    Friend WithEvents Timer3 As System.Windows.Forms.Timer
    Friend WithEvents TextBox53 As System.Windows.Forms.TextBox
    Friend WithEvents Timer4 As System.Windows.Forms.Timer
    Friend WithEvents Label151 As System.Windows.Forms.Label
    Friend WithEvents ComboBox9 As System.Windows.Forms.ComboBox
    Friend WithEvents Label207 As System.Windows.Forms.Label
    Friend WithEvents Label205 As System.Windows.Forms.Label
    Friend WithEvents ComboBox8 As System.Windows.Forms.ComboBox
    Friend WithEvents Label209 As System.Windows.Forms.Label

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' A running scan blocks every handler here that would reset the connection or the layout.
        If scanrunning = True Then Exit Sub

        ' If another instance is already running, use it instead of this one.
        If UBound(Process.GetProcessesByName(Process.GetCurrentProcess.ProcessName)) > 0 Then
            ' An earlier instance of this program is running, bring it into focus:
            ActivatePrevInstance(AppTitle)

        End If

        MessageBox.Show("When the Program is opening Click the [ OPEN ] Button.")

        ' A port left open from earlier is closed so that the user must reopen it with the Open
        ' button.
        If comm.comPort.IsOpen = True Then
            comm.ClosePort()
        End If

        ' Every up Ethernet adapter with an IPv4 unicast address overwrites txtAddress, so with
        ' two such adapters the one enumerated last wins; loopback, wireless and IPv6 addresses
        ' are never shown.
        Dim adapters() As NetworkInterface = NetworkInterface.GetAllNetworkInterfaces()
        For Each adapter As NetworkInterface In adapters
            Dim properties As IPInterfaceProperties = adapter.GetIPProperties()
            For Each info As UnicastIPAddressInformation In properties.UnicastAddresses
                If info.Address.AddressFamily = Net.Sockets.AddressFamily.InterNetwork AndAlso (adapter.OperationalStatus = OperationalStatus.Up And adapter.NetworkInterfaceType = NetworkInterfaceType.Ethernet) Then
                    txtAddress.Text = info.Address.ToString
                End If
            Next info
        Next adapter

        Dim lCounter1 As Integer = 0
        Dim commandline As String = ""
        Dim propPathCur = CurDir()
        Dim directconnect As Boolean = False
        Dim timersp As Boolean = False

        ' The settings file is looked up in the current working directory, which can differ from
        ' the program's folder when it is started from a shortcut or another directory.
        propPathCur = CurDir() & "\LastLoc1.txt"
        If My.Computer.FileSystem.FileExists(propPathCur) Then
            lCounter1 = 0
            ' File number 1 is fixed, so it must not be open elsewhere while this loop runs;
            ' FileClose(1) below releases it.
            FileOpen(1, propPathCur, OpenMode.Input)
            While Not EOF(1)
                commandline = LineInput(1)
                commandline = Trim(commandline)
                lCounter1 = lCounter1 + 1

                ' Each line of the file has a fixed meaning by position: 1 and 2 window X and Y, 3
                ' radio model, 4 device ID, 5 timer speed, 6 browser, 7 and 8 the two programs to
                ' execute, 9 port choice and 10 the RX name.
                If lCounter1 = 1 Then
                    ' Val yields 0 for text that is not numeric, so a damaged coordinate line puts
                    ' the window at 0 on that axis.
                    Form1Location.X = Val(commandline)

                ElseIf lCounter1 = 2 Then
                    Form1Location.Y = Val(commandline)

                ElseIf lCounter1 = 3 Then
                    If Trim(commandline) > "" Then
                        ComboBox6.Text = commandline
                        Button13.Text = "Connect > " & commandline
                        directconnect = True
                    Else
                        ComboBox6.Text = "IC-R8500"
                        Button13.Text = "Connect > IC-R8500"
                        directconnect = False
                    End If

                ElseIf lCounter1 = 4 Then
                    If Trim(commandline) > "" Then
                        IcomHexID = commandline
                        Label123.Text = commandline
                        ' The command prefix is rebuilt around the device ID, and cmdSend_Click
                        ' prepends it to every message it sends.
                        comhex = "FE FE" + Space(1) + IcomHexID + Space(1) + "E0 05"
                        directconnect = True
                    Else
                        IcomHexID = "4A"
                        Label123.Text = IcomHexID
                        comhex = "FE FE" + Space(1) + IcomHexID + Space(1) + "E0 05"
                        directconnect = False
                    End If

                ElseIf lCounter1 = 5 Then
                    If Trim(commandline) > "" Then
                        timerspeed = commandline
                        ComboBox7.Text = commandline
                        timersp = True
                    Else
                        timerspeed = "50"
                        ComboBox7.Text = "50"
                    End If

                ElseIf lCounter1 = 6 Then
                    If Trim(commandline) > "" Then
                        webbrowser = commandline
                    Else
                        webbrowser = "Internet Explorer"
                    End If

                ElseIf lCounter1 = 7 Then
                    If Trim(commandline) > "" Then
                        execute1 = commandline
                    Else
                        execute1 = "Execute Program 1 not selected."
                    End If

                ElseIf lCounter1 = 8 Then
                    If Trim(commandline) > "" Then
                        execute2 = commandline
                    Else
                        execute2 = "Execute Program 2 not selected."
                    End If

                ElseIf lCounter1 = 9 Then
                    If Trim(commandline) > "" And Trim(commandline) = "1" Or Trim(commandline) = "2" Then
                        omnirigport = commandline
                        ComboBox8.Text = omnirigport
                    Else
                        omnirigport = "1"
                        ComboBox8.Text = omnirigport
                    End If

                ElseIf lCounter1 = 10 Then
                    If Trim(commandline) > "" And commandline.Contains("RX") Then
                        ComboBox9.Text = commandline
                        LoadLastSw2RX(commandline)
                        Label205.Text = commandline
                        Label207.Text = commandline
                    Else
                        ComboBox9.Text = "RX2"
                        LoadLastSw2RX("RX2")
                        Label205.Text = "RX2"
                        Label207.Text = "RX2"
                    End If
                End If

                If lCounter1 > 10 Then
                    Exit While

                End If
            End While
            FileClose(1)

        End If

        If directconnect = False Then
            ComboBox6.Text = "IC-R8500"
            Button13.Text = "Connect > IC-R8500"
            IcomHexID = "4A"
            Label123.Text = IcomHexID
            comhex = "FE FE" + Space(1) + IcomHexID + Space(1) + "E0 05"
            Label41.Text = "Connect to the ICOM IC-8500"
        End If

        If timersp = False Then
            timerspeed = "50"
            ComboBox7.Text = "50"
        End If

        form1sizexy = Me.Size
        ' The size is always forced to 1565 x 767; nothing from the file changes it.
        form1sizexy.X = 1565
        form1sizexy.Y = 767
        Me.Size = form1sizexy
        ' The forced size becomes the size the window returns to when a view closes, until
        ' Form1_ResizeEnd records a new one.
        form1lastxy = Me.Size

        ' Timer4 starts here on a fixed one-second interval regardless of the port state;
        ' Button31_Click pauses it only while its warning dialog is open.
        Timer4.Interval = 1000
        Timer4.Enabled = True

        ' Coordinates below -30000, such as the -32000 Windows reports for a minimized window,
        ' would place the form off-screen, so both are reset to 0 even when only one is out of
        ' range.
        If Form1Location.X < -30000 Or Form1Location.Y < -30000 Then
            Form1Location.X = 0
            Form1Location.Y = 0

        End If
        Me.Location = New Point(Form1Location.X, Form1Location.Y)


    End Sub


    ''' <summary>
    ''' A size the user gives the window with no view open is the one it returns to when a view
    ''' closes.
    ''' </summary>
    Private Sub Form1_ResizeEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ResizeEnd
        If Not Panel2.Visible And Not Panel11.Visible And Not Panel9.Visible And Not Panel10.Visible And Button7.Tag = 0 Then form1lastxy = Me.Size
    End Sub

    Private Sub cboPort_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboPort.SelectedIndexChanged
        ' portcom follows the user's pick, and also the index set by SetDefaults, since that
        ' selection raises this event too.
        portcom = cboPort.Text
    End Sub


#Region " Set Defaults / Controls Initialization "
    '' Set Defaults
    Private Sub SetDefaults()
        Try

            ' Setting SelectedIndex raises the change handlers below, which copy each value into
            ' comm; with no serial ports listed, index 0 is out of range and the catch shows the
            ' connection hint instead.
            cboPort.SelectedIndex = 0
            cboBaud.SelectedIndex = 5
            cboParity.SelectedIndex = 0
            cboStop.SelectedIndex = 1
            cboData.SelectedIndex = 1

        Catch ex As Exception

            FlexibleMessageBox.Show("Connect the Icom Serial Port to your Computer (USB to Serial Converter)." & vbNewLine & vbNewLine & "Get a USB connection like this: http://www.ewent-online.com  Search for the Item ' EW1116 '." & vbNewLine & vbNewLine _
                                    & "A CD with the Drivers should be included." & vbNewLine, "Your Icom Radio is not connected", MessageBoxButtons.OK, MessageBoxIcon.Information)

        End Try


    End Sub

    '' Load Control Values
    Private Sub LoadValues()

        ' Must run before SetDefaults so that the port, parity and stop-bit lists contain items
        ' for the indices chosen there.
        comm.SetPortNameValues(cboPort)
        comm.SetParityValues(cboParity)
        comm.SetStopBitValues(cboStop)

    End Sub

    '' Set Controls Properties
    Private Sub SetControlState()

        cmdOpen.Enabled = True
        cmdOpen.Text = "Open Port"
        cmdOpen.BackColor = Color.Red

    End Sub

#End Region

    ''' <summary>
    ''' A second handler for the form's Load event; it fills and defaults the port controls, while
    ''' Form1_Load restores the saved settings.
    ''' </summary>
    Private Sub frmMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        LoadValues()
        SetDefaults()
        SetControlState()

        ComboBox1.Text = "AM"

    End Sub


    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Same teardown as the closing branch of cmdOpen_Click, plus clearing eladsd2; the status
    ''' labels are not refreshed here, so callers do that after calling it.
    ''' </summary>
    Private Sub ClosePort()
        comm.ClosePort()
        cmdOpen.Enabled = True
        SetControlState()
        cmdOpen.Text = "Open Port"
        cmdOpen.BackColor = Color.Red
        Button13.BackColor = Color.Gainsboro
        SMeter.Visible = False
        Label29.Visible = False
        Label55.Visible = False
        Label56.Visible = False
        Label57.Visible = False
        Label60.Visible = False
        Label61.Visible = False
        TextBox53.Visible = False
        Label130.Visible = False
        Panel6.Visible = False
        Panel6.Tag = 0
        RadioConnected = False
        Label121.Text = "Port closed at " & DateTime.Now
        Timer1.Enabled = False
        Timer2.Enabled = False
        Timer3.Enabled = False
        Timer5.Enabled = False
        Timer6.Enabled = False

        eladsd2 = False

    End Sub

    ''' <summary>
    ''' Returns Button31 to its off state and restores the group boxes, without touching the serial
    ''' port or Timer1 to Timer3.
    ''' </summary>
    Private Sub CloseEladConnection()
        Button31.Tag = 0
        Button31.BackColor = Color.MidnightBlue
        eladsd2 = False
        Timer5.Enabled = False
        Timer6.Enabled = False
        Label130.Visible = True
        Panel7.SendToBack()
        Panel7.Visible = False
        Label135.Visible = False
        RichTextBox1.Visible = False
        CheckBox1.Visible = False
        cbxscanelad.Visible = False
        GroupBox1.Visible = True
        cbxscanelad.BringToFront()
        cbxscanelad.Visible = True
        GroupBox2.Visible = True
    End Sub


    Private Sub Button31_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button31.Click

        If scanrunning = True Then
            Exit Sub

        End If

        ' Button31 toggles through its Tag: 1 means on. An unset Tag compares as not 1, so the
        ' first click takes the switch-on branch.
        If Button31.Tag = 1 Then
            Button31.Tag = 0
            Button31.BackColor = Color.MidnightBlue
            eladsd2 = False
            Timer1.Enabled = False
            Timer2.Enabled = False
            Timer3.Enabled = False
            Timer5.Enabled = False
            Timer6.Enabled = False
            Label130.Visible = True
            Panel7.SendToBack()
            Panel7.Visible = False
            Label135.Visible = False
            RichTextBox1.Visible = False
            CheckBox1.Visible = False
            cbxscanelad.Visible = False
            GroupBox1.Visible = True
            cbxscanelad.BringToFront()
            cbxscanelad.Visible = True
            GroupBox2.Visible = True

            ' Turning the button off also closes the serial port when a radio is connected, so
            ' both connections end together.
            If RadioConnected = True Then
                ClosePort()

            End If

            connectionstatus = getConnectionStatus()
            Label151.Text = connectionstatus.ToString()
            Label209.Text = connectionstatus.ToString()

        Else

            ' When the open port is the one recorded in serialportconnected, the user is told that
            ' mode cannot be used, and the port is closed before leaving.
            If comm.comPort.IsOpen = True And cboPort.Text = serialportconnected Then
                FlexibleMessageBox.Show("With a Virtual Port selected the [ELAD SW2 / DUO]-Button must be connected. The TCP connection must be active !" & vbNewLine & vbNewLine _
                                        & "With the SerialPort (RS-232) " & ControlChars.Quote & "COM3..." & ControlChars.Quote & " selected the [ELAD SW2 / DUO]-Button is not connected !" & vbNewLine & vbNewLine _
                                        & "With the OMNI-Rig selected the [ELAD SW2 / DUO] can be connected or not. (only Virtual Ports) - Icom Radio is connected." & vbNewLine & vbNewLine _
                                        & "With " & ControlChars.Quote & " TCP " & ControlChars.Quote & " connected you send List1..3 Frequencies or single Freq (TCP-View) to the SW2/DUO Receiver." & vbNewLine & vbNewLine _
                                        & "If the Port:  " & serialportconnected & "  is not the one connecting to your Icom Radio then Click on the " & ControlChars.Quote & " [ S-Port ]-Button " & ControlChars.Quote & " and change the COM-Port.")

                ClosePort()
                connectionstatus = getConnectionStatus()
                Label151.Text = connectionstatus.ToString()
                Label209.Text = connectionstatus.ToString()
                Exit Sub

            Else
                ' With a radio already connected, polling moves from Timer1 to Timer3 and Timer6
                ' over to Timer5, unless StopTcp is set.
                If comm.comPort.IsOpen = True Then
                    If RadioConnected = True Then
                        Timer1.Enabled = False
                        Timer2.Enabled = False
                        Timer3.Enabled = False
                        Timer6.Enabled = False
                        If StopTcp = True Then

                        Else
                            Timer5.Enabled = True

                        End If
                        eladsd2 = True
                    End If
                End If

                Button31.Tag = 1
                Button31.BackColor = Color.Red
                eladsd2 = True
                Label130.Visible = False
                Panel6.Visible = False
                Timer1.Enabled = False
                Timer2.Enabled = False
                Timer3.Enabled = False

                ' From here the three cases depend on RadioConnected and omnirigstatusOK; eladsd2
                ' was just set, so its test always passes. Only the first case shows CheckBox1.
                If eladsd2 = True And RadioConnected = True And omnirigstatusOK = True Then
                    GroupBox1.Visible = False
                    GroupBox2.Visible = False
                    Label135.Text = "Omni-Rig is connected."
                    Label135.Visible = True

                    If tcprunning = True Then
                        Label131.Text = "TCP Connection > " & Label207.Text & " is active."
                        Label131.Visible = True

                    Else
                        Label131.Text = "TCP Connection > " & Label207.Text & " is not active."
                        Label131.Visible = True
                    End If
                    RichTextBox1.Visible = True
                    CheckBox1.Visible = True

                    Panel7.BringToFront()
                    Panel7.Visible = True

                ElseIf eladsd2 = True And RadioConnected = True And omnirigstatusOK = False Then
                    GroupBox1.Visible = False
                    GroupBox2.Visible = False
                    Label135.Text = "Omni-Rig is not connected."
                    Label135.Visible = True

                    If tcprunning = True Then
                        Label131.Text = "TCP Connection > " & Label207.Text & " is active."
                        Label131.Visible = True

                    Else
                        Label131.Text = "TCP Connection > " & Label207.Text & " is not active."
                        Label131.Visible = True
                    End If
                    RichTextBox1.Visible = True
                    CheckBox1.Visible = False
                    cbxscanelad.Visible = True

                    Panel7.BringToFront()
                    Panel7.Visible = True

                ElseIf eladsd2 = True And RadioConnected = False Then
                    ' Timer4 is paused while the modal message is open, because WinForms timers
                    ' keep ticking during a dialog; the switch is then reverted to off.
                    Timer4.Enabled = False
                    FlexibleMessageBox.Show("When the Elad connection is selected, the Virtual Com-Port must be selected first. [ Open Port ] > [ ELAD SW2 / DUO ].")
                    Button31.Tag = 0
                    Button31.BackColor = Color.MidnightBlue
                    eladsd2 = False
                    Timer5.Enabled = False
                    Timer6.Enabled = False
                    Label130.Visible = True

                    Timer4.Enabled = True

                End If

                connectionstatus = getConnectionStatus()
                Label151.Text = connectionstatus.ToString()
                Label209.Text = connectionstatus.ToString()
            End If
        End If

    End Sub


    Private Sub cmdOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOpen.Click

        If scanrunning = True Then
            Exit Sub

        End If

        ' cmdOpen toggles on the real port state rather than on its own caption, so a port closed
        ' elsewhere is reopened on the next click.
        If comm.comPort.IsOpen Then
            comm.ClosePort()
            cmdOpen.Enabled = True
            SetControlState()
            cmdOpen.Text = "Open Port"
            cmdOpen.BackColor = Color.Red
            Button13.BackColor = Color.Gainsboro
            SMeter.Visible = False
            Label29.Visible = False
            Label55.Visible = False
            Label56.Visible = False
            Label57.Visible = False
            Label60.Visible = False
            Label61.Visible = False
            TextBox53.Visible = False
            Label130.Visible = False
            Panel6.Visible = False
            Panel6.Tag = 0
            RadioConnected = False
            Label121.Text = "Port closed at " & DateTime.Now
            Timer1.Enabled = False
            Timer2.Enabled = False
            Timer3.Enabled = False
            Timer5.Enabled = False
            Timer6.Enabled = False
            connectionstatus = getConnectionStatus()
            Label151.Text = connectionstatus.ToString()
            Label209.Text = connectionstatus.ToString()

        Else
            ' The combo values are copied again here so the port opens with what is shown, even if
            ' a change event was missed.
            comm.Parity = cboParity.Text
            comm.StopBits = cboStop.Text
            comm.DataBits = cboData.Text
            comm.BaudRate = cboBaud.Text
            comm.DisplayWindow = rtbDisplay
            comm.OpenPort()

            ' The caption and the opening time are set before success is known; the failure branch
            ' below resets them.
            cmdOpen.Text = "Close Port"
            cmdOpen.BackColor = Color.PaleGreen
            Label121.Text = "Port opened at " & DateTime.Now
            portopen = cboPort.Text
            Label132.Text = "ComPort selected / connected: " & portopen

            ' Success is judged by IsOpen after OpenPort rather than by the call itself.
            If comm.comPort.IsOpen = True Then
                Button13.BackColor = Color.Red
                RadioConnected = True
                SMeter.Visible = True
                Label29.Visible = True
                Label55.Visible = True
                Label56.Visible = True
                Label57.Visible = True
                Label60.Visible = True
                Label61.Visible = True
                If Button7.Tag = 0 Then
                    TextBox53.Visible = True
                End If

                If eladsd2 = False Then
                    Label130.Visible = True
                End If

                ' The default model always shows Panel6 and marks it in Tag; for other models
                ' Panel6 keeps whatever Tag recorded from an earlier open.
                If ComboBox6.Text = "IC-R8500" And eladsd2 = False Then
                    Panel6.Visible = True
                    Panel6.Tag = 1

                ElseIf eladsd2 = False Then
                    If Panel6.Tag = 1 Then
                        Panel6.Visible = True
                    Else
                        Panel6.Visible = False

                    End If
                End If

                ' And binds tighter than Or, and the two halves differ only in tcprunning, so this
                ' holds whenever eladsd2 and omnirigstatusOK are both False. For example, with
                ' omnirigstatusOK False Timer3 starts, and with it True Timer5 starts unless
                ' StopTcp is set.
                If eladsd2 = False And RadioConnected = True And tcprunning = True And omnirigstatusOK = False Or eladsd2 = False And RadioConnected = True And tcprunning = False And omnirigstatusOK = False Then
                    Timer3.Enabled = True

                Else

                    Timer1.Enabled = False
                    Timer2.Enabled = False
                    Timer3.Enabled = False
                    Timer6.Enabled = False
                    If StopTcp = True Then
                    Else
                        Timer5.Enabled = True

                    End If

                End If
                connectionstatus = getConnectionStatus()
                Label151.Text = connectionstatus.ToString()
                Label209.Text = connectionstatus.ToString()

            Else
                FlexibleMessageBox.Show("Control the Com-Port." & vbNewLine & vbNewLine _
                                        & "Open the program with administrator privileges!" & vbNewLine & vbNewLine _
                                        & "There could be another program using the same Com-Port." & vbNewLine & vbNewLine _
                                        & "The ELAD Receiver could access the same Com-Port. Check and connect a Virtual Com-Port." & vbNewLine & vbNewLine _
                                        & "The Omni-Rig could access the same Com-Port. Close it. Close your radio and re-open it." & vbNewLine _
                                        & "    Or " & vbNewLine _
                                        & "Close RadioFrequency > Re-Open RadioFrequency." & vbNewLine _
                                        & "    Connect RadioFrequency via ComPort directly > select (COM3 ecc...) > [ Open Port ]. Close and Re-Open the Radio." & vbNewLine _
                                        & "    Connect RadioFrequency via OmniRig > Select Omni-Rig before opening the Connection View [ Connect > IC... ]. Close and Re-Open the Radio." & vbNewLine & vbNewLine _
                                        & "Did you change the PC-USB Port ?" & vbNewLine _
                                        , "Com-Port Error.", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Label121.Text = "-"
                cmdOpen.Text = "Open Port"
                cmdOpen.BackColor = Color.Red
                Button13.BackColor = Color.Gainsboro
                RadioConnected = False
                Timer1.Enabled = False
                Timer2.Enabled = False
                Timer3.Enabled = False
                Timer5.Enabled = False
                Timer6.Enabled = False
                connectionstatus = getConnectionStatus()
                Label151.Text = connectionstatus.ToString()
                Label209.Text = connectionstatus.ToString()
            End If
        End If

    End Sub

    Private Sub cmdSend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim mySend2 As String

        ' The outgoing text is framed by the prefix built at load and stophex; for example, with
        ' the default ID and txtSend "12 34" it becomes "FE FE 4A E0 05 12 34 " followed by
        ' stophex.
        mySend2 = comhex + Space(1) + txtSend.Text + Space(1) + stophex

        comm.Message = mySend2
        comm.Type = CommManager.MessageType.Normal
        comm.WriteData(mySend2)

        ' The input box is cleared and refocused so the next command can be typed straight away.
        txtSend.Text = String.Empty
        txtSend.Focus()
    End Sub

    Private Sub cboBaud_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboBaud.SelectedIndexChanged
        ' These four handlers keep comm in step with the combo boxes, including the selections
        ' made by SetDefaults at load.
        comm.BaudRate = cboBaud.Text
    End Sub

    Private Sub cboParity_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboParity.SelectedIndexChanged
        comm.Parity = cboParity.Text
    End Sub

    Private Sub cboStop_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboStop.SelectedIndexChanged
        comm.StopBits = cboStop.Text
    End Sub

    Private Sub cboData_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboData.SelectedIndexChanged
        comm.DataBits = cboData.Text
    End Sub

    Private Sub ComboBox7_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox7.SelectedIndexChanged
        ' CInt throws on text that is not numeric, and a value of 0 or less makes the Interval
        ' setters throw, so only positive whole numbers are usable; one value drives all five
        ' polling timers.
        timerspeed = CInt(ComboBox7.Text)
        Timer1.Interval = timerspeed
        Timer2.Interval = timerspeed
        Timer3.Interval = timerspeed
        Timer5.Interval = timerspeed
        Timer6.Interval = timerspeed
    End Sub

End Class
End Namespace
