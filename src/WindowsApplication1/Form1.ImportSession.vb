' Saves and restores a translation session, and turns database records into fixed-width display
' fields. Button18_Click writes the divisor, the two mode buttons and the four lists of eight
' field texts under bracketed headers, in the order Button19_Click reads them back. Button19_Click
' puts those values back into the same controls and into the members fielddivisor and
' yourdbfilepath. The mode buttons choose how Translatedb fills localrecfields: by splitting a
' record on fielddivisor, or by reformatting the text already in yourrecfields. Both handlers use
' file number 1 and close it on every path that opened it. Translatedb reports a bad first field
' through translateerror.
Imports System.ComponentModel
Imports System
Imports Microsoft.Win32
Imports System.Runtime.InteropServices
Imports System.IO
Imports System.Math
Imports System.IO.Ports

Namespace WindowsApplication1
Partial Public Class Form1
    Inherits System.Windows.Forms.Form


#Region "Designer-Editor and Methods:"

    'You can see these Methods and the Designer in the other part - Form1 -  of this VB.NET-Project:

    Friend WithEvents TextBox16 As TextBox
    ''' <summary>
    ''' RadioButton2 selects by-position mode. In that mode Translatedb reformats the record fields
    ''' already on screen and does not split a record. Its state is saved under [byPosition].
    ''' </summary>
    Friend WithEvents RadioButton2 As RadioButton
    ''' <summary>
    ''' RadioButton1 selects by-delimiter mode. Translatedb uses this mode only while fielddivisor
    ''' is not empty. Its state is saved under [byDivisor].
    ''' </summary>
    Friend WithEvents RadioButton1 As RadioButton
    ''' <summary>
    ''' Its text is saved and loaded under [TestField]; nothing in these handlers reads it.
    ''' </summary>
    Friend WithEvents dbrecord As TextBox
    ''' <summary>
    ''' Shows only the bare name of the database path loaded from [YourdB]. The full path is kept in
    ''' yourdbfilepath.
    ''' </summary>
    Friend WithEvents TextBox49 As TextBox
    ''' <summary>
    ''' Loading sets this box to the chosen file's name without its extension. Saving appends ".cfg"
    ''' to the trimmed text, so saving a loaded .cfg session from the Work Folder replaces that same
    ''' file.
    ''' </summary>
    Friend WithEvents txtsavesession As TextBox

#End Region

#Region "Button19 OPEN + RadioButtons + Images:"

    ''' <summary>
    ''' Reads the session line by line. A line that exactly matches a header consumes the next one
    ''' or eight lines as its values, and any other line is skipped. Sections may therefore come in
    ''' any order, and a section that is absent leaves its controls unchanged.
    ''' </summary>
    Private Sub Button19_Click(sender As Object, e As EventArgs) Handles Button19.Click
        Dim sessionfile As String = LoadSessionFile(CurDir() & "\Work Folder")
        Dim readvalue As String = ""
        Dim recordfield As String = ""
        Dim ok2 As Boolean = False
        Dim n As Integer
        Dim n2 As Integer
        Dim n3 As Integer
        Dim n4 As Integer

        Try
            ' When no path comes back, the handler ends before any control changes.
            If sessionfile = "" Then
                Exit Sub
            End If

            ' This details box is shown before the existence check below. Any error it raises goes
            ' to the outer Catch.
            FlexibleMessageBox.Show("Selected: " & sessionfile & vbNewLine & "Filename: " & Path.GetFileName(sessionfile) & vbNewLine &
                                    "Located in: " & Path.GetDirectoryName(sessionfile) & vbNewLine & "File extension: " &
                                    Path.GetExtension(sessionfile) & vbNewLine & "File created on: " & File.GetCreationTime(sessionfile) & vbNewLine &
                                    "File last written to on: " & File.GetLastWriteTime(sessionfile),
                                    AppTitle, MessageBoxButtons.OK, MessageBoxIcon.Information)
            ' The name is set before the file is read, so it stays even if reading fails later.
            Me.txtsavesession.Text = Path.GetFileNameWithoutExtension(sessionfile)
            Try
                If My.Computer.FileSystem.FileExists(sessionfile) Then
                    ' Button18_Click writes with the same file number 1. Every path that opens it
                    ' here closes it, at the end of the loop or in the Catch, so the number is
                    ' free for the next open.
                    FileOpen(1, sessionfile, OpenMode.Input)
                    Do Until EOF(1)
                        readvalue = LineInput(1)
                        ' Select Case compares whole strings. A header with different case or
                        ' surrounding spaces is therefore skipped like any unknown line.
                        Select Case readvalue

                            Case "[FieldDivisor]"
                                recordfield = LineInput(1)
                                TextBox16.Text = recordfield
                                ' "' '" stands for a single space. TextBox16 keeps the quoted form
                                ' visible, while fielddivisor receives the space itself. Any other
                                ' text is used as it is, though Translatedb uses only its first
                                ' character.
                                If recordfield = "' '" Then
                                    fielddivisor = " "
                                Else
                                    fielddivisor = recordfield
                                End If

                            Case "[byDivisor]"
                                recordfield = LineInput(1)
                                ' Only the exact text "True" checks the button; "true", "False" or
                                ' a blank line unchecks it. Setting Checked raises CheckedChanged,
                                ' so the input boxes switch visibility as the section is read.
                                If recordfield = "True" Then
                                    ok2 = True
                                Else
                                    ok2 = False
                                End If
                                RadioButton1.Checked = ok2

                            Case "[byPosition]"
                                recordfield = LineInput(1)
                                If recordfield = "True" Then
                                    ok2 = True
                                Else
                                    ok2 = False
                                End If
                                RadioButton2.Checked = ok2

                            Case "[PositionFields]"
                                ' Each list section needs eight following lines. If the file ends
                                ' sooner, LineInput throws and control goes to the Catch below,
                                ' and the controls filled so far keep their new text.
                                For n = 1 To 8
                                    recordfield = LineInput(1)
                                    byposfields(n).Text = recordfield
                                Next n

                            Case "[DelimiterFields]"
                                For n2 = 1 To 8
                                    recordfield = LineInput(1)
                                    byDelimiter(n2).Text = recordfield
                                Next n2

                            Case "[YourRecFields]"
                                For n3 = 1 To 8
                                    recordfield = LineInput(1)
                                    yourrecfields(n3).Text = recordfield
                                Next n3

                            Case "[LocalFields]"
                                For n4 = 1 To 8
                                    recordfield = LineInput(1)
                                    localrecfields(n4).Text = recordfield
                                Next n4

                            Case "[TestField]"
                                recordfield = LineInput(1)
                                dbrecord.Text = recordfield

                            Case "[YourdB]"
                                recordfield = LineInput(1)
                                ' The display keeps only the name, while the member keeps the full
                                ' path so Button18_Click can write it back unchanged.
                                Me.TextBox49.Text = Path.GetFileNameWithoutExtension(recordfield)
                                yourdbfilepath = recordfield

                        End Select
                    Loop
                    FileClose(1)
                Else
                    MessageBox.Show("File: " & sessionfile & "   not found/no access!", "File not Found", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                End If
            Catch ex As Exception

                ' Any read failure, including a section cut short, ends here. It closes file 1,
                ' shows both warnings and hides rtxtwait.
                FileClose(1)
                MessageBox.Show("Session File (*.cfg) corrupt ?", "Unknown Error!", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                MsgBox("Translation Error. Did you Click the [ OPEN ] Button ?")
                rtxtwait.Visible = False
                rtxtwait.SendToBack()
                Exit Sub
            End Try

        Catch ex As Exception
            ' Covers failures before the file is opened, such as in the details box or the name
            ' assignment. No file is open at this point, so nothing is closed.
            MessageBox.Show("Session File (*.cfg) corrupt ?", "Unknown Error!", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            MsgBox("Translation Error. Did you Click the [ OPEN ] Button ?")
            rtxtwait.Visible = False
            rtxtwait.SendToBack()
        End Try


    End Sub

    Private Sub Button18_Click(sender As Object, e As EventArgs) Handles Button18.Click
        Dim sessionfile As String
        Dim n As Integer

        ' Saving is refused until StartLoad is set.
        If Not StartLoad Then
            MsgBox("Translation Error. Did you Click the [ OPEN ] Button ?")
            Exit Sub
        End If
        ' Input only the Filename: the session is stored as <FileName>.cfg in the Work Folder.
        If Trim(txtsavesession.Text) = "" Then
            MsgBox(" Input a [ FileName ]")
            Exit Sub
        End If
        ' For example, the name "mysession" becomes CurDir()\Work Folder\mysession.cfg. Only the
        ' surrounding spaces are removed from the typed name.
        sessionfile = CurDir() & "\Work Folder\" & Trim(txtsavesession.Text) & ".cfg"

        ' Output mode creates the file, or empties an existing file of that name without asking.
        ' The Work Folder must already exist, or the open fails into the Catch.
        Try
            ' The sections in the order Button19_Click reads them back.
            FileOpen(1, sessionfile, OpenMode.Output)
            PrintLine(1, "[FieldDivisor]")
            ' The divisor is written as typed. A space entered in the quoted form ' ' is stored
            ' that way, and the loader maps it back to a space.
            PrintLine(1, TextBox16.Text)
            PrintLine(1, "[byDivisor]")
            ' Boolean.ToString gives "True" or "False", the exact text the loader compares
            ' against.
            PrintLine(1, RadioButton1.Checked.ToString)
            PrintLine(1, "[byPosition]")
            PrintLine(1, RadioButton2.Checked.ToString)
            PrintLine(1, "[PositionFields]")
            For n = 1 To 8
                PrintLine(1, byposfields(n).Text)
            Next n
            PrintLine(1, "[DelimiterFields]")
            For n = 1 To 8
                PrintLine(1, byDelimiter(n).Text)
            Next n
            PrintLine(1, "[YourRecFields]")
            For n = 1 To 8
                PrintLine(1, yourrecfields(n).Text)
            Next n
            PrintLine(1, "[LocalFields]")
            For n = 1 To 8
                PrintLine(1, localrecfields(n).Text)
            Next n
            PrintLine(1, "[TestField]")
            PrintLine(1, dbrecord.Text)
            PrintLine(1, "[YourdB]")
            PrintLine(1, yourdbfilepath)
            FileClose(1)
        Catch ex As Exception
            ' Every write error, not only a missing path, produces this message. The success box
            ' below is then skipped.
            FileClose(1)
            MessageBox.Show("File: " & sessionfile & "   not found/no access!", "File not Found", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End Try
        FlexibleMessageBox.Show("Data saved in File:" & vbCrLf & sessionfile, AppTitle, MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    ''' <summary>
    ''' One handler serves both buttons, so the visibility is recomputed from both Checked values
    ''' whichever one changed.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton1.CheckedChanged, RadioButton2.CheckedChanged
        ' The read mode shows its own input fields: By Positions the From,To fields TextBox17 to
        ' TextBox24 with the help of field 8, By Delimiter the field numbers TextBox25 to TextBox32.
        For n As Integer = 17 To 32
            ' Controls(name) finds direct children of GroupBox3 by name, so all sixteen names must
            ' exist there. For example, n = 20 follows RadioButton2 and n = 28 follows
            ' RadioButton1.
            GroupBox3.Controls("TextBox" & n.ToString).Visible = If(n < 25, RadioButton2.Checked, RadioButton1.Checked)
        Next
        Label119.Visible = RadioButton2.Checked
        Label64.Visible = RadioButton1.Checked
    End Sub

#Region "CLEAR:"

    ''' <summary>
    ''' Clears TextBox17 to TextBox24 after a Yes. No is the default button, so pressing Enter keeps
    ''' the fields.
    ''' </summary>
    Private Sub Label101_Click(sender As Object, e As EventArgs) Handles Label101.Click
        Dim dr As DialogResult
        dr = MessageBox.Show("Delete Input Fields ?", "", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
        If dr <> DialogResult.Yes Then
            Exit Sub
        End If

        Dim TB As String
        Dim n As Integer
        For n = 17 To 24
            TB = "TextBox" + n.ToString
            ' Each name is searched only among direct TextBox children of GroupBox3. A name not
            ' found there is skipped without any message.
            For Each ctrl As Control In GroupBox3.Controls
                If TypeOf ctrl Is TextBox Then
                    Select Case ctrl.Name
                        Case TB
                            ctrl.Text = ""

                    End Select
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' Same as Label101_Click, for TextBox25 to TextBox32 in GroupBox3.
    ''' </summary>
    Private Sub Label102_Click(sender As Object, e As EventArgs) Handles Label102.Click
        Dim dr As DialogResult
        dr = MessageBox.Show("Delete Input Fields ?", "", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
        If dr <> DialogResult.Yes Then
            Exit Sub
        End If

        Dim TB As String
        Dim n As Integer
        For n = 25 To 32
            TB = "TextBox" + n.ToString
            For Each ctrl As Control In GroupBox3.Controls
                If TypeOf ctrl Is TextBox Then
                    Select Case ctrl.Name
                        Case TB
                            ctrl.Text = ""

                    End Select
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' Same pattern, for TextBox33 to TextBox40, searched among the direct children of Panel3.
    ''' </summary>
    Private Sub Label103_Click(sender As Object, e As EventArgs) Handles Label103.Click
        Dim dr As DialogResult
        dr = MessageBox.Show("Delete your Record Fields ?", "", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
        If dr <> DialogResult.Yes Then
            Exit Sub
        End If

        Dim TB As String
        Dim n As Integer
        For n = 33 To 40
            TB = "TextBox" + n.ToString
            For Each ctrl As Control In Panel3.Controls
                If TypeOf ctrl Is TextBox Then
                    Select Case ctrl.Name
                        Case TB
                            ctrl.Text = ""

                    End Select
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' Same pattern, for TextBox41 to TextBox48 in Panel3.
    ''' </summary>
    Private Sub Label104_Click(sender As Object, e As EventArgs) Handles Label104.Click
        Dim dr As DialogResult
        dr = MessageBox.Show("Delete Local Fields ?", "", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
        If dr <> DialogResult.Yes Then
            Exit Sub
        End If

        Dim TB As String
        Dim n As Integer
        For n = 41 To 48
            TB = "TextBox" + n.ToString
            For Each ctrl As Control In Panel3.Controls
                If TypeOf ctrl Is TextBox Then
                    Select Case ctrl.Name
                        Case TB
                            ctrl.Text = ""

                    End Select
                End If
            Next
        Next
    End Sub

#End Region

#End Region

#Region "Button21 TRANSLATE dB RECORDS:"

    ''' <summary>
    ''' Fills localrecfields(1 to 8) from one record, or from yourrecfields in position mode. Field
    ''' 1 becomes a frequency with two decimals. Fields 2 to 7 are padded to fixed widths, and field
    ''' 8 is copied as it is. translateerror is not reset on entry; only the prompt for field 1
    ''' changes it.
    ''' </summary>
    Private Sub Translatedb(record As Object)
        Dim n As Integer = 0
        Dim ok As Boolean
        Dim freq As String
        Dim decimals As String
        Dim pos As Integer
        Dim result As String
        Dim fieldno As Integer = 0
        pos = 0
        freq = ""
        ok = False
        decimals = ""
        result = ""

        ' When neither this test nor the by-position test holds, for example delimiter mode with
        ' an empty divisor, the method returns without changing any field.
        If RadioButton1.Checked And fielddivisor.Length > 0 Then
            For fld As Integer = 1 To 8
                Select Case fld
                    Case 1
                        Dim recordline As String = CStr(record)
                        ok = True
                        s2 = Nothing
                        ' CChar keeps only the first character of fielddivisor, so "; " splits on
                        ' ";". Adjacent divisors produce empty parts, and these still count toward
                        ' the field number. s2 is a class member, so it keeps the last split after
                        ' the method returns.
                        s2 = recordline.Split(CChar(fielddivisor))
                        n = 1
                        ' Val reads the leading number of the text, so "3" and " 3x" both give 3,
                        ' while blank text gives 0 and then no part matches. CInt rounds a
                        ' fraction, so "2.6" gives 3.
                        fieldno = CInt(Trim(CStr(Val(byDelimiter(fld).Text))))
                        ' n counts the split parts from 1, and the loop stops at the match. If
                        ' fieldno is 0 or past the last part, fields 1 keep their old text and ok
                        ' stays True.
                        For Each fieldvalue As String In s2
                            freq = Trim(fieldvalue)
                            If n = fieldno Then
                                ' yourrecfields receives the raw trimmed value. Only the local
                                ' field gets the normalized frequency.
                                yourrecfields(fld).Text = freq
                                If Len(Trim(freq)) > 0 Then
                                    ' The comma becomes a dot, so both decimal marks are accepted.
                                    ' InStr gives the 1-based position of the first dot; used as a
                                    ' 0-based Substring start, it points just past the dot. For
                                    ' example, "28000,5" gives pos 6 and decimals "5", and becomes
                                    ' "28000.50".
                                    freq = Replace(freq, ",", ".")
                                    pos = InStr(freq, ".", CompareMethod.Text)
                                    If pos > 0 Then
                                        decimals = freq.Substring(pos, Len(freq) - pos)
                                        If Len(decimals) > 2 Then
                                            ' More than two decimals keeps the first two:
                                            ' 28000.125 and 28000.1234 both become 28000.12.
                                            ' Mid up to pos keeps the dot itself.
                                            decimals = freq.Substring(pos, 2)
                                            freq = Mid(freq, 1, pos)
                                            freq &= decimals
                                        ElseIf Len(decimals) = 1 Then
                                            freq &= "0"
                                        ElseIf Len(decimals) = 0 Then
                                            ' A trailing dot gets two zeros, so "28000." becomes
                                            ' "28000.00".
                                            freq &= "00"
                                        End If
                                    Else
                                        ' Without a dot, "28000" becomes "28000.00".
                                        freq &= ".00"
                                    End If
                                Else
                                    ok = False
                                End If
                                If ok Then
                                    ' IsNumeric rejects text such as "abc.00". The test after it
                                    ' is true for any non-empty text.
                                    ok = IsNumeric(Trim(freq))
                                End If
                                If ok Then
                                    ok = Trim(freq) > ""
                                End If
                                ' Answering No leaves translateerror True and leaves this For Each
                                ' before the padding below, so local field 1 keeps its old text,
                                ' and the check after the Select ends the field loop. Yes clears
                                ' the flag, writes the padded value and translates fields 2 to 8.
                                If Not ok Then
                                    MessageBox.Show("Your Frequency is the wrong type. Should read like:" & vbCrLf & vbCrLf &
                                                    "28000  or  28000,0  or  28000.0  or  28000.00" & vbCrLf & vbCrLf &
                                                    "Wrong dBase-File selected ?" & vbCrLf &
                                                    "Check if translation should be selected by Delimiter or by Position." & vbCrLf &
                                                    "Check if there is a Field Delimiter/Divisor x translating by Delimiter." & vbCrLf,
                                                    "Frequency Read Error!", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                                    translateerror = True
                                    Dim answer As DialogResult = MessageBox.Show("Proceed ?", "Exit the procedure.", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
                                    If answer <> DialogResult.Yes Then
                                        Exit For
                                    End If
                                    translateerror = False
                                    ok = True
                                End If
                                ' Up to ten characters, both branches give an 11-character
                                ' display. "28000.00" (8 characters) is right-aligned to "
                                ' 28000.00" plus two spaces, and "1234567.89" gets one space. A
                                ' longer value keeps its full length plus one space.
                                If Len(freq) < 10 Then
                                    result = RSet(freq, 9)
                                    localrecfields(fld).Text = result & "  "
                                Else
                                    result = RSet(freq, 10)
                                    localrecfields(fld).Text = freq & " "
                                End If
                                Exit For
                            End If
                            n += 1
                        Next

                    ' Each of fields 2 to 8 splits the record again and picks its own field number
                    ' from byDelimiter.
                    Case 2
                        freq = ""
                        Dim recordline As String = CStr(record)
                        s2 = Nothing
                        s2 = recordline.Split(CChar(fielddivisor))
                        n = 1
                        fieldno = CInt(Trim(CStr(Val(byDelimiter(fld).Text))))
                        For Each fieldvalue As String In s2
                            If n = fieldno Then
                                freq = Trim(fieldvalue)
                                result = freq
                                yourrecfields(fld).Text = freq
                                ' LSet pads with spaces on the right or cuts to the width. Field 2
                                ' is 22 characters, field 3 is 9, field 4 is 16, field 5 is 32,
                                ' and fields 6 and 7 are 20, each followed by two spaces.
                                freq = LSet(freq, 22)
                                localrecfields(fld).Text = freq & "  "
                                Exit For
                            End If
                            n += 1
                        Next
                        ' When no part matches or the value is blank, "?" is padded to the same
                        ' width. When nothing matched, yourrecfields(2) keeps its old text.
                        If Trim(freq) = "" Then
                            freq = "?"
                            localrecfields(fld).Text = LSet(freq, 22) & "  "
                        End If

                    Case 3
                        freq = ""
                        Dim recordline As String = CStr(record)
                        s2 = Nothing
                        s2 = recordline.Split(CChar(fielddivisor))
                        n = 1
                        fieldno = CInt(Trim(CStr(Val(byDelimiter(fld).Text))))
                        For Each fieldvalue As String In s2
                            If n = fieldno Then
                                freq = Trim(fieldvalue)
                                yourrecfields(fld).Text = freq
                                freq = LSet(freq, 9)
                                localrecfields(fld).Text = freq & "  "
                                Exit For
                            End If
                            n += 1
                        Next
                        If Trim(freq) = "" Then
                            ' The fallback is nine characters plus two spaces, the same width as a
                            ' matched field 3.
                            localrecfields(fld).Text = "0000-2400  "
                        End If

                    Case 4
                        freq = ""
                        Dim recordline As String = CStr(record)
                        s2 = Nothing
                        s2 = recordline.Split(CChar(fielddivisor))
                        n = 1
                        fieldno = CInt(Trim(CStr(Val(byDelimiter(fld).Text))))
                        For Each fieldvalue As String In s2
                            If n = fieldno Then
                                freq = Trim(fieldvalue)
                                yourrecfields(fld).Text = freq
                                freq = LSet(freq, 16)
                                localrecfields(fld).Text = freq & "  "
                                Exit For
                            End If
                            n += 1
                        Next
                        If Trim(freq) = "" Then
                            ' A missing value becomes 16 spaces plus two, which keeps the column
                            ' width without a placeholder.
                            localrecfields(fld).Text = LSet(freq, 16) & "  "
                        End If

                    Case 5
                        freq = ""
                        Dim recordline As String = CStr(record)
                        s2 = Nothing
                        s2 = recordline.Split(CChar(fielddivisor))
                        n = 1
                        fieldno = CInt(Trim(CStr(Val(byDelimiter(fld).Text))))
                        For Each fieldvalue As String In s2
                            If n = fieldno Then
                                freq = Trim(fieldvalue)
                                yourrecfields(fld).Text = freq
                                freq = LSet(freq, 32)
                                localrecfields(fld).Text = freq & "  "
                                Exit For
                            End If
                            n += 1
                        Next
                        If Trim(freq) = "" Then
                            localrecfields(fld).Text = LSet(freq, 32) & "  "
                        End If

                    Case 6
                        freq = ""
                        Dim recordline As String = CStr(record)
                        s2 = Nothing
                        s2 = recordline.Split(CChar(fielddivisor))
                        n = 1
                        fieldno = CInt(Trim(CStr(Val(byDelimiter(fld).Text))))
                        For Each fieldvalue As String In s2
                            If n = fieldno Then
                                freq = Trim(fieldvalue)
                                yourrecfields(fld).Text = freq
                                freq = LSet(freq, 20)
                                localrecfields(fld).Text = freq & "  "
                                Exit For
                            End If
                            n += 1
                        Next
                        If Trim(freq) = "" Then
                            localrecfields(fld).Text = LSet(freq, 20) & "  "
                        End If

                    Case 7
                        freq = ""
                        Dim recordline As String = CStr(record)
                        s2 = Nothing
                        s2 = recordline.Split(CChar(fielddivisor))
                        n = 1
                        fieldno = CInt(Trim(CStr(Val(byDelimiter(fld).Text))))
                        For Each fieldvalue As String In s2
                            If n = fieldno Then
                                freq = Trim(fieldvalue)
                                yourrecfields(fld).Text = freq
                                freq = LSet(freq, 20)
                                localrecfields(fld).Text = freq & "  "
                                Exit For
                            End If
                            n += 1
                        Next
                        If Trim(freq) = "" Then
                            localrecfields(fld).Text = LSet(freq, 20) & "  "
                        End If

                    Case 8
                        freq = ""
                        Dim recordline As String = CStr(record)
                        s2 = Nothing
                        s2 = recordline.Split(CChar(fielddivisor))
                        n = 1
                        fieldno = CInt(Trim(CStr(Val(byDelimiter(fld).Text))))
                        For Each fieldvalue As String In s2
                            If n = fieldno Then
                                freq = Trim(fieldvalue)
                                yourrecfields(fld).Text = freq
                                localrecfields(fld).Text = freq
                                Exit For
                            End If
                            n += 1
                        Next
                        ' Field 8 is unpadded, so a missing value shows a single "-".
                        If Trim(freq) = "" Then
                            localrecfields(fld).Text = "-"
                        End If

                End Select
                ' After field 1, ok is False only when the user answered No. Fields 2 to 8 never
                ' change it.
                If Not ok Then
                    Exit For
                End If
            Next

        ElseIf RadioButton2.Checked Then
            ' This mode never reads record. It reformats the text already in yourrecfields by the
            ' same rules as delimiter mode, so a blank field 1 raises the same prompt.
            For fld2 As Integer = 1 To 8
                freq = yourrecfields(fld2).Text
                freq = Trim(freq)
                ok = True
                Select Case fld2
                    Case 1
                        ' Same normalization as field 1 in delimiter mode. For example, "7050,1"
                        ' becomes "7050.10" and then displays as "  7050.10" plus two spaces.
                        If Len(Trim(freq)) > 0 Then
                            freq = Replace(freq, ",", ".")
                            pos = InStr(freq, ".", CompareMethod.Text)
                            If pos > 0 Then
                                decimals = freq.Substring(pos, Len(freq) - pos)
                                If Len(decimals) > 2 Then
                                    decimals = freq.Substring(pos, 2)
                                    freq = Mid(freq, 1, pos)
                                    freq &= decimals
                                ElseIf Len(decimals) = 1 Then
                                    freq &= "0"
                                ElseIf Len(decimals) = 0 Then
                                    freq &= "00"
                                End If
                            Else
                                freq &= ".00"
                            End If
                        Else
                            ok = False
                        End If
                        If ok Then
                            ok = IsNumeric(Trim(freq))
                        End If
                        If ok Then
                            ok = Trim(freq) > ""
                        End If
                        ' Here No leaves the fld2 loop at once with translateerror True. Yes
                        ' clears it, writes the padded value and goes on with fields 2 to 8.
                        If Not ok Then
                            MessageBox.Show("Your Frequency is the wrong type. Should read like:" & vbCrLf & vbCrLf &
                                            "28000  or  28000,0  or  28000.0  or  28000.00" & vbCrLf & vbCrLf &
                                            "Wrong dBase-File selected ?" & vbCrLf &
                                            "Check if translation should be selected by Delimiter or by Position." & vbCrLf &
                                            "Check if there is a Field Delimiter/Divisor x translating by Delimiter." & vbCrLf,
                                            "Frequency Read Error!", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            translateerror = True
                            Dim answer As DialogResult = MessageBox.Show("Proceed ?", "Exit the procedure.", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
                            If answer <> DialogResult.Yes Then
                                Exit For
                            End If
                            translateerror = False
                            ok = True
                        End If
                        If Len(freq) < 10 Then
                            result = RSet(freq, 9)
                            localrecfields(fld2).Text = result & "  "
                        Else
                            result = RSet(freq, 10)
                            localrecfields(fld2).Text = freq & " "
                        End If
                        If Not ok Then
                            translateerror = True
                        End If

                    Case 2
                        If Trim(freq) = "" Then
                            freq = "?"
                        End If
                        localrecfields(fld2).Text = LSet(freq, 22) & "  "

                    Case 3
                        ' freq is already trimmed, so a blank field takes the fallback. LSet(…, 9)
                        ' cuts "0000-2400  " to "0000-2400", which matches the delimiter-mode
                        ' fallback.
                        If freq = "" Then
                            freq = "0000-2400  "
                        End If
                        localrecfields(fld2).Text = LSet(freq, 9) & "  "

                    Case 4
                        ' Fields 4 to 7 have no placeholder. A blank value becomes spaces of the
                        ' field's width plus two.
                        localrecfields(fld2).Text = LSet(freq, 16) & "  "

                    Case 5
                        localrecfields(fld2).Text = LSet(freq, 32) & "  "

                    Case 6
                        localrecfields(fld2).Text = LSet(freq, 20) & "  "

                    Case 7
                        localrecfields(fld2).Text = LSet(freq, 20) & "  "

                    Case 8
                        ' A blank field 8 shows "-", and any other value is copied without
                        ' padding.
                        If Trim(freq) = "" Then
                            freq = "-"
                        End If
                        localrecfields(fld2).Text = freq

                End Select
                If Not ok Then
                    Exit For
                End If
            Next
        End If
    End Sub

#End Region


End Class
End Namespace
