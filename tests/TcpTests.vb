Imports System.Diagnostics
Imports System.Drawing
Imports System.Net
Imports System.Net.Sockets
Imports WindowsApplication1

''' <summary>
''' The TCP view against the SW2 stand-in (stubs/SW2), which each test starts on a free port and
''' stops at its end. The stand-in writes each command it reads to its console; the tests read that.
''' </summary>
Public Class TcpTests

    ''' <summary>
    ''' Lines the SW2 process writes to its output. The OutputDataReceived handler adds them on
    ''' another thread while Got reads them on the test thread, which is why both sides lock this
    ''' list.
    ''' </summary>
    Private ReadOnly received As New List(Of String)
    Private sw2 As Process
    ''' <summary>
    ''' Picked per test by FreePort. Connect types it into the form, and the extra TcpClient in some
    ''' tests dials it too.
    ''' </summary>
    Private port As Integer

    ''' <summary>
    ''' Binding to port 0 lets the OS choose an unused port. The listener is stopped at once, so the
    ''' port is free again when SW2 is started on it right after.
    ''' </summary>
    Private Shared Function FreePort() As Integer
        Dim probe As New TcpListener(IPAddress.Loopback, 0)
        probe.Start()
        FreePort = CType(probe.LocalEndpoint, IPEndPoint).Port
        probe.Stop()
    End Function

    Private Sub StartSW2()
        port = FreePort()
        ' SW2.exe is looked up beside the test assembly, not in the current folder, because
        ' StartProgram moves the current folder to a new temp folder on each start.
        Dim exe As String = IO.Path.Combine(IO.Path.GetDirectoryName(GetType(TcpTests).Assembly.Location), "SW2.exe")
        ' The port number goes to SW2 as its only argument. BeginOutputReadLine needs
        ' RedirectStandardOutput, and redirection needs UseShellExecute False.
        sw2 = Process.Start(New ProcessStartInfo("mono", """" & exe & """ " & port) With {.UseShellExecute = False, .RedirectStandardOutput = True})
        AddHandler sw2.OutputDataReceived, Sub(s, e)
                                               SyncLock received
                                                   ' A Nothing line marks the end of the stream, so it
                                                   ' is not added.
                                                   If e.Data IsNot Nothing Then received.Add(e.Data)
                                               End SyncLock
                                           End Sub
        ' Asynchronous reading starts only after the handler is attached, so no early line is
        ' missed.
        sw2.BeginOutputReadLine()
        ' Returning only after SW2 reports it is listening keeps Connect from dialing a port
        ' nobody accepts on yet. StartSW2 must therefore run before Connect.
        Assert.True(WaitFor(Function() Got("SW2 stand-in listening")))
    End Sub

    ''' <summary>True once the stand-in has written a line that starts with text.</summary>
    Private Function Got(ByVal text As String) As Boolean
        SyncLock received
            Return received.Exists(Function(line) line.StartsWith(text))
        End SyncLock
    End Function

    ''' <summary>Opens the TCP view and connects as the user does: 127.0.0.1, the port, [ Connect ].</summary>
    Private Sub Connect(ByVal main As Form1)
        ' Button33 toggles the TCP view: this click shows it, and a later click in a test hides it
        ' again while the link stays up.
        main.Button33.PerformClick()
        main.txtAddress.Text = "127.0.0.1"
        main.txtPort.Text = port.ToString
        main.btnListener.PerformClick()
        ' The click only starts connecting; tcprunning is set later, so Connect waits on that flag
        ' rather than assuming the link is up.
        Assert.True(WaitFor(Function() tcprunning))
    End Sub

    ''' <summary>
    ''' Stops polling and the stand-in first, so the reads the program left waiting end while its
    ''' form still stands; then closes the program and the small click window (Form2).
    ''' </summary>
    Private Sub Finish(ByVal main As Form1)
        ' Timer5 drives the polling reads. Stopping it before SW2 is killed means no new read
        ' starts against a dead link.
        main.Timer5.Enabled = False
        Settle()
        ' sw2 stays Nothing in the test that never starts SW2, and it may already have exited.
        If sw2 IsNot Nothing AndAlso Not sw2.HasExited Then
            sw2.Kill()
            sw2.WaitForExit()
        End If
        ' A second pause lets the reads that fail when SW2 dies finish while Form1 still exists.
        Settle()
        CloseProgram(main)
        ' ToList takes a copy because closing a window changes Application.OpenForms during the
        ' loop.
        For Each window As Form In Application.OpenForms.Cast(Of Form).ToList()
            If TypeOf window Is Form2 Then window.Close()
        Next
    End Sub

    Private Shared Sub Settle()
        ' A fixed pause of 400 ms that keeps pumping messages. The condition can only come true
        ' with time, so WaitFor's result is not checked.
        Dim settled As Date = Now.AddMilliseconds(400)
        WaitFor(Function() Now > settled)
    End Sub

    <Fact>
    Public Sub TheTcpViewConnectsAndDisconnects()
        StartSW2()
        Dim main As Form1 = StartProgram()
        Try
            Connect(main)
            ' Once connected, the view shows Panel9, reports the link in txtMessage and Label131,
            ' sets the status number Label151 to 1 and turns Button33 red.
            Assert.True(main.Panel9.Visible)
            Assert.True(WaitFor(Function() main.txtMessage.Text.Contains("You are connected.")))
            Assert.Equal("TCP Connection > RX2 is active.", main.Label131.Text)
            Assert.Equal("1", main.Label151.Text)
            Assert.Equal(Color.Red, main.Button33.BackColor)

            ' btnClose asks a question before disconnecting. Yes is the queued answer, and its
            ' text is the first entry of Shown.
            Answer(Sub() main.btnClose.PerformClick(), DialogResult.Yes)
            Assert.Contains("Before close the SW2/DUO Software", Shown(0))
            Assert.False(tcprunning)
            Assert.Contains("Disconnected !", main.txtMessage.Text)
            Assert.Equal("0", main.Label151.Text)
            ' SW2 logs the disconnect on its side, which shows the socket was really closed.
            Assert.True(WaitFor(Function() Got("disconnected")))

            main.Button33.PerformClick()
            Assert.False(main.Panel9.Visible)
        Finally
            Finish(main)
        End Try
    End Sub

    <Fact>
    Public Sub SendTakesAFrequencyOrACommandAndTheRequestLabelsFillTheInput()
        StartSW2()
        Dim main As Form1 = StartProgram()
        Try
            Connect(main)
            ' Button39 sets StopTcp and turns red. With polling held, replies to the manual sends
            ' below are not taken by poll reads.
            main.Button39.PerformClick()
            Assert.True(StopTcp)
            Assert.Equal(Color.Red, main.Button39.BackColor)

            ' A command goes out as typed. Each send arms one read: the first reply ends it,
            ' [ Receive ] reads the next.
            main.eladfreqinput.Text = "SR01;FS01;"
            ' Two commands in one send: the armed read ends at the first reply, SR011;, and
            ' btnReceive then reads the FS reply.
            main.btntcpSend.PerformClick()
            Assert.True(WaitFor(Function() main.txtMessage.Text.StartsWith("SR011;")))
            main.btnReceive.PerformClick()
            Assert.True(WaitFor(Function() main.txtMessage.Text.EndsWith("FS0100000002500;")))

            ' Plain numbers are kHz: 7100.5 becomes 7100500 Hz, padded to eleven digits
            ' (00007100500) and prefixed with CF01 and closed with a semicolon.
            main.eladfreqinput.Text = "7100.5"
            main.btntcpSend.PerformClick()
            Assert.True(WaitFor(Function() Got("CF0100007100500;")))
            ' The check against too high a frequency runs within the click, so the message is
            ' asserted without waiting.
            main.eladfreqinput.Text = "123456789"
            main.btntcpSend.PerformClick()
            Assert.Contains("The frequency is too high", main.txtMessage.Text)
            main.eladfreqinput.Text = "7100"
            main.btntcpSend.PerformClick()
            Assert.True(WaitFor(Function() Got("CF0100007100000;")))

            ' Label147 puts the frequency request CF01; into the input. The reply carries 7100
            ' kHz, the frequency set by the send just before.
            Handle(main, "Label147_Click", EventArgs.Empty)
            Assert.Equal("CF01;", main.eladfreqinput.Text)
            main.btntcpSend.PerformClick()
            Assert.True(WaitFor(Function() main.txtMessage.Text = "CF0100007100000;"))

            ' Label149 fills in the mode request. The reply MD015; is shown followed by the mode's
            ' name.
            Handle(main, "Label149_Click", EventArgs.Empty)
            main.btntcpSend.PerformClick()
            Assert.True(WaitFor(Function() main.txtMessage.Text = "MD015; = AM"))

            ' Label148 fills in the lock request, and the reply is shown with its wording.
            Handle(main, "Label148_Click", EventArgs.Empty)
            main.btntcpSend.PerformClick()
            Assert.True(WaitFor(Function() main.txtMessage.Text = "LF010; RX2 is Un-Locked"))

            ' Setting MD0113; and then asking again shows that the mode request reports what SW2
            ' now holds, as CW NW.
            main.eladfreqinput.Text = "MD0113;"
            main.btntcpSend.PerformClick()
            Handle(main, "Label149_Click", EventArgs.Empty)
            main.btntcpSend.PerformClick()
            Assert.True(WaitFor(Function() main.txtMessage.Text = "MD0113; = CW NW"))

            ' Two answers that come in before the form reads either each keep their own text.
            Dim seen As New List(Of String)
            ' TextChanged records every text the box takes, so both answers can be checked even
            ' when the second replaces the first.
            AddHandler main.txtMessage.TextChanged, Sub() seen.Add(main.txtMessage.Text)
            For Each request As String In {"CF01;", "LF01;"}
                main.eladfreqinput.Text = request
                main.btntcpSend.PerformClick()
                ' Sleep blocks the UI thread, so both replies reach the program before the form
                ' pumps messages again.
                Threading.Thread.Sleep(500)
            Next
            Assert.True(WaitFor(Function() seen.Contains("LF010; RX2 is Un-Locked")))
            Assert.Contains("CF0100007100000;", seen)

            ' A second click clears StopTcp, and the polling timer runs again.
            main.Button39.PerformClick()
            Assert.False(StopTcp)
            Assert.True(main.Timer5.Enabled)
        Finally
            Finish(main)
        End Try
    End Sub

    <Fact>
    Public Sub AScanWithTheEladOptionSendsEachFrequencyToTheSw2()
        StartSW2()
        Dim main As Form1 = StartProgram()
        Try
            Answer(Sub() main.Button1.PerformClick())
            Connect(main)
            ' The TCP view is hidden again while the link stays up, and Button13 leads to the scan
            ' controls.
            main.Button33.PerformClick()
            main.Button13.PerformClick()
            main.cbodelay.SelectedItem = "100"
            main.cbostep.SelectedItem = "Step 1 KHz"
            ' Ticking the option shows a message box, answered with OK.
            Answer(Sub() main.cbxscanelad.Checked = True)
            ' From 7000 to 7002 in 1 kHz steps gives three frequencies, each sent as CF01 plus
            ' eleven-digit Hz, for example 7001 to 00007001000.
            main.txtscanfrom.Text = "7000"
            main.txtscanto.Text = "7002"
            Answer(Sub() main.Button11.PerformClick())
            For Each hz As String In {"00007000000", "00007001000", "00007002000"}
                Assert.True(WaitFor(Function() Got("CF01" & hz & ";")), hz)
            Next
        Finally
            Finish(main)
        End Try
    End Sub

    <Fact>
    Public Sub PollingShowsTheSw2FrequencyAndMode()
        StartSW2()
        Dim main As Form1 = StartProgram()
        Try
            Connect(main)
            main.Button33.PerformClick()
            ' Polling shows SW2's starting frequency, 10000 kHz, and mode AM. The expected text
            ' uses N2 with the current culture, as the form formats it.
            Assert.True(WaitFor(Function() main.TextBox51.Text = (10000.0).ToString("N2") And main.TextBox53.Text = "AM"))
            ' The poll commands show in SW2's log, including LF011;.
            Assert.True(Got("LF011;"))
            ' A second client changes the mode straight on SW2, and the next poll must carry CW NW
            ' into TextBox53. The 7 is the byte length of MD0113;.
            Using other As New TcpClient("127.0.0.1", port)
                other.GetStream().Write(System.Text.Encoding.ASCII.GetBytes("MD0113;"), 0, 7)
                Assert.True(WaitFor(Function() main.TextBox53.Text = "CW NW"))
            End Using
        Finally
            Finish(main)
        End Try
    End Sub

    <Fact>
    Public Sub TheRxSelectionSwitchesTheCommandsAndActivatesTheChosenRx()
        StartSW2()
        Dim main As Form1 = StartProgram()
        Try
            Connect(main)
            main.Button33.PerformClick()
            ' Label207 opens the receiver choice in Panel11.
            Handle(main, "Label207_Click", EventArgs.Empty)
            Assert.True(main.Panel11.Visible)
            main.ComboBox9.Text = "RX3"
            ' Choosing RX3 and Button40 sends SR021; and shows RX3 on Label207.
            main.Button40.PerformClick()
            Assert.True(WaitFor(Function() Got("SR021;")))
            Assert.Equal("RX3", main.Label207.Text)
            ' After Button41 closes the panel, the lock and frequency commands use 02 where they
            ' used 01.
            main.Button41.PerformClick()
            Assert.False(main.Panel11.Visible)
            Assert.True(WaitFor(Function() Got("LF021;")))
            Assert.True(WaitFor(Function() Got("CF02;")))

            ' Button42 toggles Panel11: the first call shows it, the second hides it.
            Handle(main, "Button42_Click", EventArgs.Empty)
            Assert.True(main.Panel11.Visible)
            Handle(main, "Button42_Click", EventArgs.Empty)
            Assert.False(main.Panel11.Visible)
        Finally
            Finish(main)
        End Try
    End Sub

    <Fact>
    Public Sub AStationPickedWhileTcpRunsSendsItsFrequencyAndMode()
        StartSW2()
        Dim main As Form1 = StartProgram()
        Try
            Connect(main)
            main.Button33.PerformClick()
            ' A list line holds the frequency in kHz, the name and the mode in angle brackets.
            ' 14230.00 becomes CF0100014230000;, and USB goes out as MD013;.
            main.ListBox1.Items.Add("  14230.00 Test Station            <USB>")
            main.ListBox1.SelectedIndex = 0
            Answer(Sub() Handle(main, "ListBox1_MouseUp", New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0)))
            Assert.True(WaitFor(Function() Got("CF0100014230000;") And Got("MD013;")))
            Assert.True(WaitFor(Function() main.TextBox51.Text = (14230.0).ToString("N2") And main.TextBox53.Text = "USB"))
            ' A whole number in the frequency field is kHz too, in List 1 and in List 3.
            main.ListBox1.Items.Add("    14235  Whole Station           <USB>")
            main.ListBox1.SelectedItem = "    14235  Whole Station           <USB>"
            Answer(Sub() Handle(main, "ListBox1_MouseUp", New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0)))
            Assert.True(WaitFor(Function() Got("CF0100014235000;")))
            ' List 3 is reached both by the Enter key and by a mouse click, and each sends its own
            ' frequency.
            main.ListBox4.Items.AddRange({"     9650  Saved Whole", "     9655  Saved Whole"})
            main.ListBox4.SelectedItem = "     9650  Saved Whole"
            Answer(Sub() Handle(main, "ListBox4_KeyUp", New KeyEventArgs(Keys.Enter)))
            Assert.True(WaitFor(Function() Got("CF0100009650000;")))
            main.ListBox4.SelectedItem = "     9655  Saved Whole"
            Answer(Sub() Handle(main, "ListBox4_MouseUp", New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0)))
            Assert.True(WaitFor(Function() Got("CF0100009655000;")))
        Finally
            Finish(main)
        End Try
    End Sub

    <Fact>
    Public Sub TheStatusNumberOpensItsGuideAndAsksForTheStep()
        StartSW2()
        Dim main As Form1 = StartProgram()
        Try
            Connect(main)
            ' Clicking the status number opens its guide in Panel10 with the TCP text. The step
            ' comes back from SW2 later, so Label201 is awaited; the expected text uses the
            ' current culture's decimal sign.
            Handle(main, "Label151_Click", EventArgs.Empty)
            Assert.True(main.Panel10.Visible)
            Assert.Equal("1", main.Label159.Text)
            Assert.Equal("3", main.Label199.Text)
            Assert.Contains("with (TCP)", main.TextBox58.Text)
            Assert.True(WaitFor(Function() main.Label201.Text = (2.5).ToString & " KHz"))

            ' Label180 sets Label199 to 1, Label179 closes the guide, and Label209 opens it again.
            Handle(main, "Label180_Click", EventArgs.Empty)
            Assert.Equal("1", main.Label199.Text)
            Handle(main, "Label179_Click", EventArgs.Empty)
            Assert.False(main.Panel10.Visible)
            Handle(main, "Label209_Click", EventArgs.Empty)
            Assert.True(main.Panel10.Visible)
        Finally
            Finish(main)
        End Try
    End Sub

    <Fact>
    Public Sub IcomSwitchesOnWithTheSerialPortAndSendsTheSw2FrequencyToTheIcom()
        StartSW2()
        ' Using disposes the IcomTests receiver even when an assert fails. Finish runs first,
        ' inside it.
        Using receiver As New IcomTests()
            Dim main As Form1 = StartProgram()
            Try
                Answer(Sub() main.Button1.PerformClick())
                Connect(main)
                ' Before the serial port is open, Button29 refuses with exactly one message box,
                ' which Single checks.
                Answer(Sub() main.Button29.PerformClick())
                Assert.Equal("TCP + (Icom) the COM/SerialPort (RS-232) (COM1....) must be connected.", Shown.Single())

                main.Button33.PerformClick()
                ' Polling has read the SW2's frequency before the Icom's port opens.
                Assert.True(WaitFor(Function() main.TextBox51.Text = (10000.0).ToString("N2")))
                main.Button13.PerformClick()
                CType(main.Controls.Find("cboPort", True)(0), ComboBox).SelectedItem = "/dev/ttyUSB9"
                Answer(Sub() Handle(main, "cmdOpen_Click", EventArgs.Empty))
                Assert.True(RadioConnected)
                main.TextBox57.Text = "/dev/ttyUSB9"
                ' The same port name in TextBox57 and a Yes to Button36's question come before
                ' forwarding is switched on.
                Answer(Sub() Handle(main, "Button36_Click", EventArgs.Empty), DialogResult.Yes)
                main.Button33.PerformClick()
                ' Now Button29 shows no message box and sets SendSW2FreqToIcom.
                Answer(Sub() main.Button29.PerformClick())
                Assert.Empty(Shown)
                Assert.True(SendSW2FreqToIcom)
                ' Switched on, it tunes the Icom to the frequency the SW2 is already on.
                Assert.True(WaitFor(Function() receiver.Logged("frequency 10000.00 kHz")))
                ' Another client of the SW2 moves its frequency; the Icom follows.
                Using other As New TcpClient("127.0.0.1", port)
                    ' The 16 is the byte length of CF0100009650000;.
                    other.GetStream().Write(System.Text.Encoding.ASCII.GetBytes("CF0100009650000;"), 0, 16)
                    Assert.True(WaitFor(Function() receiver.Logged("frequency 9650.00 kHz")))
                End Using
                ' Holding polling while forwarding runs is refused with a message, so forwarding
                ' is switched off first with Button29.
                Answer(Sub() main.Button39.PerformClick())
                Assert.Equal("Close the [ < Icom ] + [ > SW2 ] Button.", Shown.Single())
                main.Button29.PerformClick()
                Assert.False(SendSW2FreqToIcom)
                Answer(Sub() Handle(main, "cmdOpen_Click", EventArgs.Empty))
            Finally
                Finish(main)
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub Sw2SwitchesOnWithOmniRigAndSendsTheRadiosFrequencyAndModeToTheSw2()
        StartSW2()
        Dim main As Form1 = StartProgram()
        Try
            Answer(Sub() main.Button1.PerformClick())
            Connect(main)
            ' Before OmniRig is active, Button37 refuses with one message box.
            Answer(Sub() main.Button37.PerformClick())
            Assert.Equal("TCP AND OmniRig must be ON-Line / Active.", Shown.Single())

            main.Button33.PerformClick()
            Assert.True(WaitFor(Function() main.TextBox51.Text = (10000.0).ToString("N2")))
            ' Omni-Rig opened while TCP polls tunes the rig to the frequency the SW2 is on.
            Answer(Sub() Handle(main, "Button32_MouseUp", New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0)), DialogResult.Yes)
            Assert.True(WaitFor(Function()
                                    F9.getrigfreq()
                                    Return omnifreq = "10000000"
                                End Function))
            main.Button33.PerformClick()
            ' With OmniRig active, Button37 shows no message box and turns red.
            Answer(Sub() main.Button37.PerformClick())
            Assert.Empty(Shown)
            Assert.Equal(Color.Red, main.Button37.BackColor)
            main.Button33.PerformClick()
            main.Button13.PerformClick()
            ' The radio's mode from the mode box, and Manual Freq input in kHz, go to the SW2; its
            ' replies do not tune the radio back.
            CType(main.Controls.Find("cwmode", True)(0), RadioButton).Checked = True
            main.ComboBox1.SelectedItem = "LSB"
            ' Each kHz value goes out as CF010000 plus the value plus 000; for example, 7050
            ' becomes CF0100007050000;. After Settle, the rig must still hold the typed value, so
            ' replies from SW2 did not tune it back.
            For Each khz As String In {"7050", "7100"}
                main.txtSend.Text = khz
                CType(main.Controls.Find("btnsendfreq", True)(0), Button).PerformClick()
                Assert.True(WaitFor(Function() Got("CF010000" & khz & "000;")), khz)
                Settle()
                F9.getrigfreq()
                Assert.Equal(khz & "000", omnifreq)
            Next
            ' The mode set by the mode box and the radio button reaches SW2 as MD014;.
            Assert.True(WaitFor(Function() Got("MD014;")))
            main.Button33.PerformClick()
            main.Button37.PerformClick()
            ' A second press of Button37 turns sendfinetunedfreqtosw2 off.
            Assert.False(sendfinetunedfreqtosw2)
        Finally
            Finish(main)
        End Try
    End Sub

    <Fact>
    Public Sub WithoutALinkTheTcpButtonsSayWhatIsMissing()
        ' A free port with no SW2 on it, so every TCP step below runs without a link.
        port = FreePort()
        Dim main As Form1 = StartProgram()
        Try
            main.Button33.PerformClick()
            main.btnReceive.PerformClick()
            Assert.Contains("TCP is not connected. Start the Server first.", main.txtMessage.Text)
            main.eladfreqinput.Text = "7100"
            main.btntcpSend.PerformClick()
            Assert.Contains("Connection failed. Server must be connected first.", main.txtMessage.Text)
            ' The handler is called directly, and its single message box is captured.
            Answer(Sub() Handle(main, "Button40_Click", EventArgs.Empty))
            Assert.Equal("TCP is not connected.", Shown.Single())

            main.txtAddress.Text = "127.0.0.1"
            main.txtPort.Text = port.ToString
            main.btnListener.PerformClick()
            ' The failure is reported only after the connection attempt ends, so it is awaited.
            ' tcprunning stays False and the status number stays 0.
            Assert.True(WaitFor(Function() main.txtMessage.Text.Contains("Connection Failed. Server must be opened first.")))
            Assert.False(tcprunning)
            Assert.Equal("0", main.Label151.Text)
        Finally
            Finish(main)
        End Try
    End Sub

End Class
