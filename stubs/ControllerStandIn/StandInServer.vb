' Stand-in for the controller's link ports, which cannot be had here: Modbus TCP on 127.0.0.1
' (port 502 for the program), the USB link as a loopback TCP port that stubs/UsbHid/HidDevice.vb
' hands its reports to (each report a 2-byte length, high byte first, then the bytes). No serial
' port: Mono's SerialPort cannot open a pseudo-terminal (its modem-signal ioctl fails on a pty).

''' <summary>Serves one Controller on both links; startable in-process (port 0 picks a free port).</summary>
Public Class StandInServer
    Public ReadOnly Controller As Controller
    Private ReadOnly Ports() As Integer
    Private ReadOnly Listeners As New List(Of TcpListener)
    Private ReadOnly Clients As New List(Of TcpClient)

    Public Sub New(ByVal ctrl As Controller, ByVal tcpPort As Integer, ByVal usbPort As Integer)
        Controller = ctrl
        Ports = {tcpPort, usbPort}
    End Sub

    Public ReadOnly Property TcpPort As Integer
        Get
            Return CType(Listeners(0).LocalEndpoint, IPEndPoint).Port
        End Get
    End Property

    Public ReadOnly Property UsbPort As Integer
        Get
            Return CType(Listeners(1).LocalEndpoint, IPEndPoint).Port
        End Get
    End Property

    Public Sub Start()
        Listen(Ports(0), AddressOf ServeTcp)
        Listen(Ports(1), AddressOf ServeUsb)
    End Sub

    Public Sub [Stop]()
        SyncLock Clients
            For Each l As TcpListener In Listeners
                l.Stop()
            Next
            For Each c As TcpClient In Clients
                c.Close()
            Next
            Clients.Clear()
        End SyncLock
    End Sub

    Private Shared Sub Run(ByVal work As ThreadStart)
        Dim t As New Thread(Sub()
                                Try
                                    work()
                                Catch ex As Exception
                                    ' The link was closed.
                                End Try
                            End Sub)
        t.IsBackground = True
        t.Start()
    End Sub

    Private Sub Listen(ByVal port As Integer, ByVal serve As Action(Of IO.Stream))
        Dim l As New TcpListener(IPAddress.Loopback, port)
        l.Start()
        Listeners.Add(l)
        Run(Sub()
                Do
                    Dim c As TcpClient = l.AcceptTcpClient()
                    c.NoDelay = True
                    SyncLock Clients
                        Clients.Add(c)
                    End SyncLock
                    Run(Sub()
                            Using c
                                serve(c.GetStream())
                            End Using
                        End Sub)
                Loop
            End Sub)
    End Sub

    Private Shared Function ReadFull(ByVal s As IO.Stream, ByVal buf() As Byte) As Boolean
        Dim got As Integer = 0
        While got < buf.Length
            Dim n As Integer = s.Read(buf, got, buf.Length - got)
            If n <= 0 Then Return False
            got += n
        End While
        Return True
    End Function

    ''' <summary>Modbus TCP: every request of the program is 12 bytes; each reply goes in one write.</summary>
    Private Sub ServeTcp(ByVal s As IO.Stream)
        Dim q(11) As Byte
        While ReadFull(s, q)
            Dim r() As Byte = Controller.Tcp(q)
            If r IsNot Nothing Then s.Write(r, 0, r.Length)
        End While
    End Sub

    ''' <summary>USB reports: a 2-byte length, then one RTU frame; the reply goes back the same way.</summary>
    Private Sub ServeUsb(ByVal s As IO.Stream)
        Dim h(1) As Byte
        While ReadFull(s, h)
            Dim f(((CInt(h(0)) << 8) Or h(1)) - 1) As Byte
            If Not ReadFull(s, f) Then Exit While
            Dim r() As Byte = Controller.Rtu(f)
            If r Is Nothing Then Continue While
            Dim o(r.Length + 1) As Byte
            o(0) = CByte(r.Length >> 8) : o(1) = CByte(r.Length And &HFF)
            Array.Copy(r, 0, o, 2, r.Length)
            s.Write(o, 0, o.Length)
        End While
    End Sub
End Class
