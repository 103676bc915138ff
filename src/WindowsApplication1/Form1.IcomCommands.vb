' Part of Form1 that drives an Icom radio, either by writing CI-V style hex frames through comm to
' a serial port or, on the OmniRig path, by calling F9.SetOmniRigMode. Picking a model in
' ComboBox6 stores the radio's hex address in IcomHexID and a frequency frame prefix in comhex.
' Picking an entry in ComboBox1 builds a command around IcomHexID and either sends it or maps it
' to an OmniRig mode. SendHexStr turns typed frequency text into five digit pairs in the shared
' shex5 array, with InsertDec adding the fraction digits, then sends comhex, the pairs and
' stophex. Commands always use whichever address was chosen last.
Namespace WindowsApplication1
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents Button2 As System.Windows.Forms.Button
    ''' <summary>
    ''' Its visibility is one of the five conditions that decide whether the model handler restores
    ''' the form's previous size.
    ''' </summary>
    Friend WithEvents Panel11 As System.Windows.Forms.Panel

    ''' <summary>
    ''' Sets the radio address used by every later command from the chosen model name. For example,
    ''' "IC-7600" gives IcomHexID "7A" and comhex "FE FE 7A E0 05".
    ''' </summary>
    Private Sub ComboBox6_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox6.SelectedIndexChanged

        ' Only grows the form, to at least 739 by 678, so the model controls fit; a larger form
        ' keeps its size.
        form1sizexy = (Me.Size)
        If form1sizexy.X < 739 Then form1sizexy.X = 739
        If form1sizexy.Y < 678 Then form1sizexy.Y = 678
        Me.Size = (form1sizexy)


        Dim MN As String = ComboBox6.Text
        Dim hx As String = ""
        ' A name that matches no case leaves IcomHexID, comhex, Label123 and Button13 as they
        ' were, while Label41 below still shows the new name.
        Select Case MN


            ' Every case follows the same pattern: the address goes into IcomHexID for ComboBox1's
            ' commands and into comhex, which SendHexStr puts in front of the frequency pairs.
            Case "IC-703"
                hx = "68"
                IcomHexID = hx
                comhex = "FE FE " & hx & " E0 05"
                Me.Label123.Text = hx
                Me.Button13.Text = "Connect > " & MN

            Case "IC-706"
                hx = "4E"
                IcomHexID = hx
                comhex = "FE FE " & hx & " E0 05"
                Me.Label123.Text = hx
                Me.Button13.Text = "Connect > " & MN

            Case "IC-718"
                hx = "5E"
                IcomHexID = hx
                comhex = "FE FE " & hx & " E0 05"
                Me.Label123.Text = hx
                Me.Button13.Text = "Connect > " & MN

            Case "IC-725"
                hx = "28"
                IcomHexID = hx
                comhex = "FE FE " & hx & " E0 05"
                Me.Label123.Text = hx
                Me.Button13.Text = "Connect > " & MN

            Case "IC-726"
                hx = "30"
                IcomHexID = hx
                comhex = "FE FE " & hx & " E0 05"
                Me.Label123.Text = hx
                Me.Button13.Text = "Connect > " & MN

            Case "IC-728"
                hx = "38"
                IcomHexID = hx
                comhex = "FE FE " & hx & " E0 05"
                Me.Label123.Text = hx
                Me.Button13.Text = "Connect > " & MN

            Case "IC-729"
                hx = "3A"
                IcomHexID = hx
                comhex = "FE FE " & hx & " E0 05"
                Me.Label123.Text = hx
                Me.Button13.Text = "Connect > " & MN

            Case "IC-735"
                hx = "04"
                IcomHexID = hx
                comhex = "FE FE " & hx & " E0 05"
                Me.Label123.Text = hx
                Me.Button13.Text = "Connect > " & MN

            Case "IC-736"
                hx = "40"
                IcomHexID = hx
                comhex = "FE FE " & hx & " E0 05"
                Me.Label123.Text = hx
                Me.Button13.Text = "Connect > " & MN

            Case "IC-746"
                hx = "56"
                IcomHexID = hx
                comhex = "FE FE " & hx & " E0 05"
                Me.Label123.Text = hx
                Me.Button13.Text = "Connect > " & MN

            Case "IC-746Pro"
                hx = "66"
                IcomHexID = hx
                comhex = "FE FE " & hx & " E0 05"
                Me.Label123.Text = hx
                Me.Button13.Text = "Connect > " & MN

            Case "IC-751"
                hx = "1C"
                IcomHexID = hx
                comhex = "FE FE " & hx & " E0 05"
                Me.Label123.Text = hx
                Me.Button13.Text = "Connect > " & MN

            Case "IC-756PRO"
                hx = "5C"
                IcomHexID = hx
                comhex = "FE FE " & hx & " E0 05"
                Me.Label123.Text = hx
                Me.Button13.Text = "Connect > " & MN

            Case "IC-756PROII"
                hx = "64"
                IcomHexID = hx
                comhex = "FE FE " & hx & " E0 05"
                Me.Label123.Text = hx
                Me.Button13.Text = "Connect > " & MN

            Case "IC-756PROIII"
                hx = "6E"
                IcomHexID = hx
                comhex = "FE FE " & hx & " E0 05"
                Me.Label123.Text = hx
                Me.Button13.Text = "Connect > " & MN

            Case "IC-761"
                hx = "1E"
                IcomHexID = hx
                comhex = "FE FE " & hx & " E0 05"
                Me.Label123.Text = hx
                Me.Button13.Text = "Connect > " & MN

            Case "IC-765"
                hx = "2C"
                IcomHexID = hx
                comhex = "FE FE " & hx & " E0 05"
                Me.Label123.Text = hx
                Me.Button13.Text = "Connect > " & MN

            Case "IC-775"
                hx = "46"
                IcomHexID = hx
                comhex = "FE FE " & hx & " E0 05"
                Me.Label123.Text = hx
                Me.Button13.Text = "Connect > " & MN

            Case "IC-781"
                hx = "26"
                IcomHexID = hx
                comhex = "FE FE " & hx & " E0 05"
                Me.Label123.Text = hx
                Me.Button13.Text = "Connect > " & MN

            Case "IC-970"
                hx = "2E"
                IcomHexID = hx
                comhex = "FE FE " & hx & " E0 05"
                Me.Label123.Text = hx
                Me.Button13.Text = "Connect > " & MN

            Case "IC-7000"
                hx = "70"
                IcomHexID = hx
                comhex = "FE FE " & hx & " E0 05"
                Me.Label123.Text = hx
                Me.Button13.Text = "Connect > " & MN

            Case "IC-7200"
                hx = "76"
                IcomHexID = hx
                comhex = "FE FE " & hx & " E0 05"
                Me.Label123.Text = hx
                Me.Button13.Text = "Connect > " & MN

            Case "IC-7600"
                hx = "7A"
                IcomHexID = hx
                comhex = "FE FE " & hx & " E0 05"
                Me.Label123.Text = hx
                Me.Button13.Text = "Connect > " & MN

            Case "IC-7700"
                hx = "74"
                IcomHexID = hx
                comhex = "FE FE " & hx & " E0 05"
                Me.Label123.Text = hx
                Me.Button13.Text = "Connect > " & MN


            Case "IC-7800"
                hx = "6A"
                IcomHexID = hx
                comhex = "FE FE " & hx & " E0 05"
                Me.Label123.Text = hx
                Me.Button13.Text = "Connect > " & MN


            Case "IC-R71"
                hx = "1A"
                IcomHexID = hx
                comhex = "FE FE " & hx & " E0 05"
                Me.Label123.Text = hx
                Me.Button13.Text = "Connect > " & MN

            Case "IC-R72"
                hx = "32"
                IcomHexID = hx
                comhex = "FE FE " & hx & " E0 05"
                Me.Label123.Text = hx
                Me.Button13.Text = "Connect > " & MN

            Case "IC-R75"
                hx = "5A"
                IcomHexID = hx
                comhex = "FE FE " & hx & " E0 05"
                Me.Label123.Text = hx
                Me.Button13.Text = "Connect > " & MN

            Case "IC-R7000"
                hx = "08"
                IcomHexID = hx
                comhex = "FE FE " & hx & " E0 05"
                Me.Label123.Text = hx
                Me.Button13.Text = "Connect > " & MN

            Case "IC-R7100"
                hx = "34"
                IcomHexID = hx
                comhex = "FE FE " & hx & " E0 05"
                Me.Label123.Text = hx
                Me.Button13.Text = "Connect > " & MN


            Case "IC-R8500"
                hx = "4A"
                IcomHexID = hx
                comhex = "FE FE " & hx & " E0 05"
                Me.Label123.Text = hx
                Me.Button13.Text = "Connect > " & MN


            Case "IC-R8600"
                hx = "96"
                IcomHexID = hx
                comhex = "FE FE " & hx & " E0 05"
                Me.Label123.Text = hx
                Me.Button13.Text = "Connect > " & MN


            Case "IC-R9000"
                hx = "2A"
                IcomHexID = hx
                comhex = "FE FE " & hx & " E0 05"
                Me.Label123.Text = hx
                Me.Button13.Text = "Connect > " & MN

        End Select
        Me.Label41.Text = "Connect to the ICOM " & MN


        ' Undoes the enlargement made at the top, but only when Panel2, Panel11, Panel9 and
        ' Panel10 are all hidden and Button7.Tag is 0.
        If Panel2.Visible = False And Panel11.Visible = False And Panel9.Visible = False And Panel10.Visible = False And Button7.Tag = 0 Then Me.Size = (form1lastxy)

    End Sub

    ''' <summary>
    ''' Turns the chosen ComboBox1 entry into one command frame for the radio at IcomHexID, or into
    ''' an OmniRig mode name.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged


        Dim st As String = ComboBox1.Text
        Dim comst As String = ""
        Dim omnistatusmode As String
        Dim cancel As Boolean = False

        ' Runs only with the port open, or on the OmniRig path with no radio connected; otherwise
        ' the choice is ignored and no message is shown.
        If comm.comPort.IsOpen = True Or ((eladsd2 = False) And (omnirigstatusOK = True) And (RadioConnected = False)) Then
            ' The serial settings are copied from the combo boxes before each command, so a change
            ' in those boxes applies to the next send.
            comm.Parity = cboParity.Text
            comm.StopBits = cboStop.Text
            comm.DataBits = cboData.Text
            comm.BaudRate = cboBaud.Text
            comm.DisplayWindow = rtbDisplay

            ' When neither eladsd2 nor OmniRig is in use, the open button is shown as "Close Port"
            ' to mark the port as busy.
            If (eladsd2 = False) And (omnirigstatusOK = False) Then
                cmdOpen.Enabled = True
                cmdOpen.Text = "Close Port"
                cmdOpen.BackColor = System.Drawing.Color.PaleGreen
            End If

            ' Frames are FE FE, the radio address, E0 as the controller address, a command byte
            ' with its data, and FD to end. For example, "USB" with address 7A gives "FE FE 7A E0
            ' 06 01 01 FD".
            Select Case st

                Case "AM"
                    comst = "FE FE " & IcomHexID & " E0 06 02 02 FD"
                Case "AM Narrow"
                    comst = "FE FE " & IcomHexID & " E0 06 02 03 FD"
                Case "AM Wide"
                    comst = "FE FE " & IcomHexID & " E0 06 02 01 FD"
                Case "CW"
                    comst = "FE FE " & IcomHexID & " E0 06 03 01 FD"
                Case "CW Narrow"
                    comst = "FE FE " & IcomHexID & " E0 06 03 02 FD"
                Case "FM"
                    comst = "FE FE " & IcomHexID & " E0 06 05 01 FD"
                Case "FM Narrow"
                    comst = "FE FE " & IcomHexID & " E0 06 05 02 FD"
                Case "WFM"
                    comst = "FE FE " & IcomHexID & " E0 06 06 01 FD"
                Case "USB"
                    comst = "FE FE " & IcomHexID & " E0 06 01 01 FD"
                Case "LSB"
                    comst = "FE FE " & IcomHexID & " E0 06 00 01 FD"

                Case "APF on"
                    comst = "FE FE " & IcomHexID & " E0 16 31 FD"
                Case "APF off"
                    comst = "FE FE " & IcomHexID & " E0 16 30 FD"

                Case "ATT 10 dB"
                    comst = "FE FE " & IcomHexID & " E0 11 10 FD"
                Case "ATT 20 dB"
                    comst = "FE FE " & IcomHexID & " E0 11 20 FD"
                Case "ATT 30 dB"
                    comst = "FE FE " & IcomHexID & " E0 11 30 FD"
                Case "ATT Off"
                    comst = "FE FE " & IcomHexID & " E0 11 00 FD"

                Case "Step 10Hz"
                    comst = "FE FE " & IcomHexID & " E0 10 00 FD"
                Case "Step 50Hz"
                    comst = "FE FE " & IcomHexID & " E0 10 01 FD"
                Case "Step 100Hz"
                    comst = "FE FE " & IcomHexID & " E0 10 02 FD"
                Case "Step 1 KHz"
                    comst = "FE FE " & IcomHexID & " E0 10 03 FD"
                Case "Step 2,5 KHz"
                    comst = "FE FE " & IcomHexID & " E0 10 04 FD"

                Case "Radio on"
                    comst = "FE FE " & IcomHexID & " E0 18 01 FD"

                ' Switching the radio off needs a Yes, and the default button is No. Answering No
                ' leaves comst empty and sets cancel, so no warning follows. The dialog also
                ' appears on the OmniRig path, because this Select runs before the branch.
                Case "Radio off"
                    Dim objResult As DialogResult
                    objResult = MessageBox.Show("Close the Radio ?", _
                                 "Closing the Radio Receiver.", MessageBoxButtons.YesNo, _
                                  MessageBoxIcon.Question, _
                                 MessageBoxDefaultButton.Button2)
                    If objResult = DialogResult.Yes Then
                        comst = "FE FE " & IcomHexID & " E0 18 00 FD"
                    Else
                        cancel = True
                    End If
            End Select

            ' Writes directly only when OmniRig is not in use. txtOut echoes the exact frame sent.
            If comm.comPort.IsOpen = True And omnirigstatusOK = False Then
                If comst <> "" Then
                    comm.Message = comst
                    comm.Type = CommManager.MessageType.Normal
                    comm.WriteData(comst)
                    txtOut.Text = comst
                Else
                    ' An empty comst here means the entry matched no case, or the user declined
                    ' switching the radio off, in which case cancel suppresses this message.
                    If cancel = False Then MsgBox("Select a Radio Mod. AM, CW .....")
                End If
            Else
                ' OmniRig needs plain mode names. Narrow and wide variants collapse to their base
                ' mode and WFM becomes FM. APF, ATT, Step and Radio entries leave the name empty,
                ' so nothing is sent on this path.
                If (eladsd2 = False) And (omnirigstatusOK = True) And (RadioConnected = False) Then


                    omnistatusmode = ""
                    Select Case st

                        Case "AM"
                            omnistatusmode = "AM"
                        Case "AM Narrow"
                            omnistatusmode = "AM"
                        Case "AM Wide"
                            omnistatusmode = "AM"

                        Case "FM"
                            omnistatusmode = "FM"
                        Case "FM Narrow"
                            omnistatusmode = "FM"

                        Case "CW"
                            omnistatusmode = "CW"
                        Case "CW Narrow"
                            omnistatusmode = "CW"

                        Case "USB"
                            omnistatusmode = "USB"
                        Case "LSB"
                            omnistatusmode = "LSB"
                        Case "WFM"
                            omnistatusmode = "FM"
                    End Select


                    ' A string comparison, true for any non-empty mode name.
                    If omnistatusmode > "" Then
                        F9.SetOmniRigMode(omnistatusmode)
                        Me.TextBox53.Text = omnistatusmode
                    End If

                End If

            End If

        End If
    End Sub

#Region " FULL CODE "

    ''' <summary>
    ''' Adds the fraction digits (frac, always two characters from SendHexStr) to the pairs already
    ''' placed in shex5. The first digit is added to the units of shex5(1) and the second becomes
    ''' the tens of shex5(0).
    ''' </summary>
    Private Sub InsertDec(ByVal frac)

        Dim f As String = frac
        Dim f1 As Double
        Dim df As Double

        ' The text is converted to Boolean, so a fraction that reads as zero ("00") changes
        ' nothing.
        If frac Then
            f1 = Val(shex5(1))   '  xx.
            df = Val(Mid(f, 1, 2))   '  .x

            ' When the second digit is 0, only the first digit is added. For example, "50" gives
            ' df 5, and shex5(1) "00" becomes "05". shex5(0) keeps "00".
            If df Mod 10 = 0 Then
                df = df / 10
                f1 = f1 + df
                If f1 < 10 Then
                    shex5(1) = "0" & f1.ToString
                Else
                    shex5(1) = f1.ToString
                End If
            Else
                ' Otherwise, for example "25": 2 is added to shex5(1), and 5 times 10 is written
                ' to shex5(0) as "50". Digits after the second are never read.
                df = Val(Mid(f, 1, 1))
                f1 = f1 + df

                If f1 < 10 Then
                    shex5(1) = "0" & f1.ToString
                Else
                    shex5(1) = f1.ToString
                End If

                df = Val(Mid(f, 2, 1))
                df = df * 10
                shex5(0) = df

            End If

        End If


    End Sub

    ''' <summary>
    ''' Turns the frequency text in hs into five two-digit pairs in shex5, least significant pair
    ''' first. It then sends comhex, the pairs and stophex. Example: "7050.5" gives 00 05 05 07 00,
    ''' and "145500" gives 00 00 50 45 01.
    ''' </summary>
    Private Sub SendHexStr(ByVal hs)

        Dim flen As Integer
        Dim xx, x3, x4, xf10, x1 As Integer
        Dim fra As Boolean
        Dim sf1, frastr, xs As String
        Dim flenstr As Integer
        Dim i As Integer
        Dim csp As String = ""

        csp = ""
        xs = ""
        sf1 = ""
        frastr = ""
        flenstr = 0
        fra = False

        ' All five pairs start at "00", so any position the steps below skip is sent as zero.
        For i = 0 To 4
            shex5(i) = "00"
        Next


        sf1 = hs
        ' A decimal comma is accepted, so "7050,5" is treated like "7050.5".
        sf1 = Replace(sf1, ",", ".")

        xs = sf1
        ' Splits at the first dot: xs keeps the integer digits and frastr keeps everything after
        ' the dot.
        flenstr = InStr(1, sf1, ".", CompareMethod.Text)

        If flenstr > 0 Then
            xs = Mid$(xs, 1, flenstr - 1)
            frastr = Mid$(sf1, flenstr + 1, Len(sf1) - flenstr)

            ' The fraction is padded to two digits: "5" becomes "50" and an empty fraction becomes
            ' "00", which InsertDec then ignores.
            If Len(frastr) = 1 Then frastr = frastr & "0"
            If Len(frastr) = 0 Then frastr = frastr & "00"
            fra = Not (fra)
        End If

        xx = 1
        flen = Len(xs)

        ' Cuts the integer digits into pairs from the right. xf10 is the last digit alone, x1 the
        ' pair before it, x4 the next pair and x3 the leading one or two digits. For example,
        ' "14250" gives x4 14, x1 25 and xf10 0. An integer part shorter than 3 or longer than 7
        ' digits fills nothing, so all five pairs are sent as 00 and the fraction is ignored.
        If flen = 3 Then
            x1 = Val(Mid(xs, 1, 2))
            xf10 = Val(Mid(xs, 3, 1))
        ElseIf flen = 4 Then
            x4 = Val(Mid(xs, 1, 1))
            x1 = Val(Mid(xs, 2, 2))
            xf10 = Val(Mid(xs, 4, 1))
        ElseIf flen = 5 Then
            x4 = Val(Mid(xs, 1, 2))
            x1 = Val(Mid(xs, 3, 2))
            xf10 = Val(Mid(xs, 5, 1))
        ElseIf flen = 6 Then
            x3 = Val(Mid(xs, 1, 1))
            x4 = Val(Mid(xs, 2, 2))
            x1 = Val(Mid(xs, 4, 2))
            xf10 = Val(Mid(xs, 6, 1))
        ElseIf flen = 7 Then
            x3 = Val(Mid(xs, 1, 2))
            x4 = Val(Mid(xs, 3, 2))
            x1 = Val(Mid(xs, 5, 2))
            xf10 = Val(Mid(xs, 7, 1))
        End If

        ' Places the most significant pair. xx counts positions downward through shex5(4 - xx).
        ' Three digits start at shex5(2), four or five digits at shex5(3), and six or seven digits
        ' fill shex5(4) while xx stays 1.
        If flen = 3 Then
            xx = 2
            shex5(4 - xx) = x1.ToString
            xx = xx + 1
        ElseIf flen = 4 Then
            shex5(4 - xx) = "0" & x4.ToString
            xx = xx + 1
        ElseIf flen = 5 Then
            shex5(4 - xx) = x4.ToString
            xx = xx + 1
        ElseIf flen = 6 Then
            shex5(4) = "0" & x3.ToString
        ElseIf flen = 7 Then
            shex5(4) = x3.ToString
        End If

        ' For three digits, for example "950": x1 95 goes to shex5(2), and a nonzero last digit
        ' becomes the tens of shex5(1).
        If flen = 3 Then
            If xf10 * 10 > 0 Then shex5(4 - xx) = CStr(xf10 * 10)
            If fra Then Call InsertDec(frastr)
        End If

        ' For "14250": shex5(3) is "14", x1 25 goes to shex5(2), and the zero last digit leaves
        ' shex5(1) at "00", giving 00 00 25 14 00.
        If flen = 4 Or flen = 5 Then

            If x1 < 10 Then
                csp = "0" & x1.ToString
            Else
                csp = x1.ToString
            End If

            ' A zero pair is not written because the slot already holds "00", but xx still
            ' advances so later digits land one position lower.
            If x1 > 0 Then shex5(4 - xx) = csp
            xx = xx + 1

            If xf10 * 10 > 0 Then shex5(4 - xx) = CStr(xf10 * 10)
            If fra Then Call InsertDec(frastr)
        End If

        ' Six or seven digits add one more pair. x4 is padded to two characters before x1 and the
        ' last digit follow.
        If flen = 6 Or flen = 7 Then

            If x4 > 9 Then
                shex5(4 - xx) = x4.ToString
                xx = xx + 1
            Else
                shex5(4 - xx) = "0" & x4.ToString
                xx = xx + 1
            End If

            If x1 < 10 Then
                csp = "0" & x1.ToString
            Else
                csp = x1.ToString
            End If

            If x1 > 0 Then shex5(4 - xx) = csp
            xx = xx + 1

            ' The last integer digit times 10 fills the tens of shex5(1), leaving its units for
            ' the first fraction digit that InsertDec adds.
            If xf10 * 10 > 0 Then shex5(4 - xx) = CStr(xf10 * 10)
            If fra Then Call InsertDec(frastr)
        End If

        csp = ""
        ' Joins the pairs from shex5(0) upward, each followed by a space, so the least significant
        ' pair is sent first.
        For i = 0 To 4
            csp = csp & shex5(i) & " "
        Next

        ' The frame is sent with comhex's model address. The model must be chosen in ComboBox6
        ' before a frequency is sent.
        csp = comhex & " " & csp & stophex

        ' txtSend is cleared and focused for the next entry, and txtOut shows the frame even when
        ' the port is closed.
        txtSend.Text = ""
        txtOut.Text = csp
        txtSend.Focus()

        ' Nothing is written unless the port is open. Otherwise only a prompt to open it is shown.
        If comm.comPort.IsOpen = True Then

            If csp <> "" Then
                comm.Message = csp
                comm.Type = CommManager.MessageType.Normal
                comm.WriteData(csp)
            End If
        Else
            MsgBox("Open then Com-Port")
        End If
    End Sub

#End Region

End Class
End Namespace
