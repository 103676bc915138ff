' Filters the station lists by a frequency range, manages the saved-station list (ListBox4), and
' sends a picked station's frequency and mode to the receiver. Button4_Click reads the number in
' the first ten characters of each line of ListBox1, or of ListBox2 when a search result is
' already showing, and puts the matches into ListBox2. SelectList then records which list is
' visible as 1, 2 or 3 in TextBox13 and scanlist. Clicking a ListBox4 line, or pressing Enter on
' one, parses its frequency and the mode written between angle brackets. It then sends them
' through Omni-Rig (F9), a serial frame and/or a TCP command on a worker thread, chosen by the
' flags eladsd2, omnirigstatusOK, RadioConnected and tcprunning. SetMode and
' translateicommodetoelad turn the same mode names into the serial frame and the TCP mode string.
Imports System.Threading
Imports WindowsApplication1.Module1


Namespace WindowsApplication1
Partial Public Class Form1
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Holds the active list number that SelectList writes (0 to 3); sendfreq reads it back to
    ''' return focus to that list.
    ''' </summary>
    Friend WithEvents TextBox13 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' TextBox2 and TextBox3 are the From and To of the search range; picking a ListBox4 station
    ''' writes its frequency into TextBox2 and clears TextBox3, so the next search matches that
    ''' single frequency.
    ''' </summary>
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Shows the frequency last sent through Omni-Rig, converted back from Hz to kHz with two
    ''' decimals.
    ''' </summary>
    Friend WithEvents TextBox51 As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Results always land in ListBox2. When ListBox2 is already visible, the search narrows its
    ''' current contents rather than ListBox1, so repeated searches refine each other. On zero
    ''' matches ListBox1 is shown again and the count label is cleared.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Dim frqfrom As String
        Dim frqto As String
        ' XX is trimmed only for the blank-line test; TRX keeps the original padding, because the
        ' frequency is read from fixed character positions.
        Dim XX As String = ""
        Dim TRX As String = ""
        Dim boolfrqfrom As Boolean = False
        Dim boolfrqto As Boolean = False
        Dim frqvalueto As Double
        Dim frqvaluefrom As Double
        Dim cnt As Integer
        ' Remembers that From and To were swapped, so a notice can follow once the search is done.
        Dim boolhighto As Boolean
        Dim Counter As Integer
        Dim boolListOK As Boolean

        'Find in List1 Record Matching the Frequencies From - To

        frqfrom = Trim(TextBox2.Text)
        frqto = Trim(TextBox3.Text)

        frqvalueto = 0
        frqvaluefrom = 0
        Counter = 0
        boolListOK = False

        ' Hiding the saved-station list first makes SelectList below choose list 2 or 1 instead of
        ' 3.
        ListBox4.Visible = False

        Button5.BackColor = Color.Gainsboro

        ' A single filled field becomes both ends of the range. For example, From "5000" with To
        ' empty searches 5000..5000, which matches only lines whose leading number is exactly
        ' 5000.
        If frqfrom = "" Then
            frqfrom = frqto
        End If

        If frqto = "" Then
            frqto = frqfrom
        End If

        ' If both fields are empty, the code skips to the "Search Data missing" message at the
        ' end. Val reads the number up to the first character it cannot parse and accepts only "."
        ' as the decimal point.
        If frqfrom > "" And frqto > "" Then
            frqvaluefrom = Val(frqfrom)
            frqvalueto = Val(frqto)

            ' A reversed range is swapped as text: From 5000 and To 2000 become 2000..5000, and
            ' boolhighto triggers the notice at the end.
            If frqvalueto < frqvaluefrom Then
                boolhighto = True
                Dim tmp As String = frqfrom
                Dim tmpu As String = frqto
                frqfrom = tmpu
                frqto = tmp
            End If
        End If

        If frqfrom > "" And frqto > "" Then
            ' Commas become dots so that Val reads "100,50" as 100.5; the normalised text is also
            ' written back to both boxes.
            frqfrom = Replace(frqfrom, ",", ".")
            frqto = Replace(frqto, ",", ".")

            TextBox2.Text = frqfrom
            TextBox3.Text = frqto

            ' Non-numeric input skips the filtering but still reaches the visibility block below
            ' with boolListOK False, so ListBox1 comes back into view.
            boolfrqfrom = IsNumeric(frqfrom)
            boolfrqto = IsNumeric(frqto)

            If boolfrqfrom And boolfrqto Then

                ' A visible ListBox2 means a search result is on screen, so this pass restricts
                ' that result.
                If ListBox2.Visible = True Then
                    'Delete All Items in List3
                    ListBox3.Items.Clear()

                    ' ListBox3 is a scratch buffer here and was emptied first, so only this pass's
                    ' matches are copied back into ListBox2.
                    For cnt = 0 To ListBox2.Items.Count - 1

                        XX = Trim(ListBox2.Items.Item(cnt))
                        TRX = ListBox2.Items.Item(cnt)

                        If XX > "" Then
                            ' The first ten characters hold the frequency. A line starting "
                            ' 5000.50  ..." gives 5000.5, which is kept when From <= 5000.5 <= To
                            ' (both ends inclusive).
                            frqvalueto = Val(Mid(TRX, 1, 10))

                            If frqvalueto >= Val(frqfrom) And frqvalueto <= Val(frqto) Then
                                ListBox3.Items.Add(TRX)
                                boolListOK = True
                                Counter = Counter + 1
                            End If
                        End If
                    Next

                    ' ListBox2 is replaced only when something matched; otherwise it keeps its old
                    ' lines but is hidden below in favour of ListBox1.
                    If boolListOK Then
                        'Copy into List2 the Items Saved in List3
                        ListBox2.Items.Clear()

                        ' Copies the narrowed result back, so ListBox2 stays the list that the
                        ' user sees and that later searches start from.
                        For cnt = 0 To ListBox3.Items.Count - 1
                            TRX = ListBox3.Items.Item(cnt)
                            ListBox2.Items.Add(TRX)
                        Next
                    End If

                Else
                    'Copy the actual List!
                    ListBox1.Visible = False
                    ListBox2.Visible = True

                    ListBox2.Items.Clear()

                    ' Fresh search over the full ListBox1 into an emptied ListBox2. ListBox2 is
                    ' made visible before the outcome is known, and the block below hides it again
                    ' on zero matches.
                    For cnt = 0 To ListBox1.Items.Count - 1

                        XX = Trim(ListBox1.Items.Item(cnt))
                        TRX = ListBox1.Items.Item(cnt)

                        If XX > "" Then
                            frqvalueto = Val(Mid(TRX, 1, 10))

                            If frqvalueto >= Val(frqfrom) And frqvalueto <= Val(frqto) Then
                                ListBox2.Items.Add(TRX)
                                boolListOK = True
                                Counter = Counter + 1
                            End If
                        End If
                    Next

                End If
            Else
                FlexibleMessageBox.Show("Wrong Numeric Search Data. Input Frequency From..to: 2000  | 5000  or  5000.5  | 10100.8")
            End If

            ' Button3 turns red to mark the search list as open, and Label51 shows the match
            ' count, such as "12".
            If boolListOK Then
                ListBox1.Visible = False
                ListBox2.Visible = True

                Button3.BackColor = Color.Red
                Label51.Text = Counter.ToString("0")

                ' Refreshes the active list number after the visibility changes above.
                Call SelectList()
            Else
                ListBox1.Visible = True
                ListBox2.Visible = False

                Button3.BackColor = Color.Gainsboro
                Label51.Text = ""

                Call SelectList()
            End If

            ' The notice comes after the search because the fields already show the swapped
            ' values.
            If boolhighto Then
                FlexibleMessageBox.Show("Frequency "" to "" should be equal or higher than Frequency "" from "".")
            End If

        Else
            FlexibleMessageBox.Show("Search Data missing. Value ""0"" ?")

        End If

    End Sub

    ''' <summary>
    ''' Shows three help dialogs in turn on the accepted frequency and time formats and on the input
    ''' fields.
    ''' </summary>
    Private Sub Label11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label11.Click
        FlexibleMessageBox.Show("Input 2 Frequencies. From .... To." + vbCrLf + _
        "2000 - 5000,  10100.8 - 10200.0" + vbCrLf + _
        "      or Input 1 Frequency only." + vbCrLf _
                , AppTitle, MessageBoxButtons.OK, MessageBoxIcon.Information)

        FlexibleMessageBox.Show("[ Frequency ]" + vbCrLf + _
        "100,00  or  100.09  or  100.90  or  15000.99  or  145500.50" + vbCrLf + vbCrLf + _
        "[ Time ]" + vbCrLf + _
        "[ 0000 ] [ 2400 ]" + vbCrLf + _
        "[ 1530 ] [ 1800 ]" + vbCrLf + _
        "[ 0734 ] [ 0800 ]" + vbCrLf + _
        "[ 0800 ] [ 0815 ]" + vbCrLf + vbCrLf + vbCrLf + _
        "The time is set to [0000] [2400] without any Input in this Fields." + vbCrLf + vbCrLf + _
        "Using the [ INPUT ] Fields." + vbCrLf + _
        "    Add own Frequencies and Stations." + vbCrLf + _
        "    You can add any frequency upto 1999999.99 KH for your own reference." + vbCrLf + _
        "    This frequencies are ""Appended"" to the ""Frequency.txt"" File." + vbCrLf + vbCrLf + _
        "The Input Fields are 8 Fields. The dBase Fields are 8 Fields." + vbCrLf + vbCrLf + _
        "The 'MINIMUM' Data/Input requested is the 'Frequency' and 'Station' Field." + vbCrLf _
                , AppTitle, MessageBoxButtons.OK, MessageBoxIcon.Information)

        MsgBox("You can use the "" TAB "" key > Fwd + Back. (TAB or Shift + Tab).")

    End Sub

    ''' <summary>
    ''' Help dialogs on the text search and on how an open search list restricts further searches.
    ''' </summary>
    Private Sub Label12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label12.Click
        FlexibleMessageBox.Show("Input any data. (Russia, Rus, Italy, Ital....)" + vbCrLf + vbCrLf + _
        "'Russia' or 'Rus' is not the same!" + vbCrLf + _
        "'Rus' or 'Ital' is extending the search." _
                )
        FlexibleMessageBox.Show("Only 2 search data allowed. (Italy, 1500) search for 'Italy' + 'Time'." + vbCrLf + _
        "2 data are divided with a comma "",""." + vbCrLf + vbCrLf + _
        "Example Search: 'all india, EU'. Transmission to Europa (EU)." + vbCrLf + vbCrLf + _
        "     'all india, 1500'. Search within 15:00 Hours." + vbCrLf + _
        "     '1300, EU'. Stations transmit at / within 13:00 H to Europa" _
                )
        FlexibleMessageBox.Show("When the [ Search List ] <List 2> is open <Red> then any following Search is using the actual Search List. (Restricted)" + vbCrLf + _
        "Close the [ Search List ] if you want a search considering the complete dBase." _
                )
    End Sub

    ''' <summary>
    ''' Help dialogs on what left and right clicks do in each of the three lists.
    ''' </summary>
    Private Sub Label14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label14.Click
        FlexibleMessageBox.Show("<List 2>" + vbCrLf + vbCrLf + _
        "When the [ Search List ] is open <button = Red> then any following Search is using the actual Search List. (Restricted search)" + vbCrLf + _
        "Close the [ Search List ] if you want a search considering the complete dBase." _
                )
        FlexibleMessageBox.Show("< List 1 > " + vbCrLf + _
        "L-Click on the dB-List. Save Radio Station to Memory." + vbCrLf + _
        "R-Click on the dB-List. Select Station x Search only." + vbCrLf + vbCrLf + _
        "< List 2 > [ Search List ]" + vbCrLf + _
        "L-Click on a Item. Save Radio Station to Memory." + vbCrLf + _
        "R-Click on a Item. Select Station x Search only." + vbCrLf + vbCrLf + _
        "< List 3 >  [ Saved Radio Stations ]" + vbCrLf + _
        "L-Click on a Item. Select Station x Search only." + vbCrLf + _
        "R-Click on the List. Close the List. (or click on the Button)" + vbCrLf + vbCrLf + vbCrLf + _
        "With the ICOM connected any L-Click is sending the Frequency to the ICOM Radio." _
                )
    End Sub

#Region "LIST Selections and Search"

    ''' <summary>
    ''' A left click toggles list 3, but only when it has items, and Button5 is red while the list
    ''' is visible. A right click asks before clearing the saved stations. Every path ends in
    ''' SelectList, so the active list number follows the visibility.
    ''' </summary>
    Private Sub Button5_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button5.MouseUp

        If e.Button = MouseButtons.Left Then
            'Left Click
            If ListBox4.Items.Count > 0 Then

                If ListBox4.Visible Then
                    ListBox4.Visible = False
                    Button5.BackColor = Color.Gainsboro
                Else
                    ListBox4.Visible = True
                    Button5.BackColor = Color.Red
                End If
            End If

        ElseIf e.Button = MouseButtons.Right Then
            'Right Click
            Dim dr As New DialogResult
            dr = FlexibleMessageBox.Show("<List 3> Delete Saved Radio Stations ?", AppTitle, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)

            If dr = System.Windows.Forms.DialogResult.Yes Then
                ListBox4.Visible = False
                ListBox4.Items.Clear()
                Label17.Text = "-"
                Button5.BackColor = Color.Gainsboro
            End If
        End If

        Call SelectList()

    End Sub

    ''' <summary>
    ''' Priority is list 3 over list 2 over list 1, and 0 when none is visible. For example, with
    ''' ListBox4 and ListBox2 both visible, the result is 3.
    ''' </summary>
    Private Sub SelectList()
        Dim ListSelected As Integer = 0

        ListSelected = 0

        If ListBox4.Visible = True Then
            ListSelected = 3
        ElseIf ListBox2.Visible = True Then
            ListSelected = 2
        ElseIf ListBox1.Visible = True Then

            ListSelected = 1

        End If

        ' sendfreq later reads this number back to decide which list gets focus.
        TextBox13.Text = ListSelected.ToString()
        scanlist.Text = ListSelected.ToString()

    End Sub

    ''' <summary>
    ''' Pressing Enter on a saved-station line sends its frequency and mode, the same as a left
    ''' click in ListBox4_MouseUp. Any other key only refreshes the connection labels and runs the
    ''' port check.
    ''' </summary>
    Private Sub ListBox4_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ListBox4.KeyUp

        'Single Frequency Set - Keyboard Function Keys!
        Dim ListBox4SI As String = ListBox4.SelectedItem
        Dim frqtoelad As String = ""
        Dim S1 As Integer = 0
        Dim S2 As Integer = 0
        Dim strtext1 As String = ""
        Dim boolMsg1 As Boolean = True
        Dim tmpfrq As String = ""
        Dim eladmodetosend As String = ""

        ' A blank line or no selection leaves before any status refresh or port check.
        If Trim(ListBox4SI) = "" Then
            Exit Sub
        End If

        Module1.connectionstatus = getConnectionStatus()
        Label151.Text = Module1.connectionstatus.ToString()
        Label209.Text = Module1.connectionstatus.ToString()

        ' With the serial radio connected, the port shown in cboPort must match
        ' serialportconnected unless ELAD is on. Otherwise the user is told, both connections are
        ' closed and nothing is sent.
        If comm.comPort.IsOpen And RadioConnected = True Then
            If cboPort.Text <> serialportconnected And eladsd2 = False Then
                boolMsg1 = False
            End If
        End If

        If boolMsg1 = False Then
            FlexibleMessageBox.Show( _
                    "With a Virtual Port selected the [ELAD SW2 / DUO]-Button must be connected." + vbCrLf + _
                    vbCrLf + _
                    "With SerialPort (RS-232) ""COM3..."" selected the [ELAD SW2 / DUO]-Button is not connected !" + vbCrLf + vbCrLf + _
                    "With OMNI-Rig selected the [ELAD SW2 / DUO] can be selected or not. The Icom Radio is connected." + vbCrLf + vbCrLf + _
                    "With "" TCP "" connected you send List1..3 Frequencies or single Freq (TCP-View) to the SW2/DUO Receiver (RX2..4)." + vbCrLf + vbCrLf + _
                    "If the Port:  " + serialportconnected + "  is not the one connecting to your Icom Radio then Click on the "" [ S-Port ]-Button "" and change Port." _
                 )

            ClosePort()

            CloseEladConnection()

            Exit Sub
        End If

        ' And binds tighter than Or. The condition therefore holds when tcprunning is True on its
        ' own, when Omni-Rig is up with ELAD on or the serial radio off, or when only the serial
        ' radio is connected.
        If e.KeyCode = Keys.Enter Then

            If eladsd2 And omnirigstatusOK = True Or eladsd2 = False And omnirigstatusOK = True _
                         And RadioConnected = False Or tcprunning = True And eladsd2 = True _
                         And RadioConnected = True Or tcprunning = True And omnirigstatusOK = True _
                         Or tcprunning = True Or eladsd2 = False And RadioConnected = True _
                         And omnirigstatusOK = False Then

                ' Paired with the EndUpdate at the end of the method, which runs on every path
                ' past the port check.
                ListBox4.BeginUpdate()

                Try
                    ' The mode sits between "<" and ">". With "<" at 40 and ">" at 50, Mid(item,
                    ' 41, 9) returns the nine characters in between. Without ">", S2 is 0, the
                    ' length goes negative and Mid raises ArgumentException, which the first Catch
                    ' reports as bad mode data.
                    S1 = InStr(1, ListBox4SI, "<", CompareMethod.Text)
                    S2 = InStr(1, ListBox4SI, ">", CompareMethod.Text)
                    If S1 > 0 Then
                        strtext1 = Mid(ListBox4SI, (S1 + 1), ((S2 - 1) - S1))

                        ' The mode is sent before the frequency.
                        SetMode(strtext1)

                        If Trim(strtext1) > "" Then
                            TextBox53.Text = strtext1
                        Else
                            TextBox53.Text = "-"
                        End If
                    Else
                        TextBox53.Text = "-"
                    End If

                    ' Characters 1 to 10 are the frequency, and Mid(..., 11, 23) below takes
                    ' characters 11 to 33 for TextBox1.
                    frqtoelad = Mid(ListBox4SI, 1, 10)

                    TextBox2.Text = Trim(frqtoelad)
                    TextBox3.Text = ""

                    TextBox1.Text = Trim(Mid(ListBox4SI, 11, 23))

                    ' Returns empty for an unknown mode name, and that empty value stops the TCP
                    ' mode flags from being set below.
                    eladmodetosend = translateicommodetoelad(strtext1)

                    ' tmpfrq keeps the untrimmed ten-character text, which is what the serial path
                    ' sends.
                    tmpfrq = frqtoelad

                    ' "5000.50" reads as 5000.5 and becomes 5000500 Hz below, a whole "5000"
                    ' 5000000 Hz.
                    frqtoelad = Trim(frqtoelad)

                    Dim frqtoicom As Double = Val(frqtoelad) * 1000

                    ' Omni-Rig receives Hz; TextBox51 shows the value back in kHz with N2
                    ' formatting, in the current culture's number style.
                    If omnirigstatusOK Then
                        F9.SetFreq(frqtoicom)
                        TextBox51.Text = (frqtoicom / 1000).ToString("N2")

                    End If

                    ' The serial-only path sends the raw frequency text rather than the Hz value.
                    If eladsd2 = False And RadioConnected = True And omnirigstatusOK = False Then
                        txtSend.Text = tmpfrq
                        SendHexStr(tmpfrq)
                    End If

                    'TCP IP NETWORK SERIAL DATA Available to send Frequencies via TCP 

                    Dim tcpcommand As String = ""
                    Dim strfrqcnt As String = ""
                    Dim ThreadSENDFreq As Thread

                    ' The TCP value is the Hz figure padded with zeros to 11 digits: 5000500 (7
                    ' digits) gets "0000", giving RXFreqSet & "00005000500;". ListBox4SI is reused
                    ' as the pad buffer because the line text is no longer needed.
                    If tcprunning = True Then

                        strfrqcnt = frqtoicom.ToString()
                        tcpcommand = ""
                        '' STRING TO SEND TO TCP

                        ListBox4SI = "00000000000"
                        ListBox4SI = Mid(ListBox4SI, 1, 11 - Len(strfrqcnt))
                        tcpcommand = RXFreqSet + ListBox4SI + strfrqcnt + ";"

                        ' The Module1 mode flags are set only for a known mode; otherwise their
                        ' previous values stay as they were.
                        If eladmodetosend > "" Then
                            Module1.eladmodetosend = True
                            Module1.sendeladmode = eladmodetosend
                        End If

                        txttcpSend.Text = tcpcommand

                        ' The command is placed in txttcpSend before SendStart starts on a new
                        ' thread, and Timer5 is enabled unless StopTcp is set.
                        ThreadSENDFreq = New System.Threading.Thread(AddressOf SendStart)
                        ThreadSENDFreq.Start()

                        If StopTcp = False Then Timer5.Enabled = True

                    End If

                Catch ex As ArgumentException
                    MsgBox("Mode data like <CW Narrow> not correct in List 1 dBase. Open [Input] L-click on ITEM and correct.")
                Catch ex As Exception
                    MsgBox(ex.Message)

                End Try

            End If

        End If

        ' Also runs when a key other than Enter was released.
        ListBox4.EndUpdate()

    End Sub

    ''' <summary>
    ''' A right click hides list 3. A left click sends the selected line exactly as Enter does in
    ''' ListBox4_KeyUp. The status labels refresh before the button is checked, and SelectList runs
    ''' at the end, so hiding the list moves the active number to 2 or 1.
    ''' </summary>
    Private Sub ListBox4_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListBox4.MouseUp
        'SELECT ITEM FROM LIST
        Dim ListBox4SI As String = ListBox4.SelectedItem
        Dim frqtoelad As String = ""
        Dim S1 As Integer = 0
        Dim S2 As Integer = 0
        Dim strtext1 As String = ""
        Dim boolMsg1 As Boolean = True
        Dim tmpfrq As String = ""
        Dim eladmodetosend As String = ""

        Module1.connectionstatus = getConnectionStatus()
        Label151.Text = Module1.connectionstatus.ToString()
        Label209.Text = Module1.connectionstatus.ToString()

        ' Hiding ListBox4 here is what lets SelectList at the end fall back to list 2 or 1.
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            'Right Click
            ListBox4.Visible = False

            Button5.BackColor = Color.Gainsboro

        ElseIf e.Button = System.Windows.Forms.MouseButtons.Left Then

            'Left Click
            If Trim(ListBox4SI) = "" Then
                ' This early exit skips SelectList and EndUpdate; BeginUpdate has not been called
                ' yet.
                Exit Sub
            End If

            ' The same port-mismatch check as in ListBox4_KeyUp, run before any data is sent.
            If comm.comPort.IsOpen And RadioConnected = True Then
                If cboPort.Text <> serialportconnected And eladsd2 = False Then
                    boolMsg1 = False
                End If
            End If

            If boolMsg1 = False Then
                FlexibleMessageBox.Show( _
                        "With a Virtual Port selected the [ELAD SW2 / DUO]-Button must be connected." + vbCrLf + _
                        vbCrLf + _
                        "With SerialPort (RS-232) ""COM3..."" selected the [ELAD SW2 / DUO]-Button is not connected !" + vbCrLf + vbCrLf + _
                        "With OMNI-Rig selected the [ELAD SW2 / DUO] can be selected or not. The Icom Radio is connected." + vbCrLf + vbCrLf + _
                        "With "" TCP "" connected you send List1..3 Frequencies or single Freq (TCP-View) to the SW2/DUO Receiver (RX2..4)." + vbCrLf + vbCrLf + _
                        "If the Port:  " + serialportconnected + "  is not the one connecting to your Icom Radio then Click on the "" [ S-Port ]-Button "" and change Port." _
                     )
                ClosePort()

                CloseEladConnection()

                Exit Sub
            End If

            ' BeginUpdate comes before the connection test here, so the EndUpdate at the end pairs
            ' with it whether or not anything is sent.
            ListBox4.BeginUpdate()
            ' The same connection test as in ListBox4_KeyUp: tcprunning alone is enough, because
            ' And binds tighter than Or.
            If eladsd2 And omnirigstatusOK = True Or eladsd2 = False And omnirigstatusOK = True _
                         And RadioConnected = False Or tcprunning = True And eladsd2 = True _
                         And RadioConnected = True Or tcprunning = True And omnirigstatusOK = True _
                         Or tcprunning = True Or eladsd2 = False And RadioConnected = True _
                         And omnirigstatusOK = False Then

                Try
                    ' The same bracket parsing; a missing ">" ends in the ArgumentException
                    ' message below.
                    S1 = InStr(1, ListBox4SI, "<", CompareMethod.Text)
                    S2 = InStr(1, ListBox4SI, ">", CompareMethod.Text)
                    If S1 > 0 Then
                        strtext1 = Mid(ListBox4SI, (S1 + 1), ((S2 - 1) - S1))

                        SetMode(strtext1)

                        If Trim(strtext1) > "" Then
                            TextBox53.Text = strtext1
                        Else
                            TextBox53.Text = "-"
                        End If
                    Else
                        TextBox53.Text = "-"
                    End If

                    ' Frequency from characters 1 to 10, station text from characters 11 to 33, as
                    ' in ListBox4_KeyUp.
                    frqtoelad = Mid(ListBox4SI, 1, 10)

                    TextBox2.Text = Trim(frqtoelad)
                    TextBox3.Text = ""

                    TextBox1.Text = Trim(Mid(ListBox4SI, 11, 23))

                    eladmodetosend = translateicommodetoelad(strtext1)

                    tmpfrq = frqtoelad

                    ' "5000.50" gives 5000500 Hz, a whole "5000" 5000000 Hz.
                    frqtoelad = Trim(frqtoelad)

                    Dim frqtoicom As Double = Val(frqtoelad) * 1000

                    If omnirigstatusOK Then
                        F9.SetFreq(frqtoicom)
                        TextBox51.Text = (frqtoicom / 1000).ToString("N2")

                    End If

                    If eladsd2 = False And RadioConnected = True And omnirigstatusOK = False Then
                        txtSend.Text = tmpfrq
                        SendHexStr(tmpfrq)
                    End If

                    'TCP IP NETWORK SERIAL DATA Available to send Frequencies via TCP 

                    Dim tcpcommand As String = ""
                    Dim strfrqcnt As String = ""
                    Dim ThreadSENDFreq As Thread

                    ' Hz value zero-padded to 11 digits and wrapped in RXFreqSet and ";", as in
                    ' ListBox4_KeyUp.
                    If tcprunning = True Then

                        strfrqcnt = frqtoicom.ToString()
                        tcpcommand = ""
                        '' STRING TO SEND TO TCP

                        ListBox4SI = "00000000000"
                        ListBox4SI = Mid(ListBox4SI, 1, 11 - Len(strfrqcnt))
                        tcpcommand = RXFreqSet + ListBox4SI + strfrqcnt + ";"

                        If eladmodetosend > "" Then
                            Module1.eladmodetosend = True
                            Module1.sendeladmode = eladmodetosend
                        End If

                        txttcpSend.Text = tcpcommand

                        ThreadSENDFreq = New System.Threading.Thread(AddressOf SendStart)
                        ThreadSENDFreq.Start()

                        If StopTcp = False Then Timer5.Enabled = True

                    End If

                Catch ex As ArgumentException
                    MsgBox("Mode data like <CW Narrow> not correct in List 1 dBase. Open [Input] L-click on ITEM and correct.")
                Catch ex As Exception
                    MsgBox(ex.Message)

                End Try

            End If

        End If

        ' Runs after every left or right click that gets this far, so the active list number
        ' follows the visibility.
        Call SelectList()

        ListBox4.EndUpdate()

    End Sub

    ''' <summary>
    ''' Both Omni-Rig branches pass the mode name straight to F9.SetOmniRigMode. Only the
    ''' serial-only case builds a frame itself. With Omni-Rig up, ELAD off and the serial radio
    ''' connected, the user is told to close the port and both connections are closed.
    ''' </summary>
    Private Sub SetMode(ByVal modestr As Object)

        Dim str1 As String = modestr
        Dim icommode As String = ""

        If eladsd2 And omnirigstatusOK = True Then
            F9.SetOmniRigMode(modestr)
        ElseIf eladsd2 = False And omnirigstatusOK = True _
            And RadioConnected = False Then

            F9.SetOmniRigMode(modestr)

        ElseIf eladsd2 = False And omnirigstatusOK = False _
            And RadioConnected = True Then

            ' The port settings are copied from the combo boxes before each write, and replies are
            ' shown in rtbDisplay.
            If comm.comPort.IsOpen = True Then

                comm.Parity = cboParity.Text
                comm.StopBits = cboStop.Text
                comm.DataBits = cboData.Text
                comm.BaudRate = cboBaud.Text
                comm.DisplayWindow = rtbDisplay

                ' Each frame puts IcomHexID where the example comments show 58. The frames differ
                ' only in the two bytes after 06: a Narrow or Wide variant shares the first of
                ' those bytes with its base mode and changes the second, for example AM 02 02, AM
                ' Narrow 02 03 and AM Wide 02 01.
                Select Case str1
                    Case "AM"
                        '   FE FE 58 E0 06 02 02 FD
                        icommode = ("FE FE " & IcomHexID & " E0 06 02 02 FD")

                    Case "AM Narrow"
                        '   FE FE 58 E0 06 02 03 FD
                        icommode = ("FE FE " & IcomHexID & " E0 06 02 03 FD")

                    Case "AM Wide"
                        '   FE FE 58 E0 06 02 01 FD
                        icommode = ("FE FE " & IcomHexID & " E0 06 02 01 FD")

                    Case "CW"
                        '   FE FE 58 E0 06 03 01 FD
                        icommode = ("FE FE " & IcomHexID & " E0 06 03 01 FD")

                    Case "CW Narrow"
                        '   FE FE 58 E0 06 03 02 FD
                        icommode = ("FE FE " & IcomHexID & " E0 06 03 02 FD")

                    Case "FM"
                        '   FE FE 58 E0 06 05 01 FD
                        icommode = ("FE FE " & IcomHexID & " E0 06 05 01 FD")

                    Case "FM Narrow"
                        '   FE FE 58 E0 06 05 02 FD
                        icommode = ("FE FE " & IcomHexID & " E0 06 05 02 FD")

                    Case "WFM"
                        '   FE FE 58 E0 06 06 01 FD
                        icommode = ("FE FE " & IcomHexID & " E0 06 06 01 FD")

                    Case "USB"
                        '   FE FE 58 E0 06 01 01 FD
                        icommode = ("FE FE " & IcomHexID & " E0 06 01 01 FD")

                    Case "LSB"
                        '   FE FE 58 E0 06 00 01 FD
                        icommode = ("FE FE " & IcomHexID & " E0 06 00 01 FD")

                End Select

                ' A mode name not listed above leaves icommode empty, so nothing is written; the
                ' port is also checked again just before writing.
                If comm.comPort.IsOpen = True AndAlso icommode <> "" Then
                    comm.Message = icommode
                    comm.Type = CommManager.MessageType.Normal

                    comm.WriteData(icommode)

                End If

            End If

        ElseIf omnirigstatusOK And eladsd2 = False Then
            ' Reached only with Omni-Rig up, ELAD off and the serial radio connected, because the
            ' earlier branches take every other combination that sets mode.
            FlexibleMessageBox.Show("For sending frequencies to ICOM via Omni-Rig when the ELAD SW2/DUO RX is not connected CLOSE the Com-Port [ Close Port ].")

            ClosePort()

            CloseEladConnection()

        End If

    End Sub

    ''' <summary>
    ''' Sends the text in txtSend over the current connection. The ELAD plus Omni-Rig branch passes
    ''' Val of the text unscaled, the Omni-Rig-only branch multiplies it by 1000, and both serial
    ''' branches send the raw text. Afterwards focus returns to the list numbered in TextBox13.
    ''' </summary>
    Private Sub sendfreq()

        'Set the Freq to the RX only!! ELAD Receiver!


        If eladsd2 And omnirigstatusOK = True Then
            'Set ICOM Radio via Omni-Rig into the ELAD RX
            Dim frqtoicom As Double = Val(txtSend.Text)

            F9.SetFreq(frqtoicom)

        ElseIf eladsd2 = False And omnirigstatusOK And RadioConnected = False Then

            ' The typed kHz to Hz, as for a station pick.
            Dim frqtoicom As Double = Val(txtSend.Text) * 1000

            F9.SetFreq(frqtoicom)

            TextBox51.Text = (frqtoicom / 1000).ToString("N2")

        ElseIf RadioConnected And omnirigstatusOK = False And eladsd2 = False Then
            SendHexStr(txtSend.Text)

        ElseIf eladsd2 And RadioConnected And omnirigstatusOK = False Then
            SendHexStr(txtSend.Text)
        End If


        ' CInt(Val(...)) gives 0 for an empty or unmatched value, and 0 selects no list.
        Select Case CInt(Val(TextBox13.Text))
            Case 1
                ListBox1.Select()
            Case 2
                ListBox2.Select()
            Case 3
                ListBox4.Select()

        End Select

    End Sub

    ''' <summary>
    ''' Builds the ELAD mode command for the TCP path as RXModeSet followed by a code and ";".
    ''' Narrow and Wide variants fold into their base mode's code, and an unknown name returns an
    ''' empty string.
    ''' </summary>
    Public Function translateicommodetoelad(ByVal mstr As Object) As String

        Dim result As String = ""
        Dim returnstr As String = ""

        ' mstr is compared against each string case; Nothing or an unknown name matches no case
        ' and leaves returnstr empty.
        Select Case (mstr)

            Case "AM"
                returnstr = RXModeSet & "5;"

            Case "AM Narrow"
                returnstr = RXModeSet & "5;"

            Case "AM Wide"
                returnstr = RXModeSet & "5;"

            Case "CW"
                returnstr = RXModeSet & "00;"

            Case "CW Narrow"
                returnstr = RXModeSet & "00;"

            Case "FM"
                returnstr = RXModeSet & "6;"

            Case "FM Narrow"
                returnstr = RXModeSet & "6;"

            Case "WFM"
                returnstr = RXModeSet & "8;"

            Case "USB"
                returnstr = RXModeSet & "3;"

            Case "LSB"
                returnstr = RXModeSet & "4;"

        End Select

        ' Callers treat an empty result as "no mode to send" and leave the Module1 mode flags
        ' alone.
        result = returnstr

        Return result

    End Function

#End Region

End Class
End Namespace
