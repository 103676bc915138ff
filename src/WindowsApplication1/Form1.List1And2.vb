' Handles selection on two station lists (ListBox1 and ListBox2) by mouse click or Enter. Each
' line is read as a fixed-width record: a 10-character frequency field in kHz, then 23 characters
' of station text, with an optional <mode> tag. Before acting, each handler refreshes the
' connection status labels. If the open serial port no longer matches cboPort, it closes both
' connections and stops. When a link qualifies, the frequency goes to whichever paths are active:
' F9.SetFreq under omnirigstatusOK, SendHexStr for a direct serial radio, and a zero-padded
' RXFreqSet command sent by SendStart on a new thread. The remaining handlers show help text,
' empty SavedRec.txt, delete a List 1 line or build the mode tag text in TextBox11.
Imports System.Threading

Namespace WindowsApplication1
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Guard order matters: a visible ListBox4 or an empty list ends the handler at once. The
    ''' status refresh and port check run for any mouse button. Only the left button edits, tunes or
    ''' offers to save.
    ''' </summary>
    Private Sub ListBox1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListBox1.MouseUp
        Dim stringg As String = ListBox1.SelectedItem
        Dim f2sql As String = ""
        Dim f1 As String = ""
        Dim strstart As String = ""
        Dim pos1 As Integer = 0
        Dim pos2 As Integer = 0
        Dim elmode As String = ""
        Dim comport As Boolean = True
        Dim portheader As String = ""
        Dim radiofreq As String = ""
        Dim modeelad As String = ""

        If ListBox4.Visible Then Exit Sub
        If ListBox1.Items.Count = 0 Then Exit Sub

        ' Cleared on every click that gets past the guards and set again only in the edit path
        ' below, so ModifyRecord never sees an index from an earlier click.
        modifyindex = ""

        ' The status is fetched before anything is sent and shown in both labels, so they match
        ' the state this click acts on.
        connectionstatus = getConnectionStatus()
        Label151.Text = connectionstatus.ToString
        Label209.Text = connectionstatus.ToString

        ' VB's And evaluates every operand. The port counts as mismatched only when the serial
        ' port is open, RadioConnected is set, eladsd2 is off and cboPort differs from
        ' serialportconnected, for example cboPort "COM4" while connected on "COM3".
        If comm.comPort.IsOpen And RadioConnected And (cboPort.Text <> serialportconnected And eladsd2 = False) Then comport = False

        ' On a mismatch the help box explains the port choices, then both the serial port and the
        ' ELAD connection are closed and the click is dropped.
        If Not comport Then
            FlexibleMessageBox.Show("With a Virtual Port selected the " & "[ELAD SW2 / DUO]-Button must be connected." & vbNewLine _
& vbNewLine & "With SerialPort (RS-232) " & ControlChars.Quote & "COM3..." & ControlChars.Quote & " selected the " & "[ELAD SW2 / DUO]-Button is not connected !" & _
vbNewLine & vbNewLine & "With OMNI-Rig selected the " & "[ELAD SW2 / DUO] can be selected or not. The Icom Radio is connected." & vbNewLine _
& vbNewLine & "With " & ControlChars.Quote & " TCP " & ControlChars.Quote & " connected you send List1..3 Frequencies or single Freq (TCP-View) to the " & "SW2/DUO Receiver (RX2..4)." & vbNewLine & vbNewLine & "If the Port:  " & serialportconnected & "  is not the one connecting to your Icom Radio then Click on the " & ControlChars.Quote & " [ S-Port ]-Button " & ControlChars.Quote & " and change Port.")
            ClosePort()
            CloseEladConnection()
            Exit Sub
        End If

        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' With Button7.Tag = 1 the list is in edit mode: the line goes to ModifyRecord instead
            ' of the radio. The sub leaves before BeginUpdate, so no EndUpdate is owed.
            If Button7.Tag = 1 Then
                modifyinput = True
                modifyindex = ListBox1.SelectedItem
                Call ModifyRecord(stringg)
                Exit Sub
            End If
            ListBox1.BeginUpdate()


            ' And binds tighter than Or, so this passes when tcprunning is set, when eladsd2 and
            ' omnirigstatusOK are both set, when omnirigstatusOK is set with neither eladsd2 nor
            ' RadioConnected, or when RadioConnected is set with neither eladsd2 nor
            ' omnirigstatusOK. Any other combination goes to the save prompt.
            If eladsd2 And omnirigstatusOK Or eladsd2 = False And omnirigstatusOK And RadioConnected = False Or tcprunning And (eladsd2 And RadioConnected) Or (tcprunning And omnirigstatusOK) Or tcprunning Or eladsd2 = False And RadioConnected And omnirigstatusOK = False Then
                Try
                    ' InStr is 1-based and finds only the first "<" and the first ">", so
                    ' "<USB>,<LSB>" yields USB. With "<" at 34 and ">" at 38, nlen is 38 - 35 = 3,
                    ' and Mid from 35 gives "USB".
                    pos1 = InStr(1, stringg, "<", CompareMethod.Text)
                    pos2 = InStr(1, stringg, ">", CompareMethod.Text)
                    If pos1 > 0 Then
                        ' A missing ">" leaves pos2 at 0, so nlen goes negative and Mid raises
                        ' ArgumentException; the first Catch turns that into the mode-data
                        ' message. An empty "<>" gives nlen 0, an empty elmode and "-" in
                        ' TextBox53.
                        Dim nlen As Integer = pos2 - (pos1 + 1)
                        elmode = Mid(stringg, pos1 + 1, nlen)
                        ' SetMode is called before the empty check, so it also receives an empty
                        ' or blank tag.
                        Call SetMode(elmode)
                        If Trim(elmode) > "" Then
                            TextBox53.Text = elmode
                        Else
                            TextBox53.Text = "-"
                        End If
                    Else
                        TextBox53.Text = "-"
                    End If

                    ' Fixed columns: characters 1-10 are the frequency and 11-33 the station text.
                    ' On a short line Mid returns what is there, or "", instead of failing.
                    f2sql = Mid(stringg, 1, 10)
                    strstart = Mid(stringg, 11, 23)
                    TextBox2.Text = Trim(f2sql)
                    TextBox3.Text = ""
                    TextBox1.Text = Trim(strstart)
                    modeelad = ""
                    ' With no tag elmode stays "", and that empty string is what gets translated.
                    modeelad = translateicommodetoelad(elmode)
                    ' f1 keeps the untrimmed 10-character field for the serial path. f2sql is
                    ' trimmed only for Val.
                    f1 = f2sql
                    ' The field in kHz, times 1000 below: "6070.00" and a whole "6070" both give
                    ' 6070000. Val always reads '.' as the decimal point, stops at the first
                    ' non-numeric character, and gives 0 for a blank field.
                    f2sql = Trim(f2sql)
                    Dim radiofreqmultiplied As Double = Val(f2sql) * 1000
                    If omnirigstatusOK Then
                        ' SetFreq gets the field times 1000. TextBox51 divides it back and formats
                        ' with N2, so 6070000 shows as 6,070.00 where the current culture groups
                        ' with commas.
                        Call F9.SetFreq(radiofreqmultiplied)
                        TextBox51.Text = ((radiofreqmultiplied) / 1000).ToString("N2")
                    End If


                    ' The serial hex path runs only for a connected radio with neither eladsd2 nor
                    ' omnirigstatusOK set. It sends the raw 10-character field, padding included,
                    ' and mirrors it in txtSend.
                    If eladsd2 = False And RadioConnected And omnirigstatusOK = False Then
                        txtSend.Text = f1
                        Call SendHexStr(f1)
                    End If
                    ' The frequency is left-padded with zeros to 11 characters: 6070000 has 7, so
                    ' Mid keeps 4 zeros, giving RXFreqSet & "00006070000" & ";". A ToString longer
                    ' than 11 characters makes the Mid length negative and ends in the
                    ' ArgumentException handler.
                    If tcprunning Then
                        radiofreq = radiofreqmultiplied.ToString
                        portheader = ""
                        stringg = "00000000000"
                        stringg = Mid(stringg, 1, 11 - Len(radiofreq))
                        portheader = RXFreqSet & stringg & radiofreq & ";"
                        ' The shared mode fields are set before the thread starts. With no tag
                        ' they keep whatever values they already had.
                        If modeelad > "" Then
                            eladmodetosend = True
                            sendeladmode = modeelad
                        End If
                        Me.txttcpSend.Text = portheader
                        ' Each click starts a new thread that is never joined, so the handler
                        ' returns at once. Timer5 is enabled only while StopTcp is False.
                        Dim tcpThread As New Thread(AddressOf SendStart)
                        tcpThread.Start()
                        If StopTcp = False Then Timer5.Enabled = True
                    End If
                Catch ex As ArgumentException
                    ' Both Mid calls above raise ArgumentException on a bad length, so this
                    ' message covers a malformed tag and an oversized TCP frequency alike.
                    MsgBox("Mode data like <CW Narrow> not correct in List 1 dBase. Open [Input] then L-click on ITEM and correct.")
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            Else
                ' None of the link combinations applies, so the left click offers to copy the line
                ' into ListBox4 instead. Label17 then shows that list's item count.
                Dim di As DialogResult = FlexibleMessageBox.Show("Save Radio Station ?", "Save Radio Station ?.", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
                If di = Windows.Forms.DialogResult.Yes Then
                    Try
                        ' With nothing selected, stringg is Nothing and Items.Add throws
                        ' ArgumentNullException, which the Catch reports as an empty list.
                        ListBox4.Items.Add(stringg)
                        Label17.Text = ListBox4.Items.Count.ToString("0")
                        f2sql = Mid(stringg, 1, 10)
                        strstart = Mid(stringg, 11, 23)
                        TextBox2.Text = Trim(f2sql)
                        TextBox3.Text = ""
                        TextBox1.Text = Trim(strstart)
                    Catch ex As Exception
                        MsgBox("The List is empty")
                    End Try
                End If
            End If
            ' Closes the BeginUpdate above. Both calls sit inside the left-button branch, and the
            ' catches above take every exception, so the pair always completes.
            ListBox1.EndUpdate()
        End If


    End Sub

    ''' <summary>
    ''' Differs from the MouseUp handler in three ways. A blank or missing selection exits early,
    ''' because VB's Trim turns Nothing into "". The Enter edit check runs before the status refresh
    ''' and port check. When no link qualifies, nothing is offered.
    ''' </summary>
    Private Sub ListBox1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ListBox1.KeyUp

        Dim stringg As String = ListBox1.SelectedItem
        Dim f2sql As String = ""
        Dim f1 As String = ""
        Dim strstart As String = ""
        Dim pos1 As Integer = 0
        Dim pos2 As Integer = 0
        Dim elmode As String = ""
        Dim comport As Boolean = True
        Dim portheader As String = ""
        Dim radiofreq As String = ""

        modifyindex = ""


        If ListBox4.Visible Then Exit Sub

        If ListBox1.Items.Count = 0 Then Exit Sub

        If Trim(stringg) = "" Then Exit Sub

        ' Edit mode needs Enter. Other keys in edit mode fall through to the status refresh and do
        ' not tune, because the tuning block below also requires Enter.
        If Button7.Tag = 1 Then
            If e.KeyCode = Keys.Enter Then
                modifyinput = True
                modifyindex = ListBox1.SelectedItem
                Call ModifyRecord(stringg)
                Exit Sub
            End If
        End If

        connectionstatus = getConnectionStatus()
        Label151.Text = connectionstatus.ToString
        Label209.Text = connectionstatus.ToString

        If comm.comPort.IsOpen And RadioConnected And (cboPort.Text <> serialportconnected And eladsd2 = False) Then comport = False

        If Not comport Then
            FlexibleMessageBox.Show("With a Virtual Port selected the " & "[ELAD SW2 / DUO]-Button must be connected." & vbNewLine _
& vbNewLine & "With SerialPort (RS-232) " & ControlChars.Quote & "COM3..." & ControlChars.Quote & " selected the " & "[ELAD SW2 / DUO]-Button is not connected !" & _
vbNewLine & vbNewLine & "With OMNI-Rig selected the " & "[ELAD SW2 / DUO] can be selected or not. The Icom Radio is connected." & vbNewLine _
& vbNewLine & "With " & ControlChars.Quote & " TCP " & ControlChars.Quote & " connected you send List1..3 Frequencies or single Freq (TCP-View) to the " & "SW2/DUO Receiver (RX2..4)." & vbNewLine & vbNewLine & "If the Port:  " & serialportconnected & "  is not the one connecting to your Icom Radio then Click on the " & ControlChars.Quote & " [ S-Port ]-Button " & ControlChars.Quote & " and change Port.")
            ClosePort()
            CloseEladConnection()
            Exit Sub
        End If

        ' BeginUpdate runs for every key that passes the port check. EndUpdate at the end is
        ' always reached because both catches absorb any exception.
        ListBox1.BeginUpdate()

        If e.KeyCode = Keys.Enter Then
            ' Same link test as in ListBox1_MouseUp. If it fails, the key is ignored apart from
            ' the status refresh.
            If eladsd2 And omnirigstatusOK Or eladsd2 = False And omnirigstatusOK And RadioConnected = False Or tcprunning And (eladsd2 And RadioConnected) Or (tcprunning And omnirigstatusOK) Or tcprunning Or eladsd2 = False And RadioConnected And omnirigstatusOK = False Then
                Try
                    ' Same tag parsing as ListBox1_MouseUp: a missing ">" makes the length
                    ' negative and lands in the ArgumentException handler.
                    pos1 = InStr(1, stringg, "<", CompareMethod.Text)
                    pos2 = InStr(1, stringg, ">", CompareMethod.Text)
                    If pos1 > 0 Then
                        Dim nlen As Integer = pos2 - (pos1 + 1)
                        elmode = Mid(stringg, pos1 + 1, nlen)
                        Call SetMode(elmode)
                        If Trim(elmode) > "" Then
                            TextBox53.Text = elmode
                        Else
                            TextBox53.Text = "-"
                        End If
                    Else
                        TextBox53.Text = "-"
                    End If
                    ' Same fixed columns: frequency in 1-10 and station text in 11-33.
                    f2sql = Mid(stringg, 1, 10)
                    strstart = Mid(stringg, 11, 23)
                    TextBox2.Text = Trim(f2sql)
                    TextBox3.Text = ""
                    TextBox1.Text = Trim(strstart)


                    Dim modeelad As String = translateicommodetoelad(elmode)

                    f1 = f2sql
                    ' Same conversion as in ListBox1_MouseUp: "6070.00" and a whole "6070" give
                    ' 6070000.
                    f2sql = Trim(f2sql)
                    ' The value feeds all three send paths below.
                    Dim radiofreqmultiplied As Double = Val(f2sql) * 1000


                    If omnirigstatusOK Then
                        Call F9.SetFreq(radiofreqmultiplied)
                        TextBox51.Text = ((radiofreqmultiplied) / 1000).ToString("N2")
                    End If


                    If eladsd2 = False And RadioConnected And omnirigstatusOK = False Then
                        txtSend.Text = f1
                        Call SendHexStr(f1)
                    End If
                    If tcprunning Then
                        radiofreq = radiofreqmultiplied.ToString
                        portheader = ""
                        ' Zero padding to 11 characters, as in ListBox1_MouseUp.
                        stringg = "00000000000"
                        stringg = Mid(stringg, 1, 11 - Len(radiofreq))
                        portheader = RXFreqSet & stringg & radiofreq & ";"
                        If modeelad > "" Then
                            eladmodetosend = True
                            sendeladmode = modeelad
                        End If
                        Me.txttcpSend.Text = portheader
                        ' Fire-and-forget send thread, one per Enter press.
                        Dim tcpThread As New Thread(AddressOf SendStart)
                        tcpThread.Start()
                        If StopTcp = False Then Timer5.Enabled = True
                    End If

                Catch ex As ArgumentException
                    MsgBox("Mode data like <CW Narrow> not correct in List 1 dBase. Open [Input] L-click on ITEM and correct.")
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            End If
        End If


        ListBox1.EndUpdate()


    End Sub

    ''' <summary>
    ''' There is no empty-list check and no edit mode here, and modifyindex is left untouched. A
    ''' blank or missing selection exits, because VB's Trim turns Nothing into "".
    ''' </summary>
    Private Sub ListBox2_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListBox2.MouseUp
        Dim stringg As String = ListBox2.SelectedItem
        Dim f2sql As String = ""
        Dim f1 As String = ""
        Dim strstart As String = ""
        Dim pos1 As Integer = 0
        Dim pos2 As Integer = 0
        Dim elmode As String = ""
        Dim comport As Boolean = True
        Dim portheader As String = ""
        Dim radiofreq As String = ""

        If ListBox4.Visible Then
            Exit Sub
        End If

        If Trim(stringg) = "" Then
            Exit Sub
        End If

        connectionstatus = getConnectionStatus()
        Label151.Text = connectionstatus.ToString
        Label209.Text = connectionstatus.ToString

        If comm.comPort.IsOpen And RadioConnected And (cboPort.Text <> serialportconnected And eladsd2 = False) Then comport = False

        If Not comport Then
            FlexibleMessageBox.Show("With a Virtual Port selected the " & "[ELAD SW2 / DUO]-Button must be connected." & vbNewLine _
& vbNewLine & "With SerialPort (RS-232) " & ControlChars.Quote & "COM3..." & ControlChars.Quote & " selected the " & "[ELAD SW2 / DUO]-Button is not connected !" & _
vbNewLine & vbNewLine & "With OMNI-Rig selected the " & "[ELAD SW2 / DUO] can be selected or not. The Icom Radio is connected." & vbNewLine _
& vbNewLine & "With " & ControlChars.Quote & " TCP " & ControlChars.Quote & " connected you send List1..3 Frequencies or single Freq (TCP-View) to the " & "SW2/DUO Receiver (RX2..4)." & vbNewLine & vbNewLine & "If the Port:  " & serialportconnected & "  is not the one connecting to your Icom Radio then Click on the " & ControlChars.Quote & " [ S-Port ]-Button " & ControlChars.Quote & " and change Port.")
            ClosePort()
            CloseEladConnection()
            Exit Sub
        End If

        ' BeginUpdate comes before the button test, so right clicks also get the BeginUpdate and
        ' EndUpdate pair.
        ListBox2.BeginUpdate()

        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' Same link test as ListBox1_MouseUp. Failing it leads to the save prompt.
            If eladsd2 And omnirigstatusOK Or eladsd2 = False And omnirigstatusOK And RadioConnected = False Or tcprunning And (eladsd2 And RadioConnected) Or (tcprunning And omnirigstatusOK) Or tcprunning Or eladsd2 = False And RadioConnected And omnirigstatusOK = False Then
                Try
                    ' First "<" and first ">" only. A missing ">" raises ArgumentException through
                    ' the negative Mid length.
                    pos1 = InStr(1, stringg, "<", CompareMethod.Text)
                    pos2 = InStr(1, stringg, ">", CompareMethod.Text)
                    If pos1 > 0 Then
                        Dim nlen As Integer = pos2 - (pos1 + 1)
                        elmode = Mid(stringg, pos1 + 1, nlen)
                        Call SetMode(elmode)
                        If Trim(elmode) > "" Then
                            TextBox53.Text = elmode
                        Else
                            TextBox53.Text = "-"
                        End If
                    Else
                        TextBox53.Text = "-"
                    End If
                    ' Same 10-character frequency and 23-character station columns as List 1.
                    f2sql = Mid(stringg, 1, 10)
                    strstart = Mid(stringg, 11, 23)
                    TextBox2.Text = Trim(f2sql)
                    TextBox3.Text = ""
                    TextBox1.Text = Trim(strstart)
                    Dim modeelad As String = translateicommodetoelad(elmode)
                    f1 = f2sql
                    f2sql = Trim(f2sql)
                    ' kHz to the radio unit, for example "7100" gives 7100000.
                    Dim radiofreqmultiplied As Double = Val(f2sql) * 1000
                    If omnirigstatusOK Then
                        Call F9.SetFreq(radiofreqmultiplied)
                        TextBox51.Text = ((radiofreqmultiplied) / 1000).ToString("N2")
                    End If


                    ' Direct serial sends the untrimmed field f1.
                    If eladsd2 = False And RadioConnected And omnirigstatusOK = False Then
                        txtSend.Text = f1
                        Call SendHexStr(f1)
                    End If

                    If tcprunning Then
                        radiofreq = radiofreqmultiplied.ToString
                        portheader = ""
                        stringg = "00000000000"
                        ' With 7100000 (7 characters) this keeps 4 zeros, giving "00007100000".
                        stringg = Mid(stringg, 1, 11 - Len(radiofreq))
                        portheader = RXFreqSet & stringg & radiofreq & ";"
                        If modeelad > "" Then
                            eladmodetosend = True
                            sendeladmode = modeelad
                        End If
                        Me.txttcpSend.Text = portheader
                        ' Started without joining; the handler does not wait for the send.
                        Dim tcpThread As New Thread(AddressOf SendStart)
                        tcpThread.Start()
                        If StopTcp = False Then Timer5.Enabled = True
                    End If

                Catch ex As ArgumentException
                    MsgBox("Mode data like <CW Narrow> not correct in List 1 dBase. Open [Input] L-click on ITEM and correct.")
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            Else
                ' This branch has no Try. The blank check at the top guarantees stringg is
                ' non-empty, so Items.Add receives a real line.
                Dim di As DialogResult = FlexibleMessageBox.Show("Save Radio Station ?", "Save Radio Station + Select x Search ?.", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
                If di = Windows.Forms.DialogResult.Yes Then
                    ListBox4.Items.Add(stringg)
                    Label17.Text = ListBox4.Items.Count.ToString("0")
                    f2sql = Mid(stringg, 1, 10)
                    strstart = Mid(stringg, 11, 23)
                    TextBox2.Text = Trim(f2sql)
                    TextBox3.Text = ""
                    TextBox1.Text = Trim(strstart)
                End If
            End If
        End If

        ListBox2.EndUpdate()

    End Sub

    ''' <summary>
    ''' Only Enter acts, and there is no edit mode or save prompt. Other keys refresh the status and
    ''' pass through the update pair.
    ''' </summary>
    Private Sub ListBox2_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ListBox2.KeyUp

        Dim stringg As String = ListBox2.SelectedItem
        Dim f2sql As String = ""
        Dim f1 As String = ""
        Dim strstart As String = ""
        Dim pos1 As Integer = 0
        Dim pos2 As Integer = 0
        Dim elmode As String = ""
        Dim comport As Boolean = True
        Dim portheader As String = ""
        Dim radiofreq As String = ""

        If ListBox4.Visible Then
            Exit Sub
        End If

        If Trim(stringg) = "" Then
            Exit Sub
        End If

        connectionstatus = getConnectionStatus()
        Label151.Text = connectionstatus.ToString
        Label209.Text = connectionstatus.ToString

        If comm.comPort.IsOpen And RadioConnected And (cboPort.Text <> serialportconnected And eladsd2 = False) Then comport = False

        If Not comport Then
            FlexibleMessageBox.Show("With a Virtual Port selected the " & "[ELAD SW2 / DUO]-Button must be connected." & vbNewLine _
& vbNewLine & "With SerialPort (RS-232) " & ControlChars.Quote & "COM3..." & ControlChars.Quote & " selected the " & "[ELAD SW2 / DUO]-Button is not connected !" & _
vbNewLine & vbNewLine & "With OMNI-Rig selected the " & "[ELAD SW2 / DUO] can be selected or not. The Icom Radio is connected." & vbNewLine _
& vbNewLine & "With " & ControlChars.Quote & " TCP " & ControlChars.Quote & " connected you send List1..3 Frequencies or single Freq (TCP-View) to the " & "SW2/DUO Receiver (RX2..4)." & vbNewLine & vbNewLine & "If the Port:  " & serialportconnected & "  is not the one connecting to your Icom Radio then Click on the " & ControlChars.Quote & " [ S-Port ]-Button " & ControlChars.Quote & " and change Port.")
            ClosePort()
            CloseEladConnection()
            Exit Sub
        End If

        ListBox2.BeginUpdate()

        ' Enter tunes through the same three send paths as the mouse handlers.
        If e.KeyCode = Keys.Enter Then
            If eladsd2 And omnirigstatusOK Or eladsd2 = False And omnirigstatusOK And RadioConnected = False Or tcprunning And (eladsd2 And RadioConnected) Or (tcprunning And omnirigstatusOK) Or tcprunning Or eladsd2 = False And RadioConnected And omnirigstatusOK = False Then
                Try
                    ' Tag parsing and its failure through the ArgumentException handler match the
                    ' other list handlers.
                    pos1 = InStr(1, stringg, "<", CompareMethod.Text)
                    pos2 = InStr(1, stringg, ">", CompareMethod.Text)
                    If pos1 > 0 Then
                        Dim nlen As Integer = pos2 - (pos1 + 1)
                        elmode = Mid(stringg, pos1 + 1, nlen)
                        Call SetMode(elmode)
                        If Trim(elmode) > "" Then
                            TextBox53.Text = elmode
                        Else
                            TextBox53.Text = "-"
                        End If
                    Else
                        TextBox53.Text = "-"
                    End If
                    ' Same fixed columns as the other handlers.
                    f2sql = Mid(stringg, 1, 10)
                    strstart = Mid(stringg, 11, 23)
                    TextBox2.Text = Trim(f2sql)
                    TextBox3.Text = ""
                    TextBox1.Text = Trim(strstart)


                    Dim modeelad As String = translateicommodetoelad(elmode)


                    f1 = f2sql
                    f2sql = Trim(f2sql)
                    ' Val stops at the first non-numeric character and gives 0 for a blank field.
                    Dim radiofreqmultiplied As Double = Val(f2sql) * 1000
                    If omnirigstatusOK Then
                        Call F9.SetFreq(radiofreqmultiplied)
                        TextBox51.Text = ((radiofreqmultiplied) / 1000).ToString("N2")
                    End If


                    If eladsd2 = False And RadioConnected And omnirigstatusOK = False Then
                        txtSend.Text = f1
                        Call SendHexStr(f1)
                    End If
                    If tcprunning Then
                        radiofreq = radiofreqmultiplied.ToString
                        portheader = ""
                        stringg = "00000000000"
                        ' Zero-padded to 11 characters before the ";" terminator.
                        stringg = Mid(stringg, 1, 11 - Len(radiofreq))
                        portheader = RXFreqSet & stringg & radiofreq & ";"
                        If modeelad > "" Then
                            eladmodetosend = True
                            sendeladmode = modeelad
                        End If
                        Me.txttcpSend.Text = portheader
                        ' One new thread per Enter press, started and not waited on.
                        Dim tcpThread As New Thread(AddressOf SendStart)
                        tcpThread.Start()
                        If StopTcp = False Then Timer5.Enabled = True
                    End If
                Catch ex As ArgumentException
                    MsgBox("Mode data like <CW Narrow> not correct in List 1 dBase. Open [Input] L-click on ITEM and correct.")
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            End If
        End If

        ListBox2.EndUpdate()


    End Sub


    ''' <summary>
    ''' Two help boxes are shown in sequence: the first describes List 3 and SavedRec.txt, the
    ''' second the click actions of all three lists.
    ''' </summary>
    Private Sub Label16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label16.Click
        FlexibleMessageBox.Show("< List 3 > " & vbNewLine & "Button [ Saved Radio Stations ]" & vbNewLine & _
                                "          L-MouseClick open Memory-List <List 3>" & vbNewLine & "          " & _
                                "R-MouseClick > " & ControlChars.Quote & "Delete saved Stations in Memory" & ControlChars.Quote & "." & vbNewLine & vbNewLine & "- When the Program is closing all saved " & _
                                "Stations are saved in File " & ControlChars.Quote & "SavedRec.txt" & ControlChars.Quote & "." & vbNewLine & _
                                "- On program start the " & ControlChars.Quote & "SavedRec.txt" & ControlChars.Quote & " data is copied into the " & _
                                "[Saved Radio Stations]." & vbNewLine & vbNewLine & "The [Saved Radio Stations] <List 3> List can be closed with" & _
                                " a R-Click on the List.")
        FlexibleMessageBox.Show("< List 1 > " & vbNewLine & "L-Click on the dB-List. Save Radio Station to Memory. " & _
                                "Connection to the Radio must be CLOSED ! (Com Port closed)" & vbNewLine & "R-Click on the dB-List. Select Station x Search only." & vbNewLine & vbNewLine & "< List 2 " & _
                                "> [ Search List ]" & vbNewLine & "L-Click on a Item. Save Radio Station to Memory." & vbNewLine & "R-Click on a Item. " & _
                                "Select Station x Search only." & vbNewLine & vbNewLine & "< List 3 >  [ Saved Radio Stations ]" & vbNewLine & _
                                 "L-Click on a Item. Select Station x Search only." & vbNewLine & "R-Click on the List. Close the List. (or click on the Button)" & vbNewLine & vbNewLine & vbNewLine & _
                                  "With the ICOM connected any L-Click is sending the Frequency to the ICOM Radio.")
    End Sub

    ''' <summary>
    ''' Empties the saved-stations file after a Yes. ListBox4's items are left as they are.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Dim mymessage As String
        Dim myTitle As String
        Dim MB As System.Windows.Forms.DialogResult
        mymessage = "Delete all saved stations - File " & ControlChars.Quote & "SavedRec.txt" & ControlChars.Quote & " ?" & vbNewLine & _
                    vbNewLine & "Read the Help " & ControlChars.Quote & " H " & ControlChars.Quote & "."
        myTitle = "Delete all Saved Radio Stations ?"
        MB = FlexibleMessageBox.Show(mymessage, myTitle, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
        If MB = DialogResult.Yes Then
            ' CurDir is the process's current directory, which need not be the program folder, so
            ' the file removed is whichever SavedRec.txt lies there.
            Dim myfilesave As String = CurDir()
            myfilesave = myfilesave & "\SavedRec.txt"
            ' Opening for Output creates the file or truncates it to zero length, and closing at
            ' once leaves it empty. File number 1 is fixed, so it must not already be open
            ' elsewhere or FileOpen raises.
            FileOpen(1, myfilesave, OpenMode.Output)
            FileClose(1)
        End If

    End Sub

    ''' <summary>
    ''' Help text for the SavedRec.txt delete button.
    ''' </summary>
    Private Sub Label18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label18.Click
        FlexibleMessageBox.Show("Delete the Memory File " & ControlChars.Quote & "SavedRec.txt" & ControlChars.Quote & " (previous saved stations)." & _
                                 vbNewLine & vbNewLine & "When the Program is closing all saved Stations are saved in " & ControlChars.Quote & "SavedRec.txt" & _
                                  ControlChars.Quote & " File." & vbNewLine & "On program start the " & ControlChars.Quote & "SavedRec.txt" & ControlChars.Quote & " File data is copied into the [Saved Radio Stations].")
    End Sub

    ''' <summary>
    ''' Help text for the List 1 delete button.
    ''' </summary>
    Private Sub Label59_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label59.Click
        FlexibleMessageBox.Show("Delete selected Item from the Frequency List Nr. [ 1 ]." & vbNewLine & vbNewLine & "When the Program is closing you can save/rewrite the current Frequencies in your " & ControlChars.Quote & "Frequency.txt" & ControlChars.Quote & " File.")

    End Sub

    ''' <summary>
    ''' Deletes the selected station of List 1 and marks the list, so closing offers to rewrite
    ''' Frequency.txt.
    ''' </summary>
    Private Sub Button15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button15.Click
        ' SelectedIndex is -1 with nothing selected, so the button does nothing then and the
        ' rewrite flag stays unchanged.
        If ListBox1.SelectedIndex >= 0 Then
            ListBox1.Items.RemoveAt(ListBox1.SelectedIndex)
            savefrequencyfile = True
        End If
    End Sub

    ''' <summary>
    ''' Wraps the picked mode in angle brackets, the form the list handlers parse. An empty
    ''' TextBox11 with USB picked becomes "&lt;USB&gt;,". Later picks are appended after a comma,
    ''' one comma only when the text already ends with one.
    ''' </summary>
    Private Sub ComboBox3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As EventArgs) Handles ComboBox3.SelectedIndexChanged
        Dim modeinsert As String
        modeinsert = Me.ComboBox3.Text
        modeinsert = "<" & modeinsert & ">"
        If Trim(Me.TextBox11.Text) = "" Then
            Me.TextBox11.Text = modeinsert & ","
        Else
            ' TrimEnd removes every trailing comma before one is added: "<USB>,," with LSB picked
            ' becomes "<USB>,<LSB>". The list handlers read only the first tag of such text.
            Me.TextBox11.Text = Me.TextBox11.Text.TrimEnd(","c) & "," & modeinsert
        End If
    End Sub

End Class
End Namespace
