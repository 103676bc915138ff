' Tunes a receiver through a series of frequencies, either stepping from txtscanfrom to txtscanto
' by incfreq or walking one of three loaded list boxes picked by scanlist. Each frequency goes to
' whichever link is active: F9.SetFreq, SendHexStr over the serial port, and/or sw2sendfreqrx2
' over TCP. Button11 starts one pass or, in the repeat mode that Button12 toggles, several passes;
' Button9 requests a stop. These handlers coordinate through the shared form fields scanrunning,
' stopscanning, repeatscan and RepeatError. The scan runs on the UI thread and calls
' Application.DoEvents, so clicks can arrive while it runs.
Imports System.IO.Ports

Namespace WindowsApplication1
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "scan"

    ''' <summary>
    ''' Runs one scan pass and returns when it ends, is stopped or fails a check. While it runs,
    ''' Application.DoEvents and the modal message boxes let Stop clicks through, and this method
    ''' polls stopscanning after each step. When a check fails, it resets the buttons and, in repeat
    ''' mode, sets RepeatError so the loop in Button11_Click does not start another pass.
    ''' </summary>
    Private Sub startscanning()

        Dim lastfrequency As String
        Dim lastfreq, listfreq As String, singlefreq, newfrequency As Double
        Dim startfrequency As Double, endfrequency As Double, scandb As Boolean
        Dim mode As String, delaytime, scanselindex As Integer
        Dim i, o, n, modestartpos, modeendpos As Integer, tx, ly As String
        Dim timer5enabled, interruptscan As Boolean
        Dim valnewfreq As Double
        Dim freqeladd, tempeladd, lastfreqeladd As String

        ' Guards against a second start while a pass is running, which DoEvents would otherwise
        ' allow.
        If scanrunning = True Then Exit Sub

        ' Val gives 0 for empty or non-numeric text, so blank limits are replaced by the defaults
        ' below. scanselindex selects which list to walk; a value other than 1, 2 or 3 matches no
        ' case and scans nothing.
        startfrequency = Val(txtscanfrom.Text)
        endfrequency = Val(txtscanto.Text)
        scandb = cbxscandb.Checked
        delaytime = Val(cbodelay.Text)
        scanselindex = Val(scanlist.Text)
        lastfrequency = ""
        lastfreqeladd = ""
        singlefreq = 0
        interruptscan = cbxinterruptscan.Checked
        freqeladd = ""

        timer5enabled = Timer5.Enabled
        ' The defaults 100 and 99 make the end lower than the start. With the list option off, a
        ' blank end is therefore rejected: from 7000 with an empty "to" gives 99, which fails the
        ' test below.
        If startfrequency = 0 Then startfrequency = 100
        If endfrequency = 0 Then endfrequency = 99
        ' The range is only checked for a range scan; when the list is scanned, the limits are
        ' ignored.
        If endfrequency <= startfrequency And scandb = False Then
            MsgBox("Check Frequency limits from > to." & vbCrLf + vbCrLf + _
            "Check the ""[ ] Scan the List"" Option.")
            stopscanning = False
            scanrunning = False
            Button11.BackColor = Color.Gainsboro
            Button11.Text = "Start Scanning"
            Button12.Tag = 0
            Button12.BackColor = Color.Brown
            If repeatscan = True Then RepeatError = True
            repeatscan = False
            cbxscanelad.Checked = False
            Exit Sub
        End If
        If ListBox1.Items.Count < 1 And scandb = True Then
            MsgBox("Select the [Open] Button and load the dBase.")
            Button11.BackColor = Color.Gainsboro
            Button11.Text = "Start Scanning"
            scanrunning = False
            stopscanning = False
            Button12.Tag = 0
            Button12.BackColor = Color.Brown
            If repeatscan = True Then RepeatError = True
            repeatscan = False
            cbxscanelad.Checked = False
            Exit Sub
        End If
        ' Elad scanning sends over the TCP link, so it needs that link open. It also turns off
        ' interrupt mode (next block), because that mode stops on a modal box at each step.
        If eladscanning = True And tcprunning = False Then
            MsgBox("When you select ""Elad SW2/DUO scanning"" the TCP connection must be opened.")
            Button11.BackColor = Color.Gainsboro
            Button11.Text = "Start Scanning"
            scanrunning = False
            stopscanning = False
            Button12.Tag = 0
            Button12.BackColor = Color.Brown
            If repeatscan = True Then RepeatError = True
            repeatscan = False
            cbxscanelad.Checked = False
            Exit Sub
        End If
        If eladscanning = True Then
            cbxinterruptscan.Checked = False
            interruptscan = False
        End If
        ' This exit comes before scanrunning is set, so no scan state needs undoing here.
        If SendSW2FreqToIcom = True Or sendfinetunedfreqtosw2 = True Then
            MsgBox("The TCP [ < Icom ] + [ > SW2 ] must be deselected/closed!")
            If repeatscan = True Then RepeatError = True
            Exit Sub
        End If
        ' Timer5's state was saved in timer5enabled and is put back at the end of a completed
        ' pass.
        Timer5.Enabled = False 'disabling the M/D Timer..
        ' And binds tighter than Or. A pass proceeds if the serial port is open and no stop is
        ' pending, or OmniRig is ready without eladsd2 while no stop is pending and RadioConnected
        ' is False, or TCP is running. Otherwise it returns without a message.
        If comm.comPort.IsOpen = True And stopscanning = False Or eladsd2 = False And omnirigstatusOK = True And stopscanning = False And RadioConnected = False Or tcprunning = True Then
        Else
            Exit Sub
        End If
        ' scanrunning is set only after every check has passed, so the early exits leave it False.
        scanrunning = True : Button11.BackColor = Color.Red
        Button9.Visible = True
        If scandb = False Then
            newfrequency = startfrequency
            Dim countnewfreq As Double = Int(endfrequency) - Int(startfrequency) + 1
            ' The loop bound only caps the step count at 1000 per whole unit the range touches, so
            ' a range within one unit gets its steps too. For 7000 to 7010 that is 11001 passes.
            ' The usual exit is the test at the bottom of the loop.
            For p As Integer = 0 To (countnewfreq * 1000)
                If omnirigstatusOK = True And eladsd2 = False Then
                    ' The range values are multiplied by 1000 for OmniRig, but the display and the
                    ' serial string use them unscaled.
                    F9.SetFreq(newfrequency * 1000)
                    TextBox51.Text = newfrequency.ToString("N2")
                ElseIf comm.comPort.IsOpen Then
                    ' "f2" formats with the current culture, so the separator may be a comma; the
                    ' Elad block below removes either one.
                    SendHexStr(newfrequency.ToString("f2"))
                    TextBox51.Text = newfrequency.ToString("N2")
                End If
                If eladscanning = True And tcprunning = True Then
                    ' Worked example: 7050.5 becomes "7050.50", then "705050" without the
                    ' separator, then "7050500" with the added zero. Padding with 11 - 7 = 4 zeros
                    ' gives RXFreqSet & "00007050500" & ";".
                    lastfreqeladd = newfrequency.ToString("f2")
                    lastfreqeladd = Replace(lastfreqeladd, ",", "")
                    lastfreqeladd = Replace(lastfreqeladd, ".", "") & "0"
                    freqeladd = ""
                    tempeladd = "00000000000"
                    tempeladd = Mid(tempeladd, 1, 11 - Len(lastfreqeladd))
                    freqeladd = RXFreqSet & tempeladd & lastfreqeladd & ";"
                    sw2sendfreqrx2(freqeladd)
                End If
                ' The frequency advances right after sending. From here on, newfrequency - incfreq
                ' is the value just sent, which is what the box shows and what the end test uses.
                ' If incfreq is 0 the frequency never moves, and only the loop bound ends the
                ' pass.
                newfrequency = newfrequency + incfreq
                Application.DoEvents()
                ' In interrupt mode, each step waits for the user to close a modal box showing the
                ' frequency. Otherwise the UI thread sleeps delaytime milliseconds.
                If interruptscan = True Then
                    MsgBox((newfrequency - incfreq).ToString("f2"))
                Else
                    System.Threading.Thread.Sleep(delaytime)
                End If
                ' stopscanning can only become True during the DoEvents call or the modal box,
                ' because Button9's handler runs there.
                If stopscanning = True Then
                    stopscanning = False
                    scanrunning = False
                    repeatscan = False
                    Button12.Tag = 0
                    Button12.BackColor = Color.Brown
                    Exit For
                End If
                ' Trace for 7000 to 7002 with incfreq 1: after 7000, 7001 and 7002 are sent the
                ' test is still false. It turns true after 7003 is sent, and the pass ends there.
                If newfrequency - incfreq > endfrequency Then
                    Exit For
                End If
            Next
        Else
            lastfrequency = ""
            singlefreq = 0
            modestartpos = 0
            modeendpos = 0
            listfreq = ""
            mode = ""
            ' The three cases share the same body and differ only in the list box: ListBox1,
            ' ListBox2 or ListBox4.
            Select Case scanselindex
                Case 1
                    If ListBox1.Items.Count < 1 Then
                        MsgBox("Select the [Open] Button and load the dBase.")
                        stopscanning = False
                        scanrunning = False
                    Else
                        ListBox1.BeginUpdate()
                        For i = 0 To ListBox1.Items.Count - 1
                            listfreq = CType(ListBox1.Items.Item(i), String)
                            ' The first 10 characters of an entry hold the frequency text. Val
                            ' reads its leading number and gives 0 if there is none.
                            lastfreq = Trim(Mid(listfreq, 1, 10))
                            singlefreq = Val(lastfreq)
                            ' The entry is compared with lastfreq as the previous entry left it
                            ' (saved at the bottom of the loop). A match is neither sent nor
                            ' waited on. Since lastfrequency starts empty, a first entry with
                            ' blank frequency text is skipped too.
                            If Not lastfreq = lastfrequency Then
                                ' The mode is the text between the first "<" and the first ">", so
                                ' "7050.00   <CW>" gives "CW". If ">" comes before "<", the length
                                ' is negative and Mid throws; the Catch below then shows the
                                ' reserved-character message.
                                modestartpos = InStr(1, listfreq, "<", CompareMethod.Text)
                                modeendpos = InStr(1, listfreq, ">", CompareMethod.Text)
                                If modestartpos > 0 And modeendpos > 0 Then
                                    Try
                                        mode = Mid(listfreq, modestartpos + 1, modeendpos - (modestartpos + 1))
                                        SetMode(mode)
                                    Catch ex As Exception
                                        FlexibleMessageBox.Show("There is a "" < "" or "" > "" char you Input." + vbCrLf + vbCrLf + _
                                        "This 2 Char are reserved Char for the Mode (AM, CW ...) only." + vbCrLf + vbCrLf + _
                                        "The Mode is selected here: INPUT > [ Trans-Mode ] only. Single or after a [Transmission type]" + vbCrLf, AppTitle, MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    End Try
                                End If
                                If omnirigstatusOK = True And eladsd2 = False Then
                                    ' The entry times 1000: "7050.00", "7050.5" and a whole
                                    ' "7050" become 7050000 and 7050500. The display divides by
                                    ' 1000 again.
                                    lastfreq = (singlefreq * 1000).ToString
                                    valnewfreq = Val(lastfreq)
                                    F9.SetFreq(valnewfreq)
                                    TextBox51.Text = (valnewfreq / 1000).ToString("N2")
                                ElseIf comm.comPort.IsOpen And eladsd2 = False And omnirigstatusOK = False And RadioConnected = True Then
                                    TextBox51.Text = singlefreq.ToString("N2")
                                    SendHexStr(lastfreq)
                                End If
                                If eladscanning = True And tcprunning = True Then
                                    ' The entry in Hz, padded as in the range scan: "7050.00" and
                                    ' "7050" become "7050000", then "00007050000".
                                    valnewfreq = singlefreq * 1000
                                    tempeladd = valnewfreq.ToString
                                    lastfreqeladd = ""
                                    ' listfreq is reused as the padding buffer. After this block
                                    ' it holds zeros rather than the list entry, and the interrupt
                                    ' display below reads listfreq.
                                    listfreq = "00000000000"
                                    listfreq = Mid(listfreq, 1, 11 - Len(tempeladd))
                                    lastfreqeladd = RXFreqSet & listfreq & tempeladd & ";"
                                    sw2sendfreqrx2(lastfreqeladd)
                                End If
                                ' Interrupt mode fills TextBox2 from the entry's first 10
                                ' characters and TextBox1 from up to 23 characters starting at
                                ' position 11, clears TextBox3, and waits on a box showing
                                ' lastfreq. In the OmniRig branch, lastfreq is the value times
                                ' 1000.
                                If interruptscan = True Then
                                    ly = Mid(listfreq, 11, 23)
                                    tx = Mid(listfreq, 1, 10)
                                    TextBox2.Text = Trim(tx) : TextBox3.Text = ""
                                    TextBox1.Text = Trim(ly)
                                    MsgBox(lastfreq)
                                Else
                                    System.Threading.Thread.Sleep(delaytime)
                                End If
                            End If
                            ' DoEvents also runs for skipped entries, so Stop stays responsive
                            ' through long runs of repeats.
                            Application.DoEvents()
                            If stopscanning = True Then
                                stopscanning = False
                                scanrunning = False
                                repeatscan = False
                                Exit For
                            End If
                            lastfrequency = lastfreq
                        Next
                        ' Exit For leaves the loop but still reaches EndUpdate, so the list box
                        ' resumes painting after a stop too.
                        ListBox1.EndUpdate()
                    End If
                ' Same steps as case 1, applied to ListBox2.
                Case 2
                    If ListBox2.Items.Count < 1 Then
                        MsgBox("Select the [Open] Button and load the dBase.")
                        stopscanning = False
                        scanrunning = False
                    Else
                        ListBox2.BeginUpdate()
                        For o = 0 To ListBox2.Items.Count - 1
                            listfreq = CType(ListBox2.Items.Item(o), String)
                            lastfreq = Trim(Mid(listfreq, 1, 10))
                            singlefreq = Val(lastfreq)
                            If Not lastfreq = lastfrequency Then
                                modestartpos = InStr(1, listfreq, "<", CompareMethod.Text)
                                modeendpos = InStr(1, listfreq, ">", CompareMethod.Text)
                                If modestartpos > 0 And modeendpos > 0 Then
                                    Try
                                        mode = Mid(listfreq, modestartpos + 1, modeendpos - (modestartpos + 1))
                                        SetMode(mode)
                                    Catch ex As Exception
                                        FlexibleMessageBox.Show("There is a "" < "" or "" > "" char you Input." + vbCrLf + vbCrLf + _
                                        "This 2 Char are reserved Char for the Mode (AM, CW ...) only." + vbCrLf + vbCrLf + _
                                        "The Mode is selected here: INPUT > [ Trans-Mode ] only. Single or after a [Transmission type]" + vbCrLf, AppTitle, MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    End Try
                                End If
                                If omnirigstatusOK = True And eladsd2 = False Then
                                    lastfreq = (singlefreq * 1000).ToString
                                    valnewfreq = Val(lastfreq)
                                    F9.SetFreq(valnewfreq)
                                    TextBox51.Text = (valnewfreq / 1000).ToString("N2")
                                ElseIf comm.comPort.IsOpen And eladsd2 = False And omnirigstatusOK = False And RadioConnected = True Then
                                    TextBox51.Text = singlefreq.ToString("N2")
                                    SendHexStr(lastfreq)
                                End If
                                If eladscanning = True And tcprunning = True Then
                                    valnewfreq = singlefreq * 1000
                                    tempeladd = valnewfreq.ToString
                                    lastfreqeladd = ""
                                    listfreq = "00000000000"
                                    listfreq = Mid(listfreq, 1, 11 - Len(tempeladd))
                                    lastfreqeladd = RXFreqSet & listfreq & tempeladd & ";"
                                    sw2sendfreqrx2(lastfreqeladd)
                                End If
                                If interruptscan = True Then
                                    ly = Mid(listfreq, 11, 23)
                                    tx = Mid(listfreq, 1, 10)
                                    TextBox2.Text = Trim(tx) : TextBox3.Text = ""
                                    TextBox1.Text = Trim(ly)
                                    MsgBox(lastfreq)
                                Else
                                    System.Threading.Thread.Sleep(delaytime)
                                End If
                            End If
                            Application.DoEvents()
                            If stopscanning = True Then
                                stopscanning = False
                                scanrunning = False
                                repeatscan = False
                                Exit For
                            End If
                            lastfrequency = lastfreq
                        Next
                        ListBox2.EndUpdate()
                    End If
                ' Same steps as case 1, applied to ListBox4.
                Case 3
                    If ListBox4.Items.Count < 1 Then
                        MsgBox("Select the [Open] Button and load the dBase.")
                        stopscanning = False
                        scanrunning = False
                    Else
                        ListBox4.BeginUpdate()
                        For n = 0 To ListBox4.Items.Count - 1
                            listfreq = CType(ListBox4.Items.Item(n), String)
                            lastfreq = Trim(Mid(listfreq, 1, 10))
                            singlefreq = Val(lastfreq)
                            If Not lastfreq = lastfrequency Then
                                modestartpos = InStr(1, listfreq, "<", CompareMethod.Text)
                                modeendpos = InStr(1, listfreq, ">", CompareMethod.Text)
                                If modestartpos > 0 And modeendpos > 0 Then
                                    Try
                                        mode = Mid(listfreq, modestartpos + 1, modeendpos - (modestartpos + 1))
                                        SetMode(mode)
                                    Catch ex As Exception
                                        FlexibleMessageBox.Show("There is a "" < "" or "" > "" char you Input." + vbCrLf + vbCrLf + _
                                        "This 2 Char are reserved Char for the Mode (AM, CW ...) only." + vbCrLf + vbCrLf + _
                                        "The Mode is selected here: INPUT > [ Trans-Mode ] only. Single or after a [Transmission type]" + vbCrLf, AppTitle, MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    End Try
                                End If
                                If omnirigstatusOK = True And eladsd2 = False Then
                                    lastfreq = (singlefreq * 1000).ToString
                                    valnewfreq = Val(lastfreq)
                                    F9.SetFreq(valnewfreq)
                                    TextBox51.Text = (valnewfreq / 1000).ToString("N2")
                                ElseIf comm.comPort.IsOpen And eladsd2 = False And omnirigstatusOK = False And RadioConnected = True Then
                                    TextBox51.Text = singlefreq.ToString("N2")
                                    SendHexStr(lastfreq)
                                End If
                                If eladscanning = True And tcprunning = True Then
                                    valnewfreq = singlefreq * 1000
                                    tempeladd = valnewfreq.ToString
                                    lastfreqeladd = ""
                                    listfreq = "00000000000"
                                    listfreq = Mid(listfreq, 1, 11 - Len(tempeladd))
                                    lastfreqeladd = RXFreqSet & listfreq & tempeladd & ";"
                                    sw2sendfreqrx2(lastfreqeladd)
                                End If
                                If interruptscan = True Then
                                    ly = Mid(listfreq, 11, 23)
                                    tx = Mid(listfreq, 1, 10)
                                    TextBox2.Text = Trim(tx) : TextBox3.Text = ""
                                    TextBox1.Text = Trim(ly)
                                    MsgBox(lastfreq)
                                Else
                                    System.Threading.Thread.Sleep(delaytime)
                                End If
                            End If
                            Application.DoEvents()
                            If stopscanning = True Then
                                stopscanning = False
                                scanrunning = False
                                repeatscan = False
                                Exit For
                            End If
                            lastfrequency = lastfreq
                        Next
                        ListBox4.EndUpdate()
                    End If
            End Select
            ' The list branch resets the same state as the common reset that follows.
            Button9.Visible = False
            stopscanning = False
            scanrunning = False
            Button11.BackColor = Color.Gainsboro
            cbxinterruptscan.Checked = False
            cbxscandb.Checked = False
        End If
        ' Both option boxes are unticked at the end, so the next manual start scans the range
        ' without interruption unless they are ticked again.
        Button9.Visible = False
        stopscanning = False
        scanrunning = False
        Button11.BackColor = Color.Gainsboro
        cbxinterruptscan.Checked = False
        cbxscandb.Checked = False
        ' This restores the Timer5 state recorded when the pass began. Because the click handlers
        ' disable Timer5 before calling, it stays off after a scan started from Button11.
        Timer5.Enabled = timer5enabled 'back to M/D Timer is used or not ..
    End Sub

    ''' <summary>
    ''' Starts a scan. The repeat count comes from TextBox15, and 0 or blank text means 2 passes.
    ''' Both paths turn off Timer1, 2, 3, 5 and 6 before scanning, and none of them is turned back
    ''' on here.
    ''' </summary>
    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        If scanrunning = True Then Exit Sub
        Dim repeats As Integer = Val(TextBox15.Text)
        If repeats = 0 Then repeats = 2
        TextBox15.Visible = False
        If repeatscan = True Then
            Timer1.Enabled = False
            Timer2.Enabled = False
            Timer3.Enabled = False
            Timer5.Enabled = False
            Timer6.Enabled = False
            Dim scandb As Boolean = cbxscandb.Checked, interruptscan As Boolean = cbxinterruptscan.Checked
            ' Button9 shows the passes still to run, counting down. A failed check or a Stop sets
            ' RepeatError, which ends the loop before the next pass.
            For n As Integer = 0 To repeats - 1
                Button9.Text = "Stop " & (repeats - n)
                If RepeatError = True Then Exit For
                ' Each pass clears both options at its end: every pass scans as selected at Start.
                cbxscandb.Checked = scandb : cbxinterruptscan.Checked = interruptscan
                startscanning() 'start the scan..
            Next
            ' Leaves repeat mode once the passes are done, so every repeat run must be armed again
            ' with Button12.
            RepeatError = False
            Button12.Tag = 0
            Button12.BackColor = Color.Brown
            repeatscan = False
            Button9.Text = "Stop"
            cbxscanelad.Checked = False
        Else
            Timer1.Enabled = False
            Timer2.Enabled = False
            Timer3.Enabled = False
            Timer5.Enabled = False
            Timer6.Enabled = False
            RepeatError = False
            Button9.Text = "Stop"
            startscanning() 'start the scan..
            cbxscanelad.Checked = False
        End If
    End Sub


    ''' <summary>
    ''' Hides Panel2. The form returns to form1lastxy only when Panel2, 11, 9 and 10 are all hidden
    ''' and Button7.Tag is 0.
    ''' </summary>
    Private Sub Label48_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label48.Click
        Panel2.SendToBack()
        Panel2.Visible = False
        If Not Panel2.Visible And Not Panel11.Visible And Not Panel9.Visible And Not Panel10.Visible And Button7.Tag = 0 Then
            Me.Size = form1lastxy
        End If
    End Sub

    ''' <summary>
    ''' Toggles repeat mode, with Tag 1 and yellow meaning on. Turning it on shows TextBox15 preset
    ''' to 2 passes. Clicks are ignored while a pass runs.
    ''' </summary>
    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        If scanrunning = True Then Exit Sub
        If Button12.Tag = 0 Then
            Button12.Tag = 1 : Button12.BackColor = Color.Yellow
            repeatscan = True
            RepeatError = False
            TextBox15.Visible = True : TextBox15.Text = "2"
        Else
            Button12.Tag = 0 : Button12.BackColor = Color.Brown
            repeatscan = False
            RepeatError = False
            TextBox15.Visible = False
            Button9.Text = "Stop"
        End If
    End Sub

    ''' <summary>
    ''' Requests a stop: the scan loops see stopscanning at their next poll. RepeatError stops
    ''' Button11's repeat loop from starting another pass. Timer1 is turned back on while Timer2 and
    ''' Timer3 stay off.
    ''' </summary>
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        If repeatscan = True Then RepeatError = True
        stopscanning = True
        repeatscan = False
        Button12.Tag = 0 : Button12.BackColor = Color.Brown
        Button9.Text = "Stop"
        Timer1.Enabled = True
        Timer2.Enabled = False
        Timer3.Enabled = False
    End Sub

    ''' <summary>
    ''' Clears both range limits, which the scan then replaces with its defaults.
    ''' </summary>
    Private Sub Label52_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label52.Click
        txtscanfrom.Text = "" : txtscanto.Text = "" : txtscanfrom.Focus()
    End Sub

    ''' <summary>
    ''' Clears TextBox5 through TextBox12 by name, then TextBox50, and leaves modify mode. The name
    ''' search covers only the form's direct child controls, so a box placed inside a panel would
    ''' not be found.
    ''' </summary>
    Private Sub Label53_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label53.Click
        Dim lookfortb As String

        For n As Integer = 5 To 12
            lookfortb = "TextBox" + n.ToString
            For Each ctl As Control In Me.Controls
                If TypeOf ctl Is TextBox Then
                    If ctl.Name = lookfortb Then ctl.Text = ""
                End If
            Next
        Next
        TextBox50.Text = ""
        modifyinput = False : modifyindex = "" : TextBox5.Focus()
    End Sub

#End Region

End Class
End Namespace
