' Serves the radio-control side of the main form. It turns a fixed-column frequency list into
' spreadsheet XML rows, shows usage help, and gives list boxes focus on hover. It also rebuilds
' the mode combo box from comma-separated option strings and shows or hides the radio panel,
' enforcing a minimum window size. The mode handlers share the class-level array s2 and ComboBox1.
' The step selector updates incfreq and writes a command frame through comm only when the port is
' open and the radio is connected without the omnirig or eladsd2 paths.
Imports WindowsApplication1.CommManager
Imports System.IO.Ports
Imports System.IO
Imports System
Imports System.Collections.Generic


Namespace WindowsApplication1
Partial Public Class Form1
    Inherits System.Windows.Forms.Form




    ' ------------------------------------- form end -----------------------------------

    Private Sub Button10_Click(sender As Object, e As EventArgs)
        ' These tag strings carry leading spaces and are written verbatim, one per output line.
        Dim rowOpentag = "        -<Row>"
        Dim rowClosetag = "         </Row>"
        Dim cellOpentag = "            -<Cell>"
        Dim cellClosetag = "            </Cell>"
        Dim datastarttag = "               <Data ss:Type=""String"">"
        Dim dataendtag = "</Data>"
        Dim frequencyfile = "Frequency.txt"
        Dim ExcelXMLfile = "WorlddB.xml"
        Dim s As String
        Dim sfile As String
        Dim val1 As Double
        Dim vall2 As String


        'Excel_Export.xml : 

        '        <?xml version="1.0"?>
        '<Workbook xmlns="urn:schemas-microsoft-com:office:spreadsheet"><Worksheet ss:Name="Sheet1"> <Table>
        '        <Row>
        '    <Cell>
        '                <Data ss:Type="String">market</Data>
        '            </Cell>
        '    <Cell>
        '                <Data ss:Type="String">Bar</Data>
        '            </Cell>
        '</Row>

        '        <Row>
        '    <Cell>
        '                <Data ss:Type="String">Bar</Data>
        '            </Cell>
        '    <Cell>
        '                <Data ss:Type="String">50</Data>
        '            </Cell>
        '</Row>
        '</Table>
        '</Worksheet>
        '</Workbook>


        sfile = CurDir()

        'Open File

        Dim p As String = ""
        val1 = 0
        vall2 = ""

        sfile = sfile & "\" & frequencyfile
        ' Handles 1 and 2 are VB file numbers. They must not be open elsewhere while this runs.
        ' Both files live in the current directory, so the export depends on where the program was
        ' started.
        ' Both are closed in Finally, so an error leaves neither file number in use.
        Try
            FileOpen(1, sfile, OpenMode.Input)
            sfile = CurDir() & "\" & ExcelXMLfile
            FileOpen(2, sfile, OpenMode.Output)

            ' Every input line makes one row, including blank ones, which give a value of 0.00 and
            ' an empty name.
            Do Until EOF(1)
                'work with each line here

                p = LineInput(1)
                s = ""
                ' Columns 1–10 hold the frequency. Val reads the leading numeric text and gives 0
                ' if there is none, so "  7200.5   X" yields 7200.5.
                s = Trim(Mid(p, 1, 10))
                val1 = Val(s)
                vall2 = val1.ToString("N3")
                ' "{0:n}" uses the current culture with group separators and two decimals, so
                ' 7200.5 becomes "7,200.50" under en-US. This replaces the N3 text from the line
                ' above.
                vall2 = String.Format("{0:n}", val1)


                ' Each row gets three cells: the formatted value, the name from columns 12–35, and
                ' a fixed "AM".
                PrintLine(2, rowOpentag)
                PrintLine(2, cellOpentag)
                PrintLine(2, datastarttag & vall2 & dataendtag)    ' Data
                PrintLine(2, cellClosetag)


                ' The name is escaped, so "&" or "<" in it keeps the XML readable.
                s = Security.SecurityElement.Escape(Trim(Mid(p, 12, 24)))
                PrintLine(2, cellOpentag)
                PrintLine(2, datastarttag & s & dataendtag)    ' Data
                PrintLine(2, cellClosetag)

                PrintLine(2, cellOpentag)
                PrintLine(2, datastarttag & "AM" & dataendtag)    ' Data
                PrintLine(2, cellClosetag)

                PrintLine(2, rowClosetag)
            Loop
        Finally
            FileClose(1)
            FileClose(2)
        End Try


    End Sub

    Private Sub Label32_Click(sender As Object, e As EventArgs) Handles Label32.Click

        ' Both boxes are modal, so the second appears only after the first is closed.
        FlexibleMessageBox.Show("< List 1 > " & vbCrLf &
               "L-Click on the dB-List. Save Radio Station to Memory." & vbCrLf &
               "R-Click on the dB-List. Select Station x Search only." & vbCrLf &
               vbCrLf &
               "< List 2 > [ Search List ]" & vbCrLf &
               "L-Click on a Item. Save Radio Station to Memory." & vbCrLf &
               "R-Click on a Item. Select Station x Search only." & vbCrLf &
               vbCrLf &
                "< List 3 >  [ Saved Radio Stations ]" & vbCrLf &
                "L-Click on a Item. Select Station x Search only." & vbCrLf &
                "R-Click on the List. Close the List. (or click on the Button)" & vbCrLf &
                vbCrLf & vbCrLf &
                "With the ICOM connected: " & vbCrLf &
                "    - RadioFrequency must have the Focus. Click on a Free Space then Scroll." & vbCrLf &
                "      - any L-Click is sending the Frequency to the ICOM Radio." & vbCrLf &
                vbCrLf &
                "      - Scroll any List (Arrow Keys ecc..), press the <Enter Key> and send the Frequency.")
        FlexibleMessageBox.Show("Click on a dB-List <List 1, 2> Item." & vbCrLf &
                                "You can memorize the Radio Station." & vbCrLf & vbCrLf &
                                "Frequency + Station-Name is copied into the search-fields below for a more restricted search." & vbCrLf,
                AppTitle, MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    ''' <summary>
    ''' Selecting the list on hover moves keyboard focus to it, so the wheel, arrow keys and Enter
    ''' described in the help text act on the list under the pointer.
    ''' </summary>
    Private Sub ListBox1_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles ListBox1.MouseEnter
        ListBox1.Select()
    End Sub

    Private Sub ListBox2_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles ListBox2.MouseEnter
        ListBox2.Select()
    End Sub

    Private Sub ListBox4_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles ListBox4.MouseEnter
        ListBox4.Select()
    End Sub


    ' ------------------------------------- send Frequency-----------------------------------
    Private Sub btnsendfreq_Click(sender As Object, e As EventArgs) Handles btnsendfreq.Click

        sendfreq()
    End Sub

    ' ------------------------------------- set Mode -----------------------------------

    Private Sub ammode_CheckedChanged(sender As Object, e As EventArgs) Handles ammode.CheckedChanged

        ' The handler does not check Checked, so it runs both when this option is checked and when
        ' it is unchecked. Either way ComboBox1 is rebuilt from ammodes.
        ComboBox1.Items.Clear()
        Dim s1 As String = ammodes
        s2 = Nothing
        ' Split keeps empty pieces, so "AM,,AM-N" adds three items, one blank. s2 is shared by all
        ' mode handlers and keeps whichever list was split last.
        s2 = s1.Split(",")
        Dim substr As String
        For Each substr In s2
            ComboBox1.Items.Add(substr)

        Next
        ' After the rebuild, the shown text is reset to this mode's default.
        ComboBox1.Text = "AM"
    End Sub

    Private Sub Button13_Click(sender As Object, e As EventArgs) Handles Button13.Click
        ' StartLoad must already be True; otherwise the wait box and status label are cleared and
        ' nothing is toggled.
        If StartLoad = False Then
            MsgBox("Translation Error. Did you Click the [ OPEN ] Button ?")

            rtxtwait.Visible = False
            rtxtwait.SendToBack()
            Label121.Text = ""
            Exit Sub
        End If
        If Panel2.Visible = True Then


            Panel2.SendToBack()
            Panel2.Visible = False
            ' The earlier size is restored only when Panel2, Panel11, Panel9 and Panel10 are all
            ' hidden and Button7.Tag is 0. Another open panel keeps the larger window.
            If Panel2.Visible = False And Panel11.Visible = False And Panel9.Visible = False And Panel10.Visible = False And Button7.Tag = 0 Then
                Size = form1lastxy
            End If


        Else
            ' The current size is raised to at least 1132 by 595 before the panel opens. For
            ' example, 1000x700 becomes 1132x700, and 1200x640 stays unchanged.
            form1sizexy = Size
            If form1sizexy.X < 1132 Then
                form1sizexy.X = 1132  ' minimum Client size, else pictures are not visible
            End If
            If form1sizexy.Y < 595 Then
                form1sizexy.Y = 595
            End If
            Size = form1sizexy

            Panel2.BringToFront()
            Panel2.Visible = True

            ' portopen records the combo's port text at the moment the panel opens.
            portopen = cboPort.Text
            Label132.Text = "ComPort selected / connected: " & portopen

            ' With eladsd2 set, both group boxes are hidden and Panel7 is shown in their place.
            ' Otherwise Panel7 is hidden and the group boxes plus cbxscanelad are shown.
            If eladsd2 = True Then
                GroupBox1.Visible = False
                GroupBox2.Visible = False
                Panel7.BringToFront()
                Panel7.Visible = True


            Else
                Panel7.SendToBack()
                Panel7.Visible = False
                GroupBox1.Visible = True

                cbxscanelad.BringToFront()
                cbxscanelad.Visible = True


                GroupBox2.Visible = True

            End If
        End If


    End Sub

    ''' <summary>
    ''' Same rebuild as the AM handler, using fmmodes and defaulting to "FM".
    ''' </summary>
    Private Sub fmmode_CheckedChanged(sender As Object, e As EventArgs) Handles fmmode.CheckedChanged
        ComboBox1.Items.Clear()
        Dim s1 As String = fmmodes
        s2 = Nothing
        s2 = s1.Split(",")
        Dim substr As String
        For Each substr In s2
            ComboBox1.Items.Add(substr)

        Next
        ComboBox1.Text = "FM"
    End Sub


    ''' <summary>
    ''' Same rebuild, using cwmodes and defaulting to "CW".
    ''' </summary>
    Private Sub cwmode_CheckedChanged(sender As Object, e As EventArgs) Handles cwmode.CheckedChanged
        ComboBox1.Items.Clear()
        Dim s1 As String = cwmodes
        s2 = Nothing
        s2 = s1.Split(",")
        Dim substr As String
        For Each substr In s2
            ComboBox1.Items.Add(substr)

        Next
        ComboBox1.Text = "CW"
    End Sub


    ''' <summary>
    ''' Same rebuild, using apfmodes and defaulting to "APF on".
    ''' </summary>
    Private Sub apfmode_CheckedChanged(sender As Object, e As EventArgs) Handles apfmode.CheckedChanged
        ComboBox1.Items.Clear()
        Dim s1 As String = apfmodes
        s2 = Nothing
        s2 = s1.Split(",")
        Dim substr As String
        For Each substr In s2
            ComboBox1.Items.Add(substr)

        Next
        ComboBox1.Text = "APF on"
    End Sub

    ''' <summary>
    ''' Same rebuild, using attmodes and defaulting to "ATT 10 dB".
    ''' </summary>
    Private Sub attmode_CheckedChanged(sender As Object, e As EventArgs) Handles attmode.CheckedChanged
        ComboBox1.Items.Clear()
        Dim s1 As String = attmodes
        s2 = Nothing
        s2 = s1.Split(",")
        Dim substr As String
        For Each substr In s2
            ComboBox1.Items.Add(substr)

        Next
        ComboBox1.Text = "ATT 10 dB"
    End Sub

    ''' <summary>
    ''' Same rebuild, using radiomodes and defaulting to "Radio on".
    ''' </summary>
    Private Sub radioonoff_CheckedChanged(sender As Object, e As EventArgs) Handles radioonoff.CheckedChanged
        ComboBox1.Items.Clear()
        Dim s1 As String = radiomodes
        s2 = Nothing
        s2 = s1.Split(",")
        Dim substr As String
        For Each substr In s2
            ComboBox1.Items.Add(substr)

        Next
        ComboBox1.Text = "Radio on"
    End Sub

    Private Sub cbostep_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbostep.SelectedIndexChanged
        Dim msg As String = ""

        Select Case cbostep.Text
            Case "Step 10Hz"
                ' Each frame is FE FE, the radio ID, E0, command 10, then a step code and FD. The
                ' code rises from 00 for 10 Hz to 04 for 2.5 KHz.
                msg = "FE FE " & IcomHexID & " E0 10 00 FD"
                ' incfreq holds the step in kHz, so 10 Hz gives 0.01 and "Step 2,5 KHz" gives 2.5.
                incfreq = 0.01
            Case "Step 50Hz"
                msg = "FE FE " & IcomHexID & " E0 10 01 FD"
                incfreq = 0.05
            Case "Step 100Hz"
                msg = "FE FE " & IcomHexID & " E0 10 02 FD"
                incfreq = 0.1

            Case "Step 1 KHz"
                msg = "FE FE " & IcomHexID & " E0 10 03 FD"
                incfreq = 1.0

            Case "Step 2,5 KHz"
                msg = "FE FE " & IcomHexID & " E0 10 04 FD"
                incfreq = 2.5

        End Select

        ' A frame is written only when the port is open, omnirig is not active, eladsd2 is off and
        ' RadioConnected is True. In any other state only incfreq changes.
        If comm.comPort.IsOpen = True And omnirigstatusOK = False And eladsd2 = False And RadioConnected = True Then
            ' If the text matches none of the five labels, msg stays empty. Nothing is sent and
            ' incfreq keeps its previous value.
            If msg = "" Then
            Else
                ' Message and Type are set on comm before WriteData, and txtOut echoes the exact
                ' string that was written.
                comm.Message = msg
                comm.Type = CommManager.MessageType.Normal
                comm.WriteData(msg)
                txtOut.Text = msg

            End If
        End If

    End Sub

End Class
End Namespace
