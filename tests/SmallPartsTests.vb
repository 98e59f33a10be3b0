Imports System.Windows.Forms

''' <summary>easYlite-200 and WWDMODEM-3G through their controller classes and the controller stand-in over the USB loopback.</summary>
Public Class SmallPartsTests
    Implements IDisposable

    ''' <summary>One stand-in for the class: the program's USB link stays connected to it.</summary>
    Private Shared ReadOnly Server As ControllerStandIn.StandInServer = StartServer()
    Private WithEvents CloseBoxes As New Timer With {.Interval = 100}

    Private Shared Function StartServer() As ControllerStandIn.StandInServer
        Dim s As New ControllerStandIn.StandInServer(New ControllerStandIn.Controller("easYlite-200", 0), 0, 0)
        s.Start()
        Environment.SetEnvironmentVariable("ALROVIA_USB_PORT", CStr(s.UsbPort))
        Return s
    End Function

    Public Sub New()
        CommonPrj.Common.USB_Com = True
        CommonPrj.Common.Com_Err = False
        CommonPrj.Common.ModAddr = 1
        CommonPrj.Common.ProgressBar = New ToolStripProgressBar
        CloseBoxes.Enabled = True
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        CloseBoxes.Enabled = False
    End Sub

    ''' <summary>The parts report with message boxes; each is closed as soon as it shows.</summary>
    Private Sub CloseBoxes_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles CloseBoxes.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If f.Modal Then f.Close()
        Next
    End Sub

    ''' <summary>Runs the controller's cycle until the command flag drops.</summary>
    Private Sub RunUntilDone(ByVal c As CommonPrj.Common, ByVal pending As Func(Of Boolean))
        For i As Integer = 1 To 20
            If Not pending() Then Return
            c.Main_Cycle()
        Next
        Assert.False(pending())
    End Sub

    <Fact>
    Public Sub EasYlite_reads_and_writes_its_configuration()
        Dim c As New easYlite_200.easYlite_200("easYlite-200")
        Server.Controller.Holding(1001) = 5
        CommonPrj.Common.ComCmd.RConfig = True
        RunUntilDone(c, Function() CommonPrj.Common.ComCmd.RConfig)
        Dim block As CommonPrj.BigConfigBase = easYlite_200.Define_easYlite_200.BigConfig_Module
        Assert.Equal(5US, block.ConfigList(1).IndataValue)

        block.ConfigList(4).IndataValue = 3
        CommonPrj.Common.ComCmd.WConfig = True
        RunUntilDone(c, Function() CommonPrj.Common.ComCmd.WConfig)
        Assert.Equal(3US, Server.Controller.Holding(1004))
    End Sub

    <Fact>
    Public Sub Sms_number_written_on_the_page_reaches_the_modem_and_reads_back()
        Dim c As New TORDAREL.TORDAREL("WWDMODEM-3G")
        Dim page As New TORDAREL.FrmWW_SMS
        CommonPrj.Common.fr = page
        page.Show()
        Dim phone2 As TextBox = CType(page.Controls.Find("TextBox12", True)(0), TextBox)
        phone2.Text = "13800138000"
        CommonPrj.Common.ComCmd.WConfig = True
        RunUntilDone(c, Function() CommonPrj.Common.ComCmd.WConfig)
        ' Phone 2's number starts at entry 13, two characters a word, the first in the low byte.
        Assert.Equal(CUShort(AscW("3"c) << 8 Or AscW("1"c)), Server.Controller.Holding(1013))

        phone2.Text = ""
        CommonPrj.Common.ComCmd.RConfig = True
        RunUntilDone(c, Function() CommonPrj.Common.ComCmd.RConfig)
        Assert.Equal("13800138000", phone2.Text)
        page.Close()
        CommonPrj.Common.fr = Nothing
    End Sub
End Class
