' Stand-in for the update server that Help → Online update (006 Frm_UpDate) asks: answers each HTTP
' GET on 127.0.0.1 (port 8080 unless given) with the newest version given on its command line, as
' plain text.

Public Class UpdateServer
    Private ReadOnly Listener As New HttpListener
    Private ReadOnly NewestVersion As String

    Public Sub New(ByVal newestVersion As String, ByVal port As Integer)
        Me.NewestVersion = newestVersion
        Listener.Prefixes.Add("http://127.0.0.1:" & port & "/")
    End Sub

    Public Sub Start()
        Listener.Start()
        Listener.BeginGetContext(AddressOf Answer, Nothing)
    End Sub

    Public Sub [Stop]()
        Listener.Close()
    End Sub

    Private Sub Answer(ByVal result As IAsyncResult)
        Dim context As HttpListenerContext
        Try
            context = Listener.EndGetContext(result)
        Catch ex As Exception ' the listener was closed
            Return
        End Try
        Listener.BeginGetContext(AddressOf Answer, Nothing)
        Dim body() As Byte = Text.Encoding.ASCII.GetBytes(NewestVersion)
        context.Response.ContentType = "text/plain"
        context.Response.OutputStream.Write(body, 0, body.Length)
        context.Response.Close()
        Console.WriteLine("GET {0}: {1}", context.Request.Url, NewestVersion)
    End Sub

    Public Shared Sub Main(ByVal args() As String)
        If args.Length < 1 Then
            Console.Error.WriteLine("usage: UpdateStandIn.exe <newest version, e.g. 1.1.0.0> [<port, 8080>]")
            Environment.ExitCode = 1
            Return
        End If
        Dim port As Integer = If(args.Length > 1, CInt(args(1)), 8080)
        Dim server As New UpdateServer(args(0), port)
        server.Start()
        Console.WriteLine("Update server stand-in: newest version {0} on http://127.0.0.1:{1}/", args(0), port)
        Thread.Sleep(Timeout.Infinite)
    End Sub
End Class
