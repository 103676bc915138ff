Imports System.Drawing
Imports System.IO
Imports System.Reflection
Imports System.Threading
Imports WindowsApplication1

''' <summary>
''' The Icom receiver jobs, run against the receiver stand-in (stubs/Receiver) that socat puts
''' behind /dev/ttyUSB9, a port name only these tests use.
''' </summary>
Public Class IcomTests
    Implements IDisposable

    ''' <summary>
    ''' socat creates this pty name as a link, so the program's port combo must list it;
    ''' ShowConnectionView asserts that selecting it took effect.
    ''' </summary>
    Private Const Port As String = "/dev/ttyUSB9"
    Private link As Process
    ''' <summary>
    ''' Lines arrive on the process reader thread and are read on the test thread, so every access
    ''' locks the list.
    ''' </summary>
    Private ReadOnly log As New List(Of String)
    ''' <summary>
    ''' Set only by tests that start the program, so Dispose closes the form only when one was
    ''' started.
    ''' </summary>
    Private main As Form1

    Public Sub New()
        ' Climbs from the test assembly folder (bin/Debug/<framework> under tests) to the folder
        ' that holds stubs.
        Dim receiver As String = Path.GetFullPath(Path.Combine(Path.GetDirectoryName(GetType(IcomTests).Assembly.Location), "../../../../stubs/Receiver/bin/Debug/net48/Receiver.exe"))
        link = New Process()
        link.StartInfo = New ProcessStartInfo("socat", "pty,raw,echo=0,link=" & Port & " EXEC:""mono " & receiver & """") With {.UseShellExecute = False, .RedirectStandardError = True}
        ' e.Data is Nothing when the stream ends, so only real lines are stored.
        AddHandler link.ErrorDataReceived, Sub(s, e)
                                               SyncLock log
                                                   If e.Data IsNot Nothing Then log.Add(e.Data)
                                               End SyncLock
                                           End Sub
        link.Start()
        ' Without this call, after Start, the handler never fires and Logged can never find
        ' anything.
        link.BeginErrorReadLine()
        Assert.True(WaitFor(Function() Logged("ready")), "receiver stand-in did not start: " & String.Join("|", log))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If main IsNot Nothing Then CloseProgram(main, DialogResult.No)
        StopReceiver()
    End Sub

    Private Sub StopReceiver()
        If link.HasExited Then Exit Sub
        Process.Start("kill", link.Id.ToString()).WaitForExit()
        link.WaitForExit()
    End Sub

    ''' <summary>
    ''' Matches a substring anywhere in a line, so a check such as "mode AM," can pick out one part
    ''' of a longer log line.
    ''' </summary>
    Friend Function Logged(ByVal text As String) As Boolean
        SyncLock log
            Return log.Exists(Function(line) line.Contains(text))
        End SyncLock
    End Function

    Private Function Find(Of T As Control)(ByVal name As String) As T
        ' Searches nested controls and takes the first match. A name that is not found throws on
        ' the index.
        Return CType(main.Controls.Find(name, True)(0), T)
    End Function

    Private Sub Click(ByVal name As String, ByVal ParamArray answers() As DialogResult)
        Answer(Sub() Find(Of Button)(name).PerformClick(), answers)
    End Sub

    Private Function PortOpen() As Boolean
        Return Comm().comPort.IsOpen
    End Function

    Private Function Comm() As CommManager
        ' The serial port is reached only through the form's private comm field by reflection, so
        ' renaming that field breaks these helpers.
        Return CType(GetType(Form1).GetField("comm", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(main), CommManager)
    End Function

    ''' <summary>
    ''' Start (with these List 1 records in Frequency.txt), [ OPEN ], [ Connect > ... ], the
    ''' stand-in's port.
    ''' </summary>
    Private Sub ShowConnectionView(ByVal ParamArray records() As String)
        main = StartProgram()
        If records.Length > 0 Then
            ' Five header lines come before the records, and the file is written before [ OPEN ]
            ' is clicked. With no records the existing file is left as it is.
            File.WriteAllLines("Frequency.txt", {";Copyright by Sample Author, Sampletown - http://www.stationlist.example", ";", ";", ";", ";"}.Concat(records))
        End If
        Click("Button1")
        Click("Button13")
        Find(Of ComboBox)("cboPort").SelectedItem = Port
        Assert.Equal(Port, Find(Of ComboBox)("cboPort").Text)
    End Sub

    Private Sub OpenPort(ByVal ParamArray records() As String)
        ShowConnectionView(records)
        Click("cmdOpen")
        Assert.True(PortOpen())
    End Sub

    ''' <summary>A List 1 record as [ Save ] writes it: frequency, station, then the mode text.</summary>
    Private Function Record(ByVal frequency As String, ByVal station As String, ByVal mode As String) As String
        ' Right-aligns the frequency in 9 characters, then pads it to 11. For example "7050.50"
        ' becomes "  7050.50  ", then "_", the station padded to 24, "_" and the mode. A frequency
        ' longer than 9 characters makes Space throw.
        Return (Space(9 - frequency.Length) & frequency).PadRight(11) & "_" & station.PadRight(24) & "_" & mode
    End Function

    ''' <summary>[ S-Port ], the port's name, [ Confirm ] (Yes), [ Exit ].</summary>
    Private Sub SPort(ByVal name As String)
        Click("Button34")
        Find(Of TextBox)("TextBox57").Text = name
        Click("Button36", DialogResult.Yes)
        Click("Button35")
    End Sub

    ''' <summary>Picks the entry of that frequency by left click or Enter.</summary>
    Private Sub Pick(ByVal list As String, ByVal frequency As String, ByVal byKey As Boolean)
        Dim box As ListBox = Find(Of ListBox)(list)
        ' Items are trimmed before matching because Record right-aligns the frequency. First
        ' throws when no item matches.
        box.SelectedItem = box.Items.Cast(Of String)().First(Function(item) item.Trim().StartsWith(frequency))
        ' Setting SelectedItem raises no key or mouse event, so the handler is called directly:
        ' Enter for the key, or a single left click at 5,5.
        If byKey Then
            Answer(Sub() Handle(main, list & "_KeyUp", New KeyEventArgs(Keys.Enter)))
        Else
            Answer(Sub() Handle(main, list & "_MouseUp", New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0)))
        End If
    End Sub

    Private Sub SendTyped(ByVal frequency As String)
        Find(Of TextBox)("txtSend").Text = frequency
        Click("btnsendfreq")
    End Sub

    <Fact>
    Public Sub TheConnectionViewOpensAndClosesBackToTheUsersSize()
        ' Button1 is [ OPEN ] and Button13 toggles the connection view. The size before the view
        ' is the one it must return to.
        main = StartProgram()
        Click("Button1")
        Dim start As Size = main.Size
        Click("Button13")
        Click("Button13")
        Assert.Equal(start, main.Size)
        ' Setting Size in code does not raise ResizeEnd, so the handler is raised by hand to
        ' record 1000×500 as the user's size.
        main.Size = New Size(1000, 500)
        Handle(main, "Form1_ResizeEnd", EventArgs.Empty)
        Click("Button13")
        Assert.True(Find(Of Panel)("Panel2").Visible)
        ' The open view sets its own 1132×595 whatever the user's size. Closing it, by Button13 or
        ' by Label48, brings back 1000×500.
        Assert.Equal(New Size(1132, 595), main.Size)
        Click("Button13")
        Assert.False(Find(Of Panel)("Panel2").Visible)
        Assert.Equal(New Size(1000, 500), main.Size)
        Click("Button13")
        Handle(main, "Label48_Click", EventArgs.Empty)
        Assert.False(Find(Of Panel)("Panel2").Visible)
        Assert.Equal(New Size(1000, 500), main.Size)
    End Sub

    <Fact>
    Public Sub OpenPortTakesTheComboSettingsAndClosePortClosesIt()
        ShowConnectionView()
        ' The combos are set before cmdOpen, and the assertions below check that opening copies
        ' each one into the SerialPort.
        Find(Of ComboBox)("cboBaud").SelectedItem = "4800"
        Find(Of ComboBox)("cboParity").SelectedItem = "Even"
        Find(Of ComboBox)("cboStop").SelectedItem = "Two"
        Find(Of ComboBox)("cboData").SelectedItem = "7"
        Click("cmdOpen")
        Dim serial As IO.Ports.SerialPort = Comm().comPort
        Assert.True(serial.IsOpen)
        Assert.Equal(Port, serial.PortName)
        Assert.Equal(4800, serial.BaudRate)
        Assert.Equal(IO.Ports.Parity.Even, serial.Parity)
        Assert.Equal(IO.Ports.StopBits.Two, serial.StopBits)
        Assert.Equal(7, serial.DataBits)
        Assert.True(RadioConnected)
        Assert.Equal("Close Port", Find(Of Button)("cmdOpen").Text)
        Click("cmdOpen")
        Assert.False(serial.IsOpen)
        Assert.False(RadioConnected)
        Assert.Equal("Open Port", Find(Of Button)("cmdOpen").Text)
    End Sub

    <Fact>
    Public Sub APortThatCannotBeOpenedShowsTheComPortErrorAndStaysClosed()
        ShowConnectionView()
        ' With socat killed the pty link is gone, so opening fails. Exactly one message must
        ' appear, and the button, colour and Timer5 stay in their closed state.
        StopReceiver()
        Click("cmdOpen")
        Assert.StartsWith("Control the Com-Port.", Shown.Single())
        Assert.False(PortOpen())
        Assert.False(RadioConnected)
        Assert.Equal("Open Port", Find(Of Button)("cmdOpen").Text)
        Assert.Equal(Color.Gainsboro, Find(Of Button)("Button13").BackColor)
        Assert.False(main.Timer5.Enabled)
    End Sub

    <Fact>
    Public Sub TheModelSetsTheAddressEveryFrameCarries()
        OpenPort()
        ' The model picks the address that Label123 shows. Frames start FE FE, then the receiver
        ' address, then the controller address E0, then the command, here 05 for frequency.
        Find(Of ComboBox)("ComboBox6").SelectedItem = "IC-R75"
        Assert.Equal("5A", Find(Of Label)("Label123").Text)
        SendTyped("7050.5")
        Assert.StartsWith("FE FE 5A E0 05", Find(Of TextBox)("txtOut").Text)
        Assert.True(WaitFor(Function() Logged("frame for 5A ignored")))
        Find(Of ComboBox)("ComboBox6").SelectedItem = "IC-R8500"
        SendTyped("7050.5")
        Assert.True(WaitFor(Function() Logged("frequency 7050.50 kHz")))
    End Sub

    <Fact>
    Public Sub TheModeGroupsFillTheModeListAndAPickSendsItsFrame()
        OpenPort()
        ' Each mode radio button refills ComboBox1 with its group. Picking an item sends its frame
        ' at once, and txtOut shows that frame.
        Find(Of RadioButton)("fmmode").Checked = True
        Dim modes As ComboBox = Find(Of ComboBox)("ComboBox1")
        Assert.Equal({"FM", "FM Narrow", "WFM"}, modes.Items.Cast(Of String)())
        modes.SelectedItem = "FM Narrow"
        Assert.Equal("FE FE 4A E0 06 05 02 FD", Find(Of TextBox)("txtOut").Text)
        Assert.True(WaitFor(Function() Logged("mode FM Narrow")))
        Find(Of RadioButton)("cwmode").Checked = True
        modes.SelectedItem = "LSB"
        Assert.Equal("FE FE 4A E0 06 00 01 FD", Find(Of TextBox)("txtOut").Text)
        Assert.True(WaitFor(Function() Logged("mode LSB")))
        Find(Of RadioButton)("attmode").Checked = True
        modes.SelectedItem = "ATT 20 dB"
        Assert.True(WaitFor(Function() Logged("attenuator 20 dB")))
        Find(Of RadioButton)("apfmode").Checked = True
        Assert.True(WaitFor(Function() Logged("APF on")))
    End Sub

    <Fact>
    Public Sub RadioOffAsksFirst()
        OpenPort()
        Find(Of RadioButton)("radioonoff").Checked = True
        Dim modes As ComboBox = Find(Of ComboBox)("ComboBox1")
        ' With No, the question is the only message shown. The count of one "power off" line at
        ' the end proves the No pick sent nothing.
        Answer(Sub() modes.SelectedItem = "Radio off", DialogResult.No)
        Assert.Equal("Close the Radio ?", Shown.Single())
        modes.SelectedItem = "Radio on"
        Answer(Sub() modes.SelectedItem = "Radio off", DialogResult.Yes)
        Assert.True(WaitFor(Function() Logged("power off")))
        SyncLock log
            Assert.Equal(1, log.Where(Function(line) line.Contains("power off")).Count())
        End SyncLock
    End Sub

    <Fact>
    Public Sub TheStepSendsItsFrameAndSetsTheScanStep()
        OpenPort()
        Find(Of ComboBox)("cbostep").SelectedItem = "Step 2,5 KHz"
        Assert.Equal("FE FE 4A E0 10 04 FD", Find(Of TextBox)("txtOut").Text)
        ' The step choice sets both the receiver step frame and incfreq, the program's scan
        ' increment in kHz.
        Assert.Equal(2.5, incfreq)
        Assert.True(WaitFor(Function() Logged("step 2.5 kHz")))
    End Sub

    <Fact>
    Public Sub AScanStepsTheReceiverToTheEnd()
        OpenPort()
        ' A 1 kHz step from 7000 to 7002 must reach three frequencies, 7000, 7001 and 7002, so the
        ' end value is included.
        Find(Of ComboBox)("cbodelay").SelectedItem = "100"
        Find(Of ComboBox)("cbostep").SelectedItem = "Step 1 KHz"
        Find(Of TextBox)("txtscanfrom").Text = "7000"
        Find(Of TextBox)("txtscanto").Text = "7002"
        Click("Button11")
        Assert.False(scanrunning)
        For Each kHz As String In {"7000.00", "7001.00", "7002.00"}
            Assert.True(WaitFor(Function() Logged("frequency " & kHz & " kHz")), kHz)
        Next
    End Sub

    <Fact>
    Public Sub TypedFrequenciesReachTheReceiver()
        OpenPort()
        ' Typed text is taken as kHz: "7050.5" is logged as 7050.50 kHz, and "145500" as 145500.00
        ' kHz.
        SendTyped("7050.5")
        Assert.True(WaitFor(Function() Logged("frequency 7050.50 kHz")))
        SendTyped("145500")
        Assert.True(WaitFor(Function() Logged("frequency 145500.00 kHz")))
    End Sub

    <Fact>
    Public Sub AStationPickedInAListSendsItsFrequencyAndMode()
        OpenPort(Record("7050.50", "Station A", "<FM Narrow>"), Record("9420.00", "Station B", "<AM>"), Record("6070.00", "Station C", "<FM Narrow"))
        SPort(Port)
        Pick("ListBox1", "7050.50", False)
        Assert.True(WaitFor(Function() Logged("frequency 7050.50 kHz, mode FM Narrow")))
        Pick("ListBox1", "9420.00", True)
        Assert.True(WaitFor(Function() Logged("frequency 9420.00 kHz, mode AM,")))
        ' List 2 and List 4 entries are the Record text with the underscores removed.
        Find(Of ListBox)("ListBox2").Items.Add(Record("5000.25", "Station D", "<USB>").Replace("_", ""))
        Pick("ListBox2", "5000.25", False)
        Assert.True(WaitFor(Function() Logged("frequency 5000.25 kHz, mode USB")))
        Find(Of ListBox)("ListBox4").Items.Add(Record("576.00", "Station E", "<LSB>").Replace("_", ""))
        Pick("ListBox4", "576.00", True)
        Assert.True(WaitFor(Function() Logged("frequency 576.00 kHz, mode LSB")))
        Pick("ListBox1", "6070.00", False)
        Assert.Equal("Mode data like <CW Narrow> not correct in List 1 dBase. Open [Input] then L-click on ITEM and correct.", Shown.Single())
    End Sub

    <Fact>
    Public Sub AfGainSendsItsFrame()
        OpenPort()
        Dim panel As Panel = Find(Of Panel)("Panel6")
        Assert.True(panel.Visible)
        ' Label130 toggles Panel6, which the open port has already shown.
        Handle(main, "Label130_Click", EventArgs.Empty)
        Assert.False(panel.Visible)
        Handle(main, "Label130_Click", EventArgs.Empty)
        Assert.True(panel.Visible)
        Dim gain As HScrollBar = Find(Of HScrollBar)("afgain")
        ' Setting Value does not raise Scroll, so the handler is raised for each value. The last
        ' one, 45, must be the one logged.
        For Each value As Integer In {30, 45}
            gain.Value = value
            Handle(main, "afgain_Scroll", New ScrollEventArgs(ScrollEventType.ThumbTrack, value))
        Next
        Assert.True(WaitFor(Function() Logged("AF gain 45")))
    End Sub

    <Fact>
    Public Sub WithAnotherSPortAStationPickWarnsAndClosesThePort()
        OpenPort(Record("7050.50", "Station A", "<AM>"))
        ' A mismatched S-Port turns the pick into a warning and a closed port. Restoring the port
        ' and reopening gives a pick with no message.
        SPort("/dev/ttyUSB0")
        Pick("ListBox1", "7050.50", False)
        Assert.Contains("If the Port:  /dev/ttyUSB0  is not the one connecting to your Icom Radio", Shown.Single())
        Assert.False(PortOpen())
        Assert.Equal("Open Port", Find(Of Button)("cmdOpen").Text)
        SPort(Port)
        Click("cmdOpen")
        Pick("ListBox1", "7050.50", False)
        Assert.Empty(Shown)
        Assert.True(WaitFor(Function() Logged("frequency 7050.50 kHz")))
    End Sub

    <Fact>
    Public Sub EladModeShowsTheReceiversFrequencyModeAndSMeter()
        OpenPort()
        SendTyped("7050.5")
        Find(Of RadioButton)("fmmode").Checked = True
        Click("Button31")
        ' The frequency box uses the current culture's N2 format, so the expected text is built
        ' the same way.
        Assert.True(WaitFor(Function() Find(Of TextBox)("TextBox51").Text = (7050.5).ToString("N2") And Find(Of TextBox)("TextBox53").Text = "FM"))
        ' With the S-meter at 187 the bar reaches the middle pixel, which is yellow, but not the
        ' right edge, which is still black.
        Assert.True(WaitFor(Function() smetervalue = 11 * 17))
        Dim meter As Panel = Find(Of Panel)("SMeter")
        Dim picture As New Bitmap(meter.Width, meter.Height)
        meter.DrawToBitmap(picture, New Rectangle(0, 0, meter.Width, meter.Height))
        Assert.Equal(Color.Yellow.ToArgb(), picture.GetPixel(meter.Width \ 2, meter.Height \ 2).ToArgb())
        Assert.Equal(Color.Black.ToArgb(), picture.GetPixel(meter.Width - 3, meter.Height \ 2).ToArgb())
        ' With the radio off the S-meter reads 0 each time, and the frequency reading (Timer5)
        ' goes on between the reads.
        Find(Of RadioButton)("radioonoff").Checked = True
        Answer(Sub() Find(Of ComboBox)("ComboBox1").SelectedItem = "Radio off", DialogResult.Yes)
        Assert.True(WaitFor(Function() smetervalue = 0))
        ' Waits 500 ms whatever happens, then checks that Timer5 is running again between S-meter
        ' reads.
        Dim settled As Date = Now.AddMilliseconds(500)
        WaitFor(Function() Now > settled)
        Assert.True(WaitFor(Function() main.Timer5.Enabled))
    End Sub

    <Fact>
    Public Sub EladWithOmniRigTunesTheRigToTheReceiversFrequencyAndMode()
        OpenPort()
        SendTyped("7050.5")
        Find(Of RadioButton)("fmmode").Checked = True
        ' The port is closed while Omni-Rig connects (Button32, answered Yes), then reopened
        ' before ELAD is started with Button31.
        Click("cmdOpen")
        Answer(Sub() Handle(main, "Button32_MouseUp", New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0)), DialogResult.Yes)
        Assert.True(omnirigstatusOK)
        Click("cmdOpen")
        Click("Button31")
        Assert.True(WaitFor(Function()
                                ' getrigfreq is called on every try so that omnifreq is refreshed.
                                ' 7050.5 kHz is read back as the Hz string "7050500".
                                F9.getrigfreq()
                                Return omnifreq = "7050500"
                            End Function))
        F9.ReadOmnirigMode()
        Assert.Equal("FM", omnirigmode)
        ' Omni-Rig stays open while the ELAD link is; the clock (Timer4) runs on.
        Answer(Sub() Handle(main, "Button32_MouseUp", New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0)))
        Assert.Equal("The [ELAD SW2 / DUO] connection must be closed before disconnecting Omni-Rig.", Shown.Single())
        Assert.True(main.Timer4.Enabled)
    End Sub

    <Fact>
    Public Sub EladWithThePortClosedShowsItsMessageAndStaysOff()
        main = StartProgram()
        Click("Button1")
        ' Button31 with no open port must show the message and leave eladsd2, the button Tag and
        ' Timer5 untouched.
        Click("Button31")
        Assert.Equal("When the Elad connection is selected, the Virtual Com-Port must be selected first. [ Open Port ] > [ ELAD SW2 / DUO ].", Shown.Single())
        Assert.False(eladsd2)
        Assert.Equal(0, Find(Of Button)("Button31").Tag)
        Assert.False(main.Timer5.Enabled)
    End Sub

    <Fact>
    Public Sub TheSpeedSetsThePollingInterval()
        main = StartProgram()
        ' ComboBox7 sets the interval of these five polling timers. Timer4, the clock, is not one
        ' of them.
        Find(Of ComboBox)("ComboBox7").SelectedItem = "120"
        For Each timer As System.Windows.Forms.Timer In {main.Timer1, main.Timer2, main.Timer3, main.Timer5, main.Timer6}
            Assert.Equal(120, timer.Interval)
        Next
    End Sub

End Class
