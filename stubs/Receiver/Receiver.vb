' Stand-in for the Icom receiver (a device): it speaks CI-V as raw bytes on standard input and
' output, so socat can put it behind a pseudo-terminal that the program opens as its serial port.
' It keeps the receiver's state from the frames it gets (FE FE address E0 command data FD),
' answers FB to a frame for its address and FA to a command it does not know, and prints each
' change on standard error. The one-byte queries of the virtual-port mode get answers from the
' same state: C8 gives the frequency (four BCD bytes in 10 Hz), the mode and C8; E7 gives the
' S-meter step (0 to 15) and E7.
' Start: Receiver.exe [address, default 4A] [signal on the antenna in S-meter steps, default 11]
Imports System.Collections.Generic
Imports System.IO

Module Receiver

    Private address As Byte = &H4A
    Private signal As Integer = 11
    Private frequency As Long = 7000000
    Private mode As String = "0202"
    Private attenuator As Integer = 0
    Private powerOn As Boolean = True
    Private output As Stream

    Private ReadOnly modeNames As New Dictionary(Of String, String) From {
        {"0001", "LSB"}, {"0101", "USB"}, {"0201", "AM Wide"}, {"0202", "AM"},
        {"0203", "AM Narrow"}, {"0301", "CW"}, {"0302", "CW Narrow"}, {"0401", "RTTY"},
        {"0501", "FM"}, {"0502", "FM Narrow"}, {"0601", "WFM"}}
    ' The virtual port's own mode codes, by CI-V mode byte: LSB 04, USB 03, AM 05, CW 00,
    ' RTTY 0B, FM 06, WFM 08.
    Private ReadOnly portModes() As Byte = {&H4, &H3, &H5, &H0, &HB, &H6, &H8}
    Private ReadOnly steps() As String = {"10 Hz", "50 Hz", "100 Hz", "1 kHz", "2.5 kHz"}

    Sub Main(ByVal args() As String)
        If args.Length > 0 Then address = Convert.ToByte(args(0), 16)
        If args.Length > 1 Then signal = CInt(args(1))
        output = Console.OpenStandardOutput()
        Dim input As Stream = Console.OpenStandardInput()
        Dim frame As New List(Of Byte)
        Console.Error.WriteLine("receiver " & address.ToString("X2") & " ready: " & State())
        Do
            Dim b As Integer = input.ReadByte()
            If b < 0 Then Exit Do
            If frame.Count = 0 And b <> &HFE Then
                ' Outside a frame only the two queries mean something.
                If b = &HC8 Then
                    Dim f As String = (frequency \ 10).ToString("00000000")
                    Send(Convert.ToByte(f.Substring(0, 2), 16), Convert.ToByte(f.Substring(2, 2), 16), Convert.ToByte(f.Substring(4, 2), 16), Convert.ToByte(f.Substring(6, 2), 16), portModes(Convert.ToInt32(mode.Substring(0, 2), 16) Mod portModes.Length), &HC8)
                ElseIf b = &HE7 Then
                    Send(CByte(If(powerOn, Math.Max(0, Math.Min(15, signal - attenuator \ 10)), 0)), &HE7)
                End If
            ElseIf b = &HFD Then
                frame.Add(CByte(b))
                Take(frame)
                frame.Clear()
            Else
                frame.Add(CByte(b))
            End If
        Loop
    End Sub

    Private Sub Send(ByVal ParamArray bytes() As Byte)
        output.Write(bytes, 0, bytes.Length)
        output.Flush()
    End Sub

    ''' <summary>The digits of BCD bytes, the first byte giving the lowest two.</summary>
    Private Function Bcd(ByVal data As List(Of Byte)) As Long
        Dim value As Long = 0
        For i As Integer = data.Count - 1 To 0 Step -1
            value = value * 100 + (data(i) >> 4) * 10 + (data(i) And &HF)
        Next
        Return value
    End Function

    Private Sub Take(ByVal frame As List(Of Byte))
        ' FE FE address E0 command data FD; a frame for another address is not for this receiver.
        Dim start As Integer = frame.LastIndexOf(&HFE) + 1
        If start < 2 Or frame.Count - start < 4 Then Exit Sub
        If frame(start) <> address Then
            Console.Error.WriteLine("frame for " & frame(start).ToString("X2") & " ignored")
            Exit Sub
        End If
        Dim command As Byte = frame(start + 2)
        Dim data As List(Of Byte) = frame.GetRange(start + 3, frame.Count - start - 4)
        Dim known As Boolean = True
        Select Case command
            Case &H5
                frequency = Bcd(data)
            Case &H6
                If data.Count > 0 Then mode = data(0).ToString("X2") & If(data.Count > 1, data(1), CByte(1)).ToString("X2")
            Case &H10
                If data.Count > 0 AndAlso data(0) < steps.Length Then Console.Error.WriteLine("step " & steps(data(0)))
            Case &H11
                If data.Count > 0 Then attenuator = CInt(Bcd(data))
            Case &H14
                If data.Count > 1 AndAlso data(0) = 1 Then Console.Error.WriteLine("AF gain " & Bcd(data.GetRange(1, data.Count - 1)))
            Case &H16
                If data.Count > 0 Then Console.Error.WriteLine("APF " & If(data(0) = &H31, "on", "off"))
            Case &H18
                If data.Count > 0 Then powerOn = data(0) = 1
            Case Else
                known = False
        End Select
        If known Then
            If command <> &H10 And command <> &H14 And command <> &H16 Then Console.Error.WriteLine(State())
            Send(&HFE, &HFE, &HE0, address, &HFB, &HFD)
        Else
            Console.Error.WriteLine("command " & command.ToString("X2") & " not known")
            Send(&HFE, &HFE, &HE0, address, &HFA, &HFD)
        End If
    End Sub

    Private Function State() As String
        Dim name As String = Nothing
        If Not modeNames.TryGetValue(mode, name) Then name = mode
        Return "frequency " & (frequency / 1000).ToString("0.00", Globalization.CultureInfo.InvariantCulture) & " kHz, mode " & name & ", attenuator " & attenuator & " dB, power " & If(powerOn, "on", "off")
    End Function

End Module
