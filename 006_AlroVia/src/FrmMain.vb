' Main window of a tool that configures and monitors controllers over serial, USB or TCP/IP. At
' load it reads the saved settings, fills the port and address lists, creates a controller object
' for the configured model and applies the saved language. Closing the window saves the settings.
' From then on a UI timer drives all communication: each tick may reopen the port, now and then
' re-identifies the connected module, runs the cycle for the module it found and refreshes the
' connection status, the buttons and the alarm banner. The port menu and the port combo box hold
' the same items in the same order, so the code uses their indexes interchangeably.
Imports CommonPrj.Common
Imports CommonPrj.PicDataArr

Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form

    Private LFlag As Boolean
    ''' <summary>
    ''' Counts timer ticks between periodic re-identifications of the module in TmrMain_Tick. It is
    ''' reset to 0 each time that path calls ReadMoudleInfo.
    ''' </summary>
    Private sumCount As Integer
    Friend WithEvents 端口UToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 读取配置RToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 写入配置WToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 中文ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 英文ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TmrMain As System.Windows.Forms.Timer
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel6 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripProgressBar1 As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents TreeView1 As System.Windows.Forms.TreeView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents ToolStripButton9 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton8 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripLabel3 As System.Windows.Forms.ToolStripLabel
    ''' <summary>
    ''' Module address selector. Load fills it with 1 to 254, and a typed value is forced back into
    ''' that range.
    ''' </summary>
    Friend WithEvents ToolStripTextBox3 As System.Windows.Forms.ToolStripComboBox
    ''' <summary>
    ''' Port selector. Its items mirror the port menu's drop-down in the same order, and the
    ''' handlers below rely on that.
    ''' </summary>
    Friend WithEvents ToolStripSplitButton1 As System.Windows.Forms.ToolStripComboBox

    ''' <summary>
    ''' SaveConfig runs before the prompt, so settings are written even when the user then cancels.
    ''' Ok ends the whole process with End. Cancel keeps the form open. Any other result leaves
    ''' e.Cancel as it was passed in, and the close goes ahead.
    ''' </summary>
    Sub FrmMain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Common.SaveConfig()
        Dim result As MsgBoxResult = MyMsgBox(Info(ParaSet.info_Text.提示), Info(ParaSet.info_Text.退出), MsgBoxStyle.Information, 240, "")
        If result = MsgBoxResult.Ok Then
            e.Cancel = False
            End
        End If
        If result = MsgBoxResult.Cancel Then
            e.Cancel = True
        End If
    End Sub
    Private Sub FrmMain_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Acts only while the PLC page is the active page; fr is compared to it by reference.
        If fr IsNot Frm_PLC Then
            Exit Sub
        End If
        ' Delete or Backspace removes the selected condition element and the selected output
        ' element, whichever exist. Each reference is then cleared so that a repeated key press
        ' does not act on an element already removed.
        If e.KeyValue = Keys.Delete Or e.KeyValue = Keys.Back Then
            If PLC_Condition_Node.CurrentNode IsNot Nothing Then
                PLC_Condition_Node.CurrentNode.DeleteMyself()
                PLC_Condition_Node.CurrentNode = Nothing
            End If
            If PLC_OUT_Node.CurrentOUT IsNot Nothing Then
                PLC_OUT_Node.CurrentOUT.DeleteMyself()
                PLC_OUT_Node.CurrentOUT = Nothing
            End If
        End If
    End Sub
    Private Sub FrmMain_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' The two models tested here never get the calibration branch.
        If InitValue(0) = "WWDMODEM-3G" Or InitValue(0) = "easYlite-200" Then Exit Sub
        ' Ctrl+J and Ctrl+Z arrive as the control characters 10 and 26. For example, Ctrl+J then
        ' Ctrl+Z builds KeyName "J" and then "JZ", which toggles the branch. Any other character
        ' clears KeyName.
        If e.KeyChar = ChrW(10) Then
            KeyName = KeyName & "J"
        ElseIf e.KeyChar = ChrW(26) Then
            KeyName = KeyName & "Z"
        Else
            KeyName = ""
        End If
        If KeyName = "JZ" Then
            Select Case InitValue(0)
                ' These four models have three root nodes by default, so the calibration node sits
                ' at index 3; other models have two, so it sits at index 2. Removal goes by index,
                ' so it relies on the calibration node being the only root added after the default
                ' ones.
                Case "easYgen-800", "easYgen-1800", "easYgen-700", "easYgen-1700"
                    ' A root past the default set means calibration is shown: it is removed and
                    ' the selection moves to node 1. Otherwise the node keyed "Module calibrate"
                    ' is added with text in the current language.
                    If TreeView1.Nodes.Count > 3 Then
                        TreeView1.Nodes(3).Remove()
                        TreeView1.SelectedNode = TreeView1.Nodes(1)
                    Else
                        If InitValue(1) = Common.LList.CN Then
                            TreeView1.Nodes.Add("Module calibrate", "模块校准")
                            TreeView1.Nodes.Item("Module calibrate").Nodes.Add("Data calibrate", "数据校准")
                        ElseIf InitValue(1) = Common.LList.TCN Then
                            TreeView1.Nodes.Add("Module calibrate", "模塊校准")
                            TreeView1.Nodes.Item("Module calibrate").Nodes.Add("Data calibrate", "數據校准")
                        Else
                            TreeView1.Nodes.Add("Module calibrate", "Module calibrate")
                            TreeView1.Nodes.Item("Module calibrate").Nodes.Add("Data calibrate", "Data calibrate")
                        End If
                        ' Selecting the new child opens its page straight away.
                        TreeView1.SelectedNode = TreeView1.Nodes(3).Nodes(0)
                    End If
                Case Else
                    If TreeView1.Nodes.Count > 2 Then
                        TreeView1.Nodes(2).Remove()
                        TreeView1.SelectedNode = TreeView1.Nodes(1)
                    Else
                        If InitValue(1) = Common.LList.CN Then
                            TreeView1.Nodes.Add("Module calibrate", "模块校准")
                            TreeView1.Nodes.Item("Module calibrate").Nodes.Add("Data calibrate", "数据校准")
                        ElseIf InitValue(1) = Common.LList.TCN Then
                            TreeView1.Nodes.Add("Module calibrate", "模塊校准")
                            TreeView1.Nodes.Item("Module calibrate").Nodes.Add("Data calibrate", "數據校准")
                        Else
                            TreeView1.Nodes.Add("Module calibrate", "Module calibrate")
                            TreeView1.Nodes.Item("Module calibrate").Nodes.Add("Data calibrate", "Data calibrate")
                        End If
                        TreeView1.SelectedNode = TreeView1.Nodes(2).Nodes(0)
                    End If
            End Select
            ' Cleared after a toggle, so another Ctrl+Z alone does not toggle again; a fresh
            ' Ctrl+J is needed first.
            KeyName = ""
        End If
    End Sub
    Private Sub FrmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        BuildID = "1"
        Dim _SoftVersion As System.Version = New System.Version(System.Windows.Forms.Application.ProductVersion)
        Soft_Version = _SoftVersion.Major & "." & _SoftVersion.Minor & "." & _SoftVersion.Build
        Soft_Version = Soft_Version & "." & _SoftVersion.Revision
        ' Must run before anything below reads InitValue or BaudrateIndex. InitValue(0) holds the
        ' model name, (1) the language and (2) the last port used.
        Common.ReadInitValue()

        TCB_Baudrate.SelectedIndex = Common.BaudrateIndex
        ' The baud rate comes from the combo's text. The same port object is then handed to the
        ' common project, so both sides use one port.
        COM.BaudRate = CInt(Val(CType(TCB_Baudrate, System.Windows.Forms.ToolStripControlHost).Text))
        CommonPrj.Common.COM = COM
        FrmSelectCurve = New CommonPrj.frm_SelectCurve()
        Dim i As Integer = 0
        ' Offers the addresses 1 to 254.
        For i = 1 To 254
            Me.ToolStripTextBox3.BeginUpdate()
            Me.ToolStripTextBox3.Items.Add(i)
            Me.ToolStripTextBox3.EndUpdate()
        Next
        ' Publishes this form, the top label and the progress bar through shared fields so other
        ' modules can update them.
        Frm_MDI = Me
        TopLable = Label1
        CommonPrj.Common.ProgressBar = ToolStripProgressBar1
        打开dat文件ToolStripMenuItem.Visible = False
        系统工具TToolStripMenuItem.Visible = False
        打印PToolStripMenuItem.Visible = False
        ' Every optional menu item is hidden first and shown again below only for the models that
        ' use it.
        ToolStripMenuItem2.Visible = False
        ' Six models get their own controller object here. For any other model the tools menu
        ' stays visible, and two models also show the .dat file item.
        Select Case InitValue(0)
            Case "easYgen-600"
                CurrentContr = New taldaRex.taldaRex(InitValue(0), True)
            Case "easYgen-1600"
                CurrentContr = New taldaRex.taldaRex(InitValue(0), True)
            Case "easYgen-1400", "easYgen-400"
                CurrentContr = New easYgenX400.easYgenX400(InitValue(0), True)
            Case "WWDMODEM-3G"
                CurrentContr = New TORDAREL.TORDAREL(InitValue(0), True)
            Case "easYlite-200"
                CurrentContr = New easYlite_200.easYlite_200(InitValue(0), True)
            Case Else
                系统工具TToolStripMenuItem.Visible = True
                If InitValue(0) = "HGM9610" Or InitValue(0) = "HGM9620" Then
                    打开dat文件ToolStripMenuItem.Visible = True
                End If
        End Select
        HGM7200MainF.Works()
        ComCheck()
        Display_MenuTypeName(InitValue(0))
        ' PerformClick runs the language item's Click handler, so startup goes through the same
        ' language switch as a user's click.
        If InitValue(1) = Common.LList.CN Then
            中文ToolStripMenuItem.PerformClick()
        ElseIf InitValue(1) = Common.LList.TCN Then
            繁体中文ToolStripMenuItem.PerformClick()
        Else
            英文ToolStripMenuItem.PerformClick()
        End If
        ' Set only after the language has been applied.
        LFlag = True
        TreeView1.Nodes.Item(0).Expand()
        ' Windows selects the first node when the tree takes the focus and so opens its page; Mono
        ' does not, and a read would then show the empty placeholder page as a window of its own.
        TreeView1.SelectedNode = TreeView1.Nodes.Item(0)
        Me.WindowState = FormWindowState.Maximized
        ' The IP box goes at x 360 for both Chinese languages and at 400 otherwise. The port
        ' handler applies the same values when TCP/IP is chosen.
        If InitValue(1) = Common.LList.CN Or InitValue(1) = Common.LList.TCN Then
            IpAddr1.Left = 360
        Else
            IpAddr1.Left = 400
        End If
        IpAddr1.Top = 26
        frm_EditPic = New CommonPrj.Frm_DownLoadPic()
        ' Loads the three working picture arrays from their initial tables.
        CopyArr(InitPicData_1600, PicData)
        CopyArr(InitPicData_1800, PicData_X800)
        CopyArr(InitPicData_1700, PicData_X700)
        Select Case InitValue(0)
            Case "easYgen-1400", "easYgen-400"
                打印PToolStripMenuItem.Visible = True
                ToolStripMenuItem2.Visible = True
        End Select
    End Sub
    Private Sub ToolStripTextBox3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripTextBox3.SelectedIndexChanged
        ModAddr = ToolStripTextBox3.Text
        CommonPrj.Common.ModAddr = ModAddr
    End Sub
    Private Sub ToolStripTextBox3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripTextBox3.TextChanged
        ' Clamps to 1..254, and anything out of range becomes 1. For example, "300" gives 1, "0"
        ' or "abc" (Val 0) gives 1, "12" gives 12, and "12.7" gives 13 when converted to Byte.
        ModAddr = CType(IIf(Val(ToolStripTextBox3.Text) > 254 Or Val(ToolStripTextBox3.Text) < 1, 1, Val(ToolStripTextBox3.Text)), Byte)
        ' Writing the text back raises TextChanged again. The second pass finds the text matching
        ' and stops there.
        If Not ToolStripTextBox3.Text = CStr(ModAddr) Then
            ToolStripTextBox3.Text = ModAddr
        End If
        '设置模块地址
        CommonPrj.Common.ModAddr = ModAddr
    End Sub

    ''' <summary>
    ''' Rebuilds both port lists and selects a port.
    ''' </summary>
    Sub ComCheck()
        ' Any failing step is skipped and the next line runs, so a selection that cannot be made
        ' does not stop the rest.
        On Error Resume Next
        Dim i As Byte
        端口UToolStripMenuItem.DropDownItems.Clear()
        ' Both lists are cleared and refilled in the same order: TCP/IP (two models only), then
        ' USB, then the serial ports.
        ToolStripSplitButton1.Items.Clear()
        '搜索可用的串口
        If InitValue(0) = "easYgen-800" Or InitValue(0) = "easYgen-1800" Then
            端口UToolStripMenuItem.DropDownItems.Add("TCP/IP")
            ToolStripSplitButton1.Items.Add("TCP/IP")
        End If
        端口UToolStripMenuItem.DropDownItems.Add("USB")
        ToolStripSplitButton1.Items.Add("USB")
        ' The two models excluded here offer USB only.
        If InitValue(0) <> "WWDMODEM-3G" And InitValue(0) <> "easYlite-200" Then
            ToolStripSplitButton1.Items.AddRange(IO.Ports.SerialPort.GetPortNames())
            For i = 0 To IO.Ports.SerialPort.GetPortNames.GetLongLength(0) - 1
                端口UToolStripMenuItem.DropDownItems.Add(IO.Ports.SerialPort.GetPortNames()(i))
            Next
        End If
        If ToolStripSplitButton1.Items.Count > 0 Then
            ' Without a saved port, the first item is taken. With one that is no longer present,
            ' for example a saved "COM3" that has disappeared, SelectedItem stays Nothing and
            ' index 0 is used. Changing the selection raises
            ' ToolStripSplitButton1_SelectedIndexChanged, which opens the port.
            If Len(InitValue(2)) = 0 Then
                ToolStripSplitButton1.SelectedIndex = 0
                端口UToolStripMenuItem.DropDownItems.Item(0).Select()
            Else
                ToolStripSplitButton1.SelectedItem = InitValue(2)
                If ToolStripSplitButton1.SelectedItem Is Nothing Then
                    ToolStripSplitButton1.SelectedIndex = 0
                End If
            End If

            ' Unless ComStyle is USB, the error flag is cleared and the port is opened once more
            ' here.
            If Not ComStyle = CommonPrj.Common.eComType.USB Then
                CommonPrj.Common.Com_Err = False
                OpenCom()
            End If

        End If
    End Sub

    Private Sub 端口UToolStripMenuItem_DropDownItemClicked_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 端口UToolStripMenuItem.DropDownItemClicked
        Dim i As Byte
        ' Maps the menu item the user clicked to the combo entry at the same index; this relies on
        ' the two lists matching in order.
        For i = 0 To 端口UToolStripMenuItem.DropDownItems.Count - 1
            If 端口UToolStripMenuItem.DropDownItems(i).Selected Then
                ToolStripSplitButton1.SelectedIndex = i
                Exit For
            End If
        Next
    End Sub
    ''' <summary>
    ''' Highlights the menu entry that matches the combo's current port.
    ''' </summary>
    Private Sub 端口UToolStripMenuItem_DropDownOpening(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 端口UToolStripMenuItem.DropDownOpening
        端口UToolStripMenuItem.DropDownItems.Item(ToolStripSplitButton1.SelectedIndex).Select()
    End Sub
    Private Sub TCB_Baudrate_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TCB_Baudrate.SelectedIndexChanged
        ' Val reads the leading number of the chosen rate's text.
        COM.BaudRate = CType(Val(TCB_Baudrate.Text), Integer)
    End Sub
    Private Sub ToolStripSplitButton1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripSplitButton1.SelectedIndexChanged
        ' Stores the chosen port name so that the next ComCheck selects it again.
        InitValue(2) = ToolStripSplitButton1.Text
        ' USB needs neither baud rate nor address. TCP/IP shows the IP box instead. Every serial
        ' port shows baud rate and address.
        Select Case InitValue(2)
            Case "USB"
                TCB_Baudrate.Visible = False
                ToolStripLabel3.Visible = False
                ToolStripTextBox3.Visible = False
                ToolStripLabel1.Visible = False
                IpAddr1.Visible = False
            Case "TCP/IP"
                TCB_Baudrate.Visible = False
                ToolStripLabel3.Visible = False
                ToolStripTextBox3.Visible = False
                If InitValue(1) = Common.LList.CN Or InitValue(1) = Common.LList.TCN Then
                    IpAddr1.Left = 360
                Else
                    IpAddr1.Left = 400
                End If
                IpAddr1.Top = 26
                ToolStripLabel1.Visible = True
                IpAddr1.Visible = True
            Case Else
                TCB_Baudrate.Visible = True
                ToolStripLabel3.Visible = True
                ToolStripTextBox3.Visible = True
                ToolStripLabel1.Visible = False
                IpAddr1.Visible = False
        End Select
        ' Reopens communication with the new choice.
        OpenCom()
    End Sub
    Private Sub TmrMain_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TmrMain.Tick
        Try
            ' While the warning form is shown, the tick does nothing. Exit Sub still passes
            ' through Finally, which only restarts a timer that is already running.
            If warnFrmShow Then Exit Sub
            ' The timer is stopped for the whole tick and Finally restarts it. A tick that waits
            ' on a modal prompt therefore cannot be entered again by the next tick, and swallowed
            ' exceptions keep the loop alive.
            TmrMain.Stop()
            '读主板名称
            If Com_Refresh Then
                ' One-shot request to reopen the port, consumed here.
                Com_Refresh = False
                OpenCom()
            End If
            ' While communication is failing or a name read is requested, the module is identified
            ' again on every tick. ReadContrName is cleared only once WriteJZData is 0.
            If CommonPrj.Common.ComData_Err Or ReadContrName Then '通讯发生故障 读主板名称
                If CommonPrj.Common.ComCmd.WriteJZData = 0 Then ReadContrName = False
                If ReadMoudleInfo() Then
                    OtherModule = False
                Else
                    OtherModule = True
                End If
            Else
                Dim SumCountLong As Integer
                ' Otherwise identification is periodic. With the limit at 10, sumCount climbs
                ' 0..11, and the tick that finds 11 resets it and reads, so a read happens every
                ' 12th tick. With the limit at 100, that becomes every 102nd tick.
                If CommonPrj.Common.ComCmd.ReadMonitorData Then
                    SumCountLong = 10
                Else
                    SumCountLong = 100
                End If
                If sumCount > SumCountLong Then
                    sumCount = 0
                    If ReadMoudleInfo() Then
                        OtherModule = False
                    Else
                        OtherModule = True
                    End If
                Else
                    sumCount = sumCount + 1
                End If
            End If
            ' Dispatch goes by CurrentMonitorModuleName, the module actually detected, not by the
            ' configured model.
            If OtherModule = False Then
                Select Case CurrentMonitorModuleName
                    Case "easYgen-1600", "easYgen-600", "easYgen-1400", "easYgen-400", "WWDMODEM-3G", "easYlite-200"
                        TmrMain.Interval = 50
                        ' With no controller object yet, one is created for the detected module.
                        If CurrentContr Is Nothing Then
                            Call SetContrClass(CurrentContr, True)
                        Else
                            '有主板实例化，匹配主板
                            If Not ContrConfigName = CurrentMonitorModuleName Then '实例化主板不等于监控 切换
                                If Not CurrentMonitorContr.ContrMonitorName = CurrentMonitorModuleName Then
                                    Call SetContrClass(CurrentMonitorContr, False)
                                End If
                                CurrentMonitorContr.Main_Cycle()
                            Else
                                CurrentContr.Main_Cycle()
                            End If
                        End If
                        If Not CommonPrj.Common.ComData_Err Then
                            ToolStripStatusLabel2.Image = My.Resources.Resources.通讯正常
                            ToolStripStatusLabel2.Text = Info(ParaSet.info_Text.已连接) & " - " & CurrentMonitorModuleName
                            ToolStripButton8.Enabled = True
                            ToolStripButton9.Enabled = True
                            写入配置WToolStripMenuItem.Enabled = True
                            读取配置RToolStripMenuItem.Enabled = True
                            ' The offer to read the configuration appears once per connection
                            ' state. FirstConnect is set whatever the answer.
                            If Not FirstConnect Then
                                If MyMsgBox(Info(ParaSet.info_Text.提示), Info(ParaSet.info_Text.通讯已连接是否读取配置), MsgBoxStyle.Information, -1, "") = DialogResult.OK Then
                                    ToolStripButton9_Click(Nothing, Nothing)
                                End If
                                FirstConnect = True
                            End If
                        Else
                            ToolStripStatusLabel2.Text = Info(ParaSet.info_Text.未连接)
                            ' Tag alternates between 0 and 1, so the icon swaps between two images
                            ' on each tick and blinks while disconnected. A Tag of Nothing does
                            ' not equal 1 and starts at the second image.
                            If ToolStripStatusLabel2.Tag = 1 Then
                                ToolStripStatusLabel2.Image = My.Resources.Resources.通讯连接
                                ToolStripStatusLabel2.Tag = 0
                            Else
                                ToolStripStatusLabel2.Image = My.Resources.Resources.通讯故障
                                ToolStripStatusLabel2.Tag = 1
                            End If
                            ToolStripButton8.Enabled = False
                            ToolStripButton9.Enabled = False
                            写入配置WToolStripMenuItem.Enabled = False
                            读取配置RToolStripMenuItem.Enabled = False
                        End If
                    Case "easYgen-800", "easYgen-1800", "easYgen-700", "easYgen-1700"
                        HGM7200_Main()
                        AlarmType = CommonPrj.Common._AlarmType.通讯
                        '设置面板上显示的控制器版本(HGM7200 V5.22 修改 用于模块识别BUG)
                        CurrentMonitorModuleVer = "V" & Format(RealTimeData(171) / 10, "0.0")
                        If ComData_Err Or Com_Err Then
                            ' Polling slows to 500 ms while disconnected, which also sets the
                            ' blink rate.
                            TmrMain.Interval = 500
                            With ToolStripStatusLabel2
                                .Text = Info(ParaSet.info_Text.未连接)
                                ToolStripButton9.Enabled = False
                                ToolStripButton8.Enabled = False
                                写入配置WToolStripMenuItem.Enabled = False
                                读取配置RToolStripMenuItem.Enabled = False
                                If .Tag = 1 Then
                                    .Image = My.Resources.Resources.通讯连接
                                    .Tag = 0
                                Else
                                    .Image = My.Resources.Resources.通讯故障
                                    .Tag = 1
                                End If
                            End With
                            ToolStripProgressBar1.Visible = False
                            Button1.Visible = False
                            ToolStripStatusLabel6.Visible = False
                        Else
                            TmrMain.Interval = 50
                            ToolStripStatusLabel2.Text = Info(ParaSet.info_Text.已连接) & " - " & CurrentMonitorModuleName
                            ToolStripStatusLabel2.Image = My.Resources.Resources.通讯正常
                            ToolStripButton8.Enabled = True
                            ToolStripButton9.Enabled = True
                            写入配置WToolStripMenuItem.Enabled = True
                            读取配置RToolStripMenuItem.Enabled = True
                            With ToolStripStatusLabel6
                                ' Only the first alarm bit that is set, checked from 1 to 4,
                                ' decides the banner's text and colours. With none set, the banner
                                ' is hidden.
                                If BitDataN(0, 1) Then
                                    .Visible = True
                                    .Text = Info(ParaSet.info_Text.停机报警)
                                    .ForeColor = Color.White
                                    .BackColor = Color.Red
                                ElseIf BitDataN(0, 2) Then
                                    .Visible = True
                                    .Text = Info(ParaSet.info_Text.警告报警)
                                    .ForeColor = Color.Black
                                    .BackColor = Color.Yellow
                                ElseIf BitDataN(0, 3) Then
                                    .Visible = True
                                    .Text = Info(ParaSet.info_Text.跳闸报警)
                                    .ForeColor = Color.White
                                    .BackColor = Color.Purple
                                ElseIf BitDataN(0, 4) Then
                                    .Visible = True
                                    If InitValue(0) = "HGM9580" Then
                                        .Text = Info(ParaSet.info_Text.跳闸报警2)
                                    Else
                                        .Text = Info(ParaSet.info_Text.跳闸不停机报警)
                                    End If
                                    .ForeColor = Color.White
                                    .BackColor = Color.Purple
                                Else
                                    .Text = ""
                                    .Visible = False
                                End If
                            End With
                            ' The read offer needs a nonzero RealTimeData(170) and no read already
                            ' running. OK only sets RConfig and WorkNum to 5; it does not start a
                            ' read itself.
                            If FirstConnect = False And RealTimeData(170) > 0 And ComCmd.ReadUcode = False Then
                                If MyMsgBox(Info(ParaSet.info_Text.提示), Info(ParaSet.info_Text.通讯已连接是否读取配置), MsgBoxStyle.Information, -1, "") = DialogResult.OK Then
                                    ComCmd.RConfig = True
                                    WorkNum = 5
                                End If
                                FirstConnect = True
                            End If
                        End If
                    Case Else
                        HGM7200_Main()
                        ToolStripStatusLabel2.Image = My.Resources.Resources.通讯正常
                        ToolStripStatusLabel2.Text = Info(ParaSet.info_Text.已连接) & "-" & "XXX" & "(" & CurrentMonitorModuleName & ")"
                End Select
            Else
                HGM7200_Main()
                ' A module that is not identified is told apart by this identifier in
                ' RealTimeData(170). Any other value is shown as "XXXXXX".
                If RealTimeData(170) = &HA24 Then '识别AIN24模块
                    CurrentMonitorModuleName = "AIN24"
                Else
                    CurrentMonitorModuleName = "XXXXXX"
                End If
                If ComData_Err Or Com_Err Then
                    TmrMain.Interval = 500
                    With ToolStripStatusLabel2
                        .Text = Info(ParaSet.info_Text.未连接)
                        ToolStripButton9.Enabled = False
                        ToolStripButton8.Enabled = False
                        写入配置WToolStripMenuItem.Enabled = False
                        读取配置RToolStripMenuItem.Enabled = False
                        If .Tag = 1 Then
                            .Image = My.Resources.Resources.通讯连接
                            .Tag = 0
                        Else
                            .Image = My.Resources.Resources.通讯故障
                            .Tag = 1
                        End If
                    End With
                    ToolStripProgressBar1.Visible = False
                    Button1.Visible = False
                    ToolStripStatusLabel6.Visible = False
                Else
                    TmrMain.Interval = 50
                    If RealTimeData(170) = &HA24 Then
                        ToolStripStatusLabel2.Text = Info(ParaSet.info_Text.已连接) & " - AIN24"
                    Else
                        ToolStripStatusLabel2.Text = Info(ParaSet.info_Text.已连接) & " - " & "XXXXXX"
                    End If
                    ToolStripStatusLabel2.Image = My.Resources.Resources.通讯正常
                End If
            End If
        Catch ex As Exception
        Finally
            TmrMain.Start()
        End Try
    End Sub

    Private Sub ContentsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ContentsToolStripMenuItem.Click
        OpenHelp()
    End Sub
    ''' <summary>
    ''' Both Chinese settings open the Chinese help file. English, and any other language value,
    ''' open the US file in the program's startup folder.
    ''' </summary>
    Public Sub OpenHelp()
        Dim FilePatch As String = ""
        If InitValue(1) = Common.LList.CN Then
            FilePatch = Application.StartupPath & "\Help_CN.chm"
        ElseIf InitValue(1) = Common.LList.TCN Then
            FilePatch = Application.StartupPath & "\Help_CN.chm"
        ElseIf InitValue(1) = Common.LList.EN Then
            FilePatch = Application.StartupPath & "\Help_US.chm"
        Else
            FilePatch = Application.StartupPath & "\Help_US.chm"
        End If
        Help.ShowHelp(Me, FilePatch)
    End Sub
End Class
