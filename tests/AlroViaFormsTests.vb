Imports AlroVia

''' <summary>
''' 006's pages and dialogs through their own jobs: each page sets its command, the work cycle
''' (WorkMain) runs the step against the controller stand-in over Modbus TCP, and the page shows
''' what the stand-in holds.
''' </summary>
Public Class AlroViaFormsTests
    Implements IDisposable

    Private ReadOnly Ctrl As New ControllerStandIn.Controller("easYgenX800", 1800, JianKongAddr)
    Private ReadOnly Server As New ControllerStandIn.StandInServer(Ctrl, 0, 0)
    Private ReadOnly Main As Form
    Private ReadOnly Bar As New ToolStripProgressBar

    Public Sub New()
        ' The work cycle shows its progress on the main window, which is made before the link, as
        ' in the program.
        Main = Global.AlroVia.My.MyProject.Forms.FrmMain
        Server.Start()
        TCPClient = New ModbusTCP("127.0.0.1", CUShort(Server.TcpPort))
        TCPClient.Connect()
        Dim t0 As Date = Now
        ' The connect may complete only while messages run on this thread, so they are pumped for
        ' up to 5 s; if it never connects, the loop just ends.
        While Not TCPClient.Connected AndAlso (Now - t0).TotalSeconds < 5
            Application.DoEvents()
        End While
        ' These shared settings take the place of what the program's start would set: a TCP/IP
        ' link, no error, model easYgen-1800 and English. HGM7200_Main and the pages read them.
        ComStyle = CommonPrj.Common.eComType.TCPIP
        Com_Err = False
        InitValue(0) = "easYgen-1800"
        InitValue(1) = "1"
        InitValue(2) = "TCP/IP"
        CommonPrj.Common.Language = CommonPrj.Common._Language.en_US
        ComCmd = Nothing
        InputPassword = 65535
        CommonPrj.Common.ProgressBar = Bar
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        TCPClient.DisConnect()
        TCPClient = Nothing
        Server.Stop()
        Main.Dispose()
        Bar.Dispose()
    End Sub

    ''' <summary>
    ''' Until it is disposed, the password dialog gets password; it and the message boxes are closed.
    ''' </summary>
    Private Shared Function AnswerDialogs(Optional ByVal password As String = Nothing) As Timer
        ' A Windows Forms timer ticks on the UI thread only while a message loop runs, so its
        ' ticks come inside the modal dialogs a step opens.
        Dim t As New Timer With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               ' OpenForms is copied to a list first, because closing a form
                               ' inside the loop would change the collection being walked.
                               For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                   If TypeOf f Is CommonPrj.InPW Then
                                       f.Controls("TextBox1").Text = password
                                       CType(f.AcceptButton, Button).PerformClick()
                                   End If
                                   ' A modal form still without a result, such as a message box,
                                   ' is closed so the call that showed it can return.
                                   If f.Modal AndAlso f.DialogResult = DialogResult.None Then f.Close()
                               Next
                           End Sub
        t.Start()
        Return t
    End Function

    ''' <summary>Runs one step of the work cycle, with the dialogs answered as AnswerDialogs does.</summary>
    Private Shared Sub RunStep(ByVal stepNum As Byte, Optional ByVal password As String = Nothing)
        Dim t As Timer = AnswerDialogs(password)
        ' WorkNum is set one below the step, so RunStep(8) leaves 7 there for HGM7200_Main.
        WorkNum = stepNum - 1
        HGM7200_Main()
        t.Dispose()
    End Sub

    ''' <summary>Event record k: event code (0 manual start, 1 manual stop) at 2024-05-(k+1) 12:34:56.</summary>
    Private Sub PutEvent(ByVal k As Integer, ByVal code As UShort)
        ' Records lie 30 registers apart from 10002, two bytes per register with the high byte
        ' first. For k = 1 this writes 1 at 10032, 24<<8|5 = 6149 at 10033, 2<<8|12 = 524 at 10034
        ' and 34<<8|56 = 8760 at 10035.
        Ctrl.Holding(10002 + 30 * k) = code
        Ctrl.Holding(10003 + 30 * k) = CUShort(24 << 8 Or 5)
        Ctrl.Holding(10004 + 30 * k) = CUShort((k + 1) << 8 Or 12)
        Ctrl.Holding(10005 + 30 * k) = CUShort(34 << 8 Or 56)
    End Sub

    <Fact>
    Public Sub Event_log_shows_the_controller_records_and_clears_them()
        ' Register 10000 holds the record count; after the clear in step 9 it must read 0.
        Ctrl.Holding(10000) = 2
        PutEvent(0, 0)
        PutEvent(1, 1)
        Dim page As FrmWW_Event_More = Global.AlroVia.My.MyProject.Forms.FrmWW_Event_More
        page.Show()
        page.Button1.PerformClick()
        RunStep(8)
        Assert.Equal(2, page.DataGridView1.Rows.Count)
        ' Row 0 holds record 1 (code 1, day 2), so the newer record is listed first.
        Assert.Equal("Manual stop", page.DataGridView1(1, 0).Value)
        Assert.Equal("2024-05-02", page.DataGridView1(2, 0).Value)
        page.Button2.PerformClick()
        RunStep(9)
        Assert.Equal(0, Ctrl.Holding(10000))
        Assert.Equal(0, page.DataGridView1.Rows.Count)
        page.Close()
    End Sub

    <Fact>
    Public Sub SD_card_read_gives_the_controller_records()
        ' Register 9996 is the card's record count, which the first step 2 shows in Label1.
        Ctrl.Holding(9996) = 2
        For k As Integer = 0 To 1
            Dim rec(29) As UShort
            rec(0) = CUShort(k)
            rec(1) = CUShort(24 << 8 Or 6)
            ' Word 4 gets a distinct 400 + k so the rows can be told apart.
            rec(4) = CUShort(400 + k)
            Ctrl.SdRecords.Add(rec)
        Next
        Dim page As FrmWW_SDCard = Global.AlroVia.My.MyProject.Forms.FrmWW_SDCard
        page.Show()
        RunStep(2)
        Assert.Equal("2", page.Label1.Text)
        page.NumericUpDown2.Value = 2
        page.Button1.PerformClick()
        RunStep(2)
        Assert.Equal(2, page.DataGridView1.Rows.Count)
        Assert.Equal("Manual stop", page.DataGridView1(1, 0).Value)
        ' Row 0 shows 401 and Manual stop, that is record 1, so the last record comes first.
        Assert.Equal("401", page.DataGridView1(4, 0).Value)
        Assert.Equal("400", page.DataGridView1(4, 1).Value)
        page.Close()
    End Sub

    <Fact>
    Public Sub SD_card_not_ready_shows_its_state_and_offers_no_read()
        Dim page As FrmWW_SDCard = Global.AlroVia.My.MyProject.Forms.FrmWW_SDCard
        page.Show()
        RunStep(2)
        Assert.True(page.Button1.Enabled)
        ' A 1 at JianKongAddr + 98 makes the next step show SDState_E(1) and disable the read
        ' button.
        Ctrl.Holding(JianKongAddr + 98) = 1
        RunStep(2)
        Assert.Equal(SDState_E(1), page.Label1.Text)
        Assert.False(page.Button1.Enabled)
        page.Close()
    End Sub

    <Fact>
    Public Sub Calibration_reaches_the_controller_only_after_its_password()
        Dim page As FrmWW_Calibrate_VoltCurrent = Global.AlroVia.My.MyProject.Forms.FrmWW_Calibrate_VoltCurrent
        page.Show()
        RunStep(10)
        Dim t0 As Date = Now
        ' The grid may fill only once queued messages run, so they are pumped until a row appears
        ' or 5 s pass.
        While page.DataGridView1.Rows.Count = 0 AndAlso (Now - t0).TotalSeconds < 5
            Application.DoEvents()
        End While
        page.DataGridView1(2, 0).Value = "123"
        page.Button1.PerformClick()
        RunStep(11, "4321")
        Assert.Equal(0, Ctrl.Holding(CompanyJZAddr + 1))
        page.DataGridView1(2, 0).Value = "123"
        page.Button1.PerformClick()
        RunStep(11, CStr(ControllerStandIn.Controller.Password))
        Assert.Equal(123, Ctrl.Holding(CompanyJZAddr + 1))
        page.Close()
    End Sub

    <Fact>
    Public Sub Curve_point_edited_in_the_curve_dialog_reaches_the_configuration()
        ' ReDim gives a zeroed configuration of 2705 entries, indices 0 to 2704, so only the
        ' values set here are nonzero.
        ReDim IndataConfig(2704)
        IndataConfig(328) = 2
        IndataConfig(329) = 1
        AnalogInputNum = 2
        SetCurrentControl()
        Dim page As FrmWW_Sensor1_3 = Global.AlroVia.My.MyProject.Forms.FrmWW_Sensor1_3
        page.Show()
        ' Button1 shows Frm_curve modally and blocks, so this timer edits the dialog from inside
        ' its loop. It stops at the first tick that finds the dialog visible, so the edit happens
        ' once.
        Dim t As New Timer With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               Dim dlg As Frm_curve = Global.AlroVia.My.MyProject.Forms.Frm_curve
                               If Not dlg.Visible Then Exit Sub
                               t.Stop()
                               dlg.DataGridView1(1, 2).Value = "-40"
                               dlg.Button1.PerformClick()
                           End Sub
        t.Start()
        page.Button1.PerformClick()
        t.Dispose()
        ' -40 is stored as its 16-bit two's complement, 65536 - 40 = 65496, at register 328 + 17 +
        ' 8 + 2 = 355.
        Assert.Equal(CUShort(65536 - 40), IndataConfig(328 + 17 + 8 + 2))
        page.Close()
    End Sub

    <Fact>
    Public Sub Output_page_with_a_stored_type_past_its_list_keeps_it_and_saves_the_other_outputs()
        ReDim IndataConfig(2704)
        IndataConfig(1557) = 2
        ' A type of 9 lies past the entries of the page's type list, which is the case under test.
        IndataConfig(1557 + Mod_ComProtocol.Config_EXPOutput.开关量输出口1有效类型) = 9
        SetCurrentControl()
        Dim t As Timer = AnswerDialogs()
        Dim page As FrmWW_EXPOutput = Global.AlroVia.My.MyProject.Forms.FrmWW_EXPOutput
        page.Show()
        t.Dispose()
        ' Choosing index 1 and closing the page must set the output's setting to 1 while the
        ' stored type 9 stays.
        page.ComboBox2.SelectedIndex = 1
        page.Close()
        Assert.Equal(9US, IndataConfig(1557 + Mod_ComProtocol.Config_EXPOutput.开关量输出口1有效类型))
        Assert.Equal(1US, IndataConfig(1557 + Mod_ComProtocol.Config_EXPOutput.开关量输出口1设置))
    End Sub

    <Theory>
    <InlineData("easYgen-1800")>
    <InlineData("easYgen-1700")>
    Public Sub Configuration_printout_gives_each_input_and_output_setting_once_in_register_order(ByVal model As String)
        InitValue(0) = model
        ReDim IndataConfig(2704)
        SetCurrentControl()
        Fun_Name_init()
        fr = New Form
        Dim file As String = IO.Path.Combine(Application.StartupPath, "PrintConfigHGM7XXXTemp.hgm")
        Dim t As Timer = AnswerDialogs()
        If model = "easYgen-1800" Then easYgenX800.PrintConfig() Else easYgenX700.PrintConfig()
        t.Dispose()
        ' The preview, closed at once, can leave its reader of the file open, and the next print
        ' rewrites that file.
        Dim reader As Reflection.FieldInfo = If(model = "easYgen-1800", GetType(easYgenX800), GetType(easYgenX700)).GetField("streamToPrint", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static)
        ' The private shared streamToPrint is read by reflection; ?. skips Close when it is
        ' Nothing.
        CType(reader.GetValue(Nothing), IO.StreamReader)?.Close()
        Dim names As List(Of String) = IO.File.ReadAllLines(file).Select(Function(l) Trim(Split(l, "=")(0))).ToList()
        Dim regs As New List(Of Integer)
        ' n runs 504, 519 … 594, seven blocks. Each block gives four registers except 594, which
        ' gives two, so 26. Then 684 to 695 add 12, for 38 in all.
        For n As Integer = 504 To 594 Step 15
            regs.AddRange(If(n = 594, {n, n + 1}, {n, n + 1, n + 2, n + 3}))
        Next
        regs.AddRange(Enumerable.Range(684, 12))
        Dim at As Integer = names.IndexOf(Trim(GetName(504)))
        ' Starting at the name of register 504, blank and --- lines are skipped. The next 38 names
        ' must equal GetName in register order, so a missing, doubled or moved entry fails.
        Assert.Equal(regs.Select(Function(r) Trim(GetName(r))), names.Skip(at).Where(Function(s) s <> "" AndAlso Not s.StartsWith("---")).Take(regs.Count))
        Assert.Contains("Pressure Sensor upper limit warn enable", names)
    End Sub
End Class
