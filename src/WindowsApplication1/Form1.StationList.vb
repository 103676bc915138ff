' Manages the station list: it loads a fixed-column frequency file into a list box, searches it,
' splits a chosen record into edit fields, and writes the lists and window settings back when the
' form closes. A first button click loads the saved-stations list, defaults, timers and the
' field-control arrays once, then reloads the frequency list on later clicks. Searching fills a
' second list box from the full list, or narrows that second list further, and a toggle button
' switches which list is shown. On close, the timers are stopped, the port and rig are released,
' and Frequency.txt, LastLoc1.txt and SavedRec.txt are rewritten from the current controls.
Namespace WindowsApplication1
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shared scratch array for string splits; LoadFrequencies and LoadStart each reassign it
    ''' before reading, so no value carries over between them.
    ''' </summary>
    Dim s2() As String

    ''' <summary>
    ''' Shutdown runs in a fixed order: stop any activity, release hardware, then persist. Timers go
    ''' first so no tick can touch the port after it is closed.
    ''' </summary>
    Private Sub Form1_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        ' A running scan is stopped as [ Stop ] stops it; the port and the rig are then closed and
        ' the files written as at any close.
        If scanrunning Then
            Button9_Click(Button9, EventArgs.Empty)
        End If
        Dim ii As Integer
        Dim recordstr As String
        Dim filesave As String
        Dim filefreq As String
        Dim filepath As String
        recordstr = ""
        filesave = CurDir()
        filefreq = CurDir()

        ' All six timers are disabled here, including Timer4, which LoadStart leaves running at a
        ' 1000 ms interval.
        Timer1.Enabled = False
        Timer2.Enabled = False
        Timer3.Enabled = False
        Timer4.Enabled = False
        Timer5.Enabled = False
        Timer6.Enabled = False

        eladsd2 = False

        If comm.comPort.IsOpen Then
            comm.ClosePort()
        End If

        F9.StopOmniRig()
        TextBox55.Focus()

        ' The prompt appears only when savefrequencyfile was already set; answering No clears the
        ' flag so the write below is skipped.
        If savefrequencyfile Then
            Dim result8 As DialogResult
            result8 = FlexibleMessageBox.Show("Save Radio Stations. Save/Rewrite the ""Frequency.txt"" File ?", "Save actual Radio Stations on List Nr. [ 1 ]", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
            If result8 = System.Windows.Forms.DialogResult.No Then
                savefrequencyfile = False
            End If
        End If

        If savefrequencyfile Then
            If ListBox1.Items.Count > 0 Then
                filefreq = filefreq & "\Frequency.txt"
                FileOpen(1, filefreq, OpenMode.Output)

                PrintLine(1, ";Copyright by Sample Author, Sampletown - http://www.stationlist.example")
                PrintLine(1, ";")
                PrintLine(1, ";You should not change any data in this datafile. In any case you must follow the 'column-structure'.")
                PrintLine(1, ";")
                PrintLine(1, ";")
                ListBox4.Visible = False
                ListBox2.Visible = False
                ListBox1.Visible = True
                ProgressBar1.Visible = True
                ProgressBar1.Value = 0
                ProgressBar1.Maximum = ListBox1.Items.Count

                For ii = 0 To ListBox1.Items.Count - 1
                    recordstr = ListBox1.Items(ii)
                    ' Blank list entries are dropped. Entries are written as they stand, so
                    ' underscores removed while loading are not put back.
                    If Trim(recordstr) > "" Then
                        PrintLine(1, recordstr)
                        ProgressBar1.Value = ii
                    End If
                Next
                FileClose(1)
                MsgBox("Frequency.txt File saved.")
                savefrequencyfile = False
                ProgressBar1.Visible = False
            End If
        End If

        ' LastLoc1.txt holds ten lines in a fixed order: X, Y, ComboBox6 text, IcomHexID,
        ' timerspeed, webbrowser, execute1, execute2, omnirigport and ComboBox9 text. Whatever
        ' reads it must use the same order.
        Form1Location = Location
        filepath = CurDir()
        filepath = filepath & "\LastLoc1.txt"
        Try
            FileOpen(3, filepath, OpenMode.Output)
            PrintLine(3, Form1Location.X.ToString("0"))
            PrintLine(3, Form1Location.Y.ToString("0"))
            PrintLine(3, ComboBox6.Text)
            PrintLine(3, IcomHexID)
            PrintLine(3, timerspeed.ToString)
            PrintLine(3, webbrowser)
            PrintLine(3, execute1)
            PrintLine(3, execute2)
            PrintLine(3, omnirigport)
            PrintLine(3, ComboBox9.Text)
            FileClose(3)

        Catch ex As Exception
            ' Leaving here on a file error also skips writing SavedRec.txt below.
            MsgBox("actual data in 'LastLoc1.txt' file not saved. File conflict")
            Exit Sub
        End Try

        ' SavedRec.txt is rewritten only when ListBox4 has items, so an empty saved list leaves
        ' any earlier file untouched.
        If ListBox4.Items.Count > 0 Then
            filesave = filesave & "\SavedRec.txt"
            FileOpen(2, filesave, OpenMode.Output)
            For ii = 0 To ListBox4.Items.Count - 1
                recordstr = ListBox4.Items(ii)
                PrintLine(2, recordstr)
            Next
            FileClose(2)
            FlexibleMessageBox.Show("[ Saved Radio Stations ] saved in ""SavedRec.txt"" File.")
        End If
    End Sub
    ''' <summary>
    ''' Reads Frequency.txt from the current directory in two passes: one validates the header and
    ''' counts lines for the progress bar, the other loads the records into ListBox1.
    ''' </summary>
    Private Sub LoadFrequencies()

        ' Loading is refused while the input fields are shown; TextBox5's visibility stands for
        ' that view being open.
        If TextBox5.Visible Then
            FlexibleMessageBox.Show("Close the Input Fields. Click on [ Input ].")
            Exit Sub
        End If

        Dim filesave As String
        Dim records, posrec, count2 As Integer
        Dim findstr As String
        filesave = CurDir()
        records = 0
        posrec = 6
        count2 = 0

        Dim recordstr, recordstr2, separator As String
        recordstr = ""
        findstr = ""
        recordstr2 = ""

        separator = "_"
        Button3.BackColor = Color.Gainsboro
        Label51.Text = ""
        filesave = filesave & "\Frequency.txt"

        ListBox1.Items.Clear()
        ListBox4.Visible = False
        ListBox2.Visible = False
        ListBox1.Visible = True
        If My.Computer.FileSystem.FileExists(filesave) Then

            FileOpen(1, filesave, OpenMode.Input)
            ' First pass: only the first line is checked, but every line is counted so the second
            ' pass has a progress maximum.
            Do Until EOF(1)
                recordstr2 = LineInput(1)
                If count2 = 0 Then
                    If recordstr2.Contains("Copyright by Sample Author, Sampletown - http://www.stationlist.example") Then
                    Else
                        FileClose(1)
                        MsgBox("Pls. read the FieldDescription.txt File. The 5 Header Lines are wrong." & vbCrLf & vbCrLf & "Click on Button [ dB ].")
                        Exit Sub
                    End If

                End If
                count2 = count2 + 1

            Loop
            FileClose(1)
            ' The count shown includes the five header lines; a file with 105 lines shows 105, not
            ' 100.
            Label15.Text = count2.ToString("0")

            ProgressBar1.Visible = True
            ProgressBar1.Value = 0
            ProgressBar1.Maximum = count2

            records = 0
            s2 = Nothing
            ' Second pass: the file is reopened because the first pass read it to the end.
            FileOpen(1, filesave, OpenMode.Input)
            Do Until EOF(1)
                recordstr = LineInput(1)
                records = records + 1
                If records >= posrec Then
                    ProgressBar1.Value = records
                    If recordstr > "" Then
                        recordstr2 = ""
                        findstr = recordstr
                        ' Splitting on "_" and joining the pieces with nothing between them
                        ' removes every underscore: "Radio_One" becomes "RadioOne". Column
                        ' positions after an underscore therefore shift left by one per removed
                        ' character.
                        s2 = findstr.Split(separator)
                        Dim value As String
                        For Each value In s2
                            recordstr2 = recordstr2 & value
                        Next
                        ListBox1.Items.Add(recordstr2)
                    End If
                End If
            Loop
            FileClose(1)
            ProgressBar1.Visible = False
        Else
            ProgressBar1.Visible = False
            FlexibleMessageBox.Show("File: " & filesave & " not found!")
        End If
        Exit Sub
    End Sub


    ''' <summary>
    ''' Clears the edit fields, then copies fixed-width columns of one list record into TextBox5 to
    ''' TextBox12 and TextBox50. A null or empty record leaves every field blank.
    ''' </summary>
    Private Sub ModifyRecord(ByVal recstr As Object)
        Dim ii As Integer
        Dim changedrecstr As String
        Dim lastrecfield, tempfield As String
        Dim pattern As String
        Dim text As String
        Dim parentCtrl As Control

        changedrecstr = ""
        lastrecfield = ""
        tempfield = ""

        pattern = "TextBox"
        ' TextBox5 to TextBox12 are found by name among the form's direct child controls only; a
        ' box nested inside a panel or group box would not be cleared by this loop.
        For ii = 5 To 12
            text = pattern & ii.ToString
            For Each parentCtrl In Me.Controls
                If TypeOf parentCtrl Is TextBox Then
                    Dim parentctrltext As String
                    parentctrltext = parentCtrl.Name
                    If parentctrltext = text Then
                        parentCtrl.Text = ""
                    End If
                End If
            Next

        Next

        TextBox50.Text = ""

        TextBox5.Focus()
        changedrecstr = recstr
        ' Column layout (1-based): 1–10 frequency, 12–33 name, 36–44 result, 47–62 country, 65–96
        ' language, 99–118 minutes, 121–140 degrees, 143 to end description. Mid returns an empty
        ' string when the start lies past the end, so a short record just leaves the later fields
        ' empty.
        If changedrecstr > "" Then
            lastrecfield = changedrecstr
            'G R A B       F U L L       F R E Q u e n C y

            tempfield = Mid(lastrecfield, 1, 10)
            TextBox5.Text = Trim(tempfield)

            'G R A B       S t a t i o n       N a m e
            tempfield = Mid(lastrecfield, 12, 22)
            TextBox6.Text = Trim(tempfield)

            'G R A B       R E S U L T
            tempfield = Mid(lastrecfield, 36, 9)

            ' The 9-character result field is split at its 5th character: for "1200 1400", text1 =
            ' "1200" and text2 = "1400".
            Dim text1, text2 As String
            text1 = Mid(tempfield, 1, 4)
            text2 = Mid(tempfield, 6, 4)
            TextBox7.Text = Trim(text1)
            TextBox12.Text = Trim(text2)

            'G R A B       C O U N T R Y
            tempfield = Mid(lastrecfield, 47, 16)
            TextBox8.Text = Trim(tempfield)

            'G R A B       L A N G u a g e
            tempfield = Mid(lastrecfield, 65, 32)
            TextBox9.Text = Trim(tempfield)


            'G R A B       M I N U T E S

            tempfield = Mid(lastrecfield, 99, 20)

            TextBox50.Text = Trim(tempfield)

            'G R A B       D E G R E E S
            tempfield = Mid(lastrecfield, 121, 20)

            TextBox10.Text = Trim(tempfield)

            'G R A B       D E S C R I P T I O N 
            tempfield = Mid(lastrecfield, 143)
            ' Without a length, Mid takes everything from column 143 to the end of the record.
            TextBox11.Text = Trim(tempfield)

        End If
        Exit Sub
    End Sub

    ''' <summary>
    ''' Forces a fixed window size, performs the one-time startup load on the first click, and
    ''' reloads the frequency list whenever neither Panel3 nor the import view is open.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button1.Click

        form1sizexy = Size
        ' A fixed 1565 x 767 window.
        form1sizexy.X = 1565
        form1sizexy.Y = 767
        Size = form1sizexy


        ' StartLoad guards LoadStart so that the saved list, defaults and control arrays are built
        ' only once per run.
        If StartLoad = False Then
            LoadStart()
            StartLoad = True
        End If

        ' Each click rereads Frequency.txt, which discards any unsaved edits in ListBox1.
        If Panel3.Visible = False And inputviewopen = False Then
            LoadFrequencies()
        End If
        If inputviewopen Then
            MsgBox("Before you should close the [Import] procedure > [ EXIT ].")
        End If
        Exit Sub
    End Sub
    ''' <summary>
    ''' Startup initialisation: loads saved stations into ListBox4, applies settings and port
    ''' defaults, fills the mode list, sets timer intervals and builds four arrays of TextBox
    ''' references.
    ''' </summary>
    Private Sub LoadStart()
        Dim ii As Integer
        Dim filepath As String
        Dim recordstr As String
        Dim counter As Integer
        Dim findstr As String
        filepath = CurDir() & "\SavedRec.txt"

        Dim allmodes As String
        recordstr = ""
        counter = 0
        ListBox4.Items.Clear()
        ' Every line of SavedRec.txt, blank ones included, becomes a ListBox4 item, and the count
        ' is shown in Label17.
        If My.Computer.FileSystem.FileExists(filepath) Then
            FileOpen(1, filepath, OpenMode.Input)
            Do Until EOF(1)
                recordstr = LineInput(1)
                ListBox4.Items.Add(recordstr)
                counter = counter + 1
            Loop
            FileClose(1)
            Label17.Text = counter.ToString("0")
        End If

        LoadValues()
        SetDefaults()
        SetControlState()
        cboBaud.SelectedText = "9600"
        portcom = cboPort.Text

        comm.CurrentTransmissionType = CommManager.TransmissionType.Hex

        ComboBox1.Items.Clear()
        allmodes = ammodes
        s2 = Nothing
        ' ammodes is a comma-separated list; each piece becomes one ComboBox1 entry, with any
        ' spaces kept.
        s2 = allmodes.Split(",")   ' Comma for Array Split
        For Each s3 As String In s2
            ComboBox1.Items.Add(s3)
        Next

        ComboBox1.Text = "AM"
        cbostep.Text = "10Hz "

        cbodelay.Text = "1000"
        ' Only Timer4 starts here, on a fixed one-second interval; the other timers get timerspeed
        ' and stay off until enabled elsewhere.
        Timer1.Interval = timerspeed
        Timer1.Enabled = False
        Timer2.Interval = timerspeed
        Timer2.Enabled = False
        Timer3.Interval = timerspeed
        Timer3.Enabled = False
        Timer4.Interval = 1000
        Timer4.Enabled = True
        Timer5.Interval = timerspeed
        Timer5.Enabled = False
        Timer6.Interval = timerspeed
        Timer6.Enabled = False
        'S P L I T - Fields

        ' By Position: TextBox17 - TextBox24
        For ii = 17 To 24
            ' TextBox17 to TextBox24 map to byposfields(1) to byposfields(8) (ii − 16); index 0 is
            ' never assigned. Only direct children of GroupBox3 are searched.
            findstr = "TextBox" & ii.ToString

            For Each c As Control In GroupBox3.Controls
                If TypeOf c Is TextBox Then
                    Dim ctrlstr As String
                    ctrlstr = c.Name
                    If ctrlstr = findstr Then
                        byposfields(ii - 16) = c
                    End If
                End If
            Next
        Next

        ' By Delimiter: TextBox25 - TextBox32
        For ii = 25 To 32
            findstr = "TextBox" & ii.ToString

            For Each c As Control In GroupBox3.Controls
                If TypeOf c Is TextBox Then
                    Dim ctrlstr As String
                    ctrlstr = c.Name
                    If ctrlstr = findstr Then
                        byDelimiter(ii - 24) = c
                    End If
                End If
            Next
        Next

        ' Same mapping for Panel3: TextBox33 to TextBox40 go to yourrecfields(1..8), and TextBox41
        ' to TextBox48 go to localrecfields(1..8).
        For ii = 33 To 40
            findstr = "TextBox" & ii.ToString

            For Each c As Control In Panel3.Controls
                If TypeOf c Is TextBox Then
                    Dim ctrlstr As String
                    ctrlstr = c.Name
                    If ctrlstr = findstr Then
                        yourrecfields(ii - 32) = c
                    End If
                End If
            Next
        Next
        For ii = 41 To 48
            findstr = "TextBox" & ii.ToString

            For Each c As Control In Panel3.Controls
                If TypeOf c Is TextBox Then
                    Dim ctrlstr As String
                    ctrlstr = c.Name
                    If ctrlstr = findstr Then
                        localrecfields(ii - 40) = c
                    End If
                End If
            Next
        Next
    End Sub


    ''' <summary>
    ''' Case-insensitive substring search over station records, taking one term or two
    ''' comma-separated terms that must both occur. It searches ListBox1 into ListBox2, or, when
    ''' ListBox2 is already shown, narrows ListBox2 itself.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button2.Click


        Dim stationfound As Boolean
        Dim searchstr1, searchstr2, searchstr3 As String
        Dim searchcontains As Boolean
        Dim pos1, counter As Integer
        Dim listtempstr As String
        Dim jj As Integer

        ListBox4.Visible = False
        Button5.BackColor = Color.Gainsboro


        searchstr1 = UCase(TextBox1.Text)
        searchstr2 = ""
        searchstr3 = ""
        stationfound = False
        searchcontains = False
        pos1 = 0
        counter = 0
        listtempstr = ""
        ' Example: "Italy,1500" is uppercased to "ITALY,1500"; InStr gives pos1 = 6, so searchstr2
        ' = "ITALY", and Substring(6, 4) skips the comma to give searchstr3 = "1500".
        pos1 = InStr(searchstr1, ",", CompareMethod.Text)
        If pos1 > 0 Then
            searchcontains = True
            searchstr2 = Trim(Mid(searchstr1, 1, pos1 - 1))

            searchstr3 = searchstr1.Substring(pos1, Len(searchstr1) - pos1)
            searchstr3 = Trim(searchstr3)
            ' A further comma in the second term means more than two terms; the search stops after
            ' the messages.
            pos1 = InStr(searchstr3, ",", CompareMethod.Text)
            searchstr3 = Replace(searchstr3, ",", ".")
            If pos1 > 0 Then
                FlexibleMessageBox.Show("Only 2 search data allowed. (Italy,1500) search for 'Italy' + 'Time'." & vbCrLf & vbCrLf & "Read: Click on "" H ""-elp.")

                MsgBox(searchstr2)
                MsgBox(searchstr3)
                MsgBox("Deutscher Wetterdienst, 10100.8" & vbCrLf & vbCrLf & "The Frequency should not contain the comma "","" Char!")

                Exit Sub
            End If
        End If

        ' Blank input is rejected before any list is touched.
        If Trim(searchstr1) > "" Then
            Try

                ' Narrowing mode: matches go to ListBox3 first, because ListBox2 is being read
                ' while they are found.
                If ListBox2.Visible Then
                    ListBox3.Items.Clear()

                    For jj = 0 To ListBox2.Items.Count - 1
                        If searchcontains Then
                            listtempstr = ListBox2.Items(jj)
                            searchstr1 = Trim(ListBox2.Items(jj))
                            searchstr1 = UCase(searchstr1)
                            If searchstr1 > "" Then
                                If searchstr1.Contains(searchstr2) And searchstr1.Contains(searchstr3) Then
                                    ListBox3.Items.Add(listtempstr)
                                    stationfound = True
                                    counter = counter + 1
                                End If
                            End If
                        Else
                            listtempstr = ListBox2.Items(jj)
                            searchstr2 = Trim(ListBox2.Items(jj))
                            searchstr2 = UCase(searchstr2)
                            If searchstr2 > "" Then
                                If searchstr2.Contains(searchstr1) Then
                                    ListBox3.Items.Add(listtempstr)
                                    stationfound = True
                                    counter = counter + 1
                                End If
                            End If
                        End If
                    Next

                    ' ListBox2 is replaced only when something matched; otherwise its current
                    ' results stay in place.
                    If stationfound Then
                        ListBox2.Items.Clear()
                        For jj = 0 To ListBox3.Items.Count - 1
                            searchstr1 = ListBox3.Items(jj)
                            ListBox2.Items.Add(searchstr1)
                        Next
                    Else
                        ' With no match, the copy-back is skipped and control continues after the
                        ' Try block.
                        GoTo 444
                    End If
                Else

                    ' Fresh search: ListBox2 is emptied and refilled with matching ListBox1 items
                    ' in their original order.
                    ListBox2.Items.Clear()
                    For jj = 0 To ListBox1.Items.Count - 1
                        If searchcontains Then
                            listtempstr = ListBox1.Items(jj)
                            searchstr1 = Trim(ListBox1.Items(jj))
                            searchstr1 = UCase(searchstr1)
                            If searchstr1 > "" Then
                                If searchstr1.Contains(searchstr2) And searchstr1.Contains(searchstr3) Then

                                    ListBox2.Items.Add(listtempstr)
                                    stationfound = True
                                    counter = counter + 1
                                End If
                            End If
                        Else
                            listtempstr = ListBox1.Items(jj)
                            searchstr2 = Trim(ListBox1.Items(jj))
                            searchstr2 = UCase(searchstr2)
                            If searchstr2 > "" Then
                                If searchstr2.Contains(searchstr1) Then
                                    ListBox2.Items.Add(listtempstr)
                                    stationfound = True
                                    counter = counter + 1
                                End If
                            End If
                        End If
                    Next
                End If
444:
            Catch ex As Exception
                ' Any exception during the search ends up here, and the display logic below still
                ' runs with whatever stationfound holds.
                FlexibleMessageBox.Show("Only 1 or 2 search data allowed divided with a "" , "" comma. (Italy,1500) search for 'Italy' + 'Time'.", "Wrong Search Data.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End Try
            ' On a match the results list is shown, Button3 turns red as the indicator, and
            ' Label51 shows the match count. With no match the full list returns and the count is
            ' cleared.
            If stationfound Then
                ListBox1.Visible = False
                ListBox2.Visible = True
                Button3.BackColor = Color.Red
                Label51.Text = counter.ToString("0")
                SelectList()
            Else
                ListBox1.Visible = True
                ListBox2.Visible = False
                Button3.BackColor = Color.Gainsboro
                Label51.Text = ""
                SelectList()

            End If

        Else
            FlexibleMessageBox.Show("Search Data missing.")
            Exit Sub
        End If
        Exit Sub

    End Sub

    ''' <summary>
    ''' Toggles between the full list (ListBox1) and the search results (ListBox2), always hiding
    ''' ListBox4 and resetting Button5's colour.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button3.Click
        If ListBox2.Visible Then
            ListBox4.Visible = False
            Button3.BackColor = Color.Gainsboro
            ListBox2.Visible = False
            ListBox1.Visible = True
            Button5.BackColor = Color.Gainsboro
            SelectList()
        Else
            ListBox4.Visible = False
            Button5.BackColor = Color.Gainsboro
            ' An empty results list is never shown; the full list stays visible and Button3 stays
            ' grey.
            If ListBox2.Items.Count > 0 Then
                Button3.BackColor = Color.Red
                ListBox2.Visible = True
                ListBox1.Visible = False

            End If
            SelectList()
        End If
        Exit Sub
    End Sub

#Region " Controls "
    ''' <summary>
    ''' WithEvents is what lets the Handles clauses above bind these controls' events to the
    ''' handlers.
    ''' </summary>
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox50 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox55 As System.Windows.Forms.TextBox
#End Region

End Class
End Namespace
