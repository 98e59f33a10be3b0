Imports System.IO
Imports System.Windows.Forms

''' <summary>easYgen-600/1600 (002 taldaRex) through its controller class, its pages and the controller stand-in over the USB loopback.</summary>
Public Class X600Tests
    ''' <summary>Opens the page as the program does and gives its editors in the order it adds them.</summary>
    Private Shared Function OpenPage(ByVal page As Form) As List(Of UserControl.EditConfig_)
        CommonPrj.Common.fr = page
        page.Show()
        Return page.Controls.Cast(Of Control).SelectMany(Function(g) g.Controls.OfType(Of UserControl.EditConfig_)).ToList()
    End Function

    <Fact>
    Public Sub Configuration_read_reaches_the_page_and_the_pages_edit_is_written()
        Using link As New StandInLink
            ' The stand-in plays taldaRex: the controller password the write asks for (Config_1000 entry 73).
            link.Server.Controller.Holding(1073) = ControllerStandIn.Controller.Password
            link.Password = CStr(ControllerStandIn.Controller.Password)
            CommonPrj.Common.ComCmd = New CommonPrj.Common.Cmd
            Dim c As New taldaRex.taldaRex("easYgen-1600")
            ' The overspeed limit, Config_1000 entry 26, is the first value of the engine speed page.
            link.Server.Controller.Holding(1026) = 1650
            Dim overspeed As UserControl.EditConfig_ = OpenPage(New taldaRex.FrmWW_Engine_Speed)(0)
            CommonPrj.Common.ComCmd.RConfig = True
            link.RunUntilDone(c, Function() CommonPrj.Common.ComCmd.RConfig)
            Assert.Equal(1650L, overspeed.CValue)

            overspeed.CValue = 1700
            CommonPrj.Common.ComCmd.WConfig = True
            link.RunUntilDone(c, Function() CommonPrj.Common.ComCmd.WConfig)
            Assert.Equal(1700US, link.Server.Controller.Holding(1026))
            CommonPrj.Common.fr.Close()
            CommonPrj.Common.fr = Nothing
        End Using
    End Sub

    <Fact>
    Public Sub Converted_old_file_is_a_wsct_that_opens()
        Dim dir As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(dir)
        ' One five-character field per entry from character 11: entry 8 (start attempts) is 3.
        Dim text As String = "HGM6100U00" & New String(" "c, 40) & "    3" & New String(" "c, 1000)
        File.WriteAllText(Path.Combine(dir, "cfg.hgm"), text)
        ' Saving refreshes the open page's values into the configuration first, so a page is open.
        CommonPrj.Common.fr = New Form
        Assert.True(New taldaRex.taldaRex("easYgen-1600").ConvertConfigFile(Path.Combine(dir, "cfg.hgm"), text))
        CommonPrj.Common.fr.Close()

        ' A new controller starts from the defaults; opening the file shows its value on the page.
        Dim c As New taldaRex.taldaRex("easYgen-1600")
        Dim attempts As UserControl.EditConfig_ = OpenPage(New taldaRex.FrmWW_Configure_start_stop)(0)
        Assert.True(c.LoadFile(Path.Combine(dir, "cfg_1.wsct")))
        Assert.Equal(3L, attempts.CValue)
        CommonPrj.Common.fr.Close()
        CommonPrj.Common.fr = Nothing
        Directory.Delete(dir, True)
    End Sub
End Class
