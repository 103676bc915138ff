Imports System.Threading
Imports System.IO.Ports
Imports System.Drawing.Drawing2D
Imports System.Math
Imports Microsoft.Win32
Imports System.Runtime.InteropServices
Imports System.Net.Sockets


Namespace WindowsApplication1
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region " Controls "
    ''' <summary>
    ''' Label178 gets "complete" or "-" each time Panel10 opens. It reads the Elad, TCP and OmniRig
    ''' flags and nothing else.
    ''' </summary>
    Friend WithEvents Label178 As System.Windows.Forms.Label
    ''' <summary>
    ''' Label177 shows "connected" while tcprunning is set and "-" otherwise. It is refreshed only
    ''' when Panel10 opens, not while the panel stays open.
    ''' </summary>
    Friend WithEvents Label177 As System.Windows.Forms.Label
    ''' <summary>
    ''' Label176 shows the cboPort text when it differs from serialportconnected. When the two texts
    ''' are equal it shows "-".
    ''' </summary>
    Friend WithEvents Label176 As System.Windows.Forms.Label
    ''' <summary>
    ''' Label175 joins Label133's text with ComboBox8's text in parentheses. For example, "A" and
    ''' "B" give "A (B)".
    ''' </summary>
    Friend WithEvents Label175 As System.Windows.Forms.Label
    ''' <summary>
    ''' Label174 copies serialportconnected as it is when the panel opens. An empty value leaves
    ''' this label blank.
    ''' </summary>
    Friend WithEvents Label174 As System.Windows.Forms.Label
    ''' <summary>
    ''' TextBox58 holds the guide text. It is set to "-" before each Select Case and is replaced
    ''' only by a matching Case or by a Label180 to Label182 click.
    ''' </summary>
    Friend WithEvents TextBox58 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Label172 is the one indicator tied to a status number. The other four follow one flag or a
    ''' flag plus the port comparison.
    ''' </summary>
    Friend WithEvents Label172 As System.Windows.Forms.Label
    ''' <summary>
    ''' Label171 follows tcprunning alone, so it lights even for flag sets that getConnectionStatus
    ''' maps to 0.
    ''' </summary>
    Friend WithEvents Label171 As System.Windows.Forms.Label
    ''' <summary>
    ''' Label170 lights for a radio link when the cboPort text differs from serialportconnected.
    ''' Label168 covers the case where they match, so only one of the two can show.
    ''' </summary>
    Friend WithEvents Label170 As System.Windows.Forms.Label
    ''' <summary>
    ''' Label169 follows omnirigstatusOK alone, whatever the other three flags hold.
    ''' </summary>
    Friend WithEvents Label169 As System.Windows.Forms.Label
    ''' <summary>
    ''' Label168 needs RadioConnected and equal port texts. While RadioConnected is clear it stays
    ''' hidden, whatever the ports hold.
    ''' </summary>
    Friend WithEvents Label168 As System.Windows.Forms.Label
    ''' <summary>
    ''' Label159 is one of three labels that show the bare status number. Label179_Click does not
    ''' touch it, so after a close it keeps the number from the last toggle click.
    ''' </summary>
    Friend WithEvents Label159 As System.Windows.Forms.Label
#End Region

#Region " Connection Status "
    ''' <summary>
    ''' Maps the four link flags and the serial port comparison to a setup number from 0 to 13. The
    ''' branches are tested top to bottom and the first match wins, so their order is part of the
    ''' mapping. Any combination not listed, such as eladsd2 set while RadioConnected is clear,
    ''' falls through and returns 0. Because And is used rather than AndAlso, cboPort.Text is read
    ''' in every branch that names it.
    ''' </summary>
    Private Function getConnectionStatus() As Integer
        ' Starting at 0 means that any flag set no branch names returns the same value as "all
        ' links down".
        Dim sts As Integer = 0
        If RadioConnected = False And eladsd2 = False And omnirigstatusOK = False And tcprunning = False Then
            ' All four flags are clear. The port texts are not compared here, so an empty cboPort
            ' still gives 0.
            sts = 0
        ElseIf RadioConnected = False And eladsd2 = False And omnirigstatusOK = False And tcprunning = True Then
            ' Only TCP is up. For example, RadioConnected, eladsd2 and omnirigstatusOK all False
            ' with tcprunning True gives 1.
            sts = 1
        ElseIf RadioConnected = True And serialportconnected = cboPort.Text And eladsd2 = False And omnirigstatusOK = False And tcprunning = False Then
            ' The radio link is alone and serialportconnected equals the cboPort text. With the
            ' same flags and differing texts, the chain runs on to status 13 at the end.
            sts = 2
        ElseIf RadioConnected = True And eladsd2 = False And omnirigstatusOK = False And tcprunning = True And Not serialportconnected = cboPort.Text Then
            ' The test above reads Not (serialportconnected = cboPort.Text), because = binds
            ' tighter than Not. Radio plus TCP with differing port texts gives 3. With equal
            ' texts, the same flags are caught later by status 10.
            sts = 3
        ElseIf RadioConnected = True And eladsd2 = True And omnirigstatusOK = False And tcprunning = False Then
            ' Radio plus Elad, with OmniRig and TCP down. Statuses 4 to 7 never compare the port
            ' texts, so equal and differing ports both land here.
            sts = 4
        ElseIf RadioConnected = True And eladsd2 = True And omnirigstatusOK = True And tcprunning = False Then
            ' These are the same flags as status 6, except that TCP is down.
            sts = 5
        ElseIf RadioConnected = True And eladsd2 = True And omnirigstatusOK = True And tcprunning = True Then
            ' Only here are all four links up. It is also the only status that turns on Label172
            ' when the panel opens.
            sts = 6
        ElseIf RadioConnected = True And eladsd2 = True And omnirigstatusOK = False And tcprunning = True Then
            ' Radio, Elad and TCP are up without OmniRig.
            sts = 7
        ElseIf RadioConnected = False And eladsd2 = False And omnirigstatusOK = True And tcprunning = True Then
            ' OmniRig and TCP are up while the radio and Elad links are down.
            sts = 8
        ElseIf RadioConnected = False And eladsd2 = False And omnirigstatusOK = True And tcprunning = False Then
            ' OmniRig is the only link up.
            sts = 9
        ElseIf RadioConnected = True And eladsd2 = False And omnirigstatusOK = False And tcprunning = True Then
            ' Status 3 has already taken the differing-port case, so radio plus TCP reaches this
            ' line only when the port texts are equal. For example, "COM3" in both gives 10.
            sts = 10
        ElseIf RadioConnected = True And eladsd2 = False And omnirigstatusOK = True And tcprunning = False And Not serialportconnected = cboPort.Text Then
            ' Radio plus OmniRig with differing port texts. With equal texts this flag set matches
            ' no branch and returns 0.
            sts = 11
        ElseIf RadioConnected = True And eladsd2 = False And omnirigstatusOK = True And tcprunning = True And Not serialportconnected = cboPort.Text Then
            ' Radio, OmniRig and TCP with differing port texts. With equal texts the result is
            ' again 0.
            sts = 12
        ElseIf RadioConnected = True And eladsd2 = False And omnirigstatusOK = False And tcprunning = False And Not serialportconnected = cboPort.Text Then
            ' The radio link is alone on a port whose text differs from cboPort, the counterpart
            ' of status 2. In both toggle handlers, this status closes the connections when the
            ' panel opens.
            sts = 13
        End If
        ' Callers store this value in connectionstatus. It then drives the status labels, the
        ' indicators, the guide text and the close in status 13.
        Return sts
    End Function

    ''' <summary>
    ''' Toggles the setup panel Panel10. Opening it recomputes connectionstatus, fills the link
    ''' indicators and shows the guide text for that setup. Closing it only hides the panel and may
    ''' restore the earlier form size. The body matches Label151_Click except the last line of the
    ''' status 8 guide, so a change made here does not reach the other handler.
    ''' </summary>
    Private Sub Label209_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label209.Click
        ' No refresh or toggle while a scan runs, and the panel stays as it is.
        If scanrunning Then Exit Sub

        ' The flag and the text "FS01;" are set before the thread is started, and the click does
        ' not wait for that thread. This runs on every click, whether the panel then opens or
        ' closes.
        If tcprunning Then
            GetStepValueRX2 = True
            txttcpSend.Text = "FS01;"
            ' IsBackground is left at its default of False, so each click while TCP runs starts a
            ' further foreground thread. Nothing keeps a reference to it after this block.
            Dim thrSend As Thread = New Thread(AddressOf SendStart)
            thrSend.Start()
        End If

        ' Stored in the connectionstatus field. The same number goes to three labels, so all three
        ' show the value from this click.
        connectionstatus = getConnectionStatus()
        ' Label151 and Label209 both run this sequence, so the two labels always show the number
        ' that was computed last.
        Label159.Text = connectionstatus.ToString
        Label151.Text = connectionstatus.ToString
        Label209.Text = connectionstatus.ToString
        ' Label205 mirrors ComboBox9 on every click that passes the scan check, whether the panel
        ' then opens or closes.
        Label205.Text = ComboBox9.Text
        ' This is reset before the toggle, so a closing click also leaves "-" in Label199.
        Label199.Text = "-"

        ' Tag 1 marks the panel as open. An unset Tag does not equal 1, so the first click takes
        ' the opening branch.
        If Panel10.Tag = 1 Then
            ' Tag 0 marks the panel as closed. Label179_Click tests the same Tag value.
            Panel10.Tag = 0
            Panel10.SendToBack()
            ' Panel10 is hidden before the size test below, so its own Visible term there is
            ' already False.
            Panel10.Visible = False
            ' The saved size is put back only when no other panel is showing and Button7.Tag is 0.
            ' Otherwise the larger size stays.
            If Not Panel2.Visible And Not Panel11.Visible And Not Panel9.Visible And Not Panel10.Visible And Button7.Tag = 0 Then Me.Size = form1lastxy
        Else
            ' Enforces a minimum of 1187 by 674 and keeps any larger dimension. For example, 1000
            ' x 800 becomes 1187 x 800, and 1300 x 500 becomes 1300 x 674.
            form1sizexy = Me.Size
            ' X is compared with the minimum width here. Closing restores form1lastxy, which these
            ' handlers do not assign; only form1sizexy is written here.
            If form1sizexy.X < 1187 Then form1sizexy.X = 1187
            If form1sizexy.Y < 674 Then form1sizexy.Y = 674
            ' The form is resized before the panel is shown, so Panel10 appears inside a form of
            ' at least the minimum size.
            Me.Size = form1sizexy

            ' Setting Tag to 1 makes the next toggle click take the closing branch.
            Panel10.Tag = 1
            ' BringToFront raises Panel10 above its sibling controls in z-order.
            Panel10.BringToFront()
            Panel10.Visible = True
            ' Hides the five indicator labels Label168 to Label172, so only the links found on
            ' this click are switched on below. Matching is by Name among the direct children of
            ' Panel10 only.
            For i As Integer = 168 To 172
                ' For i = 168 this builds "Label168", and so on up to "Label172".
                Dim childName As String = "Label" & i.ToString
                ' Every child control is scanned once for each of the five names. A name with no
                ' match among the direct children changes nothing.
                For Each tt As Control In Panel10.Controls
                    If TypeOf tt Is Label Then
                        If tt.Name = childName Then
                            tt.Visible = False
                        End If
                    End If
                Next
            Next
            ' Clears Label174 to Label178 before they are refilled, so no text from an earlier
            ' opening remains.
            For i As Integer = 174 To 178
                Dim childName As String = "Label" & i.ToString
                For Each tt As Control In Panel10.Controls
                    If TypeOf tt Is Label Then
                        If tt.Name = childName Then
                            ' Blanking first means a label keeps no text from an earlier opening.
                            ' Each of Label174 to Label178 is then reassigned just below.
                            tt.Text = ""
                        End If
                    End If
                Next
            Next

            ' serialportconnected is also the value that getConnectionStatus compares with
            ' cboPort.Text.
            Label174.Text = serialportconnected
            ' ComboBox8's text is read at opening time only.
            Label175.Text = Label133.Text & " (" & ComboBox8.Text & ")"
            ' Shows cboPort.Text only when it differs from serialportconnected, which is the
            ' second-port case. When they match it shows "-".
            Label176.Text = IIf(Not cboPort.Text = serialportconnected, cboPort.Text, "-") 'Com2...
            ' IIf evaluates both arguments and returns Object, which is converted to String for
            ' Text.
            Label177.Text = IIf(tcprunning, "connected", "-") 'TCP
            ' "complete" needs the Elad link, TCP and OmniRig together. RadioConnected is not
            ' checked here, unlike status 6.
            Label178.Text = IIf(eladsd2 = True And tcprunning = True And omnirigstatusOK = True, "complete", "-")
            ' Label168 and Label170 cannot both show, because one needs the ports to match and the
            ' other needs them to differ.
            If RadioConnected = True And cboPort.Text = serialportconnected Then Label168.Visible = True
            ' This test does not involve RadioConnected or the ports, so status 9 and status 8
            ' both light it.
            If omnirigstatusOK = True Then Label169.Visible = True
            If RadioConnected = True And Not cboPort.Text = serialportconnected Then Label170.Visible = True
            ' Label171 and Label177 both follow tcprunning, as a dot and as text.
            If tcprunning = True Then Label171.Visible = True
            ' Only status 6 lights this label.
            If connectionstatus = 6 Then Label172.Visible = True

            ' Status 0 has no Case, so the guide stays "-" and Label199 keeps the "-" set above.
            TextBox58.Text = "-"
            ' Label199 gets the guide item number, which differs from the status number. Status 2
            ' gives item 1, 9 gives 2, 1 gives 3, 10 gives 4 and 8 gives 5. Statuses 5 and 6 give
            ' 6; 3, 4, 7, 11 and 12 give 7; and 13 gives 13. Label180 to Label182 show items 1 to
            ' 3 directly.
            Select Case connectionstatus
                ' Status 1, TCP only, gives guide item 3. This is the same text that
                ' Label182_Click shows.
                Case 1
                    Label199.Text = "3"
                    TextBox58.Text = "You are connecting RFR with (TCP) to the Elad SW2/DUO." & vbNewLine & vbNewLine & _
                                     "RFR is sending dBase-Frequencies + Mode to: SW2 > RX." & vbNewLine & vbNewLine & _
                                     "RFR is receiving SW2 data: Frequency + Mode" & vbNewLine & vbNewLine & _
                                     "Note: RFR is sending data only to the receiver RX." & vbNewLine & vbNewLine & _
                                     """Lock to CF"" RX manually or Close or Open the [TCP] View." & vbNewLine & _
                                     "Check SW2 settings: [Remote Ctrl] > [x]Enable TCP Server."
                ' Status 2, radio alone on the port named in cboPort, gives item 1.
                Case 2
                    Label199.Text = "1"
                    TextBox58.Text = "You are connecting SP (COM1...) to the Icom Radio only." & vbNewLine & vbNewLine & _
                                     "RFR is reading Icom Radio: Frequency / Mode / S-Meter" & vbNewLine & _
                                     "RFR is sending dBase-Frequencies + Mode to the Icom Radio." & vbNewLine & vbNewLine & _
                                     "When changing Com-Port maybe you should Close + Re-Open the Icom Radio."
                ' Status 3, radio plus TCP on differing ports. Its last two lines differ from the
                ' shared text used for statuses 11 and 12.
                Case 3
                    Label199.Text = "7"
                    TextBox58.Text = "VP + TCP or OmniRig or both." & vbNewLine & vbNewLine & _
                                     "When you select a ""VP"" connecting to the ..." & vbNewLine & _
                                     "  SW2/DUO the [ELAD SW2 / DUO]-Button must be selected." & vbNewLine & vbNewLine & _
                                     "Omnirig can be selected and..." & vbNewLine & _
                                     "  RFR is reading both, the IC and SW2-Frequency/Mode/S-Meter." & vbNewLine & vbNewLine & _
                                     "TCP can be selected. (OmniRig must be activated)" & vbNewLine & _
                                     "  Send IC-Frequency to the SW2."
                ' Status 4, radio plus Elad. The text ends with a trailing line break.
                Case 4
                    Label199.Text = "7"
                    TextBox58.Text = "You are connecting ""Virtual Port"" to the SW2/DUO." & vbNewLine & _
                                     "    1.) open the VP, 2.) click on [ELAD SW2/DUO]-Button." & vbNewLine & _
                                     "RFR is reading SW2 Data: Frequency/Mode/S-Meter." & vbNewLine & vbNewLine & _
                                     "If you connect the ""TCP"" RFR-dB-Frequencies + Mode" & vbNewLine & _
                                     "    is sent to the SW2 RX." & vbNewLine
                ' Status 5 shares item 6 with status 6, but its text asks the user to connect TCP,
                ' the one link missing.
                Case 5
                    Label199.Text = "6"
                    TextBox58.Text = "You are connecting ""Virtual Port"" to the SW2/DUO." & vbNewLine & _
                                     "    1.) open the VP, 2.) click on [ELAD SW2/DUO]-Button." & vbNewLine & _
                                     "You are connecting ""OmniRig"" to the Icom Radio." & vbNewLine & _
                                     "RFR-dB_Freq + Mode is sent only to Icom Radio." & vbNewLine & _
                                     "RFR is reading SW2: Freq/Mode/S-Meter." & vbNewLine & _
                                     "RFR is reading Icom: Freq/Mode. >> CONNECT ""TCP""!" & vbNewLine & vbNewLine & _
                                     "If SW2 > [x]OmniRig is selected instead the TCP then..." & vbNewLine & _
                                     "   Icom-Radio + SW2 are interconnected. No TCP!" & vbNewLine & _
                                     "   Just move the SW2 Freq-Bar(unlocked) or the KHZ-Band-Scale." & vbNewLine & _
                                     "   This configuration might use the RX1 (locked)."
                ' Status 6, all four links up, gives item 6.
                Case 6
                    Label199.Text = "6"
                    TextBox58.Text = "You are connecting ""Virtual Port"" to the SW2/DUO." & vbNewLine & _
                                     "    1.) open the VP, 2.) click on [ELAD SW2/DUO]-Button." & vbNewLine & _
                                     "You are connecting ""OmniRig"" to the Icom Radio." & vbNewLine & _
                                     "You are connecting RFR + ""TCP"" to the SW2/DUO." & vbNewLine & _
                                     "RFR-dB_Freq + Mode is sent to SW2 + Icom Radio." & vbNewLine & _
                                     "RFR is reading SW2 Freq/Mode/S-Meter + the Icom Freq." & vbNewLine & _
                                     "Icom-Radio is receiving any SW2 Freq-Change." & vbNewLine & _
                                     "  Just move the SW2 Freq-Bar(unlocked) or the KHZ-Band-Scale." & vbNewLine & _
                                     "  or Click on a Waterfall Frequency." & vbNewLine & vbNewLine & _
                                     "Any Fine-Tuned Icom-Freq can be sent to SW2 using:" & vbNewLine & _
                                     "   the TCP [Send]-Button or [> SW2]-Button."
                ' Status 7, radio, Elad and TCP. Its text is the status 11 text with "See also
                ' Item N° 6." added to the first line.
                Case 7
                    Label199.Text = "7"
                    TextBox58.Text = "VP + TCP or OmniRig or both. See also Item N° 6." & vbNewLine & vbNewLine & _
                                     "When you select a ""VP"" connecting to the ..." & vbNewLine & _
                                     "  SW2/DUO the [ELAD SW2 / DUO]-Button must be selected." & vbNewLine & vbNewLine & _
                                     "Omnirig can be selected and..." & vbNewLine & _
                                     "  RFR is reading both, the IC and SW2-Frequency/Mode/S-Meter." & vbNewLine & vbNewLine & _
                                     "With TCP + OmniRig activated:" & vbNewLine & _
                                     "  Send IC-Frequency to the SW2." & vbNewLine & _
                                     "With TCP only activated:" & vbNewLine & _
                                     "  Send RFR-dB-Frequencies to the SW2 RX."
                ' Status 8, OmniRig plus TCP, gives item 5.
                Case 8
                    Label199.Text = "5"
                    TextBox58.Text = "You are connecting ""OmniRig"" to the Icom Radio." & vbNewLine & _
                                     "RFR is reading Icom Radio Frequency + Mode." & vbNewLine & _
                                     "RFR is sending dBase-Frequencies + Mode to the Icom Radio." & vbNewLine & vbNewLine & _
                                     "You are connecting RFR with (TCP) to the SW2/DUO." & vbNewLine & _
                                     "RFR is sending dBase-Frequencies + Mode to the SW2." & vbNewLine & _
                                     "You can use the [ > SW2 ]-Button and: " & vbNewLine & _
                                     "    send the Fine_Tuned Icom Frequency in automatic to SW2." & vbNewLine & vbNewLine & _
                                     "Note: the SW2 Freq is faster > Icom then Icom > SW2." & vbNewLine & _
                                     "Use the Icom Tuning-Knob not fast + not to slow." & vbNewLine & _
                                     "This is a very fast connection between the Icom + SW2."
                ' Status 9, OmniRig alone, gives item 2. This is the same text that Label181_Click
                ' shows.
                Case 9
                    Label199.Text = "2"
                    TextBox58.Text = "You are connecting (Omni) to the Icom Radio only." & vbNewLine & vbNewLine & _
                                     "RFR is reading Icom Radio: Frequency / Mode" & vbNewLine & _
                                     "RFR is sending dBase-Frequencies + Mode to the Icom Radio." & vbNewLine & vbNewLine & _
                                     "If the SW2 is connected with ""TCP"" both Radios are connected..." & vbNewLine & _
                                     "   Icom + SW2/DUO  (see also Item 5)"
                ' Status 10, radio plus TCP on equal ports, gives item 4.
                Case 10
                    Label199.Text = "4"
                    TextBox58.Text = "You are connecting ""COM"" to the Icom Radio." & vbNewLine & _
                                     "RFR is reading Icom Radio Frequency / Mode / S-Meter" & vbNewLine & _
                                     "RFR is sending dBase-Frequencies + Mode to the Icom Radio." & vbNewLine & vbNewLine & _
                                     "You are connecting RFR with (TCP) to the Elad SW2/DUO." & vbNewLine & _
                                     "RFR > dBase > SW2/DUO (RX). RFR > IC Freq/Mode to SW2 RX." & vbNewLine & _
                                     "This is one of the prefered configurations." & vbNewLine & vbNewLine & _
                                     "Use the [< Icom]-Button and receive the SW2 Frequency." & vbNewLine & vbNewLine & _
                                     "When you Lock all SW2-RX you could interconnect Freq + Audio:" & vbNewLine & _
                                     "Icom, SW2, CWSkimmer, Fldigi. All are receiving + sending."
                ' Status 11, radio plus OmniRig on differing ports, gives item 7.
                Case 11
                    Label199.Text = "7"
                    TextBox58.Text = "VP + TCP or OmniRig or both." & vbNewLine & vbNewLine & _
                                     "When you select a ""VP"" connecting to the ..." & vbNewLine & _
                                     "  SW2/DUO the [ELAD SW2 / DUO]-Button must be selected." & vbNewLine & vbNewLine & _
                                     "Omnirig can be selected and..." & vbNewLine & _
                                     "  RFR is reading both, the IC and SW2-Frequency/Mode/S-Meter." & vbNewLine & vbNewLine & _
                                     "With TCP + OmniRig activated:" & vbNewLine & _
                                     "  Send IC-Frequency to the SW2." & vbNewLine & _
                                     "With TCP only activated:" & vbNewLine & _
                                     "  Send RFR-dB-Frequencies to the SW2 RX."
                ' Status 12 shows exactly the status 11 text under the same item 7.
                Case 12
                    Label199.Text = "7"
                    TextBox58.Text = "VP + TCP or OmniRig or both." & vbNewLine & vbNewLine & _
                                     "When you select a ""VP"" connecting to the ..." & vbNewLine & _
                                     "  SW2/DUO the [ELAD SW2 / DUO]-Button must be selected." & vbNewLine & vbNewLine & _
                                     "Omnirig can be selected and..." & vbNewLine & _
                                     "  RFR is reading both, the IC and SW2-Frequency/Mode/S-Meter." & vbNewLine & vbNewLine & _
                                     "With TCP + OmniRig activated:" & vbNewLine & _
                                     "  Send IC-Frequency to the SW2." & vbNewLine & _
                                     "With TCP only activated:" & vbNewLine & _
                                     "  Send RFR-dB-Frequencies to the SW2 RX."
                ' Status 13 is the one Case that changes link state, not only text.
                Case 13
                    Label199.Text = "13"
                    TextBox58.Text = "When you select a Virtual Port then ..." & vbNewLine & _
                                     "  SW2/DUO the [ELAD SW2 / DUO]-Button must be selected." & vbNewLine & vbNewLine & _
                                     "The Virtual Port selected is now closing."
                    ' Opening the panel in status 13 closes the port and then the Elad connection.
                    ' The indicator labels were filled before this, so they still show the state
                    ' from before the close until the panel is opened again.
                    ClosePort()
                    ' CloseEladConnection runs after ClosePort on the same UI thread, so the port
                    ' close comes first.
                    CloseEladConnection()

            End Select

        End If

    End Sub

    ''' <summary>
    ''' Same steps as Label209_Click. Only the last line of the status 8 guide text differs between
    ''' the two handlers.
    ''' </summary>
    Private Sub Label151_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label151.Click
        ' Returning here skips the TCP send, the status refresh and the toggle alike.
        If scanrunning Then Exit Sub

        ' As in Label209_Click, this send happens on every click that is not blocked by a scan,
        ' before the panel state is looked at.
        If tcprunning Then
            ' This flag and txttcpSend are set on the UI thread before thrSend exists.
            GetStepValueRX2 = True
            txttcpSend.Text = "FS01;"
            Dim thrSend As Thread = New Thread(AddressOf SendStart)
            ' This is a foreground thread that nothing tracks after the block, as in
            ' Label209_Click.
            thrSend.Start()
        End If

        ' The number is recomputed on every click, so this handler and Label209_Click can differ
        ' only if the flags change between clicks.
        connectionstatus = getConnectionStatus()
        Label159.Text = connectionstatus.ToString
        Label151.Text = connectionstatus.ToString
        Label209.Text = connectionstatus.ToString
        Label205.Text = ComboBox9.Text
        ' A closing click also resets Label199 to "-" here.
        Label199.Text = "-"

        ' Tag 1 marks the panel as open. The size and label rules are the same as in
        ' Label209_Click.
        If Panel10.Tag = 1 Then
            ' Tag 0 marks the panel as closed for both toggles and for Label179_Click.
            Panel10.Tag = 0
            Panel10.SendToBack()
            Panel10.Visible = False
            ' Panel10 was hidden on the line above, so the restore depends on Panel2, Panel11,
            ' Panel9 and Button7.Tag only.
            If Not Panel2.Visible And Not Panel11.Visible And Not Panel9.Visible And Not Panel10.Visible And Button7.Tag = 0 Then Me.Size = form1lastxy
        Else
            ' Same minimum of 1187 by 674. For example, 900 x 700 becomes 1187 x 700.
            form1sizexy = Me.Size
            ' For example, a width of 1187 stays 1187, because only widths below the minimum are
            ' raised.
            If form1sizexy.X < 1187 Then form1sizexy.X = 1187
            If form1sizexy.Y < 674 Then form1sizexy.Y = 674
            Me.Size = form1sizexy

            ' Tag 1 is set only after resizing, so the next click closes the panel.
            Panel10.Tag = 1
            Panel10.BringToFront()
            Panel10.Visible = True
            ' These are the same five indicator names as in Label209_Click. Each name is matched
            ' against the direct children of Panel10.
            For i As Integer = 168 To 172
                Dim childName As String = "Label" & i.ToString
                For Each tt As Control In Panel10.Controls
                    If TypeOf tt Is Label Then
                        If tt.Name = childName Then
                            tt.Visible = False
                        End If
                    End If
                Next
            Next
            ' Label174 to Label178 are blanked, then refilled below.
            For i As Integer = 174 To 178
                Dim childName As String = "Label" & i.ToString
                For Each tt As Control In Panel10.Controls
                    If TypeOf tt Is Label Then
                        If tt.Name = childName Then
                            tt.Text = ""
                        End If
                    End If
                Next
            Next

            ' The port name is shown as it stands; an empty serialportconnected leaves this blank.
            Label174.Text = serialportconnected
            Label175.Text = Label133.Text & " (" & ComboBox8.Text & ")"
            ' When the texts are equal, "-" appears even though a radio link may be up.
            Label176.Text = IIf(Not cboPort.Text = serialportconnected, cboPort.Text, "-") 'Com2...
            Label177.Text = IIf(tcprunning, "connected", "-") 'TCP
            ' For example, RadioConnected False with the other three flags True gives status 0,
            ' yet this label reads "complete".
            Label178.Text = IIf(eladsd2 = True And tcprunning = True And omnirigstatusOK = True, "complete", "-")
            ' At most one of Label168 and Label170 is made visible, depending on whether the port
            ' texts match.
            If RadioConnected = True And cboPort.Text = serialportconnected Then Label168.Visible = True
            If omnirigstatusOK = True Then Label169.Visible = True
            If RadioConnected = True And Not cboPort.Text = serialportconnected Then Label170.Visible = True
            If tcprunning = True Then Label171.Visible = True
            ' Statuses 5 and 7 light three indicators but not this one.
            If connectionstatus = 6 Then Label172.Visible = True

            ' The guide stays "-" for status 0, the only value getConnectionStatus returns that
            ' has no Case here.
            TextBox58.Text = "-"
            ' The status to item mapping is the same as in Label209_Click. A status number with no
            ' Case leaves both the item and the guide at "-".
            Select Case connectionstatus
                ' TCP only gives item 3.
                Case 1
                    Label199.Text = "3"
                    TextBox58.Text = "You are connecting RFR with (TCP) to the Elad SW2/DUO." & vbNewLine & vbNewLine & _
                                     "RFR is sending dBase-Frequencies + Mode to: SW2 > RX." & vbNewLine & vbNewLine & _
                                     "RFR is receiving SW2 data: Frequency + Mode" & vbNewLine & vbNewLine & _
                                     "Note: RFR is sending data only to the receiver RX." & vbNewLine & vbNewLine & _
                                     """Lock to CF"" RX manually or Close or Open the [TCP] View." & vbNewLine & _
                                     "Check SW2 settings: [Remote Ctrl] > [x]Enable TCP Server."
                ' Radio alone on the matching port gives item 1.
                Case 2
                    Label199.Text = "1"
                    TextBox58.Text = "You are connecting SP (COM1...) to the Icom Radio only." & vbNewLine & vbNewLine & _
                                     "RFR is reading Icom Radio: Frequency / Mode / S-Meter" & vbNewLine & _
                                     "RFR is sending dBase-Frequencies + Mode to the Icom Radio." & vbNewLine & vbNewLine & _
                                     "When changing Com-Port maybe you should Close + Re-Open the Icom Radio."
                ' Radio plus TCP on differing ports gives item 7.
                Case 3
                    Label199.Text = "7"
                    TextBox58.Text = "VP + TCP or OmniRig or both." & vbNewLine & vbNewLine & _
                                     "When you select a ""VP"" connecting to the ..." & vbNewLine & _
                                     "  SW2/DUO the [ELAD SW2 / DUO]-Button must be selected." & vbNewLine & vbNewLine & _
                                     "Omnirig can be selected and..." & vbNewLine & _
                                     "  RFR is reading both, the IC and SW2-Frequency/Mode/S-Meter." & vbNewLine & vbNewLine & _
                                     "TCP can be selected. (OmniRig must be activated)" & vbNewLine & _
                                     "  Send IC-Frequency to the SW2."
                ' Radio plus Elad gives item 7.
                Case 4
                    Label199.Text = "7"
                    TextBox58.Text = "You are connecting ""Virtual Port"" to the SW2/DUO." & vbNewLine & _
                                     "    1.) open the VP, 2.) click on [ELAD SW2/DUO]-Button." & vbNewLine & _
                                     "RFR is reading SW2 Data: Frequency/Mode/S-Meter." & vbNewLine & vbNewLine & _
                                     "If you connect the ""TCP"" RFR-dB-Frequencies + Mode" & vbNewLine & _
                                     "    is sent to the SW2 RX." & vbNewLine
                ' Radio, Elad and OmniRig give item 6.
                Case 5
                    Label199.Text = "6"
                    TextBox58.Text = "You are connecting ""Virtual Port"" to the SW2/DUO." & vbNewLine & _
                                     "    1.) open the VP, 2.) click on [ELAD SW2/DUO]-Button." & vbNewLine & _
                                     "You are connecting ""OmniRig"" to the Icom Radio." & vbNewLine & _
                                     "RFR-dB_Freq + Mode is sent only to Icom Radio." & vbNewLine & _
                                     "RFR is reading SW2: Freq/Mode/S-Meter." & vbNewLine & _
                                     "RFR is reading Icom: Freq/Mode. >> CONNECT ""TCP""!" & vbNewLine & vbNewLine & _
                                     "If SW2 > [x]OmniRig is selected instead the TCP then..." & vbNewLine & _
                                     "   Icom-Radio + SW2 are interconnected. No TCP!" & vbNewLine & _
                                     "   Just move the SW2 Freq-Bar(unlocked) or the KHZ-Band-Scale." & vbNewLine & _
                                     "   This configuration might use the RX1 (locked)."
                ' All four links give item 6.
                Case 6
                    Label199.Text = "6"
                    TextBox58.Text = "You are connecting ""Virtual Port"" to the SW2/DUO." & vbNewLine & _
                                     "    1.) open the VP, 2.) click on [ELAD SW2/DUO]-Button." & vbNewLine & _
                                     "You are connecting ""OmniRig"" to the Icom Radio." & vbNewLine & _
                                     "You are connecting RFR + ""TCP"" to the SW2/DUO." & vbNewLine & _
                                     "RFR-dB_Freq + Mode is sent to SW2 + Icom Radio." & vbNewLine & _
                                     "RFR is reading SW2 Freq/Mode/S-Meter + the Icom Freq." & vbNewLine & _
                                     "Icom-Radio is receiving any SW2 Freq-Change." & vbNewLine & _
                                     "  Just move the SW2 Freq-Bar(unlocked) or the KHZ-Band-Scale." & vbNewLine & _
                                     "  or Click on a Waterfall Frequency." & vbNewLine & vbNewLine & _
                                     "Any Fine-Tuned Icom-Freq can be sent to SW2 using:" & vbNewLine & _
                                     "   the TCP [Send]-Button or [> SW2]-Button."
                ' Radio, Elad and TCP give item 7.
                Case 7
                    Label199.Text = "7"
                    TextBox58.Text = "VP + TCP or OmniRig or both. See also Item N° 6." & vbNewLine & vbNewLine & _
                                     "When you select a ""VP"" connecting to the ..." & vbNewLine & _
                                     "  SW2/DUO the [ELAD SW2 / DUO]-Button must be selected." & vbNewLine & vbNewLine & _
                                     "Omnirig can be selected and..." & vbNewLine & _
                                     "  RFR is reading both, the IC and SW2-Frequency/Mode/S-Meter." & vbNewLine & vbNewLine & _
                                     "With TCP + OmniRig activated:" & vbNewLine & _
                                     "  Send IC-Frequency to the SW2." & vbNewLine & _
                                     "With TCP only activated:" & vbNewLine & _
                                     "  Send RFR-dB-Frequencies to the SW2 RX."
                ' OmniRig plus TCP gives item 5.
                Case 8
                    Label199.Text = "5"
                    ' The closing line here is about moving the SW2 KHZ band by mouse. The other
                    ' handler ends with a note on connection speed.
                    TextBox58.Text = "You are connecting ""OmniRig"" to the Icom Radio." & vbNewLine & _
                                     "RFR is reading Icom Radio Frequency + Mode." & vbNewLine & _
                                     "RFR is sending dBase-Frequencies + Mode to the Icom Radio." & vbNewLine & vbNewLine & _
                                     "You are connecting RFR with (TCP) to the SW2/DUO." & vbNewLine & _
                                     "RFR is sending dBase-Frequencies + Mode to the SW2." & vbNewLine & _
                                     "You can use the [ > SW2 ]-Button and: " & vbNewLine & _
                                     "    send the Fine_Tuned Icom Frequency in automatic to SW2." & vbNewLine & vbNewLine & _
                                     "Note: the SW2 Freq is faster > Icom then Icom > SW2." & vbNewLine & _
                                     "Use the Icom Tuning-Knob not fast + not to slow." & vbNewLine & _
                                     "SW2 Frequency > Icom: Mouse-Move the SW2 KHZ-Freq-Band."
                ' OmniRig alone gives item 2.
                Case 9
                    Label199.Text = "2"
                    TextBox58.Text = "You are connecting (Omni) to the Icom Radio only." & vbNewLine & vbNewLine & _
                                     "RFR is reading Icom Radio: Frequency / Mode" & vbNewLine & _
                                     "RFR is sending dBase-Frequencies + Mode to the Icom Radio." & vbNewLine & vbNewLine & _
                                     "If the SW2 is connected with ""TCP"" both Radios are connected..." & vbNewLine & _
                                     "   Icom + SW2/DUO  (see also Item 5)"
                ' Radio plus TCP on equal ports gives item 4.
                Case 10
                    Label199.Text = "4"
                    TextBox58.Text = "You are connecting ""COM"" to the Icom Radio." & vbNewLine & _
                                     "RFR is reading Icom Radio Frequency / Mode / S-Meter" & vbNewLine & _
                                     "RFR is sending dBase-Frequencies + Mode to the Icom Radio." & vbNewLine & vbNewLine & _
                                     "You are connecting RFR with (TCP) to the Elad SW2/DUO." & vbNewLine & _
                                     "RFR > dBase > SW2/DUO (RX). RFR > IC Freq/Mode to SW2 RX." & vbNewLine & _
                                     "This is one of the prefered configurations." & vbNewLine & vbNewLine & _
                                     "Use the [< Icom]-Button and receive the SW2 Frequency." & vbNewLine & vbNewLine & _
                                     "When you Lock all SW2-RX you could interconnect Freq + Audio:" & vbNewLine & _
                                     "Icom, SW2, CWSkimmer, Fldigi. All are receiving + sending."
                ' Radio plus OmniRig on differing ports gives item 7.
                Case 11
                    Label199.Text = "7"
                    TextBox58.Text = "VP + TCP or OmniRig or both." & vbNewLine & vbNewLine & _
                                     "When you select a ""VP"" connecting to the ..." & vbNewLine & _
                                     "  SW2/DUO the [ELAD SW2 / DUO]-Button must be selected." & vbNewLine & vbNewLine & _
                                     "Omnirig can be selected and..." & vbNewLine & _
                                     "  RFR is reading both, the IC and SW2-Frequency/Mode/S-Meter." & vbNewLine & vbNewLine & _
                                     "With TCP + OmniRig activated:" & vbNewLine & _
                                     "  Send IC-Frequency to the SW2." & vbNewLine & _
                                     "With TCP only activated:" & vbNewLine & _
                                     "  Send RFR-dB-Frequencies to the SW2 RX."
                ' Radio, OmniRig and TCP on differing ports give item 7, with the status 11 text.
                Case 12
                    Label199.Text = "7"
                    TextBox58.Text = "VP + TCP or OmniRig or both." & vbNewLine & vbNewLine & _
                                     "When you select a ""VP"" connecting to the ..." & vbNewLine & _
                                     "  SW2/DUO the [ELAD SW2 / DUO]-Button must be selected." & vbNewLine & vbNewLine & _
                                     "Omnirig can be selected and..." & vbNewLine & _
                                     "  RFR is reading both, the IC and SW2-Frequency/Mode/S-Meter." & vbNewLine & vbNewLine & _
                                     "With TCP + OmniRig activated:" & vbNewLine & _
                                     "  Send IC-Frequency to the SW2." & vbNewLine & _
                                     "With TCP only activated:" & vbNewLine & _
                                     "  Send RFR-dB-Frequencies to the SW2 RX."
                ' Radio alone on a differing port. This Case closes the links right after the text
                ' is set.
                Case 13
                    Label199.Text = "13"
                    TextBox58.Text = "When you select a Virtual Port then ..." & vbNewLine & _
                                     "  SW2/DUO the [ELAD SW2 / DUO]-Button must be selected." & vbNewLine & vbNewLine & _
                                     "The Virtual Port selected is now closing."
                    ' As in Label209_Click, the close runs after the labels and guide text are
                    ' set, so they describe the state before the close.
                    ClosePort()
                    ' Runs after ClosePort. The status labels keep 13 until the next toggle click
                    ' recomputes them.
                    CloseEladConnection()

            End Select

        End If

    End Sub

    ''' <summary>
    ''' Closes the panel only. Unlike the status labels, it does not check scanrunning and sends
    ''' nothing over TCP. When the panel is already closed, nothing happens.
    ''' </summary>
    Private Sub Label179_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label179.Click
        ' A Tag still unset or 0 fails this test, so clicking while the panel is closed does
        ' nothing.
        If Panel10.Tag = 1 Then
            Panel10.Tag = 0
            Panel10.SendToBack()
            Panel10.Visible = False
            ' For example, with Panel2, Panel11 and Panel9 hidden and Button7.Tag 0, the form
            ' returns to form1lastxy. With Panel9 showing, it keeps its current size.
            If Not Panel2.Visible And Not Panel11.Visible And Not Panel9.Visible And Not Panel10.Visible And Button7.Tag = 0 Then Me.Size = form1lastxy
        End If
    End Sub

    ''' <summary>
    ''' Shows guide item 1 without reading any link state. The text differs slightly from the status
    ''' 2 guide in the toggle handlers.
    ''' </summary>
    Private Sub Label180_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label180.Click
        ' Item 1 is set without touching connectionstatus, the status labels or Panel10.Tag, so it
        ' works even while the panel is closed.
        Label199.Text = "1"
        ' This differs from the status 2 text only by the missing "SP " before "(COM1...)".
        TextBox58.Text = "You are connecting (COM1...) to the Icom Radio only." & vbNewLine & vbNewLine & _
                         "RFR is reading Icom Radio: Frequency / Mode / S-Meter" & vbNewLine & _
                         "RFR is sending dBase-Frequencies + Mode to the Icom Radio." & vbNewLine & vbNewLine & _
                         "When changing Com-Port maybe you should Close + Re-Open the Icom Radio."
    End Sub

    ''' <summary>
    ''' Shows guide item 2, the same text as status 9, without reading any link state.
    ''' </summary>
    Private Sub Label181_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label181.Click
        ' Item 2 is set regardless of the current link flags.
        Label199.Text = "2"
        TextBox58.Text = "You are connecting (Omni) to the Icom Radio only." & vbNewLine & vbNewLine & _
                         "RFR is reading Icom Radio: Frequency / Mode" & vbNewLine & _
                         "RFR is sending dBase-Frequencies + Mode to the Icom Radio." & vbNewLine & vbNewLine & _
                         "If the SW2 is connected with ""TCP"" both Radios are connected..." & vbNewLine & _
                         "   Icom + SW2/DUO  (see also Item 5)"
    End Sub

    ''' <summary>
    ''' Shows guide item 3, the same text as status 1, without reading any link state.
    ''' </summary>
    Private Sub Label182_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label182.Click
        ' Item 3 is set regardless of the current link flags.
        Label199.Text = "3"
        TextBox58.Text = "You are connecting RFR with (TCP) to the Elad SW2/DUO." & vbNewLine & vbNewLine & _
                         "RFR is sending dBase-Frequencies + Mode to: SW2 > RX." & vbNewLine & vbNewLine & _
                         "RFR is receiving SW2 data: Frequency + Mode" & vbNewLine & vbNewLine & _
                         "Note: RFR is sending data only to the receiver RX." & vbNewLine & vbNewLine & _
                         """Lock to CF"" RX manually or Close or Open the [TCP] View." & vbNewLine & _
                         "Check SW2 settings: [Remote Ctrl] > [x]Enable TCP Server."
    End Sub

#End Region


End Class
End Namespace
