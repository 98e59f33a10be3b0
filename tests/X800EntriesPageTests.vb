Imports AlroVia

''' <summary>
''' The 800/700 tree nodes that have no page of their own: the shared entries page (FrmWW_Entries)
''' as the tree opens it, and the start-up picture of Configure HMI, written after the configuration
''' over USB by the program's work cycle to the controller stand-in.
''' </summary>
Public Class X800EntriesPageTests
    Implements IDisposable

    Private ReadOnly InitXml As String = IO.Path.Combine(Application.StartupPath, "init.xml")
    Private Main As FrmMain
    Private Server As ControllerStandIn.StandInServer
    Private Bar As ToolStripProgressBar

    Public Sub Dispose() Implements IDisposable.Dispose
        fr.Close()
        ' Disposing skips FormClosing, whose OK ends the process.
        If Main IsNot Nothing Then Main.Dispose()
        If TCPClient IsNot Nothing Then TCPClient.DisConnect()
        TCPClient = Nothing
        IO.File.Delete(InitXml)
        If Server IsNot Nothing Then Server.Stop()
        If Bar IsNot Nothing Then Bar.Dispose()
    End Sub

    <Fact>
    Public Sub A_node_without_a_page_of_its_own_shows_its_entries_and_keeps_an_edit()
        Dim fonts As String = IO.Path.Combine(Application.StartupPath, "fonts.h")
        If Not IO.File.Exists(fonts) Then IO.File.Copy(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "fonts.h"), fonts)
        IO.File.Delete(InitXml)
        Main = Global.AlroVia.My.MyProject.Forms.FrmMain
        Main.Show()
        IndataConfig(17) = 114
        IndataConfig(504) = 3
        Dim frequency As TreeNode = Main.TreeView1.Nodes("PARAMETER").Nodes("Configure monitoring").Nodes("MainsMonitoring").Nodes("Frequency / voltage").Nodes("MainsFrequency")
        Main.TreeView1.SelectedNode = frequency
        Dim page As FrmWW_Entries = Assert.IsType(Of FrmWW_Entries)(fr)
        Assert.Equal(114D, CType(page.Editors(17), NumericUpDown).Value)
        CType(page.Editors(17), NumericUpDown).Value = 110

        ' The function of input 1 is chosen from the model's list of input functions; its label is
        ' one text, kept in Config_string, which the write encodes into its ten entries.
        Config_string.开关量输入口1显示字符串 = "Door"
        Main.TreeView1.SelectedNode = Main.TreeView1.Nodes("PARAMETER").Nodes("Configure application")
        Assert.Equal(110US, IndataConfig(17))
        page = CType(fr, FrmWW_Entries)
        Assert.Equal(ConfigControl.Input_E(3), CType(page.Editors(504), ComboBox).Text)
        Assert.Equal("Door", page.Editors(509).Text)
        page.Editors(509).Text = "Gate"

        Main.TreeView1.SelectedNode = frequency
        Assert.Equal("Gate", Config_string.开关量输入口1显示字符串)
        Assert.Equal(110D, CType(CType(fr, FrmWW_Entries).Editors(17), NumericUpDown).Value)
    End Sub

    <Fact>
    Public Sub The_start_up_picture_taken_on_Configure_HMI_goes_out_with_the_next_write()
        Dim ctrl As New ControllerStandIn.Controller("easYgenX800", 1800, JianKongAddr)
        Server = New ControllerStandIn.StandInServer(ctrl, 0, 0)
        Server.Start()
        Environment.SetEnvironmentVariable("ALROVIA_USB_PORT", CStr(Server.UsbPort))
        Main = Global.AlroVia.My.MyProject.Forms.FrmMain
        Bar = X800JobsTests.StartState("USB", CommonPrj.Common.eComType.USB)
        ' As the program's start creates it (FrmMain Load).
        CommonPrj.Common.frm_EditPic = New CommonPrj.Frm_DownLoadPic()
        PicData_X800(0, 0) = &HA5
        PicData_X800(271, 59) = &H3C

        FrmWW_Entries.NodeKey = "Configure HMI"
        Dim page As FrmWW_Entries = Global.AlroVia.My.MyProject.Forms.FrmWW_Entries
        fr = page
        page.Show()
        ' Connected first: the start of a link clears the picture request.
        WorkNum = 0
        X800JobsTests.RunUntil(Function() RealTimeData(170) > 0 AndAlso Not ComCmd.ReadUcode, New Queue(Of String))
        Dim t As New Timer With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               If CommonPrj.Common.frm_EditPic.Visible Then CType(CommonPrj.Common.frm_EditPic.AcceptButton, Button).PerformClick()
                           End Sub
        t.Start()
        page.Button1.PerformClick()
        t.Dispose()

        ComCmd.WConfig = True
        WorkNum = 6
        X800JobsTests.RunUntil(Function() Not ComCmd.WConfig, New Queue(Of String)({CStr(ControllerStandIn.Controller.Password)}))
        Assert.Equal(CByte(&HA5), ctrl.Flash(WritePic_Addr))
        Assert.Equal(CByte(&H3C), ctrl.Flash(WritePic_Addr + 272 * 60 - 1))
        CommonPrj.Common.frm_EditPic.Dispose()
    End Sub
End Class
