' Stand-in for the generator-set controller (start-up of the console program): plays one model on
' Modbus TCP 127.0.0.1:502 and on the USB loopback port (ALROVIA_USB_PORT, default 5020).

Module Program
    Sub Main(ByVal args() As String)
        If args.Length < 1 OrElse Controller.DefaultCode(args(0)) < 0 Then
            Console.Error.WriteLine("usage: ControllerStandIn.exe <easYgenX800|easYgenX700|easYgenX400|taldaRex|WWDMODEM-3G|easYlite-200> [<model code>]")
            Environment.ExitCode = 1
            Return
        End If
        Dim code As Integer = If(args.Length > 1, CInt(args(1)), Controller.DefaultCode(args(0)))
        Dim usb As String = Environment.GetEnvironmentVariable("ALROVIA_USB_PORT")
        Dim server As New StandInServer(New Controller(args(0), code), 502, If(String.IsNullOrEmpty(usb), 5020, CInt(usb)))
        Controller.Log = Console.Out
        server.Start()
        Console.WriteLine("{0} (model code {1}) on Modbus TCP 127.0.0.1:{2}, USB loopback 127.0.0.1:{3}; controller password {4}",
                          args(0), code, server.TcpPort, server.UsbPort, Controller.Password)
        Thread.Sleep(Timeout.Infinite)
    End Sub
End Module
