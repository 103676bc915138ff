Imports System
Imports System.Collections.Generic
Imports System.IO
Imports System.Diagnostics
Imports System.Threading
Imports System.ComponentModel

Namespace WindowsApplication1
Partial Public Class Form1
    Inherits System.Windows.Forms.Form



    Friend WithEvents Button37 As System.Windows.Forms.Button
    Friend WithEvents Button29 As System.Windows.Forms.Button

    Private Sub Label49_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label49.Click
        FlexibleMessageBox.Show("Radio Frequency  x86 v. 1.6.2  (fw 3.5) - Copyright by John Doe, Anytown" & _
                            "  RadioFrequency    >  Connecting to the Icom Radio + ELAD SW2" & vbCrLf & vbCrLf & _
                            vbCrLf & "Any question ? Pls. write to: john.doe♦mail.example" & vbCrLf & vbCrLf & _
                            vbCrLf & "[RX2] Select the SW2 RX receiver. (Button below the TCP-Button)" & vbCrLf & _
                            "   For reading + sending TCP data the RX2...4 receiver must be selected here." & vbCrLf & vbCrLf & vbCrLf & _
                            "[ ELAD SW2/DUO + OMNI-Rig Connection ]" & vbCrLf & _
                            "Pls. read the Help Connection Description." & vbCrLf & _
                            "Click on the [ H ]-Button near the [ ELAD SW2 / DUO ]-Button." & vbCrLf & vbCrLf & vbCrLf & _
                            "[ T C P ]" & vbCrLf & _
                            "Open the  NetworkStream. Connect to the Elad SW2/DUO indipendently. Icom > SW2/DUO + RadioFrequency > SW2/DUO." & vbCrLf & _
                            " Using the SerialPort (RS-232) or OmniRig or VirtualPorts. A VirtualPort is reading data from the SW2/DUO and connecting to RFR + Radio." & vbCrLf & _
                            "Pls. read the complete description." & vbCrLf & vbCrLf & vbCrLf & _
                            "[ Connect > IC.. ]" & vbCrLf & _
                            "- Select your Icom Radio first." & vbCrLf & _
                            "- The ICOM connection view is opening." & vbCrLf & _
                            "- L-Click on [X] > Close only this view." & vbCrLf & vbCrLf & vbCrLf & _
                            "The S-Meter" & vbCrLf & _
                            "With the Icom connected the S-Meter is opening." & vbCrLf & _
                            "   There are 5 ""Scale indications"" [     |    |   | | |  ] " & vbCrLf & _
                            "   There are 5 Tooltips > Hover the MousePointer over this sign's." & vbCrLf & _
                            "       indicating the signal strength  5, 7, 9, 9+10, 9+20  > upto 9+60." & vbCrLf & vbCrLf & _
                            "   If the S-Meter is not reading / receiving data try:" & vbCrLf & _
                            "   CLOSE the Port [Close Port] > disconnect USB > re-connect USB." & vbCrLf & _
                            "   Maybe you should Install the Drivers supplied with the USB-SerialPort (RS-232) connector." & vbCrLf & vbCrLf & vbCrLf & _
                            "[ Open Port ]" & vbCrLf & _
                            "Open and close the connection." & vbCrLf & vbCrLf & vbCrLf & _
                            "[ Port Data ]" & vbCrLf & _
                            "The default parameters are set" & vbCrLf & _
                            "The COM Port COM3... is normally used. You can select a different active one." & vbCrLf & vbCrLf & vbCrLf & _
                            "The Frequency" & vbCrLf & _
                            "Near the Button [Connect >] the actual Frequency is shown." & vbCrLf & vbCrLf & vbCrLf & _
                            "The ICOM Radio + Identity selection. Near the [Connect >] Button." & vbCrLf & _
                            "    As Default the Icom R-8500 is selected." & vbCrLf & _
                            "    -  You can test the data-reading (S-Meter + Frequency) with different Icom Radios." & vbCrLf & vbCrLf & _
                            "    -  Exception is the Icom IC-735 that is reading a data length of 4 Bytes and not 5 Bytes" & vbCrLf & _
                            "       If you are using this Radio pls. contact me. For a general interest the program could be adjusted for it." & vbCrLf & vbCrLf & _
                            "    -  Just select your Icom Radio and start the [Connect >] Button. Open the Com-Port." & vbCrLf & vbCrLf & vbCrLf & _
                            "The ComPort reading speed." & vbCrLf & _
                            "    On the top right corner there is the 'Speed' selection." & vbCrLf & _
                            "    The default value is set to 50ms. Lower the value faster is the Radio data reading." & vbCrLf & _
                            "    Depending on your computer speed you have the possibility to slow down the speed. Just try it." & vbCrLf & vbCrLf & vbCrLf & _
                            "The UTC Date + Time on the Main-Window." & vbCrLf & _
                            "    Near the Frequency Field the UTC Date + Time is shown." & vbCrLf & _
                            "    On the right corner the Local Time is shown and updated after opening the ComPort." & vbCrLf & vbCrLf & vbCrLf & _
                            " X " & vbCrLf & _
                            "close only this view" & vbCrLf & vbCrLf & vbCrLf & _
                            "The [ S-Port ] Button" & vbCrLf & vbCrLf & vbCrLf & _
                            "Is used for changing manually a COM-PORT like COM3... without re-starting RadioFrequency. Any not conformity is opening a message." & vbCrLf & vbCrLf & vbCrLf & _
                            "[ Scan Frequencies ]" & vbCrLf & _
                            "This feature is divided into 2 Sections" & vbCrLf & _
                            "    A) Scan from a Frequency to a Frequency." & vbCrLf & _
                            "       - Enter Frequencies without Decimals." & vbCrLf & _
                            "       - The [ X ] Label is deleting the two Input Fields 'From' and 'To'" & vbCrLf & vbCrLf & _
                            "    B) Scan the List-Frequencies. The List actually selected. List 1, 2, 3." & vbCrLf & vbCrLf & _
                            "You can include the Elad SW2 RX2 receiver. Check the CheckBox [X]Include the Elad SW2 with TCP." & vbCrLf & _
                            "T C P  must be activated." & vbCrLf & vbCrLf & vbCrLf & _
                            "[ Step ]" & vbCrLf & _
                            "5 different Step-values can be selected." & vbCrLf & _
                            "    This selection is very important." & vbCrLf & _
                            "    With a large range of Frequencies and a Step of 10Hz it takes a quite long time to finish." & vbCrLf & _
                            "    Choose a step-value considering the Frequencies you are scanning." & vbCrLf & _
                            "    With a AM-Mode use 1KHz" & vbCrLf & _
                            "    With A FM-Mode use 2.5KHz" & vbCrLf & _
                            "    With Shortwaves use 100, 500 Hz" & vbCrLf & _
                            "    With Amateur 'Voice' HAM Frequencies use 100 Hz and restrict the Frequency range." & vbCrLf & _
                            "    With Amateur 'CW, RTTY ecc... use 10Hz and restrict the Frequency range." & vbCrLf & vbCrLf & vbCrLf & _
                            "[ Delay in millisec ]" & vbCrLf & _
                            "Think about it. Setting this value is importand and in relation to the Range and Step selected." & vbCrLf & _
                            "Smaller the Step-value higher should be the Delay. Otherwise you can't follow the stations." & vbCrLf & vbCrLf & vbCrLf & _
                            "[  ]Scan the List.  All Frequencies." & vbCrLf & _
                            "If checked scanning is selecting all frequencies actually on the active List (1..3) " & vbCrLf & _
                            "In this case the Step-Value is excluded. Only fix Frequencies are sent to the receiver." & vbCrLf & vbCrLf & vbCrLf & _
                            "[  ]Interrupt with Freq-Msg" & vbCrLf & _
                            "If checked scanning is interrupted with a Message showing the Frequency." & vbCrLf & _
                            "You can interrupt and listen to a Frequency as long as you like." & vbCrLf & _
                            "      Be careful because you could not interrupt the scanning itself." & vbCrLf & _
                            "      You should use it with a small dBase List or a small Frequency range from > to." & vbCrLf & vbCrLf & vbCrLf & _
                            "[ Start Scanning ]" & vbCrLf & vbCrLf & _
                            "You can select a frequency scanning on both, the Radio and the ELAD SW2/DUO RX2 Receiver. Just select the [ ] CheckBox." & vbCrLf & vbCrLf & _
                            "When scanning is starting the [ STOP ]button is opening." & vbCrLf & _
                            "    [ Stop ] " & vbCrLf & _
                            "    Double Click on this button and stop the scanning." & vbCrLf & _
                            "    With a low delay maybe you must click several times." & vbCrLf & vbCrLf & vbCrLf & _
                            "[ Repeat Button ] - Repeat scanning ' x times '" & vbCrLf & _
                            "    When Selecting 'Repeat scanning' on the right side a small Imput Field is opening." & vbCrLf & _
                            "    The Default Value is "" 2 "". Input a different value as required." & vbCrLf & _
                            "    This feature can be very useful for a continuous scanning" & vbCrLf & _
                            "    Scanning is following your selection x Freq from ... To or List-Frequency scanning." & vbCrLf & vbCrLf & vbCrLf & vbCrLf & _
                            "[ Mode ]" & vbCrLf & _
                            "This selection has nothing to do with 'scanning'." & vbCrLf & _
                            "Just send Mode data to the Icom" & vbCrLf & _
                            "    Select a type / mode. AM, FM, CW...." & vbCrLf & _
                            "    Now choose a specific mode from [ Select Mode ]" & vbCrLf & vbCrLf & vbCrLf & _
                            "[ Manual Freq input ]" & vbCrLf & _
                            "Here you can send any frequency to the receiver." & vbCrLf & _
                            "Use the [ Send ]Button." & vbCrLf & vbCrLf & vbCrLf & _
                            "On the Bottom, the TextLine is showing the HEX Data sent to the receiver." _
                            )
        MsgBox("You should open the program with ""Administrator privileges"".")
    End Sub


    Private Sub Label30_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label30.Click
        FlexibleMessageBox.Show("Radio Frequency  x86 v. 1.6.2  (fw 3.5) - Copyright by John Doe, Anytown" & _
                    "  RadioFrequency    >  Connecting to the Icom Radios (R-8500 Default) and ELAD SW2/DUO." & vbCrLf & vbCrLf & _
                    "Copyright by John Doe, Anytown - http://www.johndoe.example" & vbCrLf & vbCrLf & _
                    "Program Download: http://www.johndoe.example/Frequency/Frequency.html" & vbCrLf & vbCrLf & _
                    "This program is using the included Default Frequency dBase File: ""Frequency.txt"". You can add own Frequencies." & vbCrLf & vbCrLf & _
                    "You can purchase a world dBase from: http://www.ilgradio.com/" & vbCrLf & vbCrLf & _
                    "Any dBase ""must be first converted"" to the Structure RadioFrequency can read and import." & vbCrLf & _
                    "The ""Frequency.txt"" File is evidencing the dBase Structure." & vbCrLf & vbCrLf & vbCrLf & _
                    "The new [ Import dBase ] Environment is translating any Text-dB Structure in automatic." & vbCrLf & vbCrLf & vbCrLf & _
                    "There are 8 Fields x Record." & vbCrLf & vbCrLf & _
                    "Click on the [ dB ] Button and open the ""FieldDescription.txt"" File." & vbCrLf & vbCrLf & _
                    "RadioFrequency is reading only a Filename ""Frequency.txt""." & vbCrLf & vbCrLf & _
                    "Move the Mouse-Pointer into a List and use the 'Mouse Scroll-Wheel' for up/down." & vbCrLf & vbCrLf & vbCrLf & _
                    "The enclosed File ""FieldDescription.txt"" is explaining the Data Structure. Click on the [ dB ] Button." & vbCrLf & vbCrLf & vbCrLf & _
                    "Windows 7 user > With a not perfect Appearance you must set your Windows to 'Windows Classic' Appearance. (R-Click on your Desktop)" _
                    )
        FlexibleMessageBox.Show("The Service Buttons. (on the left side)" & vbCrLf & vbCrLf & _
                                "[ Prop ] is connecting to a 'Propagation Page'. (hamqsl.com)" & vbCrLf & "         L-Click connect to a Web Page. Valid for Prop, QRZ, eQSL pages." & vbCrLf & _
                                "         R-Click Input your Web-Browser using for: Prop, QRZ, eQSL pages." & vbCrLf & vbCrLf & _
                                "[ QRZ ] is connecting to the 'QRZCQ' Page." & vbCrLf & _
                                "[ eQSL ] is connecting to the 'eQSL' Page." & vbCrLf & _
                                "[ LIST ] is indicating the actual open dBase-List. (1, 2, 3)" & vbCrLf & _
                                "[ H ]elp List-explanation." & vbCrLf & _
                                "[ dB ] RadioFrequency Field Description." & vbCrLf & _
                                "[ Import dBase ] Open the dBase Converter environment." & vbCrLf & _
                                "[ Vol ] Set the external PC 'Speakers Volume'." & vbCrLf & _
                                "[ Exec1 ] Select a Executable Program. Open and run any Software like: fldigi, HAM Radio ecc... " & vbCrLf & _
                                "[ Exec2 ] Select a Executable Program. Open and run any Software like: fldigi, HAM Radio ecc... " & vbCrLf & _
                                "[ 0 ] yellow button. Open the ""Connection Status View"" and Help. Select SW2 Receiver RX2..4." & vbCrLf, "Menu Buttons", MessageBoxButtons.OK, MessageBoxIcon.Information)
        FlexibleMessageBox.Show("The program is opening with Maximum-Size." & vbCrLf & vbCrLf & _
                                "With NO Panel/View/Pop-Up open you can resize the Window." & vbCrLf & _
                                "     The new size is saved." & vbCrLf & _
                                "When you open a Panel like [ TCP ] the size is adjusted in automatic." & vbCrLf & _
                                "     Closing a open Panel/View the size is adjusted to the saved size." & vbCrLf & vbCrLf & _
                                "When resizing the Window and covering the [Save Freq] or the yellow [ 0 ] Connection Status Button..." & vbCrLf & _
                                "     the 2 Buttons are available ""on Top""." & vbCrLf _
                                , "RadioFrequency is Sizeable.", MessageBoxButtons.OK, MessageBoxIcon.Information)
        FlexibleMessageBox.Show("This File is containing your settings and screen position." & vbCrLf & vbCrLf & _
                                "Line 1 + 2 = Last screen position." & vbCrLf & _
                                "Line 3 = The Icom Radio selected." & vbCrLf & _
                                "Line 4 = The Icom Identity Hex value." & vbCrLf & _
                                "Line 5 = The Read-Data speed selected. (Default = 50 ms)" & vbCrLf & _
                                "Line 6 = The Web Browser selected x the Menu Buttons. (Prop, QRZ, eQSL)" & vbCrLf & _
                                "Line 7 = The Path and Filename x a executable Program you select." & vbCrLf & _
                                "Line 8 = The Path and Filename x a executable Program you select." & vbCrLf & _
                                "Line 9 = The OmniRig Rig-N° selected. ( 1 or 2 )" & vbCrLf & vbCrLf & _
                                "Line10 = The last Elad SW2 RX Receiver selected." & vbCrLf & vbCrLf & _
        " Do not edit or change this File!" & vbCrLf _
                                , "The LastLoc1.txt File", MessageBoxButtons.OK, MessageBoxIcon.Information)

        FlexibleMessageBox.Show("This 2 Char are reserved Char for the Mode (AM, CW ...) only." & vbCrLf & vbCrLf & _
                                "The Mode is selected only here: INPUT > [ Trans-Mode ] only. Single or after a [Transmission type]" & vbCrLf, "Reserved Characters: "" < "" + "" > """, MessageBoxButtons.OK, MessageBoxIcon.Information)
        FlexibleMessageBox.Show("Connect the Icom Serial Port to your Computer (USB to Serial Converter)." & vbCrLf & vbCrLf & _
                                "Get a USB connection like this: http://www.ewent-online.com  Search for the Item ' EW1116 '." & vbCrLf & vbCrLf & _
                                "A CD with the Drivers should be included." & vbCrLf, AppTitle, MessageBoxButtons.OK, MessageBoxIcon.Information)
        FlexibleMessageBox.Show("Any question ?. Pls. write to:  john.doe@mail.example" & vbCrLf & vbCrLf & _
                                "The subject must read: ""RadioFrequency""." & vbCrLf, AppTitle, MessageBoxButtons.OK, MessageBoxIcon.Information)

        MsgBox("You should open the program with ""Administrator privileges"".")
    End Sub


    Private Sub dBDescription()
        Dim filen1 As String
        filen1 = "FieldDescription.txt"
        filen1 = CurDir() & "\" & filen1
        Try
            If My.Computer.FileSystem.FileExists(filen1) Then
                Process.Start("Notepad.exe", filen1)
            Else
                MsgBox("The dB description file ""FieldDescription.txt"" is missing.")
            End If
        Catch ex As Exception 'ex = system.Exception
            MsgBox("The dB description file ""FieldDescription.txt"" is missing.")
        End Try
    End Sub

    Private Sub Label58_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label58.Click
        dBDescription()
    End Sub

    Private Sub Label54_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label54.Click
        FlexibleMessageBox.Show("[  ]Interrupt with Freq-Message." & vbCrLf & vbCrLf & _
                                "If checked scanning is interrupted with a Message showing the Frequency." & vbCrLf & _
                                "You can interrupt and listen to a Frequency as long as you like." & vbCrLf & _
                                "      Be careful because you could not interrupt the scanning itself." & vbCrLf & _
                                "      You should use it with a small dBase List or a small Frequency range from > to." & vbCrLf _
                                , AppTitle, MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub



    Private Sub ReadMode(ByVal modestr)
        Dim m As String

        Select Case modestr
            Case "0601" ' = F0 04 EE E0 06 01 FD 
                TextBox53.Text = "WFM"
            Case "0501" ' F0 04 EE E0 05 01 FD
                TextBox53.Text = "FM"
            Case "0502" ' F0 04 EE E0 05 02 FD 
                TextBox53.Text = "FM/N"
            Case "0202" ' F0 04 EE E0 02 02 FD 
                TextBox53.Text = "AM"
            Case "0201" ' F0 04 EE E0 02 01 FD 
                TextBox53.Text = "AM/W"
            Case "0203" ' F0 04 EE E0 02 03 FD 
                TextBox53.Text = "AM/N"
            Case "0101" ' F0 04 EE E0 01 01 FD 
                TextBox53.Text = "USB"
            Case "0001" ' F0 04 EE E0 00 01 FD 
                TextBox53.Text = "LSB"
            Case "0301" ' F0 04 EE E0 03 01 FD 
                TextBox53.Text = "CW"
            Case "0302" ' F0 04 EE E0 03 02 FD 
                TextBox53.Text = "CW/N"
            Case Else
        End Select

        ' Mode when TCP is running is sent to the SW2 to change MODE. (while and After scanning)
        If tcprunning = True Then
            m = TextBox53.Text
            If m.Contains("AM") Then m = "AM"
            If m.Contains("FM") Then m = "FM"
            sendeladmode = translateicommodetoelad(m)
        End If

    End Sub

    Private Sub ReadEladMode(ByVal modestr)
        Dim m As String

        Select Case modestr
            Case "00"
                TextBox53.Text = "CW"
            Case "01"
                TextBox53.Text = "CW SH+"
            Case "02"
                TextBox53.Text = "CW SH-"
            Case "0D"
                TextBox53.Text = "CW NW"
            Case "03"
                TextBox53.Text = "USB"
            Case "04"
                TextBox53.Text = "LSB"
            Case "05"
                TextBox53.Text = "AM"
            Case "06"
                TextBox53.Text = "FM"
            Case "07"
                TextBox53.Text = "DRM"
            Case "08"
                TextBox53.Text = "WB/FM"
            Case "09"
                TextBox53.Text = "SYNC/AM"
            Case "0A"
                TextBox53.Text = "DSB"
            Case "0B"
                TextBox53.Text = "RTTY"
            Case "0E"
                TextBox53.Text = "ECSS"
            Case Else
        End Select

        ' The mode read goes on to the rig (Timer5) by the names SetOmniRigMode takes.
        If omnirigstatusOK = True Then
            m = TextBox53.Text
            If m.Contains("AM") Then m = "AM"
            If m.Contains("FM") Then m = "FM"
            sendeladmode = m
        End If

    End Sub

    Private Sub Button29_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button29.Click
        If Button29.Tag = 1 Then
            SendSW2FreqToIcom = False 'sendfrequency
            Button29.BackColor = Color.MidnightBlue
            Button29.Tag = 0
            Timer5.Enabled = False
        Else
            If RadioConnected = True And eladsd2 = False And omnirigstatusOK = False And tcprunning = True And serialportconnected = cboPort.Text Then
                SendSW2FreqToIcom = True 'sendfrequency
                hldtcpfreq = "" ' The next frequency reply goes to the Icom, changed or not.
                Button29.BackColor = Color.Red
                Button29.Tag = 1
                ' With the serial port open only Timer3 runs; Timer5 polls the SW2 while this is on.
                If StopTcp = False Then Timer5.Enabled = True
            Else
                MsgBox("TCP + (Icom) the COM/SerialPort (RS-232) (COM1....) must be connected.")
            End If
        End If
    End Sub


    Private Sub Button37_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button37.Click
        If sendfinetunedfreqtosw2 = True Then
            sendfinetunedfreqtosw2 = False
            Button37.BackColor = Color.MidnightBlue
        Else
            If tcprunning = True And omnirigstatusOK = True Then
                sendfinetunedfreqtosw2 = True
                Button37.BackColor = Color.Red
            Else
                MsgBox("TCP AND OmniRig must be ON-Line / Active.")
            End If
        End If
    End Sub


    Private Sub Timer4_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer4.Tick
        TextBox52.Text = DateTime.UtcNow.ToString("HH:mm:ss")
    End Sub

    Private Sub Timer6_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer6.Tick
        Dim st As String
        st = ""
        Dim Msg As String = "E7" ' Se-Meter Hex Command

        If comm.comPort.IsOpen = True Then
            comm.Message = Msg
            comm.Type = CommManager.MessageType.Normal 'Normal
            comm.WriteData(Msg)
            System.Threading.Thread.Sleep(20)   'wait...
            If Len(rtbDisplay.Text) > 2 Then
                Try
                    st = Mid(rtbDisplay.Text, 1, 2)
                    ' The answer is the level, then E7, and a level read twice in a row counts as
                    ' well; an older answer still shown is not taken and E7 is asked again on the
                    ' next tick.
                    If st <> "E7" And st <> "FF" And Mid(rtbDisplay.Text, 4, 2) = "E7" Then ' Make Sure that the Data-Head is correct.

                        smetervalue = Val("&H" & st)
                        smetervalue = smetervalue * 17
                        If smetervalue > 0 Then
                            SMeter.Refresh()
                        End If
                        Timer6.Enabled = False
                        If StopTcp = False Then Timer5.Enabled = True
                    End If
                Catch ex As Exception 'system.exeption
                End Try
            End If
        End If
    End Sub

    Private Sub SMeter_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles SMeter.Paint
        ' smetervalue runs from 0 to 255 (the S-meter byte times 17) over the panel's width.
        e.Graphics.FillRectangle(Brushes.Yellow, 0, 0, smetervalue * SMeter.ClientSize.Width \ 255, SMeter.ClientSize.Height)
    End Sub


    Private Sub Timer5_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer5.Tick
        'Timed Event Occurs this position

        Dim strtasto1 As String
        Dim strtasto2 As String
        Dim freqstr As String = ""
        Dim inputstrstart As Integer = 0
        Dim modestr As String = ""
        Dim i As Double
        Dim temp As String

        ' ####### Read frequency from Radio ###### >  Elad SW2 >  Rig  + SMeter
        strtasto1 = "C8" ' Read-Frequency Command
        strtasto2 = "C8"

        ' Radio Frequency is read and sent to the RFR using TCP to the Elad SW2.
        ' Changing on the Elad Sw2 RX it will be change on the RFR and so on the Radio.
        If comm.comPort.IsOpen And RadioConnected = True Then ' Normal - Reading Frequency -- SERIAL PORT
            comm.Message = strtasto1
            comm.Type = CommManager.MessageType.Normal 'Normal
            comm.WriteData(strtasto1)
            System.Threading.Thread.Sleep(10)   'wait...
            inputstrstart = InStr(rtbDisplay.Text, strtasto2, vbTextCompare)
            If inputstrstart = 16 Then
                freqstr = Mid(rtbDisplay.Text, 1, 11)
                modestr = Mid(rtbDisplay.Text, 13, 2)
            End If

            If freqstr <> "" Then
                temp = freqstr
                temp = Strings.Replace(temp, " ", "")
                freqstr = ""
                Try
                    i = Val(temp) / 100
                    TextBox51.Text = i.ToString("N2")

                    txtSend.Text = CStr(i * 1000)

                    'Read MODE when Frequency is read.
                    ReadEladMode(modestr)

                    If CheckBox1.Checked = False And omnihldfreq <> txtSend.Text Then
                        ' Avoid to double-send the mode x each reading freq.
                        If omnirigstatusOK = True Then
                            F9.SetOmniRigMode(sendeladmode)
                            F9.SetFreq(i * 1000)
                        End If
                    Else ' Read Frequency from OmniRig and set (TextBox51) + display it
                        If omnirigstatusOK = True Then ' Activate the OmniRig reading frequenct during a scanning session. Used to from 2500Hz>.. all < 2500 HZ doesn´t work.
                            F9.getrigfreq()
                            TextBox51.Text = (CDbl(omnifreq) / 1000).ToString("N2")
                        End If
                    End If
                    omnihldfreq = txtSend.Text
                Catch ex As Exception 'system.exeption
                End Try
                Timer5.Enabled = False
                Timer6.Enabled = True
                comstrfreq = rtbDisplay.Text & "0"
            End If
        End If

        If scanrunning = False And (RadioConnected = False Or SendSW2FreqToIcom = True) And tcprunning = True Then ' Goal>TCP active + NOT reading data from Com.Port and Radio, unless [ < Icom ] is on.
            ' Read frequency Using TCP (Elad SW2) and send freq and Mode to the RFR.
            ' Only a TCP command is sent to RFR > SW2  Not reversed
            ' Usually SW2 is sending all commands to the Radio and RFR.

            ' The mode of a station picked in a list goes to the SW2 on a tick of its own, so no
            ' request of this tick takes txttcpSend before it is sent.
            If eladmodetosend = True Then
                eladmodetosend = False
                sw2setmoderx2(sendeladmode)
                Exit Sub
            End If

            ' [ > SW2 ]: a changed radio frequency goes to the SW2 on a tick of its own, and its
            ' mode on the next.
            If sendfinetunedfreqtosw2 = True And omnirigstatusOK = True Then
                F9.getrigfreq()
                If omnihldfreq <> omnifreq Then
                    omnihldfreq = omnifreq
                    F9.ReadOmnirigMode()
                    sendeladmode = translateicommodetoelad(omnirigmode)
                    eladmodetosend = sendeladmode <> ""
                    sw2sendfreqrx2(RXFreqSet & Mid("00000000000", 1, 11 - Len(omnifreq)) & omnifreq & ";")
                    Exit Sub
                End If
            End If

            Timer5.Enabled = False ' Disable the Icom Reading Command
            If Button7.Tag = 0 Then
                TextBox53.Visible = True ' Display the Icom Mode in Connected mode.
            End If
            ' ##### TCP data Read #####
            ' txtMessage - Summary TCPstream data received.
            freqstr = txtMessage.Text

            ' ####### Frequency is received from the ELAD SW2/DUO ########
            If freqstr.Contains(RXFreqSet) And hldtcpfreq <> freqstr Then

                If Len(freqstr) = 16 Then ' This is the normal received data lenght.
                    Dim frq As Double
                    frq = Mid(freqstr, 6, 10) ' cut 123.456,78 > Hz + HexCode
                    If frq > 999.999 Then frq = frq / 1000

                    freqstr = frq.ToString("f2") ' Freq has 2 Decimal
                    freqstr = Strings.Replace(freqstr, ",", ".")
                    TextBox51.Text = frq.ToString("N2")

                    ' ******  HERE Setting Frequency Received from the ELAD SWQ/DUO RX
                    ' The reply comes again at each poll; the radio gets a frequency that changed,
                    ' or the first one after [ < Icom ] or Omni-Rig came on.
                    Dim changed As Boolean = hldtcpfreq <> freqstr
                    hldtcpfreq = freqstr

                    Dim frqdbl As Double
                    frqdbl = Val(freqstr) * 1000
                    ' With [ > SW2 ] on the radio leads, and [ < Icom ] sends the frequency on to the Icom.
                    If sendfinetunedfreqtosw2 = False And changed Then F9.SetFreq(frqdbl)
                    If SendSW2FreqToIcom = True And changed Then SendHexStr(freqstr)
                    TextBox51.Text = ((frqdbl) / 1000).ToString("N2")
                End If
            Else ' ####### SEND Frequency request to the ElADSW2/DUO ########
                txttcpSend.Text = RXFreqRequest
                Dim trd_req As New Thread(AddressOf SendStart)
                trd_req.Start()
            End If
            ' ########  MODE RECEIVED FROM ELAD SW2/DUO  #########
            freqstr = txtMessage.Text
            If freqstr.Contains(RXModeSet) Then
                If hldeladmode <> freqstr Then
                    ReturnOnlyTCPEladMode(freqstr)
                    If freqstr <> hldeladmode Then hldeladmode = freqstr
                End If
            Else ' ####### SEND MODE REQUEST to the SW2-ELAD-DUO  ########
                ' Asked after a frequency reply only, so one request goes out a tick and two
                ' replies never arrive in one read, which no branch here could take apart.
                If freqstr <> hldeladmode And freqstr.Contains(RXFreqSet) Then
                    'Request the MODE to the DUO RX2 receiver.
                    txttcpSend.Text = RXModeRequest
                    Dim trd_req2 As New Thread(AddressOf SendStart)
                    trd_req2.Start()
                End If
            End If
            If StopTcp = False Then
                Timer5.Enabled = True ' Resume reading Icom Freq if TCP is clesed Otherwise:::: maybe the TCP is sending data, waiting for response but mean while is trying to read becouse there is no response at all.
            End If
        End If

    End Sub

End Class
End Namespace
