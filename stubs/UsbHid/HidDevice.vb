' Stand-in for the USB HID device-access library (the controller's USB link), which cannot be had
' here. Each report goes over a loopback TCP socket to the controller stand-in
' (stubs/ControllerStandIn) and its reply comes back the same way, so the program's own RTU
' framing, CRC and retries run unchanged. Every report travels as a 2-byte length (high byte
' first) followed by the report bytes. The port is the environment variable ALROVIA_USB_PORT,
' default 5020.

''' <summary>
''' The USB link of the controller: WriteReport sends one RTU frame, ReadReport takes the reply
''' when it has arrived.
''' </summary>
Public Class HidDevice
    Private Client As System.Net.Sockets.TcpClient
    Private ClientPort As Integer
    Private Pending As New List(Of Byte)

    Private Shared Function Port() As Integer
        Dim s As String = Environment.GetEnvironmentVariable("ALROVIA_USB_PORT")
        If String.IsNullOrEmpty(s) Then Return 5020
        Return CInt(s)
    End Function

    ''' <summary>Sends one report; returns the number of bytes sent, 0 when it failed.</summary>
    Public Function WriteReport(ByVal buf() As Byte) As Integer
        Try
            ' A link the stand-in has closed (it stopped or restarted) reads as at its end.
            ' So does a link to another port than the setting names now (another device plugged in).
            If Client IsNot Nothing AndAlso Client.Client.Poll(0, System.Net.Sockets.SelectMode.SelectRead) AndAlso Client.Client.Available = 0 Then Close()
            If Client IsNot Nothing AndAlso ClientPort <> Port() Then Close()
            If Client Is Nothing Then
                Client = New System.Net.Sockets.TcpClient()
                Client.NoDelay = True
                ClientPort = Port()
                Client.Connect("127.0.0.1", ClientPort)
            End If
            Dim frame(buf.Length + 1) As Byte
            frame(0) = CByte(buf.Length >> 8)
            frame(1) = CByte(buf.Length And &HFF)
            Array.Copy(buf, 0, frame, 2, buf.Length)
            Client.GetStream().Write(frame, 0, frame.Length)
            Return buf.Length
        Catch ex As Exception
            Close()
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' True when a whole reply report has arrived. It is copied into buf from index 0, up to the
    ''' length the caller gave buf (a buffer of Nothing or length 0 takes the whole report).
    ''' </summary>
    Public Function ReadReport(ByRef buf() As Byte) As Boolean
        Try
            If Client Is Nothing Then Return False
            Dim sock As System.Net.Sockets.Socket = Client.Client
            If sock.Poll(1000, System.Net.Sockets.SelectMode.SelectRead) Then
                Dim chunk(Math.Max(sock.Available, 1) - 1) As Byte
                Dim n As Integer = sock.Receive(chunk)
                If n = 0 Then
                    Close()
                    Return False
                End If
                For k As Integer = 0 To n - 1
                    Pending.Add(chunk(k))
                Next
            End If
            If Pending.Count < 2 Then Return False
            Dim len As Integer = (CInt(Pending(0)) << 8) Or Pending(1)
            If Pending.Count < len + 2 Then Return False
            Dim report() As Byte = Pending.GetRange(2, len).ToArray()
            Pending.RemoveRange(0, len + 2)
            If buf Is Nothing OrElse buf.Length = 0 Then
                buf = report
            Else
                Array.Copy(report, buf, Math.Min(report.Length, buf.Length))
            End If
            Return True
        Catch ex As Exception
            Close()
            Return False
        End Try
    End Function

    Private Sub Close()
        If Client IsNot Nothing Then Client.Close()
        Client = Nothing
        Pending.Clear()
    End Sub
End Class
