' Runs the import view, which turns records from an external text database into lines for
' Frequency.txt. The user picks a database file (shown in Notepad) and either tests one pasted
' record or translates every line of the file. Each line goes through the delimiter translator or
' the position translator, and the joined fields 1 to 8 go into List 1. [ Save ] appends List 1 to
' Frequency.txt in the current folder. Each import handler first requires StartLoad, and Button20
' shares translateerror and reccounter with Translatebypos, so a bad field setting can stop the
' whole-file loop. Other handlers show help texts, open web pages in a configurable browser and
' start two user-chosen programs held in execute1 and execute2.
Imports System.IO
Imports System.Math
Imports System.ComponentModel
Imports Microsoft.Win32

Namespace WindowsApplication1
Partial Public Class Form1
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Shown while the import view (Panel3) is hidden and hidden while it shows; Label35 and
    ''' Button16 switch between the two.
    ''' </summary>
    Friend WithEvents datapanel As System.Windows.Forms.Panel
    Friend WithEvents ComboBox5 As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Collects the modes picked in ComboBox5 as "&lt;mode&gt;" items joined by commas.
    ''' </summary>
    Friend WithEvents TextBox48 As System.Windows.Forms.TextBox
    Friend WithEvents Button16 As System.Windows.Forms.Button
    ''' <summary>
    ''' Shows the character count of the test record, to compare with the end positions typed for
    ''' position reading.
    ''' </summary>
    Friend WithEvents Label116 As System.Windows.Forms.Label
    ''' <summary>
    ''' Shown and brought to the front together with Panel3, and hidden again by [ EXIT ].
    ''' </summary>
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    ''' <summary>
    ''' Browser entry panel: opened by a right-click on Button10, closed by Button24 (confirm) or
    ''' Button25 (cancel).
    ''' </summary>
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    ''' <summary>
    ''' Holds the browser name while it is edited; it starts with the current setting and is cleared
    ''' on confirm.
    ''' </summary>
    Friend WithEvents TextBox54 As System.Windows.Forms.TextBox

    ''' <summary>
    ''' [ Save ]: appends List 1 to Frequency.txt. It writes only after the StartLoad check, a Yes
    ''' answer and a non-empty list, and only when the file already exists, because the file is
    ''' never created here.
    ''' </summary>
    Private Sub Button21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button21.Click
        If Not StartLoad Then
            MsgBox("Translation Error. Did you Click the [ OPEN ] Button ?")
            rtxtwait.Visible = False
            rtxtwait.SendToBack()
            Exit Sub
        End If

        MsgBox("For safety Backup your ""Frequency.txt"" File before adding new records.")
        ' Button2 (No) is the default button, so pressing Enter cancels the save.
        Dim result As DialogResult = MessageBox.Show("Proceed ?", "Save/Add List 1 to your ""Frequency.txt"" File.", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
        If result = DialogResult.No Then
            Exit Sub
        End If

        If ListBox1.Items.Count = 0 Then
            MsgBox("List No 1 is empty.")
            Exit Sub
        End If

        Dim freqlistline As String = ""
        If ListBox1.Items.Count > 0 Then

            Dim filePath As String
            ' CurDir is the process's working directory, so Frequency.txt is looked up there and
            ' not necessarily beside the program.
            filePath = CurDir()
            filePath = filePath & "\" & "Frequency" & ".txt"
            If My.Computer.FileSystem.FileExists(filePath) Then
                ' Append mode keeps the existing records. File number 1 is also used by the
                ' translate loop, and it is closed again before the final message.
                FileOpen(1, filePath, OpenMode.Append)
                ' The blank line separates the new block from the last record already in the file.
                PrintLine(1, "")
                For i As Integer = 0 To ListBox1.Items.Count - 1
                    ' Each List 1 item is written as it stands, one per line, in list order.
                    freqlistline = ListBox1.Items(i)
                    PrintLine(1, freqlistline)
                Next
                FileClose(1)
            Else
                MsgBox("File 'Frequency.txt' not found in current Folder x adding new Records.")
                Exit Sub
            End If
        End If
        FlexibleMessageBox.Show("Data saved in File:" & vbCrLf & "Frequency.txt", AppTitle, MessageBoxButtons.OK, MessageBoxIcon.Information)

    End Sub
    ''' <summary>
    ''' [ Translate ]: reads the database file line by line and runs the delimiter translator
    ''' (RadioButton1) or the position translator (RadioButton2) on each line. When the joined
    ''' fields 1 to 8 are non-empty, the result is added to List 1.
    ''' </summary>
    Private Sub Button20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button20.Click
        Dim inpline As String = ""
        Dim newline As String = ""
        Dim itemcounter As Integer = 0
        Dim dbfilepath As String
        ' Set by Button14 when a file is chosen. It is empty when no file was chosen or the last
        ' dialog was cancelled, and the FileExists check below then reports the file as not found.
        dbfilepath = yourdbfilepath

        If Not StartLoad Then
            MsgBox("Translation Error. Did you Click the [ OPEN ] Button ?")
            rtxtwait.Visible = False
            rtxtwait.SendToBack()
            Exit Sub
        End If

        ' TextBox49 only shows the chosen name; the path actually read is yourdbfilepath.
        If Trim(TextBox49.Text) = "" Then
            MsgBox(" Select > [ Select your dB File ]")
            rtxtwait.Visible = False
            Exit Sub
        End If

        Try
            ' List 1 and the record counter restart on every run, so a second translate replaces
            ' the first result instead of adding to it.
            ListBox1.Items.Clear()
            ' reccounter is raised after each line is translated, so Translatebypos reports the
            ' first line of the file as Rec 0, the second as Rec 1, and so on.
            reccounter = 0
            If My.Computer.FileSystem.FileExists(dbfilepath) Then
                FileOpen(1, dbfilepath, OpenMode.Input)

                rtxtwait.BringToFront()
                rtxtwait.Visible = True
                MsgBox("start translating")
                ' Cleared so an error left from an earlier run or test does not stop this loop at
                ' once.
                translateerror = False
                Do While Not EOF(1) = True
                    ' Checked before the next LineInput, so once Translatebypos sets the flag no
                    ' further line is read.
                    If translateerror Then Exit Do
                    inpline = LineInput(1)
                    ' A record that is excluded, or that stops the translation, leaves the fields
                    ' empty and adds nothing to List 1.
                    For i As Integer = 1 To 8
                        localrecfields(i).Text = ""
                    Next

                    If RadioButton1.Checked Then
                        Translatedb(inpline)
                        For i As Integer = 1 To 8
                            newline = newline & localrecfields(i).Text
                        Next
                        ' Fields are joined with no separator; fields "A", "B" and six empty ones
                        ' give "AB". A line whose fields are all empty adds nothing.
                        If newline > "" Then ListBox1.Items.Add(newline)
                        newline = ""

                    ElseIf RadioButton2.Checked Then
                        Translatebypos(inpline)
                        For i As Integer = 1 To 8
                            newline = newline & localrecfields(i).Text
                        Next
                        If newline > "" Then ListBox1.Items.Add(newline)
                        newline = ""
                    End If

                    reccounter += 1
                    ' itemcounter counts every line read, including excluded and empty ones, so
                    ' Label15 can show more than List 1 holds.
                    itemcounter = itemcounter + 1
                Loop
                FileClose(1)
                rtxtwait.SendToBack()
                rtxtwait.Visible = False
                ' The "0" format prints the count as a whole number with no group separators.
                Label15.Text = itemcounter.ToString("0")

                If translateerror Then
                    MsgBox("Translation terminated with Error. Same Error could interrupt the translation procedure x-times.")
                End If
                ' Reset after the message so the next test or translate starts without the stop
                ' flag.
                translateerror = False
                ' The import view stays open; [ Import dBase ] (Label35) hides it so List 1 can be
                ' checked, and a second click brings it back.
                MsgBox("Click on [Import dBase]. List 1 is containing all Translated Records you can save and add to your Frequency-File." & vbCrLf & vbCrLf & "Click on [Import dBase] re-open the Import View.")
            Else
                MsgBox("Your dB File not found. Select [Select your dB File].")
                rtxtwait.Visible = False
                rtxtwait.SendToBack()
            End If
        Catch ex As Exception
            ' The database file is closed, so the next translate can open it again.
            FileClose(1)
            MsgBox("Translation Error. Did you Click the [ OPEN ] Button ?")
            rtxtwait.Visible = False
            rtxtwait.SendToBack()
        End Try
    End Sub

    ''' <summary>
    ''' [ Test ]: translates only the record pasted into dbrecord and replaces List 1 with that
    ''' single result, which [ Save ] can then append to Frequency.txt.
    ''' </summary>
    Private Sub Button22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button22.Click
        Dim newline As String = ""

        If Not StartLoad Then
            MsgBox("Translation Error. Did you Click the [ OPEN ] Button ?")
            rtxtwait.Visible = False
            rtxtwait.SendToBack()
            Exit Sub
        End If

        ' On No nothing happens: the Try body only acts on Yes.
        Dim result As DialogResult = MessageBox.Show("Proceed ?", "Testing 1 Record is deleting a previous ""[ Translate ]"".", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
        Try
            If result = DialogResult.Yes Then
                Dim s As String
                Dim cc As Integer
                ' Clears TextBox41 to TextBox48 by name, so fields left by an earlier run do not
                ' mix into this result. TextBox48 holds the picked modes, so those are cleared as
                ' well.
                For cc = 41 To 48 'fields
                    s = "TextBox" & cc.ToString
                    ' Only direct children of Panel3 are searched; a textbox with one of those
                    ' names inside a nested container is not cleared.
                    For Each cnt As Control In Panel3.Controls
                        If TypeOf cnt Is TextBox Then
                            Dim txbname As String = cnt.Name
                            If txbname = s Then
                                cnt.Text = ""
                            End If
                        End If
                    Next cnt

                Next cc

                If RadioButton1.Checked Then
                    Translatedb(dbrecord.Text)
                    For i As Integer = 1 To 8
                        newline = newline & localrecfields(i).Text
                    Next
                    ' Unlike [ Translate ], the line is added even when all eight fields are
                    ' empty, and List 1 is cleared first.
                    ListBox1.Items.Clear()
                    ListBox1.Items.Add(newline)

                ElseIf RadioButton2.Checked Then
                    Translatebypos(dbrecord.Text)
                    For i As Integer = 1 To 8
                        newline = newline & localrecfields(i).Text
                    Next
                    ListBox1.Items.Clear()
                    ListBox1.Items.Add(newline)
                End If
            End If
        Catch ex As Exception
            MsgBox("Translation Error. Did you Click the [ OPEN ] Button ?")
            rtxtwait.Visible = False
            rtxtwait.SendToBack()
        End Try
    End Sub
    ''' <summary>
    ''' Wraps the picked mode in angle brackets. With TextBox48 empty, picking FM gives
    ''' "&lt;FM&gt;,". Picking AM next strips the trailing comma and gives "&lt;FM&gt;,&lt;AM&gt;".
    ''' Only the second and later picks copy the text into field 8.
    ''' </summary>
    Private Sub ComboBox5_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox5.SelectedIndexChanged
        Dim chres As String = ComboBox5.Text
        Dim newline As String = ""
        chres = "<" & chres & ">"
        If Trim(TextBox48.Text) = "" Then
            TextBox48.Text = chres & ","
        Else
            ' A comma left by the last pick is not doubled.
            TextBox48.Text = Trim(TextBox48.Text).TrimEnd(","c)
            TextBox48.Text = TextBox48.Text & "," & chres
            newline = TextBox48.Text
            localrecfields(8).Text = newline
        End If
    End Sub
    ''' <summary>
    ''' Opens the given file in Notepad. A missing file does nothing; the message shows only when
    ''' starting Notepad throws.
    ''' </summary>
    Private Sub Openyourdbfile(ByVal openfile As Object)
        Dim fn As String = openfile
        Try
            If My.Computer.FileSystem.FileExists(fn) Then
                Process.Start("Notepad.exe", fn)
            End If

        Catch ex As Exception               'command - for ex. notepad
            MsgBox("The selected dB is missing or not found.")
        End Try
    End Sub
    ''' <summary>
    ''' [ Select your dB File ]: the dialog opens in the Work Folder under the current directory.
    ''' The chosen path is kept in yourdbfilepath for [ Translate ], and the file is opened in
    ''' Notepad so a record can be copied into the test field.
    ''' </summary>
    Private Sub Button14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button14.Click
        ' The dialog is shown before the StartLoad check, so a file picked while StartLoad is
        ' False is discarded.
        Dim strfilename As String = OpendBFile(CurDir() & "\" & "Work Folder")


        If Not StartLoad Then
            MsgBox("Translation Error. Did you Click the [ OPEN ] Button ?")
            rtxtwait.Visible = False
            rtxtwait.SendToBack()
            Exit Sub
        End If

        ' Cleared before the cancel check, so a cancelled dialog leaves no database path even when
        ' a file was chosen earlier.
        yourdbfilepath = ""

        Try
            If strfilename = "" Then Exit Sub

            FlexibleMessageBox.Show("Selected: " & strfilename & vbCrLf & _
                                   "Filename: " & System.IO.Path.GetFileName(strfilename) & vbCrLf & _
                                   "Located in: " & System.IO.Path.GetDirectoryName(strfilename) & vbCrLf & _
                                   "File extension: " & System.IO.Path.GetExtension(strfilename) & vbCrLf & _
                                   "File created on: " & System.IO.File.GetCreationTime(strfilename) & vbCrLf & _
                                   "File last written to on: " & System.IO.File.GetLastWriteTime(strfilename), AppTitle, MessageBoxButtons.OK, MessageBoxIcon.Information)

            ' Only the name without folder or extension is shown; Button20 checks this box only
            ' for being empty.
            TextBox49.Text = System.IO.Path.GetFileNameWithoutExtension(strfilename)
            yourdbfilepath = strfilename
            Openyourdbfile(strfilename)


        Catch ex As Exception
            MsgBox("Unknown Error. Select File, Open File")
        End Try

    End Sub
    ''' <summary>
    ''' Cuts a fixed-width record into fields 1 to 8 of yourrecfields, using "start,end" pairs from
    ''' byposfields. Positions count from 1 and the end position is not included. Afterwards
    ''' Translatedb runs on the same raw record, and callers read their output from localrecfields.
    ''' On a bad setting it sets translateerror and returns early, so the Translatedb call is
    ''' skipped and the fields stay as the caller left them.
    ''' </summary>
    Private Sub Translatebypos(ByVal record As Object)
        Dim reccc As Integer = 0
        Dim reclen As Integer

        Dim newrecord As String
        Dim fstart, fend As Integer
        Dim ss2 As String = ""
        Dim temps As String = ""
        fstart = 0
        fend = 0
        newrecord = record

        ' reclen is taken from the raw record. Appending a space to newrecord below does not
        ' change it, so the end limit stays length + 1.
        reclen = Len(record)


        ' Each of the eight fields is cut on its own. Its setting is read, checked, and the slice
        ' stored before the next field, so an error in field 3 leaves fields 1 and 2 already
        ' filled.
        For i As Integer = 1 To 8
            temps = byposfields(i).Text
            temps = Trim(temps)
            reccc = 1
            fstart = 0
            fend = 0
            ss2 = ""
            ' Only the first two comma parts are used, and Val reads the leading number of each.
            ' With "50,70", fstart is 50 and fend is 70. A start that reads as 0, such as "x,70",
            ' becomes 1.
            If temps.Contains(",") Then
                ' s2 is not declared in this method; it is cleared before each split so no part of
                ' an earlier field is reused.
                s2 = Nothing
                s2 = temps.Split(","c)
                For Each s As String In s2

                    If reccc = 1 Then
                        fstart = Val(s)
                        If fstart = 0 Then
                            fstart = 1
                        End If
                    ElseIf reccc = 2 Then
                        fend = Val(s)


                    End If
                    reccc += 1
                    If reccc > 2 Then Exit For
                Next
            ElseIf Trim(temps) > "" Then

                If i = 8 Then
                    fstart = Val(Trim(temps))
                Else
                    MsgBox("Wrong Input in Field No: " & i.ToString & ". Input should be like: 50,70. From ... To Position.")
                    translateerror = True
                    Exit Sub
                End If

            End If

            ' The range checks run only for fields 1 to 7 that have a setting; an empty setting
            ' skips them, and field 8 is never checked.
            If temps <> "" And i < 8 Then
                ' Ranges of zero or negative width are refused: "70,70" or "70,50" stops the run.
                If fend <= fstart Then
                    MsgBox("The 'End-Position' can't be less or equal the 'Start-Position'. Field No: " & i.ToString)
                    translateerror = True
                    Exit Sub
                End If
                If fend = 0 Or fstart = 0 Then
                    MsgBox("in Field No: " & i.ToString & ". Input should be like: 50,70. From ... To Position.")
                    translateerror = True
                    Exit Sub
                End If

                ' The end may equal length + 1 because the end position is excluded. For a
                ' 100-character record, "91,101" reads characters 91 to 100, while "91,102" raises
                ' this question.
                If fend > reclen + 1 Then
                    MsgBox("You can't read beyond the Record Length + 1 Digit. Field No: " & i.ToString & vbCrLf & vbCrLf & _
                           " Rec: " & reccounter.ToString & vbCrLf & vbCrLf & _
                           newrecord & vbCrLf & vbCrLf & _
                           "This record could be corrupted." & vbCrLf & vbCrLf & _
                           "Maybe your dBase File is the wrong one." & vbCrLf & _
                           "Check your Read-Selection > By Delimiter or By Position.")
                    Dim ress As DialogResult = MessageBox.Show("Proceed (yes) or Stop (no) the whole Translation ?", "Error is excluding this Record.", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
                    ' Yes returns without setting translateerror, so the calling loop carries on
                    ' with the next line and this record is left out. No sets it and the loop
                    ' stops.
                    If ress = DialogResult.Yes Then
                        Exit Sub
                    End If
                    translateerror = True
                    Exit Sub
                End If


            End If
            ' Field 8 with only a start reads to the record end. For a 100-character record and
            ' setting "90", one space is appended, fend becomes 101, and Mid reads the 11
            ' characters 90 to 100.
            If i = 8 AndAlso fend = 0 Then
                newrecord = newrecord & " "
                fend = Len(newrecord)
            End If
            ' newrecord can grow by one space for each field whose end equals the record length.
            ' The extra spaces fall outside every slice or are removed by Trim.
            If fend = reclen Then
                newrecord = newrecord & " "

            End If

            ' An empty setting leaves both positions 0, so the field becomes an empty string.
            If fstart > 0 And fend > 0 Then
                ' Mid counts from 1 and takes fend - fstart characters: "50,70" reads 20
                ' characters, positions 50 to 69.
                ss2 = Mid(newrecord, fstart, fend - fstart)
            End If

            yourrecfields(i).Text = Trim(ss2)
        Next
        ' The raw record is passed on, not the padded newrecord.
        Translatedb(record)
    End Sub
    Private Sub dbrecord_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dbrecord.TextChanged
        ' Updated on every edit of the test record, including a paste.
        Label116.Text = dbrecord.Text.Length
    End Sub
    ''' <summary>
    ''' FieldPos (Label66): the position of the character after the cursor, counted from 1 as
    ''' Translatebypos counts.
    ''' </summary>
    Private Sub dbrecord_MouseUp(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dbrecord.MouseUp, dbrecord.KeyUp
        Label66.Text = dbrecord.SelectionStart + 1
    End Sub

    ''' <summary>
    ''' [ EXIT ]: after confirmation, it hides Panel3 and Panel4, shows datapanel again, clears List
    ''' 1, marks the view closed and resets the window to 1565 by 767.
    ''' </summary>
    Private Sub Button16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button16.Click
        Dim result As DialogResult = MessageBox.Show("Proceed ?", "Exit the Import procedure.", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
        If result = DialogResult.Yes Then
            Panel3.SendToBack()
            Panel3.Visible = False
            inputviewopen = False
            Button1.BackColor = Color.DarkGray
            Button16.BackColor = Color.DarkGray
            ListBox1.Items.Clear()
            datapanel.Visible = True
            Panel4.SendToBack()
            Panel4.Visible = False
            ' form1sizexy is read from the current size, given fixed values and assigned back, so
            ' the window size is the same whatever it was before.
            form1sizexy = MyBase.Size
            form1sizexy.X = 1565
            form1sizexy.Y = 767
            MyBase.Size = form1sizexy
        End If
    End Sub

    Private Sub Label35_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label35.Click
        ' [ Import dBase ]: the reverse of [ EXIT ] (Button16). A click while the view shows puts it
        ' aside so List 1 can be checked; inputviewopen stays True until [ EXIT ].
        If Panel3.Visible Then
            Panel3.Visible = False
            datapanel.Visible = True
            Exit Sub
        End If
        ' Opening uses the same fixed window size as [ EXIT ]; Panel3 and Panel4 are brought in
        ' front, and datapanel is hidden.
        form1sizexy = MyBase.Size
        form1sizexy.X = 1565
        form1sizexy.Y = 767
        MyBase.Size = form1sizexy
        datapanel.Visible = False
        Panel3.Visible = True
        Panel3.BringToFront()
        Panel4.Visible = True
        Panel4.BringToFront()
        inputviewopen = True
    End Sub
    ''' <summary>
    ''' Help text for the test record and field 8.
    ''' </summary>
    Private Sub Label109_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label109.Click
        FlexibleMessageBox.Show("The Last Field No 8 is editable x 1 Record only." & vbCrLf & vbCrLf & _
           "You can select a ""Mode"" and add to this Field. The 'Mode' is sent to the receiver." & vbCrLf & vbCrLf & _
           "With [ Test ] you evaluate just 1 Record. The "" Test Record ""." & vbCrLf & vbCrLf & _
           "With [ Save ] you add this single Record to your Frequency.txt File dBase." & vbCrLf & vbCrLf & _
           "Saving the Session you recall this Session and add any Record from your dBase File." & vbCrLf & vbCrLf & _
           "[Test] is only reading and translating the ""Test Record"" you must 'Paste' into this field." & vbCrLf & vbCrLf & _
           "A single Record has 8 Fields you can copy.")
    End Sub
    ''' <summary>
    ''' Help text covering the whole import procedure, button by button.
    ''' </summary>
    Private Sub Label112_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label112.Click
        FlexibleMessageBox.Show("[ Select your dB File ]." & vbCrLf & vbCrLf & _
            "Your external TEXT-dBase only." & vbCrLf & _
            "It is suggested to copy your external dB-Files to the Sub-Folder: \Work Folder." & vbCrLf & _
            "The File is opening using the Windows 'Notepad' Editor. Copy 1 Record and paste it into the 'Test Record' Field if different." & vbCrLf & _
            "A dB text-file is dividing Fields with a Delimiter/Divisor character or" & vbCrLf & _
            "     a Record is continuous without any visible Field limitation character." & vbCrLf & _
            "With a Delimiter the single Fields are visible." & vbCrLf & _
            "Below the 'test Record' Field there is the 'FieldPos' indication you need for continuous records." & vbCrLf & _
            "Without Delimiter reading is done by POSITION. From Digit No to Digit No." & vbCrLf & vbCrLf & _
            "Always copy one complete Record into the 'Test Record' Field." & vbCrLf & vbCrLf & _
            "Selecting the external dBase is useful x saving a Session, load a Session and translating the whole dB." & vbCrLf & vbCrLf & vbCrLf & _
            "[ Save Session ]" & vbCrLf & vbCrLf & _
            "Saved Sessions are stored in a separate Sub-Folder ' \Work Folder '" & vbCrLf & _
            "It is suggested to copy your external dB-Files to the same Folder." & vbCrLf & _
            "All data is saved with a [ FileName ] you choose. Extension is: *.cfg. Input only the Filename!" & vbCrLf & vbCrLf & vbCrLf & _
            "[ Load Session ]" & vbCrLf & vbCrLf & _
            "You choose one of your previously saved sessions." & vbCrLf & _
            "There are 2 pre-defined Example Sessions using the [ Test ] procedure." & vbCrLf & _
            "          Example_by_Delimiter.cfg" & vbCrLf & _
            "          Example_by_Position.cfg" & vbCrLf & vbCrLf & vbCrLf & _
            "[ Test ]" & vbCrLf & vbCrLf & _
            "Always copy one complete Record into the 'Test Record' Field." & vbCrLf & _
            "The Test Record is translated based on the Parameters [Select Read by Delimiter or Position]." & vbCrLf & _
            "You can save this Record and Add to your ""Frequency.txt"" File. Useful x saving single Records." & vbCrLf & _
            "This Test is very useful. The result is copied into List 1 on top of this Import db view." & vbCrLf & _
            "If the Test is successful the whole file can be translated." & vbCrLf & vbCrLf & vbCrLf & _
            "[ Translate ]" & vbCrLf & vbCrLf & _
            "Translate the whole external dBase. Result is copied into List No 1." & vbCrLf & _
            "With a Error-Message you can proceed or stop this procedure." & vbCrLf & _
            "When terminated close the view and check the result. Return to the Import view." & vbCrLf & _
            "Translating is using the parameters x 'Field Delimiter' or 'By Positions'." & vbCrLf & _
            "Several Messages are advising you how to proceed." & vbCrLf & vbCrLf & vbCrLf & _
            "[ Save ]" & vbCrLf & vbCrLf & _
            "Copy/Add all translated records (List 1) to the ""Frequency.txt"" File." & vbCrLf & _
            "It is suggested to Backup your Frequency.txt File before proceeding." & vbCrLf & vbCrLf & vbCrLf)
    End Sub
    Private Sub Label65_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label65.Click
        ' Import_dB.txt is looked up in the current folder. A missing file does nothing; the
        ' message shows only when starting Notepad throws.
        Dim fn As String
        fn = "Import_dB.txt"
        fn = CurDir() & "\" & fn
        Try
            If My.Computer.FileSystem.FileExists(fn) Then
                Process.Start("Notepad.exe", fn)
            End If

        Catch ex As Exception               'command - for ex. notepad
            MsgBox("The File ""Import_dB.txt"" is missing.")
        End Try
    End Sub
    ''' <summary>
    ''' Help text for the forms a field 8 setting may take, matching Translatebypos: empty,
    ''' "start,end", or a start alone.
    ''' </summary>
    Private Sub Label119_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label119.Click
        FlexibleMessageBox.Show("Field No 8 - Input can be:" & vbCrLf & vbCrLf & _
                               "   - nothing / empty." & vbCrLf & vbCrLf & _
                               "   - 277 , 289    Only the comma char ' , ' is dividing the 2 numbers." & vbCrLf & vbCrLf & _
                               "   - 277         with only 1 Start-Position Copy is reading from StartPosition until Record-Length." & vbCrLf)
    End Sub
    Private Sub Button17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button17.Click
        ' Tag is used as a shown/hidden flag: 0 shows and sets it to 1, any other value hides and
        ' sets it to 0.
        If F8.Tag = 0 Then
            F8.Tag = 1
            F8.Show()
        Else
            F8.Tag = 0
            F8.Hide()
        End If
    End Sub
    Private Sub Button10_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Button10.MouseUp
        ' While a scan runs, neither mouse button does anything.
        If scanrunning = True Then Exit Sub
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Dim show, webbrowserup As String
            show = "http://www.hamqsl.com/solar.html"
            ' The upper-case copy is used only for matching; the setting itself is passed to
            ' Process.Start unchanged.
            webbrowserup = UCase(webbrowser)
            ' The check runs in upper case, so any spelling of "explorer", or an empty setting,
            ' opens the page with the system default handler. "firefox" starts Firefox by name,
            ' and any other text is run as the browser program.
            ' A browser that cannot be started gets the same hint as [ QRZ ].
            Try
                If webbrowserup.Contains("EXPLORER") Or webbrowser = "" Then
                    Process.Start(show)
                ElseIf webbrowserup.Contains("FIREFOX") Then
                    Process.Start("Firefox", show)
                ElseIf webbrowser <> "" Then
                    Process.Start(webbrowser, show)
                End If
            Catch ex As Exception
                MessageBox.Show("Confirm your Browser. R-Click on the [ Prop ]-Button and input your Browser > [confirm].")
            End Try
        ElseIf e.Button = Windows.Forms.MouseButtons.Right Then
            ' Yes (the default) opens Panel5 prefilled with the current browser; the change is
            ' applied only by Button24.
            Dim result As DialogResult = FlexibleMessageBox.Show("Indicate your 'Web Browser'. Internet Explorer, Firefox, Chrome ecc...", "Change your Web Browser. Default = Internet Explorer.", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
            If result = DialogResult.Yes Then
                TextBox54.Text = webbrowser
                Panel5.Show()
            End If
        End If
    End Sub

    Private Sub Button24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button24.Click
        ' Surrounding blanks are trimmed, so a name typed with spaces is stored without them.
        Dim text As String = Trim(TextBox54.Text)
        ' An empty entry keeps the previous browser setting; the box is cleared and the panel
        ' closed in either case.
        If text <> "" Then
            webbrowser = text
        End If
        TextBox54.Text = ""
        Panel5.Hide()
    End Sub

    Private Sub Button25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button25.Click
        ' Cancel leaves webbrowser unchanged and keeps whatever was typed in TextBox54.
        Panel5.Hide()
    End Sub

    ''' <summary>
    ''' Unlike Button10, the page is always started with webbrowser as the program, with no
    ''' default-handler case; a start that throws shows the browser hint.
    ''' </summary>
    Private Sub Button26_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button26.Click
        If scanrunning = True Then Exit Sub
        Dim show As String
        show = "https://www.qrzcq.com/"
        Try
            Process.Start(webbrowser, show)
        Catch ex As Exception
            MessageBox.Show("Confirm your Browser. R-Click on the [ Prop ]-Button and input your Browser > [confirm].")
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern as Button26 for the second web page.
    ''' </summary>
    Private Sub Button27_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button27.Click
        If scanrunning = True Then Exit Sub
        Dim show As String
        show = "https://www.eqsl.cc/QSLCard/Home4G.cfm"
        Try
            Process.Start(webbrowser, show)
        Catch ex As Exception
            MessageBox.Show("Confirm your Browser. R-Click on the [ Prop ]-Button and input your Browser > [confirm].")
        End Try
    End Sub
    ''' <summary>
    ''' Lets the user pick a program file. FilterIndex is counted from 1, so 2 preselects the
    ''' executables filter. It returns "" when the dialog is cancelled.
    ''' </summary>
    Public Function OpenExeFiles(ByVal currpath As Object) As String
        Dim fn As String = ""
        Dim openDlg As OpenFileDialog = New OpenFileDialog()
        openDlg.Filter = "Rich Text Format (*.rtf)|*.rtf|Executable Files (*.exe)|*.exe|Word Documents (*.doc;*.docx)|*.doc;*.docx|All Files(*.*)|"
        openDlg.FilterIndex = 2
        openDlg.InitialDirectory = currpath

        If openDlg.ShowDialog() = DialogResult.OK Then                   'Process "OK" event.
            fn = openDlg.FileName
        End If
        Return fn
    End Function
    ''' <summary>
    ''' Database picker: text and CSV files, with the rest of the work done by OpenFileIn.
    ''' </summary>
    Public Function OpendBFile(ByVal currpath As Object) As String
        Return OpenFileIn(currpath, "Text Files (*.txt)|*.txt|CSV Files (*.csv)|*.csv|All Files(*.*)|*.*")
    End Function
    ''' <summary>
    ''' Session picker for .cfg files, sharing OpenFileIn with OpendBFile.
    ''' </summary>
    Public Function LoadSessionFile(ByVal currpath As Object) As String
        Return OpenFileIn(currpath, "Session Files (*.cfg)|*.cfg|All Files(*.*)|*.*")
    End Function
    ''' <summary>
    ''' The file picked in the folder, or "" when the dialog is cancelled.
    ''' </summary>
    Private Function OpenFileIn(ByVal currpath As Object, ByVal filter As String) As String
        Dim openDlg As OpenFileDialog = New OpenFileDialog()
        openDlg.Filter = filter
        ' currpath is an Object and is converted to the folder string here.
        openDlg.InitialDirectory = currpath
        If openDlg.ShowDialog() = DialogResult.OK Then Return openDlg.FileName
        Return ""
    End Function
    ''' <summary>
    ''' Brings the window of the instance already running to the front and ends this one.
    ''' </summary>
    Public Sub ActivatePrevInstance(ByVal title As String)
        ' Any error from AppActivate, such as no window with that title, is ignored, and End still
        ' runs, so this instance always ends here.
        Try
            AppActivate(title)
        Catch ex As Exception
        End Try
        End
    End Sub
    ''' <summary>
    ''' Left click starts the stored program when the file exists, ignoring start errors. Right
    ''' click picks a program, stores it in execute1 only when the file exists, and starts it at
    ''' once.
    ''' </summary>
    Private Sub Button23_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Button23.MouseUp
        Dim path As String = ""
        If e.Button = Windows.Forms.MouseButtons.Left Then
            If My.Computer.FileSystem.FileExists(execute1) Then
                Try
                    Process.Start(execute1)
                Catch ex As Exception
                End Try
            Else
                MessageBox.Show("Executable not existing/not selected. Pls. R-click on same Button and select your Program.")
            End If
        ElseIf e.Button = Windows.Forms.MouseButtons.Right Then
            Dim selpath As String
            ' The dialog starts in the current directory.
            selpath = OpenExeFiles(CurDir)
            Try
                path = selpath
                If My.Computer.FileSystem.FileExists(path) Then
                    execute1 = selpath
                End If
                ' Starts the selection even when it was not stored. A cancelled dialog gives "",
                ' and the catch then shows the exception message.
                Process.Start(selpath)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Same behaviour as Button23, but for the second program slot, execute2.
    ''' </summary>
    Private Sub Button28_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Button28.MouseUp
        Dim path As String = ""
        If e.Button = Windows.Forms.MouseButtons.Left Then
            If My.Computer.FileSystem.FileExists(execute2) Then
                Try
                    Process.Start(execute2)
                Catch ex As Exception
                End Try
            Else
                MessageBox.Show("Executable not existing/not selected. Pls. R-click on same Button and select your Program.")
            End If
        ElseIf e.Button = Windows.Forms.MouseButtons.Right Then
            Dim selpath As String
            selpath = OpenExeFiles(CurDir)
            Try
                path = selpath
                If My.Computer.FileSystem.FileExists(path) Then
                    execute2 = selpath
                End If
                Process.Start(selpath)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End If

    End Sub
End Class
End Namespace
