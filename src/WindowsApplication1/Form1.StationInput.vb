' Lets the user enter or edit one station record and store it in Frequency.txt in the current
' directory. Button7_Click switches the form between its normal view and an input mode, using
' Button7.Tag as the flag. In input mode, TextBox5 to TextBox12 and the callsign box TextBox50
' replace the radio controls. Button8_Click checks those fields, builds one fixed-width record
' with "_" between fields, appends it to the file and adds it to ListBox1. When modifyinput is
' set, it first drops the old record (modifyindex) and calls SaveDataFile to rewrite the file.
' Input mode only opens after StartLoad is set, and both file routines share file number 1.
Imports System.IO

Namespace WindowsApplication1
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Save button of input mode. Opening input mode shows it, and closing input mode or a
    ''' successful save hides it. Its click runs Button8_Click.
    ''' </summary>
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Label50 As System.Windows.Forms.Label
    ''' <summary>
    ''' When Button7 finds StartLoad unset, it hides this box and sends it behind the other
    ''' controls.
    ''' </summary>
    Friend WithEvents rtxtwait As System.Windows.Forms.RichTextBox
    Friend WithEvents Label120 As System.Windows.Forms.Label
    Friend WithEvents Label122 As System.Windows.Forms.Label
    Friend WithEvents Label124 As System.Windows.Forms.Label
    Friend WithEvents TextBox52 As System.Windows.Forms.TextBox
    Friend WithEvents Label125 As System.Windows.Forms.Label
    ''' <summary>
    ''' In both close paths, this button is shown only if the remembered window size is under 712
    ''' high or under 1055 wide.
    ''' </summary>
    Friend WithEvents Button43 As System.Windows.Forms.Button

    ''' <summary>
    ''' Handles the Button7 Click event.
    ''' </summary>

    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        '---stop processing if scanner is running---
        If scanrunning Then
            Exit Sub
        End If

        ' Button7.Tag is the mode flag: 0 is the normal view and 1 is input mode. The guards below
        ' leave the mode unchanged when they exit. Past them, each click flips the mode and shows
        ' or hides the matching set of controls.
        Dim blsave As Boolean

        ' Holds TextBox53's visibility as it was at the time of the click. The close branch
        ' restores it before the COM-port check, which may show the box again.
        blsave = TextBox53.Visible  ' User defined to add Radio STA Input store in the dB.txt

        ' Input mode needs a loaded database. Without one, any pending edit state is cleared so a
        ' later save cannot act on a stale modifyindex.
        If StartLoad = False Then
            MsgBox("Translation Error. Did you Click the [ OPEN ] Button ?")
            rtxtwait.Visible() = False
            rtxtwait.SendToBack()
            modifyinput = False
            modifyindex = ""
            Exit Sub
        End If

        ' Input mode is refused while either of these two views is open; nothing on the form
        ' changes.
        If Panel9.Visible Or Panel10.Visible Then
            MsgBox("Pls. close the TCP View + the Connection-Status View.")
            Exit Sub
        End If

        ' Opening branch: hides the meter widgets, clears and shows the entry boxes, and hides the
        ' radio widgets.
        If Button7.Tag = 0 Then
            Button7.Tag = 1
            Button8.Visible() = True
            ProgressBar1.Visible() = False
            form1sizexy = Me.Size
            ' Input mode always uses a 1565 x 767 window.
            form1sizexy.X = 1565
            form1sizexy.Y = 767
            Me.Size = form1sizexy
            SMeter.Visible() = False
            Label29.Visible() = False   '' S - Meter

            Label55.Visible() = False   '' SWR Data Field

            Label56.Visible() = False

            Label57.Visible() = False
            Label60.Visible() = False
            Label61.Visible() = False
            '' Frequency
            Dim i As Integer
            Dim cntrlName As String
            ' Me.Controls lists only the form's direct children. Each wanted name is compared
            ' against every one of them, so each of TextBox5 to TextBox12 found there is shown and
            ' emptied.
            For i = 5 To 12  ' textbox5 to textbox12
                cntrlName = "TextBox" & i.ToString
                For Each ctl As Control In Me.Controls
                    If TypeOf ctl Is TextBox Then
                        Dim ctrlname As String = ctl.Name
                        If ctrlname = cntrlName Then
                            ctl.Visible = True
                            ctl.Text = ""
                        End If
                    End If
                Next
            Next
            '' Station + Callsign : Label13.Visible = True : Label50.Visible = True : ComboBox3.Visible = True

            For i = 19 To 26  ' label19 to label26
                ' Shows the captions Label19 to Label26 that go with the entry boxes.
                cntrlName = "Label" & i.ToString
                For Each ctl As Control In Me.Controls
                    If TypeOf ctl Is Label Then
                        Dim ctrlname As String = ctl.Name
                        If ctrlname = cntrlName Then
                            ctl.Visible = True
                        End If
                    End If
                Next
            Next

            ' The current frequency is copied in. TextBox51 holds the N2 text of the current
            ' culture: its group separators are dropped first and then its decimal mark turns into
            ' a dot, so "14,070.50" (or "14.070,50") becomes "14070.50".
            TextBox5.Text = TextBox51.Text '' FREQUENCY

            TextBox5.Text = Replace(TextBox5.Text, Globalization.NumberFormatInfo.CurrentInfo.NumberGroupSeparator, "")  ' first remove all group separators  '' FREQUENCY
            TextBox5.Text = Replace(TextBox5.Text, Globalization.NumberFormatInfo.CurrentInfo.NumberDecimalSeparator, ".") ' then change back the decimal mark with .     FOR ALL Frequency

            ' For EDIT : remove radio button - add list of second lists
            Label13.Visible() = True : Label50.Visible() = True : ComboBox3.Visible() = True
            ' Hides the frequency, tuning and pass/XIT widgets so they do not overlap the entry
            ' boxes at the fixed input-mode size.
            Button13.Visible() = False
            ComboBox6.Visible() = False
            Label122.Visible() = False : Label123.Visible() = False : TextBox51.Visible() = False '' FREQUENCY
            Label124.Visible() = False : TextBox52.Visible() = False : TextBox53.Visible() = False '' HERTZ
            Label125.Visible() = False : Label130.Visible() = False : Panel6.Visible() = False
            Button31.Visible() = False
            Label134.Visible() = False : Label133.Visible() = False : Button32.Visible() = False '' TUNE Button
            '' Button33 - Pass Toggle + Label137 - Pass Frequency
            Button33.Visible() = False : Label137.Visible() = False : ComboBox8.Visible() = False '' XIT Frequency +
            Label207.Visible() = False : Label209.Visible() = False : Button43.Visible() = False ' Radio Freq.Toggle
            ' The callsign box starts empty. Button8_Click places it in the record after the
            ' TextBox9 field.
            Label53.Visible() = True : TextBox50.Visible() = True : TextBox50.Text = "" : Label120.Visible() = True ' ADD Callsign Input
            ' modifyinput False makes the next save append a new record instead of replacing the
            ' one in modifyindex.
            modifyinput = False
            modifyindex = ""
            TextBox5.Focus()  ' put cursor on textbox5
        Else
            ' Closing branch: hides the entry boxes and brings the normal view back without saving
            ' anything.
            Button7.Tag = 0 : Button8.Visible() = False : ProgressBar1.Visible() = False
            '' Hide fields
            Dim i As Integer
            Dim cntrlName As String
            For i = 5 To 12  ' textbox5 to textbox12
                cntrlName = "TextBox" & i.ToString
                For Each ctl As Control In Me.Controls
                    If TypeOf ctl Is TextBox Then
                        Dim ctrlname As String = ctl.Name
                        If ctrlname = cntrlName Then
                            ctl.Visible = False  '' Hide
                        End If
                    End If
                Next
            Next
            '' Station + Callsign : Label13.Visible = True : Label50.Visible = True : ComboBox3.Visible = True

            For i = 19 To 26  ' label19 to label26
                cntrlName = "Label" & i.ToString
                For Each ctl As Control In Me.Controls
                    If TypeOf ctl Is Label Then
                        Dim ctrlname As String = ctl.Name
                        If ctrlname = cntrlName Then
                            ctl.Visible = False
                        End If
                    End If
                Next
            Next

            Label13.Visible() = False : Label50.Visible() = False : ComboBox3.Visible() = False
            Label53.Visible() = False : TextBox50.Visible() = False : Label120.Visible() = False ' Callsign Input
            Button13.Visible() = True
            ComboBox6.Visible() = True
            Label122.Visible() = True : Label123.Visible() = True : TextBox51.Visible() = True '' FREQUENCY
            Label124.Visible() = True : TextBox52.Visible() = True '' HERTZ
            Label125.Visible() = True
            Button31.Visible() = True
            Label134.Visible() = True : Label133.Visible() = True : Button32.Visible() = True '' Tune Button
            '' Button33 - Pass Toggle + Label137 - Pass Frequency
            Button33.Visible() = True : Label137.Visible() = True : ComboBox8.Visible() = True '' XIT Frequency +
            Label207.Visible() = True
            ' Example: if form1lastxy is 1000 wide by 800 high, X < 1055 holds, so Button43 and
            ' Label209 are shown.
            If form1lastxy.Y < 712 Or form1lastxy.X < 1055 Then
                Button43.Visible() = True : Label209.Visible() = True ' Radio Freq.Toggle
            Else
                Button43.Visible() = False : Label209.Visible() = False ' Radio Freq.Toggle
            End If
            TextBox53.Visible = blsave
            ' The meter and SWR widgets come back only while the serial port is open; otherwise
            ' they stay hidden.
            If comm.comPort.IsOpen Then
                SMeter.Visible() = True
                Label29.Visible() = True
                Label55.Visible() = True
                Label56.Visible() = True
                Label57.Visible() = True
                Label60.Visible() = True
                Label61.Visible() = True
                If Button7.Tag = 0 Then

                    TextBox53.Visible() = True

                End If
                ' Panel6.Tag = 1 is a comparison here, so Panel6 becomes visible only when its Tag
                ' is 1. When eladsd2 is set, Label130 stays hidden.
                If eladsd2 = False Then : Label130.Visible() = True : Panel6.Visible() = Panel6.Tag = 1
                Else
                    Label130.Visible = False
                End If
            End If
            modifyinput = False
            modifyindex = ""
            ' The remembered window size comes back only when none of Panels 2, 11, 9 and 10 is
            ' open.
            If (Not Panel2.Visible) And (Not Panel11.Visible) And (Not Panel9.Visible) And (Not Panel10.Visible) And (Button7.Tag = 0) Then
                Size = form1lastxy
            End If
        End If
    End Sub

    ''' <summary>
    ''' Rewrites Frequency.txt in the current directory from ListBox1. It writes a few ";" comment
    ''' lines first, then each non-blank item, one per line. With an empty list it does nothing, so
    ''' the file keeps its old contents.
    ''' </summary>
    Private Sub SaveDataFile()
        ' Save listbox

        Dim temp As String = ""
        Dim filename As String
        Dim olddirectory As String
        olddirectory = CurDir()
        If ListBox1.Items.Count > 0 Then

            filename = olddirectory & "\" & "Frequency.txt"

            ' OpenMode.Output truncates the existing file. File number 1 must not be held open by
            ' any other code while this runs.
            FileOpen(1, filename, OpenMode.Output, OpenAccess.Default, OpenShare.Default, -1)

            PrintLine(1, ";" & "Copyright by Sample Author, Sampletown - http://www.stationlist.example")
            PrintLine(1, ";")
            PrintLine(1, ";" & "You should not change any data in this datafile. In any case you must follow the 'column-structure'.")

            PrintLine(1, ";")
            PrintLine(1, ";")

            Dim y As Integer
            ProgressBar1.Visible() = True
            ProgressBar1.Value = 0

            ProgressBar1.Maximum = ListBox1.Items.Count
            For y = 0 To ListBox1.Items.Count - 1
                temp = ListBox1.Items.Item(y)
                ' Any non-blank string compares greater than "", so items that are empty or only
                ' spaces are left out of the file.
                If Trim(temp) > "" Then
                    PrintLine(1, temp)
                    ' Value only ever reaches Count - 1 inside the loop; the line after the loop
                    ' sets it to Maximum.
                    ProgressBar1.Value = y
                End If
            Next
            ProgressBar1.Value = ListBox1.Items.Count
            FileClose(1)
            savefrequencyfile = False
            ProgressBar1.Visible() = False
            ' Clearing modifyindex means the old record's text is no longer held once the file has
            ' been rewritten.
            modifyindex = ""
        End If

    End Sub

    ''' <summary>
    ''' Handles the Button8 Click event. SAVE or APPEND Record to file Frequency.txt
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>

    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click

        ' Flow: confirm the save, reject reserved "<" or ">" characters, build the record while
        ' setting the frequency, time and station flags, then either append the record or show one
        ' message per failing flag.
        Dim fincsv As String
        Dim i As Integer
        Dim cntrlName As String

        Dim info As String = ""
        Dim lenfreq As String
        Dim lenfrequency As Integer
        Dim numericfrequency As Boolean
        Dim timeerror As Boolean

        Dim pntFrequency As Double
        Dim Msg As String

        Dim ctrname As String
        Dim info1stdot As String

        Dim boolstation As Boolean

        Dim MessageBoxText As String = "Save Radio Station ?"
        Dim caption As String = "Save/Append Station in dB-File " & ControlChars.Quote & "Frequency.txt" & ControlChars.Quote & "."
        Dim buttons As MessageBoxButtons = MessageBoxButtons.YesNo
        Dim icon As MessageBoxIcon = MessageBoxIcon.Question

        ' Displays the MessageBox.
        Dim result As DialogResult
        result = FlexibleMessageBox.Show(MessageBoxText, caption, buttons, _
        icon, MessageBoxDefaultButton.Button1)
        ' Answering No leaves input mode and all field contents as they are.
        If result = System.Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        timeerror = False
        pntFrequency = 0
        numericfrequency = False
        lenfreq = ""
        lenfrequency = 0

        boolstation = False

        Dim tempx As String
        Dim cnt1 As Integer
        Dim cnt2 As Integer
        Dim cnt3 As Integer
        Dim incCnt As Boolean
        ' Becomes True only when the Transmission type field (TextBox11) either has no angle
        ' brackets or has exactly one "<" and one ">" around text found in transmode.
        Dim bl_StringFound As Boolean = False    ' transmission mod check 

        incCnt = True

        ' Indexed by TextBox number minus one: TextBox5 maps to lstCap(4) "Frequency" and
        ' TextBox12 to lstCap(11), so Msg names the offending field.
        Dim lstCap(12) As String
        Msg = ""
        lstCap(4) = "Frequency"
        lstCap(5) = "Station"
        lstCap(6) = "time from"
        lstCap(11) = "time to\"
        lstCap(7) = "Transmissione Data"
        lstCap(8) = "Place"
        lstCap(9) = "Country"
        lstCap(10) = "Transmission type"

        Dim buttons1 As MessageBoxButtons = MessageBoxButtons.OK
        Dim icon1 As MessageBoxIcon = MessageBoxIcon.Exclamation

        Dim cntrlname1stdot As Integer
        ' First pass only validates; no record text is built here.
        For cntrlname1stdot = 5 To 12  ' textbox5 to textbox12
            ctrname = "TextBox" & cntrlname1stdot.ToString
            For Each ctl2 As Control In Me.Controls
                If TypeOf ctl2 Is TextBox Then
                    Dim ctrlname2 As String = ctl2.Name
                    If ctrlname2 = ctrname Then
                        info1stdot = ctl2.Text
                        Select Case cntrlname1stdot
                            Case 5, 6, 7, 8, 9, 10  ' start = "time from" Field 7
                                If (info1stdot.Contains("<") Or info1stdot.Contains(">")) Then
                                    ' incCnt turns False at the first offence, so Msg names only
                                    ' the first offending field in TextBox order.
                                    If incCnt Then
                                        incCnt = False
                                        Msg = lstCap(cntrlname1stdot - 1)
                                    End If
                                End If
                            Case 12
                                If (info1stdot.Contains("<") Or info1stdot.Contains(">")) Then
                                    If incCnt Then
                                        incCnt = False
                                        Msg = lstCap(cntrlname1stdot - 1)
                                    End If
                                End If
                            ' Example for TextBox11: "<CW" gives cnt1 = 1 and cnt2 = 0, which
                            ' matches none of the branches below. bl_StringFound stays False, and
                            ' the save is rejected with an empty Msg.
                            Case 11  ' start - end = "time to" Field 8
                                cnt1 = 0 : cnt2 = 0
                                For cnt3 = 0 To info1stdot.Length - 1
                                    If info1stdot.Chars(cnt3) = "<" Then : cnt1 += 1
                                    ElseIf info1stdot.Chars(cnt3) = ">" Then : cnt2 += 1
                                    End If
                                Next
                                ' With exactly one of each bracket, the field passes if it
                                ' contains any comma-separated entry of transmode as a substring.
                                ' It is not an exact match: "<CW Narrow>" passes through an entry
                                ' "CW".
                                If cnt1 = 1 And cnt2 = 1 Then

                                    ' Transmission string list
                                    tempx = transmode
                                    s2 = Nothing
                                    ' Split string on commas
                                    s2 = tempx.Split(","c)

                                    ' Loop through all strings in the array.
                                    For Each word As String In s2
                                        If info1stdot.Contains(word) Then
                                            bl_StringFound = True
                                        End If
                                    Next

                                Else
                                    ' Case found later
                                    If Not cnt1 = 0 And Not cnt2 = 0 Then
                                        If incCnt Then                ''' added 10.09.2015. Bug solution.
                                            incCnt = False
                                            Msg = lstCap(cntrlname1stdot - 1)
                                        End If
                                    ElseIf cnt1 = 0 And cnt2 = 0 Then
                                        bl_StringFound = True
                                    End If
                                End If
                            Case Else  ' case 13 - Fld 0
                        End Select
                    End If
                End If
            Next
        Next

        ' The callsign must not hold reserved characters either. It is named only if no earlier
        ' field was flagged.
        If TextBox50.Text.Contains("<") Or TextBox50.Text.Contains(">") Then
            If incCnt Then
                incCnt = False
                Msg = "Transmit >>>"
                TextBox5.Focus()  '' Put curson in field.
            End If
        End If

        ' Rejects the save if any field was flagged or the Transmission type field did not pass.
        ' Input mode stays open so the user can correct the fields.
        If Not incCnt Or bl_StringFound = False Then

            ListBox1.Visible = False
            Dim MessageBoxText1 As String = "There is a reserved Char " & ControlChars.Quote & " < " & ControlChars.Quote & _
                 " or " & ControlChars.Quote & " > " & ControlChars.Quote & " in the Fields." & vbCrLf & vbCrLf & _
                "Only 1 Trans-Mode like '<CW>, <CW Narrow>' is accepted in Field [ Transmission type ]." & vbCrLf
            Dim caption1 As String = "Reserved Char found in Field: " & Msg
            ' Displays the MessageBox.
            FlexibleMessageBox.Show(MessageBoxText1, caption1, _
            buttons1, icon1)
            TextBox5.Focus()
            ListBox1.Visible = True
            Exit Sub
        End If

        Dim x2 As Integer
        Dim info1 As String
        Dim info2 As String
        Dim i1 As Integer

        ' Second pass builds the record in TextBox order: 5, 6, then 7 with 12, then 8, 9, the
        ' callsign, 10 and 11. Each field is padded to a fixed width and ends with "_".
        For x2 = 5 To 12  ' textbox5 to textbox12
            info1 = "TextBox" & x2.ToString
            For Each ctl1 As Control In Me.Controls
                If TypeOf ctl1 Is TextBox Then
                    Dim ctrlname1 As String = ctl1.Name
                    If ctrlname1 = info1 Then
                        info2 = ctl1.Text
                        ' Check for Frequency Field
                        Select Case x2
                            Case 5  ' + 6 : Fld 1
                                ' Only the local copy turns commas into dots; the text in TextBox5
                                ' is not changed.
                                If Len(Trim(info2)) > 0 Then
                                    info2 = Replace(info2, ",", ".")    ' IN ARRAY LIST > reversed order
                                    ' InStr returns a 1-based position, and that is the 0-based
                                    ' index of the next character. For "14070.50", InStr gives 6
                                    ' and Substring(6, 2) gives "50".
                                    lenfrequency = InStr(info2, ".", CompareMethod.Text)
                                    If lenfrequency > 0 Then
                                        lenfreq = info2.Substring(lenfrequency, Len(info2) - lenfrequency)
                                        pntFrequency = Val(lenfreq)
                                        If pntFrequency > 10 Then
                                            numericfrequency = False
                                        ElseIf lenfreq = "" Then
                                            numericfrequency = False
                                        Else
                                            numericfrequency = True
                                        End If
                                    Else
                                        numericfrequency = False
                                    End If
                                End If

                                ' This decides the frequency check: exactly two characters must
                                ' follow the first dot, and the whole field must be numeric and
                                ' non-blank. Example: "14070.5" leaves "5" and fails, while
                                ' "14070,50" becomes "14070.50" and passes. A blank field or one
                                ' without a dot leaves lenfreq empty and fails.
                                numericfrequency = Len(lenfreq) = 2
                                If numericfrequency = True Then
                                    numericfrequency = IsNumeric(Trim(info2))  ' check also txt fields
                                End If
                                If numericfrequency = True Then
                                    numericfrequency = Trim(info2) > ""
                                End If

                                ' The frequency field is always 11 characters wide. Example:
                                ' "14070.50" has 8 characters, so it gets 1 leading space plus
                                ' LSet to 10, ending at column 9. Values of 9 or more characters
                                ' are padded or cut to 11.
                                If Len(info2) < 9 Then
                                    Dim space As String = ""
                                    For i1 = 1 To 9 - Len(info2)
                                        space = space & " "
                                    Next
                                    info = space & info & LSet(info2, 11 - Len(space)) & "_"
                                Else
                                    info = LSet(info2, 11) & "_"
                                End If
                            Case 6  ' late start  Fld 2
                                ' A station name is required for the save; the field is 24
                                ' characters wide.
                                boolstation = Trim(info2) > ""
                                info = info & LSet(info2, 24) & "_"
                            Case 7  '   '' time
                                ' A blank start time becomes "0000" and is written back to
                                ' TextBox7. A blank end time becomes "2400" in TextBox12.
                                If Trim(TextBox7.Text) = "" Then
                                    info2 = "0000"
                                End If
                                TextBox7.Text = info2
                                If Trim(TextBox12.Text) = "" Then
                                    TextBox12.Text = "2400"
                                End If
                                ' timeerror set to True marks a time error. Either time
                                ' shorter than 4 characters is rejected.
                                If Len(TextBox7.Text) < 4 Or Len(TextBox12.Text) < 4 Then
                                    timeerror = True     ' time from
                                Else

                                    ' IsNumeric gives True for good input, and the result is
                                    ' inverted so that timeerror is True on a non-numeric time.
                                    ' The end time is checked only if the start time passed.
                                    timeerror = IsNumeric(Trim(TextBox7.Text))  ' time from
                                    If timeerror = True Then
                                        timeerror = False
                                    Else
                                        timeerror = True
                                    End If
                                    If timeerror = False Then
                                        timeerror = IsNumeric(Trim(TextBox12.Text)) ' time to
                                        If timeerror = True Then
                                            timeerror = False
                                        Else
                                            timeerror = True
                                        End If
                                    End If
                                End If
                                ' Start and end time share one 11-character field, e.g.
                                ' "1530-1800" plus two spaces.
                                info2 = info2 & "-" & TextBox12.Text
                                info = info & LSet(info2, 11) & "_"    '' Here follow the Time
                            ' TextBox12 was already written as the second half of the time field,
                            ' so it adds nothing here.
                            Case 12  ' Fld 8
                                Exit Select

                            Case 8  ' Fld 3 : late start
                                info = info & LSet(info2, 18) & "_"
                            ' After this 34-character field comes the callsign from TextBox50,
                            ' padded to 22.
                            Case 9  ' Fld 4-5
                                info = info & LSet(info2, 34) & "_"

                                info = info & LSet(TextBox50.Text, 22) & "_"

                            Case 10  ' Fld 6 : late start
                                info = info & LSet(info2, 22) & "_"
                            Case 11  ' Fld 7 : late end
                                ' The last field is not padded and gets no trailing "_". With the
                                ' fixed widths before it, it starts at 0-based index 149 of the
                                ' record.
                                info = info & info2
                        End Select
                    End If
                End If
            Next
        Next

        Dim buttons2 As MessageBoxButtons = MessageBoxButtons.OK
        Dim icon2 As MessageBoxIcon = MessageBoxIcon.Asterisk
        ' The built record is shown even when a check has failed; the decision follows below.
        FlexibleMessageBox.Show(info, AppTitle, buttons2, icon2)

        ' A record is written only if the frequency passed, the time passed and a station name was
        ' given. It is written only if Frequency.txt already exists; otherwise nothing is written
        ' and no message is shown, yet input mode still closes below.
        If numericfrequency = True And timeerror = False And boolstation Then
            fincsv = CurDir() : fincsv = fincsv & "\" & "Frequency.txt"
            If My.Computer.FileSystem.FileExists(fincsv) Then
                ' For an edit, modifyindex holds the old record's text. Remove deletes the first
                ' equal item, and SaveDataFile rewrites the file from the list before the new
                ' record is appended, so the edited record moves to the end of the file. If the
                ' list is then empty, SaveDataFile writes nothing and the old record stays in the
                ' file. Each saved record also joins the list as OPEN shows it, so a later
                ' rewrite keeps it.
                If modifyinput Then
                    ListBox1.Items.Remove(modifyindex)
                    SaveDataFile()
                End If
                ' Append mode adds the record after any rewrite done by SaveDataFile above.
                FileOpen(1, fincsv, OpenMode.Append, OpenAccess.Default, OpenShare.Default, -1)
                PrintLine(1, info)
                FileClose(1)
                ' Every "_" is removed, including any that the user typed into a field.
                ListBox1.Items.Add(Replace(info, "_", ""))
                Dim buttons5 As MessageBoxButtons = MessageBoxButtons.OK
                Dim icon5 As MessageBoxIcon = MessageBoxIcon.Asterisk
                FlexibleMessageBox.Show("Data saved in File:" & vbCrLf & fincsv, AppTitle, buttons5, _
                icon5)
            End If
            ' Closes input mode the same way the Button7 toggle does, except that the window keeps
            ' its input-mode size; only Button7_Click restores form1lastxy.
            Button7.Tag = 0 : Button8.Visible() = False : ProgressBar1.Visible() = False : TextBox50.Visible() = False
            Label120.Visible() = False   ' Callsign Input

            ' ListBox1 holds the edited record at its end, as the file does.
            If modifyinput Then
                MsgBox("Reload dBase. Click on [ OPEN ].")
            End If
            modifyindex = ""
            modifyinput = False

            '' Hide fields
            For i = 5 To 12  ' textbox5 to textbox12
                cntrlName = "TextBox" & i.ToString
                For Each ctl As Control In Me.Controls
                    If TypeOf ctl Is TextBox Then
                        Dim ctrlname As String = ctl.Name
                        If ctrlname = cntrlName Then
                            ctl.Visible = False  '' Hide
                        End If
                    End If
                Next
            Next
            '' Station + Callsign : Label13.Visible = True : Label50.Visible = True : ComboBox3.Visible = True

            For i = 19 To 26  ' label19 to label26
                cntrlName = "Label" & i.ToString
                For Each ctl As Control In Me.Controls
                    If TypeOf ctl Is Label Then
                        Dim ctrlname As String = ctl.Name
                        If ctrlname = cntrlName Then
                            ctl.Visible = False
                        End If
                    End If
                Next
            Next

            ' Brings back the radio widgets that opening input mode had hidden.
            Label13.Visible() = False : Label50.Visible() = False : Label53.Visible() = False : ComboBox3.Visible() = False
            Button13.Visible() = True
            ComboBox6.Visible() = True
            Label122.Visible() = True : Label123.Visible() = True : TextBox51.Visible() = True '' FREQUENCY
            Label124.Visible() = True : TextBox52.Visible() = True '' HERTZ
            Label125.Visible() = True
            Button31.Visible() = True
            Label134.Visible() = True : Label133.Visible() = True : Button32.Visible() = True '' Tune Button
            '' Button33 - Pass Toggle + Label137 - Pass Frequency
            Button33.Visible() = True : Label137.Visible() = True : ComboBox8.Visible() = True '' XIT Frequency +
            Label207.Visible() = True
            ' Same size rule as in Button7_Click, based on the remembered window size.
            If form1lastxy.Y < 712 Or form1lastxy.X < 1055 Then
                Button43.Visible() = True : Label209.Visible() = True ' Radio Freq.Toggle
            Else
                Button43.Visible() = False : Label209.Visible() = False ' Radio Freq.Toggle
            End If
            If comm.comPort.IsOpen Then
                SMeter.Visible() = True
                Label29.Visible() = True
                Label55.Visible() = True
                Label56.Visible() = True
                Label57.Visible() = True
                Label60.Visible() = True
                Label61.Visible() = True

                If Button7.Tag = 0 Then : TextBox53.Visible() = True
                End If
                ' Here Label130 is shown whenever the port is open, and eladsd2 is not checked.
                Label130.Visible = True
                Panel6.Visible() = Panel6.Tag = 1
            End If
        Else
            ' Each failing check gets its own message, so one click can show up to three dialogs.
            ' Input mode stays open so the user can correct the fields.
            ListBox1.Visible = False
            If timeerror = True Then
                Dim buttons1x As MessageBoxButtons = MessageBoxButtons.OK
                Dim icon1x As MessageBoxIcon = MessageBoxIcon.Exclamation
                FlexibleMessageBox.Show("Time (from - to) is wrong. Read/click on " & ControlChars.Quote & " H " & ControlChars.Quote & "." _
        , AppTitle, buttons1x, icon1x)
            End If

            If numericfrequency = False Then
                Dim buttons1a As MessageBoxButtons = MessageBoxButtons.OK
                Dim icon1a As MessageBoxIcon = MessageBoxIcon.Exclamation
                FlexibleMessageBox.Show("Frequency Field is empty or wrong. Read/click on " & ControlChars.Quote & " H " & ControlChars.Quote & "." _
        , AppTitle, buttons1a, icon1a)
            End If

            If boolstation = False Then
                MsgBox("The 'Station' Field is requesting input. Without input you can't copy the station into the search field.")
            End If
            TextBox5.Focus()
            ListBox1.Visible = True
        End If
    End Sub


    ''' <summary>
    ''' Shows three help dialogs one after another: the input formats and edit steps, the reserved
    ''' characters, and then the TAB hint. Nothing is shown while a scan runs.
    ''' </summary>
    Private Sub Label27_Click(sender As Object, e As EventArgs) Handles Label27.Click
        If scanrunning Then
            Exit Sub
        End If

        ' The examples match Button8's checks: two decimals after the dot, and four-digit times
        ' that default to 0000 and 2400.
        Dim MessageBoxText As String = "[ Frequency ]" & vbCrLf & _
            "100,00  or  100.00  or  100.09  or  15000.00  or  145500.55" & vbCrLf & vbCrLf & _
            "[ Time ]" & vbCrLf & "[ 0000 ] [ 2400 ]" & vbCrLf & "[ 1530 ] [ 1800 ]" & vbCrLf & "[ 0734 ] [ 0800 ]" & vbCrLf & _
            "[ 0800 ] [ 0815 ]" & vbCrLf & vbCrLf & _
            "The time is set to [0000] [2400] (Default) without any Input in this Fields." & vbCrLf & vbCrLf & _
            "On opening the actual Frequency is copied into the Frequency Field. (not when modify is selected)"
        MessageBoxText = MessageBoxText & vbCrLf & vbCrLf
        MessageBoxText = MessageBoxText & "With a " & ControlChars.Quote & "Trans-Mode" & ControlChars.Quote & " (CW, AM ...) selected:" & vbCrLf
        MessageBoxText = MessageBoxText & "     Frequency and Mode is sent to the ICOM." & vbCrLf
        MessageBoxText = MessageBoxText & vbCrLf & _
            "     For frequencies with Decimals: Only 2 decimals are accepted." & vbCrLf

        ' Frequency and Station are the minimum input because Button8 refuses to save without
        ' them.
        MessageBoxText = MessageBoxText & vbCrLf & vbCrLf & "The " & Chr(39) & "MINIMUM" & Chr(39) & " Data/Input requested is the Frequency and Station Field."

        MessageBoxText = MessageBoxText & vbCrLf & vbCrLf & "The dBase Fields are 8 Fields."
        MessageBoxText = MessageBoxText & vbCrLf & vbCrLf & "You can add any frequency upto 1999999.99 KHz for your own reference." & vbCrLf & _
        "     This frequencies are " & ControlChars.Quote & "Appended" & ControlChars.Quote & " to the " & ControlChars.Quote & "Frequency.txt" & ControlChars.Quote & " File."

        MessageBoxText = MessageBoxText & vbCrLf & vbCrLf & vbCrLf & "You can modify any Record in the Main-List No [1]." & vbCrLf & _
        "        Click on [ Input ]. Open the Input Fields." & vbCrLf & _
        "        Click on a Record in List No 1." & vbCrLf & _
        "        Modify the Field Data." & vbCrLf & _
        "        [Save]" & vbCrLf & _
        "        Re-Load [OPEN] the dBase." & vbCrLf

        Dim caption As String = "Input / Modify Frequency Records"
        Dim buttons As MessageBoxButtons = MessageBoxButtons.OK
        Dim icon As MessageBoxIcon = MessageBoxIcon.Information

        ' Displays the MessageBox.
        FlexibleMessageBox.Show(MessageBoxText, caption, buttons, _
        icon)

        ' Shown only after the first dialog is closed, since FlexibleMessageBox.Show is called
        ' again only when the earlier call returns.
        Dim MessageBoxText1 As String = "This 2 Char are reserved Char for the Mode (AM, CW ...) only." & vbCrLf & vbCrLf & _
        "The Mode is selected only here: INPUT > [ Trans-Mode ] only. Single or after a [Transmission type]" & vbCrLf

        Dim caption1 As String = "Reserved Characters: " & ControlChars.Quote & " < " & ControlChars.Quote & " + " & ControlChars.Quote & " > " & ControlChars.Quote
        Dim buttons1 As MessageBoxButtons = MessageBoxButtons.OK
        Dim icon1 As MessageBoxIcon = MessageBoxIcon.Information

        ' Displays the MessageBox.
        FlexibleMessageBox.Show(MessageBoxText1, caption1, buttons1, _
        icon1)
        MsgBox("You can use the " & ControlChars.Quote & " TAB " & ControlChars.Quote & " key > Fwd + Back. (TAB or Shift + Tab).")

    End Sub
End Class
End Namespace
