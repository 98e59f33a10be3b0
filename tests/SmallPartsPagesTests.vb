''' <summary>
''' easYlite-200 and WWDMODEM-3G pages through their controller classes and the stand-in: an edit
''' made after a read outlives a dialog (under Mono a modal dialog disables the open page and
''' enables it again) and is written; the easYlite-200 Version page and the modem's status bar
''' follow the monitor registers.
''' </summary>
Public Class SmallPartsPagesTests
    ''' <summary>A modal dialog while the page is open, as the write's warning; the link closes it.</summary>
    Private Shared Sub ShowADialog()
        MsgBox("dialog")
    End Sub

    <Fact>
    Public Sub EasYlite_edit_after_a_read_survives_a_dialog_and_is_written()
        Using link As New StandInLink
            Dim c As New easYlite_200.easYlite_200("easYlite-200")
            Dim page As New easYlite_200.FrmWW_Module
            CommonPrj.Common.fr = page
            page.Show()
            link.Server.Controller.Holding(1002) = 2
            CommonPrj.Common.ComCmd.RConfig = True
            link.RunUntilDone(c, Function() CommonPrj.Common.ComCmd.RConfig)
            Dim stopBits As UserControl.EditConfig_ = page.Controls.OfType(Of UserControl.EditConfig_)().ElementAt(2)
            Assert.Equal(2L, stopBits.CValue)

            stopBits.CValue = 3
            ShowADialog()
            CommonPrj.Common.ComCmd.WConfig = True
            link.RunUntilDone(c, Function() CommonPrj.Common.ComCmd.WConfig)
            Assert.Equal(3US, link.Server.Controller.Holding(1002))
            page.Close()
            CommonPrj.Common.fr = Nothing
        End Using
    End Sub

    <Fact>
    Public Sub Sms_edit_after_a_read_survives_a_dialog_and_is_written()
        Using link As New StandInLink
            Dim c As New TORDAREL.TORDAREL("WWDMODEM-3G")
            Dim page As New TORDAREL.FrmWW_SMS
            CommonPrj.Common.fr = page
            page.Show()
            ' An SMS language of the list: the shared stand-in keeps what other parts' writes left at 1127.
            link.Server.Controller.Holding(1127) = 0
            CommonPrj.Common.ComCmd.RConfig = True
            link.RunUntilDone(c, Function() CommonPrj.Common.ComCmd.RConfig)

            Dim phone1 As TextBox = CType(page.Controls.Find("TextBox11", True)(0), TextBox)
            phone1.Text = "78"
            ShowADialog()
            CommonPrj.Common.ComCmd.WConfig = True
            link.RunUntilDone(c, Function() CommonPrj.Common.ComCmd.WConfig)
            ' Phone 1's number starts at entry 2, the first character in the low byte.
            Assert.Equal(CUShort(AscW("8"c) << 8 Or AscW("7"c)), link.Server.Controller.Holding(1002))
            page.Close()
            CommonPrj.Common.fr = Nothing
        End Using
    End Sub

    <Fact>
    Public Sub EasYlite_version_page_shows_the_monitor_registers()
        Using link As New StandInLink
            Dim c As New easYlite_200.easYlite_200("easYlite-200")
            Dim values() As UShort = {21, 3, 2024, 6, 15, 42}
            Array.Copy(values, 0, link.Server.Controller.Holding, 2000, values.Length)
            Dim page As New easYlite_200.FrmWW_Version
            CommonPrj.Common.fr = page
            page.Show()
            ' Each value label follows its name label; the page refreshes once a second.
            Dim shown As Func(Of String()) = Function() Enumerable.Range(0, values.Length).Select(Function(i) page.Controls(2 * i + 1).Text).ToArray()
            Dim t0 As Date = Now
            While shown()(5) <> "42" AndAlso (Now - t0).TotalSeconds < 5
                c.Main_Cycle()
                Application.DoEvents()
            End While
            Assert.Equal({"21", "3", "2024", "6", "15", "42"}, shown())
            page.Close()
            CommonPrj.Common.fr = Nothing
        End Using
    End Sub

    <Fact>
    Public Sub Modem_status_bar_follows_the_GSM_signal_and_RS485_registers()
        Using link As New StandInLink
            Dim c As New TORDAREL.TORDAREL("WWDMODEM-3G")
            link.Server.Controller.Holding(2000) = 20
            link.Server.Controller.Holding(2001) = 1
            CommonPrj.Common.GSMSignal = 0
            ' The main window's alarm timer shows the modem's signals while the modem is monitored.
            Dim main As AlroVia.FrmMain = Global.AlroVia.My.MyProject.Forms.FrmMain
            Dim monitored As String = AlroVia.Define.CurrentMonitorModuleName
            AlroVia.Define.CurrentMonitorModuleName = "WWDMODEM-3G"
            CommonPrj.Common.ComData_Err = False
            Dim t0 As Date = Now
            While CommonPrj.Common.GSMSignal <> 20 AndAlso (Now - t0).TotalSeconds < 5
                c.Main_Cycle()
                Application.DoEvents()
            End While
            AlroVia.Define.CurrentMonitorModuleName = monitored
            CommonPrj.Common.ComCmd.ReadMonitorData = False
            Assert.Equal(20, CommonPrj.Common.GSMSignal)
            Assert.True(CommonPrj.Common.RS485Signal)
            main.Dispose()
        End Using
    End Sub
End Class
