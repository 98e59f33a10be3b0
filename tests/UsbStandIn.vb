''' <summary>
''' The controller stand-in on the USB loopback shared by the test classes that use the USB link:
''' the program's USB link (CommonPrj.Common.USB_HID) stays with the stand-in it reached first, so
''' each class cannot have its own. Server points the link's port at it again, for after a test that
''' started and stopped a stand-in of its own.
''' </summary>
Public Module UsbStandIn
    Private ReadOnly Shared_ As ControllerStandIn.StandInServer = Start()

    Private Function Start() As ControllerStandIn.StandInServer
        Dim s As New ControllerStandIn.StandInServer(New ControllerStandIn.Controller("easYlite-200", 0), 0, 0)
        s.Start()
        Return s
    End Function

    Public ReadOnly Property Server As ControllerStandIn.StandInServer
        Get
            Environment.SetEnvironmentVariable("ALROVIA_USB_PORT", CStr(Shared_.UsbPort))
            Return Shared_
        End Get
    End Property
End Module
