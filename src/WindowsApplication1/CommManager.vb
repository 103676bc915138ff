Imports System.IO.Ports
Imports System.Text
Imports System.Threading

Namespace WindowsApplication1
''' <summary>
''' The serial port to the receiver. WriteData sends a CI-V frame such as "FE FE 4A E0 06 02 02 FD"
''' as bytes; what comes back is shown in DisplayWindow as hex pairs ("FE FE E0 4A FB FD ").
''' </summary>
Public Class CommManager

    Public Enum MessageType
        Incoming
        Outgoing
        Normal
        Warning
        [Error]
    End Enum

    Public Enum TransmissionType
        Text
        Hex
    End Enum

    Public comPort As New SerialPort()
    Private reader As Thread
    Private reading As Boolean

    Public Property BaudRate As String = ""
    Public Property Parity As String = ""
    Public Property StopBits As String = ""
    Public Property DataBits As String = ""
    Public Property Message As String = ""
    Public Property Type As MessageType = MessageType.Normal
    Public Property CurrentTransmissionType As TransmissionType = TransmissionType.Text
    Public Property DisplayWindow As RichTextBox

    ''' <summary>
    ''' Opens the port picked in cboPort (portcom) with the settings above. A port that cannot be
    ''' opened stays closed; the caller checks comPort.IsOpen.
    ''' </summary>
    Public Sub OpenPort()
        Try
            ClosePort()
            comPort.PortName = portcom
            comPort.BaudRate = Integer.Parse(BaudRate)
            comPort.Parity = CType([Enum].Parse(GetType(Parity), Parity), Parity)
            comPort.StopBits = CType([Enum].Parse(GetType(StopBits), StopBits), StopBits)
            comPort.DataBits = Integer.Parse(DataBits)
            comPort.ReadTimeout = 200
            comPort.Open()
            reading = True
            reader = New Thread(AddressOf ReadPort) With {.IsBackground = True}
            reader.Start()
        Catch ex As Exception
            DisplayData(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Stops the reading first, so no read reaches the port's handle once it is closed.
    ''' </summary>
    Public Sub ClosePort()
        reading = False
        If reader IsNot Nothing Then reader.Join()
        If comPort.IsOpen Then comPort.Close()
    End Sub

    Public Sub WriteData(ByVal msg As String)
        If Not comPort.IsOpen Then Exit Sub
        If CurrentTransmissionType = TransmissionType.Hex Then
            Dim bytes() As Byte = HexToByte(msg)
            comPort.Write(bytes, 0, bytes.Length)
        Else
            comPort.Write(msg)
        End If
    End Sub

    ''' <summary>
    ''' "FE FE 4A" gives the bytes FE, FE, 4A; the spaces are optional.
    ''' </summary>
    Private Function HexToByte(ByVal msg As String) As Byte()
        msg = msg.Replace(" ", "")
        Dim bytes(msg.Length \ 2 - 1) As Byte
        For i As Integer = 0 To bytes.Length - 1
            bytes(i) = Convert.ToByte(msg.Substring(i * 2, 2), 16)
        Next
        Return bytes
    End Function

    ''' <summary>
    ''' Reads while the port is open and shows each chunk that comes in. A thread of its own, since
    ''' Mono's SerialPort raises no DataReceived event.
    ''' </summary>
    Private Sub ReadPort()
        Dim bytes(255) As Byte
        Do While reading
            Try
                Dim count As Integer = comPort.Read(bytes, 0, bytes.Length)
                Dim hexText As New StringBuilder()
                For i As Integer = 0 To count - 1
                    hexText.Append(bytes(i).ToString("X2")).Append(" ")
                Next
                DisplayData(hexText.ToString())
            Catch ex As TimeoutException
            Catch ex As Exception
                Exit Do
            End Try
        Loop
    End Sub

    ''' <summary>
    ''' Replaces the window's text, so the newest answer always starts at position 1.
    ''' </summary>
    Private Sub DisplayData(ByVal msg As String)
        If DisplayWindow Is Nothing OrElse Not DisplayWindow.IsHandleCreated Then Exit Sub
        DisplayWindow.BeginInvoke(New MethodInvoker(Sub() DisplayWindow.Text = msg))
    End Sub

    Public Sub SetPortNameValues(ByVal obj As ComboBox)
        For Each name As String In SerialPort.GetPortNames()
            obj.Items.Add(name)
        Next
    End Sub

    Public Sub SetParityValues(ByVal obj As ComboBox)
        For Each name As String In [Enum].GetNames(GetType(Parity))
            obj.Items.Add(name)
        Next
    End Sub

    Public Sub SetStopBitValues(ByVal obj As ComboBox)
        For Each name As String In [Enum].GetNames(GetType(StopBits))
            obj.Items.Add(name)
        Next
    End Sub

End Class
End Namespace
