Imports AlroVia

''' <summary>
''' The easYgen-800/1800/700/1700 jobs through the program's work cycle (WorkMain.HGM7200_Main, as
''' TmrMain runs it) and the controller stand-in: reading the configuration into a page, writing a
''' page's edit with the controller password, and writing display texts (Frm_Translate).
''' </summary>
Public Class X800JobsTests
    Implements IDisposable

    Private ReadOnly Ctrl As New ControllerStandIn.Controller("easYgenX800", 1800, JianKongAddr)
    Private ReadOnly Server As New ControllerStandIn.StandInServer(Ctrl, 0, 0)
    Private ReadOnly Passwords As New Queue(Of String)
    Private ReadOnly Main As Form
    Private ReadOnly Bar As ToolStripProgressBar

    Public Sub New()
        ' The main window exists before the link, as in the program (its IP box reopens a link).
        Main = Global.AlroVia.My.MyProject.Forms.FrmMain
        Server.Start()
        TCPClient = New ModbusTCP("127.0.0.1", CUShort(Server.TcpPort))
        TCPClient.Connect()
        Dim t0 As Date = Now
        While Not TCPClient.Connected AndAlso (Now - t0).TotalSeconds < 5
            Application.DoEvents()
        End While
        Bar = StartState("TCP/IP", CommonPrj.Common.eComType.TCPIP)
    End Sub

    ''' <summary>The program's state after its start for an easYgen-1800 on the given link; gives the progress bar it made.</summary>
    Friend Shared Function StartState(ByVal port As String, ByVal style As CommonPrj.Common.eComType) As ToolStripProgressBar
        InitValue(0) = "easYgen-1800"
        InitValue(1) = "1"
        InitValue(2) = port
        ComStyle = style
        USB_Com = (style = CommonPrj.Common.eComType.USB)
        Com_Err = False
        ComCmd = Nothing
        InputPassword = 65535
        ReadWriteFlag = False
        ReDim IndataConfig(2704)
        ReDim ModConfig(2704)
        ReDim RealTimeData(265)
        CommonPrj.Common.ProgressBar = New ToolStripProgressBar
        Return CommonPrj.Common.ProgressBar
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        fr.Close()
        TCPClient.DisConnect()
        TCPClient = Nothing
        Server.Stop()
        Main.Dispose()
        Bar.Dispose()
    End Sub

    Private Sub RunUntil(ByVal done As Func(Of Boolean))
        RunUntil(done, Passwords)
    End Sub

    ''' <summary>
    ''' Runs the work cycle until done() holds. The password dialog gets the next of passwords (then
    ''' Cancel when it stays open); message boxes are closed.
    ''' </summary>
    Friend Shared Sub RunUntil(ByVal done As Func(Of Boolean), ByVal passwords As Queue(Of String))
        Dim t As New Timer With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                   If Not f.Visible Then Continue For
                                   If TypeOf f Is CommonPrj.InPW Then
                                       f.Controls("TextBox1").Text = If(passwords.Count > 0, passwords.Dequeue(), "")
                                       CType(f.AcceptButton, Button).PerformClick()
                                       If f.DialogResult = DialogResult.None Then CType(f.CancelButton, Button).PerformClick()
                                   ElseIf f.Modal AndAlso f.DialogResult = DialogResult.None Then
                                       f.Close()
                                   End If
                               Next
                           End Sub
        t.Start()
        For i As Integer = 1 To 40
            If done() Then Exit For
            HGM7200_Main()
        Next
        t.Dispose()
        Assert.True(done())
    End Sub

    ''' <summary>From a fresh link to the read-configuration prompt, and its OK (FrmMain TmrMain_Tick).</summary>
    Private Sub ConnectAndRead(ByVal page As Form)
        Connect(page)
        ComCmd.RConfig = True
        WorkNum = 5
        RunUntil(Function() Not ComCmd.RConfig)
    End Sub

    <Fact>
    Public Sub Read_configuration_shows_the_controller_values_on_the_open_page()
        Ctrl.Holding(1301) = 6
        Ctrl.Holding(1302) = 415
        Dim page As FrmWW_Generator = Global.AlroVia.My.MyProject.Forms.FrmWW_Generator
        ConnectAndRead(page)
        Assert.Equal(415US, IndataConfig(79))
        Assert.Equal(6L, page.EditConfig_1.CValue)
        Assert.Equal(415L, page.EditConfig_2.CValue)
    End Sub

    <Fact>
    Public Sub Write_configuration_sends_a_page_edit_only_after_the_controller_password()
        Dim page As FrmWW_Generator = Global.AlroVia.My.MyProject.Forms.FrmWW_Generator
        ConnectAndRead(page)
        page.EditConfig_1.CValue = 8
        Passwords.Enqueue("1111")
        ComCmd.WConfig = True
        WorkNum = 6
        RunUntil(Function() Not ComCmd.WConfig)
        Assert.Equal(0US, Ctrl.Holding(1301))

        Passwords.Enqueue(CStr(ControllerStandIn.Controller.Password))
        ComCmd.WConfig = True
        WorkNum = 6
        RunUntil(Function() Not ComCmd.WConfig)
        Assert.Equal(8US, Ctrl.Holding(1301))
    End Sub

    <Fact>
    Public Sub A_display_text_shorter_than_one_frame_is_written_over_USB()
        Dim usb As ControllerStandIn.StandInServer = UsbStandIn.Server
        ComStyle = CommonPrj.Common.eComType.USB
        USB_Com = True
        RealTimeData(170) = 1800
        ComCmd.ReadUcode = False
        Dim page As Frm_Translate = Global.AlroVia.My.MyProject.Forms.Frm_Translate
        fr = page
        page.Show()
        page.DataGridView1.Rows.Add("Stop")
        page.Button2.PerformClick()
        WorkNum = 13
        RunUntil(Function() Not ComCmd.WriteLangString)
        ' Only the written-completely path clears the flag that Button2 set.
        Assert.False(ReturnFlag)
    End Sub
    ''' <summary>Connects the page as the tree opens it and runs the cycle past the first monitor read.</summary>
    Private Sub Connect(ByVal page As Form)
        fr = page
        page.Show()
        WorkNum = 0
        RunUntil(Function() RealTimeData(170) > 0 AndAlso Not ComCmd.ReadUcode)
    End Sub

    <Fact>
    Public Sub Remote_control_key_sets_its_coil_and_the_LCD_mirror_shows_the_display_in_the_font_code()
        ' One font character, 中, at position 0; the display holds "A", then a lead byte 250 and
        ' position 0, then a space.
        Ctrl.Holding(ChineseUcode_Addr) = 1
        Ctrl.Holding(ChineseUcode_Addr + 4) = AscW("中"c)
        Ctrl.Holding(500) = &H41FA
        Ctrl.Holding(501) = &H20
        Dim page As FrmWW_RemoteControl = Global.AlroVia.My.MyProject.Forms.FrmWW_RemoteControl
        Connect(page)
        RunUntil(Function() LCD_Buffer(1) = 250)
        Assert.StartsWith("A中 ", page.LcdLine(0))

        page.Keys(1).PerformClick()
        RunUntil(Function() ComCmd.RemoteControl = 0)
        Assert.True(Ctrl.Coils(1))
        Assert.False(Ctrl.Coils(0))
    End Sub

    <Fact>
    Public Sub Generator_status_names_the_status_bits_the_controller_sets()
        AlarmName(False)
        Ctrl.Holding(0) = &H202  ' common shutdown alarm (bit 1), system in auto mode (bit 9)
        Dim page As FrmWW_GenStatus = Global.AlroVia.My.MyProject.Forms.FrmWW_GenStatus
        Connect(page)
        page.ShowValues()
        Assert.Equal({GetActionName(1), GetActionName(9)}, page.DataGridView1.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(0).Value)).ToArray())
    End Sub

    <Fact>
    Public Sub Miscellaneous_monitor_reads_the_input_labels_and_shows_each_input_state()
        ' Input 2 has no function (0) and the label "Door", stored as the controller stores labels.
        Ctrl.Holding(2520) = &H6F44
        Ctrl.Holding(2521) = &H726F
        For k As Integer = 2522 To 2529
            Ctrl.Holding(k) = &H2020
        Next
        Ctrl.Holding(35) = &H4  ' input 2 active (JianKong36: input n at bit n)
        Dim page As FrmWW_Miscellaneous_Monitor = Global.AlroVia.My.MyProject.Forms.FrmWW_Miscellaneous_Monitor
        Connect(page)
        RunUntil(Function() Not ComCmd.ReadMonitorData)
        page.ShowValues()
        Assert.Equal("Door", page.DataGridView1(1, 1).Value)
        Assert.Equal("ON", page.DataGridView1(2, 1).Value)
        Assert.Equal("OFF", page.DataGridView1(2, 0).Value)
    End Sub
End Class
