Imports System.Drawing
Imports System.IO
Imports WindowsApplication1

''' <summary>The import view ([ Import dBase ], Panel3) on the shipped Work Folder examples.</summary>
Public Class ImportTests

    ''' <summary>The first record of Work Folder\Example_dB.txt as a local record (List 1).</summary>
    Private Shared ReadOnly FirstRecord As String = "  7050.00  " & "Radio Example One".PadRight(24) & "0600-0800  " & "AM 10kW".PadRight(18) &
        "Sampletown".PadRight(34) & "EU".PadRight(22) & "Germany".PadRight(22) & "Broadcast"

    ''' <summary>Starts the program, clicks [ OPEN ] and [ Import dBase ] as a user does.</summary>
    Private Shared Function StartImport() As Form1
        Dim main As Form1 = StartProgram()
        ' Wrapped in Answer because [ OPEN ] can show a message. Label35 is [ Import dBase ].
        Answer(Sub() main.Button1.PerformClick())
        Handle(main, "Label35_Click", EventArgs.Empty)
        Return main
    End Function

    Private Shared Function Box(ByVal main As Form1, ByVal n As Integer) As TextBox
        ' Fetches TextBox<n>. Throws when no box has that number.
        Return CType(main.Controls.Find("TextBox" & n.ToString, True)(0), TextBox)
    End Function

    <Fact>
    Public Sub ImportDBaseOpensTheViewAndExitClosesItAndRestoresTheWindow()
        Dim main As Form1 = StartProgram()
        Try
            ' Starting from 800×500, opening the view must give 1565×767.
            main.Size = New Size(800, 500)
            Handle(main, "Label35_Click", EventArgs.Empty)
            Assert.True(main.Panel3.Visible)
            Assert.True(inputviewopen)
            Assert.False(main.datapanel.Visible)
            Assert.Equal(New Size(1565, 767), main.Size)

            ' A second click puts the view aside to check List 1; [ OPEN ] then keeps the list.
            main.ListBox1.Items.Add("translated")
            Handle(main, "Label35_Click", EventArgs.Empty)
            Assert.False(main.Panel3.Visible)
            Assert.True(main.datapanel.Visible)
            ' While the view is open, [ OPEN ] refuses with a message and keeps the one List 1
            ' item.
            Answer(Sub() main.Button1.PerformClick())
            Assert.Contains("Before you should close the [Import] procedure > [ EXIT ].", Shown)
            Assert.Equal(1, main.ListBox1.Items.Count)
            Handle(main, "Label35_Click", EventArgs.Empty)
            Assert.True(main.Panel3.Visible)

            main.Size = New Size(900, 600)
            ' Button16 is [ EXIT ]. No keeps the view. Yes closes it, empties List 1, and leaves
            ' the window at 1565×767 rather than the 900×600 set just before.
            Answer(Sub() main.Button16.PerformClick(), DialogResult.No)
            Assert.True(main.Panel3.Visible)
            Answer(Sub() main.Button16.PerformClick(), DialogResult.Yes)
            Assert.False(main.Panel3.Visible)
            Assert.False(inputviewopen)
            Assert.True(main.datapanel.Visible)
            Assert.Empty(main.ListBox1.Items)
            Assert.Equal(New Size(1565, 767), main.Size)
        Finally
            CloseProgram(main)
        End Try
    End Sub

    <Fact>
    Public Sub SelectYourDbFilePicksTheDatabaseInTheWorkFolder()
        Dim main As Form1 = StartImport()
        Try
            ' Only the name is typed: the dialog opens in the Work Folder.
            PickFile(Sub() main.Button14.PerformClick(), "Example_dB.txt")
            Assert.StartsWith("Selected: ", Shown(0))
            Assert.Equal("Example_dB", main.TextBox49.Text)
            ' The expected path uses "/", so this check depends on a forward-slash separator.
            Assert.EndsWith("Work Folder/Example_dB.txt", yourdbfilepath)
            Assert.True(File.Exists(yourdbfilepath))
        Finally
            CloseProgram(main)
        End Try
    End Sub

    <Fact>
    Public Sub SaveSessionAndLoadSessionRoundTripTheImportSettings()
        Dim main As Form1 = StartImport()
        Dim values As New List(Of String)
        ' The current directory at the first start. The later File.Copy only works if the second
        ' start moved to another directory, since the copy refuses an existing target.
        Dim folder As String = Directory.GetCurrentDirectory()
        Dim dbpath As String
        Try
            PickFile(Sub() main.Button19.PerformClick(), "Example_by_Delimiter.cfg")
            PickFile(Sub() main.Button14.PerformClick(), "Example_dB.txt")
            dbpath = yourdbfilepath
            main.RadioButton2.Checked = True
            For n As Integer = 17 To 48
                ' Each box gets distinct text with spaces on both sides, so the round trip must
                ' keep the text exactly, spaces included.
                Box(main, n).Text = "  " & n.ToString & " x "
                values.Add(Box(main, n).Text)
            Next
            main.dbrecord.Text = "9410,5   ;Example Coast Radio"

            ' An empty name gives the prompt. A name then saves Trip.cfg, whose section headers
            ' must appear in this order.
            main.txtsavesession.Text = ""
            Answer(Sub() main.Button18.PerformClick())
            Assert.Equal(" Input a [ FileName ]", Shown(0))
            main.txtsavesession.Text = "Trip"
            Answer(Sub() main.Button18.PerformClick())
            Assert.StartsWith("Data saved in File:", Shown(0))
            Assert.Equal({"[FieldDivisor]", "[byDivisor]", "[byPosition]", "[PositionFields]", "[DelimiterFields]", "[YourRecFields]", "[LocalFields]", "[TestField]", "[YourdB]"},
                         File.ReadAllLines(Path.Combine("Work Folder", "Trip.cfg")).Where(Function(l) l.StartsWith("[")).ToArray())
        Finally
            CloseProgram(main)
        End Try

        main = StartImport()
        Try
            File.Copy(Path.Combine(folder, "Work Folder", "Trip.cfg"), Path.Combine("Work Folder", "Trip.cfg"))
            PickFile(Sub() main.Button19.PerformClick(), "Trip.cfg")
            ' The ";" came from Example_by_Delimiter.cfg in the first run, so loading Trip.cfg
            ' restores it.
            Assert.Equal(";", main.TextBox16.Text)
            Assert.False(main.RadioButton1.Checked)
            Assert.True(main.RadioButton2.Checked)
            ' Range(17, 32) covers TextBox17 through TextBox48.
            Assert.Equal(values, Enumerable.Range(17, 32).Select(Function(n) Box(main, n).Text))
            Assert.Equal("9410,5   ;Example Coast Radio", main.dbrecord.Text)
            Assert.Equal(dbpath, yourdbfilepath)
            Assert.Equal("Example_dB", main.TextBox49.Text)
            Assert.Equal("Trip", main.txtsavesession.Text)
            ' The read mode shows its own fields: By Positions the From,To fields.
            Assert.True(Box(main, 17).Visible)
            Assert.False(Box(main, 25).Visible)
        Finally
            CloseProgram(main)
        End Try
    End Sub

    <Fact>
    Public Sub TestTranslatesTheTestRecordByDivisorAndByPositions()
        Dim main As Form1 = StartImport()
        Try
            PickFile(Sub() main.Button19.PerformClick(), "Example_by_Delimiter.cfg")
            ' Button22 is [ Test ]. Both configs must turn the test record into the same List 1
            ' record.
            Answer(Sub() main.Button22.PerformClick(), DialogResult.Yes)
            Assert.Equal({FirstRecord}, main.ListBox1.Items.Cast(Of String))

            main.ListBox1.Items.Clear()
            PickFile(Sub() main.Button19.PerformClick(), "Example_by_Position.cfg")
            Answer(Sub() main.Button22.PerformClick(), DialogResult.Yes)
            Assert.Equal({FirstRecord}, main.ListBox1.Items.Cast(Of String))
        Finally
            CloseProgram(main)
        End Try
    End Sub

    <Fact>
    Public Sub TestShowsTheMessageOfABadFrequencyOrPosition()
        Dim main As Form1 = StartImport()
        Try
            PickFile(Sub() main.Button19.PerformClick(), "Example_by_Delimiter.cfg")
            ' The frequency holds the letter O, not zero. The answers cover three dialogs, and the
            ' wrong type message is the second one shown.
            main.dbrecord.Text = "7O5O;Radio Example One"
            Answer(Sub() main.Button22.PerformClick(), DialogResult.Yes, DialogResult.OK, DialogResult.No)
            Assert.StartsWith("Your Frequency is the wrong type.", Shown(1))

            PickFile(Sub() main.Button19.PerformClick(), "Example_by_Position.cfg")
            ' "31,11" ends before it starts. "11,200" reads past the record's length.
            Box(main, 18).Text = "31,11"
            Answer(Sub() main.Button22.PerformClick(), DialogResult.Yes)
            Assert.Equal("The 'End-Position' can't be less or equal the 'Start-Position'. Field No: 2", Shown(1))
            Box(main, 18).Text = "11,200"
            Answer(Sub() main.Button22.PerformClick(), DialogResult.Yes, DialogResult.OK, DialogResult.No)
            Assert.StartsWith("You can't read beyond the Record Length + 1 Digit. Field No: 2", Shown(1))
        Finally
            CloseProgram(main)
        End Try
    End Sub

    <Fact>
    Public Sub TranslateTranslatesTheWholeFileIntoList1()
        Dim main As Form1 = StartImport()
        Try
            PickFile(Sub() main.Button19.PerformClick(), "Example_by_Delimiter.cfg")
            PickFile(Sub() main.Button14.PerformClick(), "Example_dB.txt")
            ' Button20 translates the whole file. Label15 shows the record count.
            Answer(Sub() main.Button20.PerformClick())
            Assert.Equal(3, main.ListBox1.Items.Count)
            Assert.Equal("3", main.Label15.Text)
            Assert.Equal(FirstRecord, main.ListBox1.Items(0))
            Assert.StartsWith("  9410.50  Example Coast Radio ", main.ListBox1.Items(1))
            Assert.StartsWith(" 15400.00  World Example Radio ", main.ListBox1.Items(2))

            ' A field number that cannot be read stops the translation; the next one runs again.
            Box(main, 25).Text = "99999999999"
            Answer(Sub() main.Button20.PerformClick())
            Assert.Contains("Translation Error. Did you Click the [ OPEN ] Button ?", Shown)
            Box(main, 25).Text = "1"
            Answer(Sub() main.Button20.PerformClick())
            Assert.Equal(3, main.ListBox1.Items.Count)

            ' By position, a record too short for its fields is left out when the user goes on.
            Dim records() As String = File.ReadAllLines(yourdbfilepath)
            ' The middle record is in delimiter form, too short for the position fields. With OK,
            ' OK and Yes it is left out and the other two remain.
            File.WriteAllLines(Path.Combine("Work Folder", "Short_dB.txt"), {records(0), "9410,5   ;Example Coast Radio", records(2)})
            PickFile(Sub() main.Button19.PerformClick(), "Example_by_Position.cfg")
            PickFile(Sub() main.Button14.PerformClick(), "Short_dB.txt")
            Answer(Sub() main.Button20.PerformClick(), DialogResult.OK, DialogResult.OK, DialogResult.Yes)
            Assert.Equal(2, main.ListBox1.Items.Count)
            Assert.Equal(FirstRecord, main.ListBox1.Items(0))
            Assert.StartsWith(" 15400.00  World Example Radio ", main.ListBox1.Items(1))
        Finally
            CloseProgram(main)
        End Try
    End Sub

    <Fact>
    Public Sub SaveAppendsList1ToFrequencyTxt()
        Dim main As Form1 = StartProgram()
        Try
            Dim header() As String = {"Copyright by Sample Author, Sampletown - http://www.stationlist.example", "-", "-", "-", "-"}
            ' The header is written before [ OPEN ] so that the save appends after it.
            File.WriteAllLines("Frequency.txt", header)
            Answer(Sub() main.Button1.PerformClick())
            Handle(main, "Label35_Click", EventArgs.Empty)
            PickFile(Sub() main.Button19.PerformClick(), "Example_by_Delimiter.cfg")
            Answer(Sub() main.Button22.PerformClick(), DialogResult.Yes)

            Answer(Sub() main.Button21.PerformClick(), DialogResult.OK, DialogResult.Yes)
            ' Button21 adds a blank line and then the translated record after the existing lines.
            Assert.Equal(header.Concat({"", FirstRecord}), File.ReadAllLines("Frequency.txt"))
        Finally
            CloseProgram(main)
        End Try
    End Sub

    <Fact>
    Public Sub TheFieldLabelsClearAfterAskingAndTheModeBoxAndRecordLabelsWork()
        Dim main As Form1 = StartImport()
        Try
            For n As Integer = 17 To 48
                Box(main, n).Text = "x"
            Next
            ' Label101 to Label104 clear TextBox17-24, 25-32, 33-40 and 41-48, each on Yes only.
            For group As Integer = 0 To 3
                Dim label As String = "Label10" & (group + 1).ToString & "_Click"
                Answer(Sub() Handle(main, label, EventArgs.Empty), DialogResult.No)
                Assert.Equal("x", Box(main, 17 + 8 * group).Text)
                Answer(Sub() Handle(main, label, EventArgs.Empty), DialogResult.Yes)
                For n As Integer = 17 To 48
                    Assert.Equal(If(n < 25 + 8 * group, "", "x"), Box(main, n).Text)
                Next
            Next

            main.ComboBox5.SelectedItem = "AM"
            ' Picking a mode appends "<mode>" to TextBox48's text with a comma: an empty text
            ' becomes "<AM>,", and "Broadcast" becomes "Broadcast,<USB>".
            Assert.Equal("<AM>,", main.TextBox48.Text)
            main.TextBox48.Text = "Broadcast"
            main.ComboBox5.SelectedItem = "USB"
            Assert.Equal("Broadcast,<USB>", main.TextBox48.Text)

            main.dbrecord.Text = "7050;Radio"
            ' Label116 shows the record length, 10 for "7050;Radio". Label66 shows the caret as a
            ' 1-based position, so SelectionStart 5 reads 6.
            Assert.Equal("10", main.Label116.Text)
            main.dbrecord.SelectionStart = 5
            Handle(main, "dbrecord_MouseUp", EventArgs.Empty)
            Assert.Equal("6", main.Label66.Text)
        Finally
            CloseProgram(main)
        End Try
    End Sub

End Class
