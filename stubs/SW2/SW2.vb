' Stand-in for the SW2 receiver software's TCP control server (a host program's server that is
' not here), so that the program's TCP view can connect, send and read against it.
' Start: mono SW2.exe 1893   (it listens on 127.0.0.1 at the port given, 1893 when none is given)
' For each receiver RX2 to RX4 (01 to 03 in the commands) it keeps frequency, mode, lock, active
' state and step. CFnn<11 digits>; MDnn<mode>; LFnn0; LFnn1; SRnn1; set them; CFnn; MDnn; LFnn;
' SRnn; FSnn; are answered from them. Each command it reads is written to the console.
Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports System.Threading

Module SW2

    Private Class Receiver
        Public Freq As String = "00010000000"
        Public Mode As String = "5"
        Public Lock As String = "0"
        Public Active As String = "0"
        Public StepHz As String = "00000002500"
    End Class

    Private ReadOnly receivers As New Dictionary(Of String, Receiver) From {{"01", New Receiver With {.Active = "1"}}, {"02", New Receiver}, {"03", New Receiver}}

    Sub Main(ByVal args() As String)
        Dim port As Integer = If(args.Length > 0, Integer.Parse(args(0)), 1893)
        Dim listener As New TcpListener(IPAddress.Loopback, port)
        listener.Start()
        Console.WriteLine("SW2 stand-in listening on 127.0.0.1:" & port)
        Do
            Dim client As TcpClient = listener.AcceptTcpClient()
            client.NoDelay = True
            Console.WriteLine("connected: " & client.Client.RemoteEndPoint.ToString)
            Dim reader As New Thread(Sub() Serve(client))
            reader.IsBackground = True
            reader.Start()
        Loop
    End Sub

    Private Sub Serve(ByVal client As TcpClient)
        Dim stream As NetworkStream = client.GetStream()
        Dim buffer(4095) As Byte
        Dim pending As String = ""
        Try
            Do
                Dim count As Integer = stream.Read(buffer, 0, buffer.Length)
                If count = 0 Then Exit Do
                pending &= Encoding.ASCII.GetString(buffer, 0, count)
                Dim ending As Integer = pending.IndexOf(";"c)
                While ending >= 0
                    Dim reply As String = Execute(pending.Substring(0, ending))
                    pending = pending.Substring(ending + 1)
                    If reply <> "" Then
                        Dim bytes() As Byte = Encoding.ASCII.GetBytes(reply)
                        stream.Write(bytes, 0, bytes.Length)
                    End If
                    ending = pending.IndexOf(";"c)
                End While
            Loop
        Catch ex As Exception
            Console.WriteLine(ex.Message)
        End Try
        Console.WriteLine("disconnected")
        client.Close()
    End Sub

    ''' <summary>Carries out one command (without its ";") and returns the reply, or "" for none.</summary>
    Private Function Execute(ByVal command As String) As String
        Dim reply As String = ""
        If command.Length >= 4 AndAlso receivers.ContainsKey(command.Substring(2, 2)) Then
            Dim name As String = command.Substring(0, 4)
            Dim rx As Receiver = receivers(command.Substring(2, 2))
            Dim value As String = command.Substring(4)
            SyncLock receivers
                Select Case command.Substring(0, 2)
                    Case "CF"
                        If value = "" Then
                            reply = name & rx.Freq & ";"
                        ElseIf value.Length <= 11 AndAlso value.All(AddressOf Char.IsDigit) Then
                            rx.Freq = value.PadLeft(11, "0"c)
                        End If
                    Case "MD"
                        If value = "" Then reply = name & rx.Mode & ";" Else rx.Mode = value
                    Case "LF"
                        If value = "" Then
                            reply = name & rx.Lock & ";"
                        ElseIf value = "0" Or value = "1" Then
                            rx.Lock = value
                        End If
                    Case "SR"
                        If value = "" Then
                            reply = name & rx.Active & ";"
                        ElseIf value = "1" Then
                            For Each other As Receiver In receivers.Values
                                other.Active = "0"
                            Next
                            rx.Active = "1"
                        End If
                    Case "FS"
                        If value = "" Then reply = name & rx.StepHz & ";"
                End Select
            End SyncLock
        End If
        Console.WriteLine(command & ";" & If(reply <> "", "  > " & reply, ""))
        Return reply
    End Function

End Module
