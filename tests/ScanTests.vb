Imports System.IO
Imports WindowsApplication1

''' <summary>Scanning through Omni-Rig: GroupBox1 on the [ Connect > ] view (Panel2).</summary>
Public Class ScanTests

    ''' <summary>
    ''' [ OPEN ], [ Connect > ] and [ OMNI-Rig ] (Yes, then the rig's two messages), then the
    ''' smallest delay and a 1 KHz step. Stations given go into Frequency.txt (List 1) and
    ''' SavedRec.txt (List 3) first.
    ''' </summary>
    Private Shared Function StartWithOmniRig(ByVal ParamArray stations() As String) As Form1
        ' The program starts first, so the files written below replace those it put in place, and
        ' OPEN then reads them.
        Dim main As Form1 = StartProgram()
        ' Without stations, the shipped lists stay. With them, List 1 gets one station at 9500 kHz
        ' behind five header lines, and List 3 gets the given rows.
        If stations.Length > 0 Then
            File.WriteAllLines("Frequency.txt", {";Copyright by Sample Author, Sampletown - http://www.stationlist.example", ";", ";", ";", ";", "   9500.00 List One Radio"})
            File.WriteAllLines("SavedRec.txt", stations)
        End If
        ' The order matters. OPEN loads the lists, Connect shows the scan view, and then the
        ' Omni-Rig left click, answered Yes, brings the rig on-line.
        Answer(Sub() main.Button1.PerformClick())
        Answer(Sub() main.Button13.PerformClick())
        Answer(Sub() MouseUp(main.Button32, MouseButtons.Left), DialogResult.Yes)
        Assert.True(omnirigstatusOK)
        ' The smallest delay and the 1 kHz step keep each scan short.
        main.cbodelay.SelectedItem = "100"
        main.cbostep.SelectedItem = "Step 1 KHz"
        Return main
    End Function

    ''' <summary>Clicks [ Start Scanning ]; returns what the frequency display showed at each step.</summary>
    Private Shared Function Scan(ByVal main As Form1, ByVal scanFrom As String, ByVal scanTo As String) As List(Of String)
        Dim seen As New List(Of String)
        ' The handler sees each change of the frequency display. It is removed after the click, so
        ' later changes are not recorded.
        Dim record As EventHandler = Sub() seen.Add(main.TextBox51.Text)
        main.txtscanfrom.Text = scanFrom
        main.txtscanto.Text = scanTo
        AddHandler main.TextBox51.TextChanged, record
        ' The click returns only once the scan is over, so the run flag and the hidden Stop button
        ' can be checked right after.
        Answer(Sub() main.Button11.PerformClick())
        RemoveHandler main.TextBox51.TextChanged, record
        Assert.False(scanrunning)
        Assert.False(main.Button9.Visible)
        Return seen
    End Function

    ''' <summary>
    ''' This is the same N2 current-culture format the display uses, so the values compare as text.
    ''' </summary>
    Private Shared Function Shows(ByVal ParamArray kHz() As Double) As String()
        Return kHz.Select(Function(f) f.ToString("N2")).ToArray()
    End Function

    <Fact>
    Public Sub StartScanningStepsTheRigToTheEnd()
        Dim main As Form1 = StartWithOmniRig()
        Try
            Dim seen As List(Of String) = Scan(main, "7000", "7002")
            ' The scan stops once a sent frequency has passed the end.
            Assert.Equal(Shows(7000, 7001, 7002), seen.Take(3))
            Assert.InRange(seen.Count, 3, 4)
            ' The rig ends on the last shown frequency, and getrigfreq reads it in Hz; for
            ' example, "7002.00" becomes 7002000.
            F9.getrigfreq()
            Assert.Equal(CDbl(seen.Last()) * 1000, CDbl(omnifreq))
        Finally
            CloseProgram(main)
        End Try
    End Sub

    <Fact>
    Public Sub StopEndsTheScanAndItsRepeats()
        Dim main As Form1 = StartWithOmniRig()
        Try
            ' Button12 turns Repeat on and shows its count box, TextBox15.
            main.Button12.PerformClick()
            Assert.True(main.TextBox15.Visible)
            ' The user clicks [ Stop ] while the second frequency is tuned.
            AddHandler main.TextBox51.TextChanged, Sub() If main.TextBox51.Text = Shows(7001)(0) Then main.BeginInvoke(Sub() main.Button9.PerformClick())
            ' BeginInvoke posts the Stop click, so it runs from the message loop while the scan
            ' waits, not inside the text change. The scan then ends at 7001 and Repeat is turned
            ' off.
            Dim seen As List(Of String) = Scan(main, "7000", "7100")
            Assert.Equal(Shows(7000, 7001), seen)
            Assert.False(repeatscan)
            Assert.Equal("Stop", main.Button9.Text)
        Finally
            CloseProgram(main)
        End Try
    End Sub

    <Fact>
    Public Sub ClosingDuringAScanStopsItAndClosesAsAtAnyTime()
        Dim main As Form1 = StartWithOmniRig()
        Try
            AddHandler main.TextBox51.TextChanged, Sub() If main.TextBox51.Text = Shows(7001)(0) Then main.BeginInvoke(Sub() main.Close())
            ' Closing mid-scan ends the scan at 7001, takes the rig off-line, and still writes
            ' LastLoc1.txt as a normal close does.
            Assert.Equal(Shows(7000, 7001), Scan(main, "7000", "7100"))
            Assert.False(omnirigstatusOK)
            Assert.True(File.Exists("LastLoc1.txt"))
        Finally
            ' The form may already be disposed after closing itself.
            If Not main.IsDisposed Then CloseProgram(main)
        End Try
    End Sub

    <Fact>
    Public Sub RepeatRunsThatManyPassesThenIsOff()
        Dim main As Form1 = StartWithOmniRig("   7100.00 Saved One", "  15400.00 Saved Two")
        Try
            ' List 3 is put in view. With "Scan the List" checked, the scan takes its rows while
            ' the limit fields are left empty.
            MouseUp(main.Button5, MouseButtons.Left)
            main.Button12.PerformClick()
            main.TextBox15.Text = "3"
            main.cbxscandb.Checked = True
            Dim pass() As String = Shows(7100, 15400)
            ' The scan makes three passes over the two rows with no message, and the Repeat button
            ' turns brown once the count is used up.
            Assert.Equal(pass.Concat(pass).Concat(pass), Scan(main, "", ""))
            Assert.Empty(Shown)
            Assert.Equal(Drawing.Color.Brown, main.Button12.BackColor)
            ' Repeat is off again, as the button shows: the next start runs one pass.
            Assert.Equal(Shows(7000, 7001, 7002), Scan(main, "7000", "7001"))
        Finally
            CloseProgram(main)
        End Try
    End Sub

    <Fact>
    Public Sub InterruptShowsEachTunedFrequency()
        Dim main As Form1 = StartWithOmniRig()
        Try
            ' Each tuned frequency, the one past the end included, is shown as a message in dot
            ' form, and the option is cleared after the run.
            main.cbxinterruptscan.Checked = True
            Dim seen As List(Of String) = Scan(main, "7000", "7001")
            Assert.Equal(Shows(7000, 7001, 7002), seen)
            Assert.Equal({"7000.00", "7001.00", "7002.00"}, Shown)
            Assert.False(main.cbxinterruptscan.Checked)
        Finally
            CloseProgram(main)
        End Try
    End Sub

    <Fact>
    Public Sub ScanTheListTunesTheListTheListBoxNames()
        ' A whole number in the frequency field is kHz as well.
        Dim main As Form1 = StartWithOmniRig("   7100.00 Saved One  <AM>", "   7100.00 Saved Twin", "  15400    Saved Two  <USB>")
        Try
            MouseUp(main.Button5, MouseButtons.Left)
            Assert.Equal("3", main.TextBox13.Text)
            main.cbxscandb.Checked = True
            Assert.Equal(Shows(7100, 15400), Scan(main, "", ""))
            F9.ReadOmnirigMode()
            Assert.Equal("USB", omnirigmode)
            Assert.False(main.cbxscandb.Checked)
        Finally
            CloseProgram(main)
        End Try
    End Sub

    <Fact>
    Public Sub WrongLimitsAndAnEmptyListShowTheirMessageAndTuneNothing()
        Dim main As Form1 = StartWithOmniRig()
        Try
            ' With Repeat on, the limits message comes once, not once a pass.
            main.Button12.PerformClick()
            ' Reversed limits tune nothing, and Repeat is off afterwards.
            Assert.Empty(Scan(main, "7002", "7000"))
            Assert.Equal({"Check Frequency limits from > to." & vbCrLf & vbCrLf & "Check the ""[ ] Scan the List"" Option."}, Shown)
            Assert.False(repeatscan)
            main.cbxscandb.Checked = True
            ' An emptied List 1 gives the load hint instead of a scan.
            main.ListBox1.Items.Clear()
            Assert.Empty(Scan(main, "", ""))
            Assert.Equal({"Select the [Open] Button and load the dBase."}, Shown)
        Finally
            CloseProgram(main)
        End Try
    End Sub

End Class
