Imports System.IO
Imports WindowsApplication1

''' <summary>
''' Station lists and their files: OPEN, the two searches, the list buttons, input/modify/save,
''' delete, the files written at closing and the saved-frequency buttons, on the shipped
''' Frequency.txt.
''' </summary>
Public Class ListTests

    ''' <summary>
    ''' Shared click arguments for handlers called by name through Handle. A left click with one
    ''' press is what a station pick sends, and a right click on Button5 brings up the delete
    ''' question for List 3.
    ''' </summary>
    Private Shared ReadOnly LeftClick As New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0)
    Private Shared ReadOnly RightClick As New MouseEventArgs(MouseButtons.Right, 1, 0, 0, 0)

    ''' <summary>
    ''' Starts the program, writes these lines into SavedRec.txt and clicks [ OPEN ]. The shipped
    ''' data files lie beside Tests.dll, which need not be the runner's base folder that
    ''' StartProgram copies from.
    ''' </summary>
    Friend Shared Function StartAndOpen(ByVal ParamArray savedRec() As String) As Form1
        ' StartProgram runs first, so the lines written below replace whatever SavedRec.txt it put
        ' in place, and OPEN then reads them into List 3 (ListBox4).
        Dim main As Form1 = StartProgram()
        ' With no lines given, SavedRec.txt is left as it is.
        If savedRec.Length > 0 Then File.WriteAllLines("SavedRec.txt", savedRec)
        Answer(Sub() main.Button1.PerformClick())
        Return main
    End Function

    ''' <summary>Selects the List 1 station with this frequency and clicks it, as a user does.</summary>
    Private Shared Sub Pick(ByVal main As Form1, ByVal frequency As String, ByVal ParamArray answers() As DialogResult)
        ' List 1 rows begin with the frequency right-aligned in nine characters, so "6070.00"
        ' becomes "  6070.00", which FindString matches as a prefix of the CFRX row. A frequency
        ' with no row gives -1, which clears the selection.
        main.ListBox1.SelectedIndex = main.ListBox1.FindString(frequency.PadLeft(9))
        ' The answers go to the dialogs the pick raises, such as the "Save Radio Station ?"
        ' question that comes when no rig is connected.
        Answer(Sub() Handle(main, "ListBox1_MouseUp", LeftClick), answers)
    End Sub

    ''' <summary>
    ''' The first five lines of Frequency.txt are the header that OPEN checks, so only station
    ''' records are returned; the shipped file holds seven.
    ''' </summary>
    Private Shared Function Records() As String()
        Return File.ReadAllLines("Frequency.txt").Skip(5).ToArray()
    End Function

    <Fact>
    Public Sub OpenLoadsTheStationsAndTheSavedListAndRefusesAWrongHeader()
        Dim main As Form1 = StartAndOpen("  6070.00  Saved Frequency", "  7290.00  Saved Frequency")
        Try
            ' List 1 gets seven rows from the shipped file, List 3 gets the two saved lines, and
            ' Label17 counts them.
            Assert.Equal(7, main.ListBox1.Items.Count)
            Assert.Contains(main.ListBox1.Items.Cast(Of String), Function(r) r.StartsWith("  6070.00  CFRX                    0000-2400  1 kW              Toronto"))
            Assert.Equal(2, main.ListBox4.Items.Count)
            Assert.Equal("2", main.Label17.Text)

            ' The file is rewritten with a changed first header line and one good record, so the
            ' refusal comes from the header alone. The list is then empty rather than still
            ' holding the earlier seven rows.
            File.WriteAllLines("Frequency.txt", {";a station list of another kind", ";", ";", ";", ";", Records()(0)})
            Answer(Sub() main.Button1.PerformClick())
            Assert.Contains("Pls. read the FieldDescription.txt File. The 5 Header Lines are wrong." & vbCrLf & vbCrLf & "Click on Button [ dB ].", Shown)
            Assert.Empty(main.ListBox1.Items)

            File.Delete("Frequency.txt")
            Answer(Sub() main.Button1.PerformClick())
            ' The message is looked for in all shown texts joined together, since only "not
            ' found!" is checked in its wording.
            Assert.Contains("not found!", String.Join("|", Shown))
        Finally
            CloseProgram(main)
        End Try
    End Sub

    <Fact>
    Public Sub TextSearchTakesOneOrTwoTermsNarrowsTheSearchListAndWantsInput()
        Dim main As Form1 = StartAndOpen()
        Try
            main.TextBox1.Text = "canada"
            Answer(Sub() main.Button2.PerformClick())
            Assert.True(main.ListBox2.Visible)
            ' TextBox13 reads 2 because it names the list in view (1, 2 or 3, as the List-button
            ' test also shows); Label51 holds the hit count.
            Assert.Equal(2, main.ListBox2.Items.Count)
            Assert.Equal("2", main.Label51.Text)
            Assert.Equal("2", main.TextBox13.Text)

            ' With the search list showing, the next search looks only in it.
            main.TextBox1.Text = "0000"
            Answer(Sub() main.Button2.PerformClick())
            ' "0000" matches both remaining hits, so the count stays at two; "toronto" then keeps
            ' only one.
            Assert.Equal(2, main.ListBox2.Items.Count)
            main.TextBox1.Text = "toronto"
            Answer(Sub() main.Button2.PerformClick())
            Assert.Equal(1, main.ListBox2.Items.Count)

            ' No hit shows List 1 again and keeps the last hits.
            main.TextBox1.Text = "italy"
            Answer(Sub() main.Button2.PerformClick())
            Assert.True(main.ListBox1.Visible)
            Assert.False(main.ListBox2.Visible)
            Assert.Equal(1, main.ListBox2.Items.Count)

            ' List 1 is showing again, so this search covers every station. The comma splits the
            ' text into two terms, and the one hit is the IRRS row.
            main.TextBox1.Text = "Italy, 1500"
            Answer(Sub() main.Button2.PerformClick())
            Assert.Equal(1, main.ListBox2.Items.Count)
            Assert.StartsWith("  7290.00  IRRS Shortwave", CStr(main.ListBox2.Items(0)))

            ' Text that is only blank is refused before any search.
            main.TextBox1.Text = "  "
            Answer(Sub() main.Button2.PerformClick())
            Assert.Equal({"Search Data missing."}, Shown)
        Finally
            CloseProgram(main)
        End Try
    End Sub

    <Fact>
    Public Sub FrequencySearchTakesARangeOneFieldSwappedBoundsAndRefusesText()
        Dim main As Form1 = StartAndOpen()
        Try
            ' 5000 to 7300 kHz covers three of the shipped stations; a good range shows no
            ' message.
            main.TextBox2.Text = "5000"
            main.TextBox3.Text = "7300"
            Answer(Sub() main.Button4.PerformClick())
            Assert.Empty(Shown)
            Assert.Equal(3, main.ListBox2.Items.Count)
            Assert.Equal("3", main.Label51.Text)

            ' One field alone searches that frequency, within the search list now showing.
            main.TextBox2.Text = ""
            ' A comma is taken as the decimal mark, and the lone value is written back into the
            ' from field in dot form.
            main.TextBox3.Text = "6070,00"
            Answer(Sub() main.Button4.PerformClick())
            Assert.Equal(1, main.ListBox2.Items.Count)
            Assert.Equal("6070.00", main.TextBox2.Text)

            ' Button3 switches back to List 1, so the next search covers all stations again
            ' instead of the single hit.
            Answer(Sub() main.Button3.PerformClick())
            main.TextBox2.Text = "15000"
            main.TextBox3.Text = "10000"
            ' Bounds given the wrong way round still search. The message is shown, the lower value
            ' moves into the from field, and the 10000 to 15000 range yields two hits.
            Answer(Sub() main.Button4.PerformClick())
            Assert.Equal(2, main.ListBox2.Items.Count)
            Assert.Equal("10000", main.TextBox2.Text)
            Assert.Equal({"Frequency "" to "" should be equal or higher than Frequency "" from ""."}, Shown)

            Answer(Sub() main.Button3.PerformClick())
            ' Text that is not a number stops the search with the format hint and returns the view
            ' to List 1.
            main.TextBox2.Text = "6 MHz"
            main.TextBox3.Text = "7000"
            Answer(Sub() main.Button4.PerformClick())
            Assert.Equal({"Wrong Numeric Search Data. Input Frequency From..to: 2000  | 5000  or  5000.5  | 10100.8"}, Shown)
            Assert.True(main.ListBox1.Visible)
            Assert.False(main.ListBox2.Visible)
        Finally
            CloseProgram(main)
        End Try
    End Sub

    <Fact>
    Public Sub ListButtonsToggleTheListsAndClearTheSavedStations()
        Dim main As Form1 = StartAndOpen("  6070.00  Saved Frequency")
        Try
            ' The search makes List 2 show, so the first Button3 click has a list to switch away
            ' from. The second click brings List 2 back and turns the button red.
            main.TextBox1.Text = "WWV"
            Answer(Sub() main.Button2.PerformClick())
            Answer(Sub() main.Button3.PerformClick())
            Assert.True(main.ListBox1.Visible)
            Assert.False(main.ListBox2.Visible)
            Assert.Equal("1", main.TextBox13.Text)
            Answer(Sub() main.Button3.PerformClick())
            Assert.True(main.ListBox2.Visible)
            Assert.Equal(Drawing.Color.Red, main.Button3.BackColor)

            ' Button5's handler is called with a left click. It toggles List 3, and TextBox13
            ' names list 3 while that list shows.
            Answer(Sub() Handle(main, "Button5_MouseUp", LeftClick))
            Assert.True(main.ListBox4.Visible)
            Assert.Equal("3", main.TextBox13.Text)
            Answer(Sub() Handle(main, "Button5_MouseUp", LeftClick))
            Assert.False(main.ListBox4.Visible)

            ' A right click asks before emptying List 3. No keeps the one saved row; Yes clears
            ' it, and Label17 falls back to "-".
            Answer(Sub() Handle(main, "Button5_MouseUp", RightClick), DialogResult.No)
            Assert.Equal(1, main.ListBox4.Items.Count)
            Answer(Sub() Handle(main, "Button5_MouseUp", RightClick), DialogResult.Yes)
            Assert.Equal({"<List 3> Delete Saved Radio Stations ?"}, Shown)
            Assert.Empty(main.ListBox4.Items)
            Assert.Equal("-", main.Label17.Text)

            ' With List 3 empty, Button6 answered Yes leaves SavedRec.txt at zero bytes.
            Answer(Sub() main.Button6.PerformClick(), DialogResult.Yes)
            Assert.Equal(0L, New FileInfo("SavedRec.txt").Length)
        Finally
            CloseProgram(main)
        End Try
    End Sub

    <Fact>
    Public Sub InputModifiesAStationAndSaveRewritesAFileThatOpenStillReads()
        Dim main As Form1 = StartAndOpen()
        Try
            ' Button7 opens the input fields. Picking a row while they show fills them field by
            ' field, with the mode arriving in angle brackets.
            Answer(Sub() main.Button7.PerformClick())
            Assert.True(main.TextBox5.Visible)
            Pick(main, "6070.00")
            Assert.Equal({"6070.00", "CFRX", "0000", "2400", "1 kW", "Toronto", "NA", "Canada", "<AM>"},
                         {main.TextBox5.Text, main.TextBox6.Text, main.TextBox7.Text, main.TextBox12.Text, main.TextBox8.Text, main.TextBox9.Text, main.TextBox50.Text, main.TextBox10.Text, main.TextBox11.Text})

            main.TextBox6.Text = "CFRX Toronto"
            ' Yes to the save question rewrites the record in place: the count stays at seven and
            ' the input fields close.
            Answer(Sub() main.Button8.PerformClick(), DialogResult.Yes)
            Assert.Contains("Reload dBase. Click on [ OPEN ].", Shown)
            Assert.False(main.TextBox5.Visible)
            Assert.Equal(7, Records().Length)

            ' A reload with no message shows that the header survived the rewrite. Exactly one row
            ' now has the new name, and none has the old padded one.
            Answer(Sub() main.Button1.PerformClick())
            Assert.Empty(Shown)
            Assert.Equal(7, main.ListBox1.Items.Count)
            Assert.Equal(1, main.ListBox1.Items.Cast(Of String).Count(Function(s) s.StartsWith("  6070.00  CFRX Toronto ")))
            Assert.Equal(0, main.ListBox1.Items.Cast(Of String).Count(Function(s) s.StartsWith("  6070.00  CFRX    ")))
        Finally
            CloseProgram(main)
        End Try
    End Sub

    <Fact>
    Public Sub InputAppendsANewStationWithItsTransModeInTheRecordLayout()
        Dim main As Form1 = StartAndOpen()
        Try
            ' Opening copies the shown frequency (N2 in the current culture) into the field.
            main.TextBox51.Text = (9999.99).ToString("N2")
            Answer(Sub() main.Button7.PerformClick())
            ' Whatever the culture's N2 form, the field gets a dot and no group separator.
            Assert.Equal("9999.99", main.TextBox5.Text)
            main.TextBox6.Text = "Test Station"
            ' Picking a mode writes it into TextBox11 as "<USB>," ready for the record.
            main.ComboBox3.SelectedItem = "USB"
            Assert.Equal("<USB>,", main.TextBox11.Text)
            Answer(Sub() main.Button8.PerformClick(), DialogResult.Yes)

            ' The appended line keeps underscores between its fields. In order they are the
            ' 11-character frequency part, the station padded to 24, and the default time
            ' 0000-2400 when none is given. Blank fields of 18, 34, 22 and 22 characters and the
            ' mode text follow. The second shown message repeats the line.
            Dim expected As String = "  9999.99  _" & LSet("Test Station", 24) & "_0000-2400  _" & Space(18) & "_" & Space(34) & "_" & Space(22) & "_" & Space(22) & "_<USB>,"
            Assert.Equal(expected, Records().Last())
            Assert.Equal(expected, Shown(1))
            Assert.Equal(8, Records().Length)

            ' Editing another station without a reload keeps the one just added.
            Answer(Sub() main.Button7.PerformClick())
            Pick(main, "6070.00")
            main.TextBox6.Text = "CFRX Toronto"
            Answer(Sub() main.Button8.PerformClick(), DialogResult.Yes)
            ' The count stays at eight and the added station survives, but the rewrite writes it
            ' without the underscores.
            Assert.Equal(8, Records().Length)
            Assert.Contains(expected.Replace("_", ""), Records())
        Finally
            CloseProgram(main)
        End Try
    End Sub

    <Fact>
    Public Sub SaveRefusesAWrongFrequencyTimeStationOrReservedCharAndLabel53Clears()
        Dim main As Form1 = StartAndOpen()
        Try
            Answer(Sub() main.Button7.PerformClick())
            ' Each attempt first clears the fields through Label53, so one attempt's leftovers
            ' cannot decide the next. It then fills three fields, saves, and returns every shown
            ' message joined.
            Dim attempt = Function(frequency As String, station As String, timeFrom As String) As String
                              Answer(Sub() Handle(main, "Label53_Click", EventArgs.Empty))
                              main.TextBox5.Text = frequency
                              main.TextBox6.Text = station
                              main.TextBox7.Text = timeFrom
                              Answer(Sub() main.Button8.PerformClick(), DialogResult.Yes)
                              Return String.Join("|", Shown)
                          End Function

            ' One decimal place is refused. "6070.50" passes this check, which lets the later
            ' attempts reach the time, station and character checks.
            Assert.Contains("Frequency Field is empty or wrong.", attempt("6070.5", "Station", ""))
            ' A time of two digits and one of letters are both refused.
            Assert.Contains("Time (from - to) is wrong.", attempt("6070.50", "Station", "12"))
            Assert.Contains("Time (from - to) is wrong.", attempt("6070.50", "Station", "abcd"))
            Assert.Contains("The 'Station' Field is requesting input.", attempt("6070.50", " ", ""))
            ' Angle brackets are refused because the record keeps its mode in them, as "<AM>" at
            ' the end of the row.
            Assert.Contains("There is a reserved Char "" < "" or "" > "" in the Fields.", attempt("6070.50", "Station <AM>", ""))
            ' A refusal keeps the fields open and leaves the file at seven records.
            Assert.True(main.TextBox5.Visible)
            Assert.Equal(7, Records().Length)

            main.TextBox50.Text = "EU"
            Answer(Sub() Handle(main, "Label53_Click", EventArgs.Empty))
            ' Label53 empties the fields, including TextBox50 as set just before and TextBox12,
            ' which the attempts never touch.
            Assert.Equal("", main.TextBox5.Text & main.TextBox6.Text & main.TextBox12.Text & main.TextBox50.Text)
        Finally
            CloseProgram(main)
        End Try
    End Sub

    <Fact>
    Public Sub DeleteItemRemovesTheStationAndClosingRewritesFrequencyTxt()
        Dim main As Form1 = StartAndOpen()
        Try
            ' The padded prefix cannot match a five-digit frequency such as 15000.00, whose row
            ' starts with only one space.
            main.ListBox1.SelectedIndex = main.ListBox1.FindString("  5000.00")
            Answer(Sub() main.Button15.PerformClick())
            Assert.Equal(6, main.ListBox1.Items.Count)
            Assert.Equal(-1, main.ListBox1.FindString("  5000.00"))
        Finally
            ' Yes answers the question asked at closing, which rewrites Frequency.txt from the
            ' list now holding six rows.
            CloseProgram(main, DialogResult.Yes)
        End Try
        Assert.Contains("Save Radio Stations. Save/Rewrite the ""Frequency.txt"" File ?", Shown)
        Assert.Contains("Frequency.txt File saved.", Shown)
        Assert.Equal(6, Records().Length)
        Assert.DoesNotContain(Records(), Function(r) r.StartsWith("  5000.00"))
    End Sub

    <Fact>
    Public Sub ClosingWritesLastLoc1AndSavedRecAndTheNextStartReadsThemBack()
        Dim main As Form1 = StartAndOpen()
        ' The folder is kept because the second start works elsewhere. Its default rig shows it
        ' sees neither file, and the copies below would otherwise copy a file onto itself.
        Dim folder As String = Directory.GetCurrentDirectory()
        Try
            ' These rig and port picks are what closing writes into LastLoc1.txt.
            main.ComboBox6.SelectedItem = "IC-706"
            main.ComboBox8.SelectedItem = "2"
            ' Nothing is connected, so a click on a station offers to keep it in List 3.
            Pick(main, "7290.00", DialogResult.Yes)
            Assert.Equal({"Save Radio Station ?"}, Shown)
            Assert.Equal(1, main.ListBox4.Items.Count)
        Finally
            CloseProgram(main)
        End Try
        Assert.Equal({"[ Saved Radio Stations ] saved in ""SavedRec.txt"" File."}, Shown)
        Dim lastLoc() As String = File.ReadAllLines("LastLoc1.txt")
        Assert.Equal(10, lastLoc.Length)
        ' Entries 2, 3, 4, 8 and 9 hold the rig name, two rig values, the port and one more value;
        ' the other five entries are not checked.
        Assert.Equal({"IC-706", "4E", "50", "2", "RX2"}, {lastLoc(2), lastLoc(3), lastLoc(4), lastLoc(8), lastLoc(9)})
        Assert.StartsWith("  7290.00  IRRS Shortwave", File.ReadAllLines("SavedRec.txt").Single())

        Dim again As Form1 = StartProgram()
        Try
            Assert.Equal("IC-R8500", again.ComboBox6.Text)
            For Each name As String In {"LastLoc1.txt", "SavedRec.txt"}
                File.Copy(Path.Combine(folder, name), name)
            Next
            ' Running Form1_Load again reads the copied LastLoc1.txt. The rig, the connect-button
            ' text, the rig value and the port come back, and omnirigport takes the port as well.
            Answer(Sub() Handle(again, "Form1_Load", EventArgs.Empty))
            Assert.Equal({"IC-706", "Connect > IC-706", "4E", "2", "2"}, {again.ComboBox6.Text, again.Button13.Text, again.Label123.Text, again.ComboBox8.Text, omnirigport})
            ' OPEN reads the copied SavedRec.txt into List 3.
            Answer(Sub() again.Button1.PerformClick())
            Assert.StartsWith("  7290.00  IRRS Shortwave", CStr(again.ListBox4.Items.Cast(Of String).Single()))
        Finally
            CloseProgram(again)
        End Try
    End Sub

    <Fact>
    Public Sub SaveFreqButtonsKeepTheShownFrequencyAndModeInTheSavedList()
        Dim main As Form1 = StartAndOpen()
        Try
            ' The frequency box shows kHz as the program writes it: N2 in the current culture.
            main.TextBox51.Text = (6070.0).ToString("N2")
            main.TextBox53.Text = "AM"
            ' The saved row takes its time from TextBox52, which shows "-" until the clock fills
            ' it, so the save waits for a real time.
            Assert.True(WaitFor(Function() main.TextBox52.Text <> "-"))
            Answer(Sub() main.Button30.PerformClick(), DialogResult.Yes)
            Assert.StartsWith("Save actual", Shown.Single())
            ' The row carries the UTC time the box showed (Timer4), a second or two ago at most.
            Dim utc As String = CStr(main.ListBox4.Items(0)).Substring(69, 8)
            Assert.Contains(utc, {0, 1, 2}.Select(Function(s) Date.UtcNow.AddSeconds(-s).ToString("HH:mm:ss")))
            ' "Saved Frequency" fills the station field, and "Utc: " plus the time fill the
            ' 34-character field. Then come 44 spaces for the last two fields.
            Dim expected As String = "  6070.00  " & LSet("Saved Frequency", 24) & "0000-2400  " & Space(18) & LSet("Utc: " & utc, 34) & Space(44)
            Assert.Equal(expected & "<AM>", main.ListBox4.Items(0))
            Assert.Equal("1", main.Label17.Text)

            main.TextBox53.Text = "CW/N"
            ' The mode box's "CW/N" is stored as "<CW Narrow>". The second row's time is swapped
            ' for the first row's, so a clock tick between the two saves cannot fail the
            ' comparison.
            Answer(Sub() Handle(main, "Button43_Click", EventArgs.Empty), DialogResult.Yes)
            Assert.Equal(expected & "<CW Narrow>", CStr(main.ListBox4.Items(1)).Remove(69, 8).Insert(69, utc))

            main.TextBox51.Text = "-"
            ' A "-" in the frequency box is refused and adds no row.
            Answer(Sub() main.Button30.PerformClick(), DialogResult.Yes)
            Assert.Contains("No valid Frequency present.", Shown)
            Assert.Equal(2, main.ListBox4.Items.Count)
        Finally
            CloseProgram(main)
        End Try
    End Sub

End Class
