Imports AlroVia

''' <summary>
''' The program's own link code against the controller stand-in: 006 ModbusTCP, and the RTU path of
''' ReadWriteData over the USB link.
''' </summary>
Public Class LinkTests
    ''' <summary>Waits up to 5 s for the connect that client started.</summary>
    Private Shared Sub WaitConnected(ByVal client As ModbusTCP)
        ' Polls every 10 ms; after 5 s it returns without failing, so a link that never connects
        ' shows up in the caller's next assert instead.
        Dim t0 As Date = Now
        While Not client.Connected AndAlso (Now - t0).TotalSeconds < 5
            Threading.Thread.Sleep(10)
        End While
    End Sub

    <Fact>
    Public Sub Tcp_written_register_reads_back()
        Dim srv As New ControllerStandIn.StandInServer(New ControllerStandIn.Controller("easYgenX800", 1800, JianKongAddr), 0, 0)
        srv.Start()
        TCPClient = New ModbusTCP("127.0.0.1", CUShort(srv.TcpPort))
        Try
            TCPClient.Connect()
            WaitConnected(TCPClient)
            ' ComStyle and Com_Err are shared settings that other tests also change, so both are
            ' set here before ReadWriteData is called.
            ComStyle = CommonPrj.Common.eComType.TCPIP
            Com_Err = False
            ' Modbus function 6 writes 4321 to register 1000; function 3 then reads one register
            ' from 1000, whose value lands in InData(0).
            Assert.True(ReadWriteData(0, 6, 1000, 4321))
            Assert.True(ReadWriteData(0, 3, 1000, 1))
            Assert.Equal(4321, CInt(InData(0)))
        Finally
            TCPClient.DisConnect()
            TCPClient = Nothing
            srv.Stop()
        End Try
    End Sub

    <Fact>
    Public Sub Tcp_controller_that_closes_the_link_is_a_read_failure_and_drops_the_socket()
        ' Port 0 lets the system pick a free port, which is read back from LocalEndpoint.
        Dim listener As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        listener.Start()
        Dim client As New ModbusTCP("127.0.0.1", CUShort(CType(listener.LocalEndpoint, Net.IPEndPoint).Port))
        Try
            client.Connect()
            ' The listener accepts the connection and closes it at once, so the far side ends the
            ' link just after it opens.
            listener.AcceptSocket().Close()
            WaitConnected(client)
            client.WriteAsyncData(1000, 1, 3)
            Dim t0 As Date = Now
            While client.Connected AndAlso (Now - t0).TotalSeconds < 5
                Threading.Thread.Sleep(10)
            End While
            Assert.False(client.Connected)
            Assert.False(client.ReadSuccess)
        Finally
            client.DisConnect()
            listener.Stop()
        End Try
    End Sub

    <Fact>
    Public Sub Tcp_sync_read_of_124_registers_takes_a_reply_that_arrives_in_two_parts()
        Dim listener As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        listener.Start()
        ' 7 header bytes, the function code at 7 and the byte count at 8, then 124 registers × 2 =
        ' 248 data bytes.
        Dim reply(9 + 248 - 1) As Byte
        reply(7) = 3 : reply(8) = 248
        For k As Integer = 9 To reply.Length - 1
            ' Data byte k holds k And &HFF, so a byte that is lost or out of order changes the
            ' payload.
            reply(k) = CByte(k And &HFF)
        Next
        Threading.Tasks.Task.Run(
            Sub()
                Using s As Net.Sockets.Socket = listener.AcceptSocket()
                    ' Takes the 12-byte request before answering.
                    s.Receive(New Byte(11) {})
                    ' Sends 100 bytes, then the other 157 after 200 ms; ReadSyncData must join
                    ' both parts.
                    s.Send(reply, 0, 100, Net.Sockets.SocketFlags.None)
                    Threading.Thread.Sleep(200)
                    s.Send(reply, 100, reply.Length - 100, Net.Sockets.SocketFlags.None)
                    Threading.Thread.Sleep(200)
                End Using
            End Sub)
        Dim client As New ModbusTCP("127.0.0.1", CUShort(CType(listener.LocalEndpoint, Net.IPEndPoint).Port))
        Try
            client.Connect()
            WaitConnected(client)
            Assert.True(client.WriteSyncData(0, 124, 3))
            Dim data() As Byte = Nothing
            Assert.True(client.ReadSyncData(data))
            ' Only the payload is compared, skipping the 9 header bytes.
            Assert.Equal(reply.Skip(9), data)
        Finally
            client.DisConnect()
            listener.Stop()
        End Try
    End Sub

    <Fact>
    Public Sub Usb_identification_gives_model_name()
        Dim srv As New ControllerStandIn.StandInServer(New ControllerStandIn.Controller("easYgenX800", 800, JianKongAddr), 0, 0)
        srv.Start()
        Try
            Environment.SetEnvironmentVariable("ALROVIA_USB_PORT", srv.UsbPort.ToString())
            ComStyle = CommonPrj.Common.eComType.USB
            Com_Err = False
            Assert.True(ReadMoudleInfo())
            Assert.Equal("easYgen-800", CurrentMonitorModuleName)
        Finally
            ' The variable still names this port afterwards; UsbStandIn.Server sets it again the
            ' next time it is read.
            srv.Stop()
        End Try
    End Sub
End Class
