' Lets the user pick which SW2 receiver (RX2, RX3 or RX4) RFR talks to over TCP, pause or resume
' TCP polling, open and close the receiver panel, and read numbered connection hints. Choosing a
' receiver rewrites one shared set of RX command strings (frequency, mode, select, lock, unlock,
' step), so every later exchange targets that receiver. Timer5 and StopTcp together form the pause
' switch. Button39.Tag and Button42.Tag hold toggle state as 0 or 1. Most actions are refused
' while Button29.Tag is 1 or sendfinetunedfreqtosw2 is set, and a message tells the user which
' buttons to close.
Imports System.Runtime.InteropServices
Imports System.Threading
Imports System.IO.Ports
Imports System
Imports Microsoft.Win32

Namespace WindowsApplication1
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Delegate with two Integer arguments returning Boolean; only its signature is fixed here.
    ''' </summary>
    Public Delegate Function CallBack(ByVal hwnd As Integer, ByVal lParam As Integer) As Boolean
    Public Class StateObject
        ''' <summary>
        ''' In Visual Basic the array bound is the upper index, so the buffer below holds 65537
        ''' bytes, not 65536.
        ''' </summary>
        Public Const BUFFER_SIZE As Integer = 65536
        Public buffer As Byte() = New Byte(BUFFER_SIZE) {}
    End Class

#Region " SetTextCallBack Stop + StartTCP-Call "
    ''' <summary>
    ''' Delegate for passing a hex string from another thread to a method that updates the UI.
    ''' </summary>
    Public Delegate Sub SetTextCallBack(ByVal Hex As String)

#End Region


#Region " FORM1 + SW2 OK Buttom. Menu Calls pre-server-reading. "

    ''' <summary>
    ''' Button39 toggles TCP polling on and off. Button42 toggles Panel11, and its Tag also tells
    ''' other handlers whether the receiver panel is open.
    ''' </summary>
    Friend WithEvents Button39 As System.Windows.Forms.Button
    Friend WithEvents Button42 As System.Windows.Forms.Button

    Private Sub ComboBox8_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox8.SelectedIndexChanged
        ' Both fields get the same combo text, so the current and the last used rig stay equal
        ' after each selection.
        OmnirigRig = ComboBox8.Text ' select the OmniRig rig.
        omnirigport = ComboBox8.Text ' last used OmniRig rig.
    End Sub

    ''' <summary>
    ''' Tag 0 means polling runs and Tag 1 means it is paused. Each click while TCP is running flips
    ''' between the two states.
    ''' </summary>
    Private Sub Button39_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button39.Click
        'tcp connected + disconnected with the server. 
        If ((Button29.Tag = 1) Or sendfinetunedfreqtosw2) Then
            MsgBox("Close the [ < Icom ] + [ > SW2 ] Button.")
            Exit Sub
        End If
        If tcprunning Then
            If Button39.Tag = 0 Then
                ' Pausing takes two switches: Timer5 stops and StopTcp is raised. Resuming below
                ' reverses both, so they are never left out of step.
                Timer5.Enabled = False
                Button39.Tag = 1
                StopTcp = True
                Button39.BackColor = Color.Red
            Else
                Timer5.Enabled = True
                Button39.Tag = 0
                StopTcp = False
                Button39.BackColor = Color.MidnightBlue
            End If
        Else
            ' With no TCP connection the button always returns to the running state, so the next
            ' connection does not start paused.
            Button39.Tag = 0
            StopTcp = False
            Button39.BackColor = Color.MidnightBlue
        End If
    End Sub

    Private Sub Label207_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label207.Click
        ' Fine-tune sending blocks only opening (Button42.Tag 0). Closing the panel is still
        ' allowed, so the user can always leave it.
        If ((Button29.Tag = 1) Or (sendfinetunedfreqtosw2 And Button42.Tag = 0)) Then
            MsgBox("Close the [ < Icom ] + [ > SW2 ] Button.")
            Exit Sub
        End If
        'SW2 select one of the RXS:
        If Button42.Tag = 1 Then
            Panel11.Visible = False
            Panel11.SendToBack()
            Button42.Tag = 0
            ' Panel11 was just hidden, so the form shrinks back to form1lastxy only when Panel2,
            ' Panel9 and Panel10 are also hidden and Button7.Tag is 0.
            If Panel2.Visible = False And Panel11.Visible = False And Panel9.Visible = False And Panel10.Visible = False And Button7.Tag = 0 Then
                Me.Size = form1lastxy
            End If
            Exit Sub
        Else
            ' The current size is kept in form1sizexy and raised to at least 568 by 466 so the
            ' panel fits. For example, a 500 by 480 form becomes 568 by 480.
            form1sizexy = Me.Size
            If form1sizexy.X < 568 Then form1sizexy.X = 568 ' align if may smaller after while developing
            If form1sizexy.Y < 466 Then form1sizexy.Y = 466
            Me.Size = form1sizexy

            Panel11.Visible = True
            Panel11.BringToFront()
            Button42.Tag = 1
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Closes the receiver panel the same way Label207 does, but without the guard, and then calls
    ''' sw2lockrx2 so the chosen receiver stays locked.
    ''' </summary>
    Private Sub Button41_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button41.Click 'EXIT SW2 RX
        Panel11.Visible = False
        Panel11.SendToBack()
        Button42.Tag = 0 ' Start auto menu (align to) with the last position/size + 3 buttons (= Button7 = Tag0).
        If Panel2.Visible = False And Panel11.Visible = False And Panel9.Visible = False And Panel10.Visible = False And Button7.Tag = 0 Then
            Me.Size = form1lastxy
        End If
        ' Make sure the locked SW2 RX frequency is locked.
        sw2lockrx2()
    End Sub

    Private Sub Label208_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label208.Click
        ' The help text is not shown while a scan runs.
        If scanrunning Then
            Exit Sub
        End If
        FlexibleMessageBox.Show("Select the SW2 RX Receiver." + vbCrLf _
        + vbCrLf _
        + "Open the TCP-View > [ T C P ]-Button. (TCP must be connected)" + vbCrLf _
        + vbCrLf _
        + "You must use this View x selecting a RX2..4 receiver." + vbCrLf _
        + "Or" + vbCrLf _
        + """Lock To CF"" all RX2...4 or the RX you are using." + vbCrLf _
        + "The RX1 is intentionally not included with the RFR-selection." + vbCrLf _
        + "RFR is reading and sending the correct SW2-data only with this selection!" + vbCrLf _
        + vbCrLf _
        + "Example: Connection Status 10 (4). Com-Serialport (RS-232)/TCP. (not Virtual port)" + vbCrLf _
        + "SW2 RX2 > Virtual Audio Cable 1" + vbCrLf _
        + "SW2 RX3 > Virtual Audio Cable 2" + vbCrLf _
        + "SW2 RX2 connected to Virtualport 10.  (x CWSkimmer)" + vbCrLf _
        + "SW2 RX3 connected to Virtualport 12.  (x fldigi)" + vbCrLf _
        + "fldigi connected to Virtualport 13." + vbCrLf _
        + "CWSkimmer connected to Omnirig 'Rig1' via VirtualPort 11" + vbCrLf _
        + vbCrLf _
        + "When you Lock all SW2-RX you could interconnect Freq + Audio:" + vbCrLf _
        + "Icom, SW2/RX..., CWSkimmer, Fldigi. Each one is receiving and sending." + vbCrLf _
        + "Using the [EXIT]-Button the selected / confirmed RX is Locked." + vbCrLf _
        + vbCrLf _
        + "Remember: fldigi would also connect with VirtualPort 11 if fldigi is not connecting with Port 13!")
    End Sub

    ''' <summary>
    ''' Maps a receiver name to its command strings: RX2 uses index 01, RX3 uses 02 and RX4 uses 03.
    ''' Request strings end with ";" and Set strings do not, so a value can be appended. The active,
    ''' lock and unlock strings carry a trailing 1 or 0 flag. Any other name, including RX1 or an
    ''' empty one, leaves every string as it was.
    ''' </summary>
    Private Sub LoadLastSw2RX(ByVal rx As Object)
        Select Case rx
            Case "RX2"
                RXFreqRequest = "CF01;"
                RXFreqSet = "CF01"
                RXModeRequest = "MD01;"
                RXModeSet = "MD01"
                RXActiveRequest = "SR01;"
                RXActiveSet = "SR011;"
                RXLock = "LF011;"
                RXUnLock = "LF010;"
                RXLockRequest = "LF01;"
                RXStepRequest = "FS01;"
                ' The labels take ComboBox9.Text, not the rx argument, so they show the combo's
                ' current text even when the two differ.
                Label205.Text = ComboBox9.Text
                Label207.Text = ComboBox9.Text
            Case "RX3"
                RXFreqRequest = "CF02;"
                RXFreqSet = "CF02"
                RXModeRequest = "MD02;"
                RXModeSet = "MD02"
                RXActiveRequest = "SR02;"
                RXActiveSet = "SR021;"
                RXLock = "LF021;"
                RXUnLock = "LF020;"
                RXLockRequest = "LF02;"
                RXStepRequest = "FS02;"
                Label205.Text = ComboBox9.Text
                Label207.Text = ComboBox9.Text
            Case "RX4"
                RXFreqRequest = "CF03;"
                RXFreqSet = "CF03"
                RXModeRequest = "MD03;"
                RXModeSet = "MD03"
                RXActiveRequest = "SR03;"
                RXActiveSet = "SR031;"
                RXLock = "LF031;"
                RXUnLock = "LF030;"
                RXLockRequest = "LF03;"
                RXStepRequest = "FS03;"
                Label205.Text = ComboBox9.Text
                Label207.Text = ComboBox9.Text
        End Select
    End Sub

    ''' <summary>
    ''' Switches the live connection to the receiver chosen in ComboBox9, so a TCP connection is
    ''' required.
    ''' </summary>
    Private Sub Button40_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button40.Click
        If Not tcprunning Then
            MsgBox("TCP is not connected.")
            Exit Sub
        End If
        If ((Button29.Tag = 1) Or sendfinetunedfreqtosw2) Then
            MsgBox("Close the [ < Icom ] + [ > SW2 ] Button.")
            Exit Sub
        End If
        ' Polling stays paused while the shared command strings are replaced, then resumes once
        ' all of them point at the new receiver.
        Timer5.Enabled = False
        StopTcp = True
        Dim tcpThread As Thread
        Dim rx As String = ComboBox9.Text
        ' Uses the same mapping as LoadLastSw2RX. For example, "RX3" gives RXActiveSet "SR021;"
        ' and RXLock "LF021;".
        Select Case rx
            Case "RX2"
                RXFreqRequest = "CF01;"
                RXFreqSet = "CF01"
                RXModeRequest = "MD01;"
                RXModeSet = "MD01"
                RXActiveRequest = "SR01;"
                RXActiveSet = "SR011;"
                RXLock = "LF011;"
                RXUnLock = "LF010;"
                RXLockRequest = "LF01;"
                RXStepRequest = "FS01;"
                Label205.Text = ComboBox9.Text
                Label207.Text = ComboBox9.Text
            Case "RX3"
                RXFreqRequest = "CF02;"
                RXFreqSet = "CF02"
                RXModeRequest = "MD02;"
                RXModeSet = "MD02"
                RXActiveRequest = "SR02;"
                RXActiveSet = "SR021;"
                RXLock = "LF021;"
                RXUnLock = "LF020;"
                RXLockRequest = "LF02;"
                RXStepRequest = "FS02;"
                Label205.Text = ComboBox9.Text
                Label207.Text = ComboBox9.Text
            Case "RX4"
                RXFreqRequest = "CF03;"
                RXFreqSet = "CF03"
                RXModeRequest = "MD03;"
                RXModeSet = "MD03"
                RXActiveRequest = "SR03;"
                RXActiveSet = "SR031;"
                RXLock = "LF031;"
                RXUnLock = "LF030;"
                RXLockRequest = "LF03;"
                RXStepRequest = "FS03;"
                Label205.Text = ComboBox9.Text
                Label207.Text = ComboBox9.Text
        End Select
        Timer5.Enabled = True
        StopTcp = False
        ' The select command for the new receiver is placed in txttcpSend before SendStart runs on
        ' its own thread, so the UI thread does not wait for the send.
        txttcpSend.Text = RXActiveSet
        tcpThread = New Thread(AddressOf SendStart)
        tcpThread.Start()
    End Sub

    ''' <summary>
    ''' Shows or hides Panel11 with the same guard and Tag toggle as Label207, but leaves the form
    ''' size unchanged.
    ''' </summary>
    Private Sub Button42_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button42.Click
        If ((Button29.Tag = 1) Or (sendfinetunedfreqtosw2 And Button42.Tag = 0)) Then
            MsgBox("Close the [ < Icom ] + [ > SW2 ] Button.")
            Exit Sub
        End If
        If Button42.Tag = 1 Then
            Panel11.Visible = False
            Panel11.SendToBack()
            Button42.Tag = 0
        Else
            Panel11.Visible = True
            Panel11.BringToFront()
            Button42.Tag = 1
        End If
    End Sub

#End Region

#Region " DXHINT1 Hints "
    ''' <summary>
    ''' Each hint label writes its item number into Label199 and its text into TextBox58. This one
    ''' is item 4: COM to the Icom and TCP to the SW2.
    ''' </summary>
    Private Sub Label183_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label183.Click
        Label199.Text = "4"
        TextBox58.Text = "You are connecting ""COM"" to the Icom Radio." + vbCrLf _
        + "RFR is reading Icom Radio Frequency / Mode / S-Meter" + vbCrLf _
        + "RFR is sending dBase-Frequencies + Mode to the Icom Radio." + vbCrLf _
        + vbCrLf _
        + "You are connecting RFR with (TCP) to the Elad SW2/DUO." + vbCrLf _
        + "RFR > dBase > SW2/DUO (RX). RFR > IC Freq/Mode to SW2 RX." + vbCrLf _
        + "This is one of the prefered configurations." + vbCrLf _
        + vbCrLf _
        + "Use the [< Icom]-Button and receive the SW2 Frequency." + vbCrLf _
        + vbCrLf _
        + "When you Lock all SW2-RX you could interconnect Freq + Audio:" + vbCrLf _
        + "Icom, SW2, CWSkimmer, Fldigi. All are receiving + sending."
    End Sub
    ''' <summary>
    ''' Item 5: OmniRig to the Icom and TCP to the SW2.
    ''' </summary>
    Private Sub Label184_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label184.Click
        Label199.Text = "5"
        TextBox58.Text = "You are connecting ""OmniRig"" to the Icom Radio." + vbCrLf _
        + "RFR is reading Icom Radio Frequency + Mode." + vbCrLf _
        + "RFR is sending dBase-Frequencies + Mode to the Icom Radio." + vbCrLf _
        + vbCrLf _
        + "You are connecting RFR with (TCP) to the SW2/DUO." + vbCrLf _
        + "RFR is sending dBase-Frequencies + Mode to the SW2." + vbCrLf _
        + "You can use the [ > SW2 ]-Button and: " + vbCrLf _
        + "    send the Fine_Tuned Icom Frequency in automatic to SW2." + vbCrLf _
        + vbCrLf _
        + "Note: the SW2 Freq is faster > Icom then Icom > SW2." + vbCrLf _
        + "Use the Icom Tuning-Knob not fast + not to slow." + vbCrLf _
        + "SW2 Frequency > Icom: Mouse-Move the SW2 KHZ-Freq-Band."
    End Sub
    ''' <summary>
    ''' Item 6: a virtual port to the SW2, OmniRig to the Icom, and TCP.
    ''' </summary>
    Private Sub Label185_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label185.Click
        Label199.Text = "6"
        TextBox58.Text = "You are connecting ""Virtual Port"" to the SW2/DUO." + vbCrLf _
        + "    1.) open the VP, 2.) click on [ELAD SW2/DUO]-Button." + vbCrLf _
        + "You are connecting ""OmniRig"" to the Icom Radio." + vbCrLf _
        + "You are connecting RFR + ""TCP"" to the SW2/DUO." + vbCrLf _
        + "RFR-dB_Freq + Mode is sent to SW2 + Icom Radio." + vbCrLf _
        + "RFR is reading SW2 Freq/Mode/S-Meter + the Icom Freq." + vbCrLf _
        + "Icom-Radio is receiving any SW2 Freq-Change." + vbCrLf _
        + "  Just move the SW2 Freq-Bar(unlocked) or the KHZ-Band-Scale." + vbCrLf _
        + "  or Click on a Waterfall Frequency." + vbCrLf _
        + vbCrLf _
        + "Any Fine-Tuned Icom-Freq can be sent to SW2 using:" + vbCrLf _
        + "   the TCP [Send]-Button or [> SW2]-Button."
    End Sub
    ''' <summary>
    ''' Item 7: virtual port with TCP, OmniRig, or both. Label188 carries item 7 and Label186 item
    ''' 8, so label numbers do not follow hint order.
    ''' </summary>
    Private Sub Label188_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label188.Click
        Label199.Text = "7"
        TextBox58.Text = "VP + TCP or OmniRig or both. See also Item N° 6." + vbCrLf _
        + vbCrLf _
        + "When you select a ""VP"" connecting to the ..." + vbCrLf _
        + "  SW2/DUO the [ELAD SW2 / DUO]-Button must be selected." + vbCrLf _
        + vbCrLf _
        + "Omnirig can be selected and..." + vbCrLf _
        + "  RFR is reading both, the IC and SW2-Frequency/Mode/S-Meter." + vbCrLf _
        + vbCrLf _
        + "With TCP + OmniRig activated:" + vbCrLf _
        + "  Send IC-Frequency to the SW2." + vbCrLf _
        + "With TCP only activated:" + vbCrLf _
        + "  Send RFR-dB-Frequencies to the SW2 RX."
    End Sub
    ''' <summary>
    ''' Item 8: the usual OmniRig-only link between SW2, Icom and RFR.
    ''' </summary>
    Private Sub Label186_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label186.Click
        Label199.Text = "8"
        TextBox58.Text = "This is the tipical SW2/DUO OmniRig Connection." + vbCrLf _
        + "We connect the SW2 + Icom Radio + RFR. (Frequency + Mode)" + vbCrLf _
        + vbCrLf _
        + "SW2 Setting: [Remote Ctrl]" + vbCrLf _
        + "   1) UN-Check the SW2[ ]-TCP connection." + vbCrLf _
        + "   2) Check [x] Enable Omnirig Control." + vbCrLf _
        + vbCrLf _
        + "RFR is reading SW2 + Icom Frequency + Mode." + vbCrLf _
        + "RFR is sending dBase-Freq + Mode to SW2 + Icom." + vbCrLf _
        + "RFR is sending Icom Freq/Mode to SW2 and ..." + vbCrLf _
        + "   SW2 Frequency + Mode to Icom Radio." + vbCrLf _
        + "This configuration might use the SW2 RX1 (locked)."
    End Sub

    ''' <summary>
    ''' Item 9: troubleshooting and start-up order.
    ''' </summary>
    Private Sub Label187_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label187.Click
        Label199.Text = "9"
        TextBox58.Text = "When TCP is selected do not close the SW2 Software first." + vbCrLf _
        + "Not reading SW2-Freq/Icom close + reopen the Icom Radio." + vbCrLf _
        + vbCrLf _
        + "If RFR-OmniRig is not connecting try:" + vbCrLf _
        + "   Close and Re-Open Icom Radio before selecting Omni." + vbCrLf _
        + "   If negative close RFR and Re-open RFR." + vbCrLf _
        + vbCrLf _
        + "When you change ComPort/USB don't forget to adjust..." + vbCrLf _
        + "the OmniRig ComPort. Close and Re-Open the Computer." + vbCrLf _
        + vbCrLf _
        + "Always open 1.) Virtual Ports then 2.) RadioFrequency." + vbCrLf _
        + "Open RFR + SW2/DUO with Administrator privileges!"
    End Sub
#End Region

    ''' <summary>
    ''' The list is cleared before comm.SetPortNameValues fills it, so repeated calls start from an
    ''' empty list.
    ''' </summary>
    Private Sub ReadComPorts()
        cboPort.Items.Clear()
        comm.SetPortNameValues(cboPort)
    End Sub

End Class
End Namespace
