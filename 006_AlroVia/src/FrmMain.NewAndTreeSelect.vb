' Starts a new configuration for a chosen controller model and opens a page when a tree node is
' selected. After the user confirms the warning, each "new" handler closes Define.fr and writes
' the model name into InitValue(0). It then resets the working configuration from InitConfig,
' rebuilds the tree for that model and selects the root's first child, which raises
' TreeView1_AfterSelect. TreeLanguage and TreeView1_AfterSelect both branch on InitValue(0), so
' that value has to be set before either runs. The page on screen is held in fr, which each
' selection closes before assigning the next one.
Imports CommonPrj
Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents NewToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSplitButton2 As System.Windows.Forms.ToolStripSplitButton

#Region "--网络参数设置--"
    ''' <summary>
    ''' Sets the same 10.5-point font on all four octet boxes of IpAddr1. The face is Arial when
    ''' InitValue(1) equals 1 and the other face for any other value.
    ''' </summary>
    Private Sub SetIpAddrLan()
        If InitValue(1) = 1 Then
            IpAddr1.txtIp1.Font = New System.Drawing.Font("Arial", 10.5!)
            IpAddr1.txtIp2.Font = New System.Drawing.Font("Arial", 10.5!)
            IpAddr1.txtIp3.Font = New System.Drawing.Font("Arial", 10.5!)
            IpAddr1.txtIp4.Font = New System.Drawing.Font("Arial", 10.5!)
        Else
            IpAddr1.txtIp1.Font = New System.Drawing.Font("宋体", 10.5!)
            IpAddr1.txtIp2.Font = New System.Drawing.Font("宋体", 10.5!)
            IpAddr1.txtIp3.Font = New System.Drawing.Font("宋体", 10.5!)
            IpAddr1.txtIp4.Font = New System.Drawing.Font("宋体", 10.5!)
        End If
    End Sub
#End Region
#Region "--工具菜单条新建--"
    ''' <summary>
    ''' The menu entry and the toolbar entry share this handler. Any answer other than OK leaves the
    ''' form and the configuration unchanged. Unlike the 1800 handler, it does not clear or set
    ''' check marks on the model entries.
    ''' </summary>
    Private Sub easYGenX800_Click(sender As Object, e As EventArgs) Handles easYGen800New_Menu.Click, easYgen800New_Tool.Click
        If MyMsgBox(Info(ParaSet.info_Text.警告), Info(ParaSet.info_Text.新建), MsgBoxStyle.Exclamation, -1, "") = DialogResult.OK Then
            Me.系统工具TToolStripMenuItem.Visible = True
            Me.打印PToolStripMenuItem.Visible = False
            ToolStripMenuItem2.Visible = False
            Define.fr.Close()
            ' The model name must be stored before TreeLanguage runs, because TreeLanguage picks
            ' the tree builder from InitValue(0).
            InitValue(0) = "easYgen-800"
            PLC_Count = 0
            Initial_Value.IndataConfig_Init()
            SetCurrentControl()
            ' Copies InitConfig into IndataConfig starting at index 0, so the working values start
            ' again from the initial ones. IndataConfig must be at least as long as InitConfig.
            InitConfig.CopyTo(IndataConfig, 0)
            ToolStripTextBox4.Visible = False
            ToolStripLabel4.Visible = False
            Display_MenuTypeName(InitValue(0))
            ComCheck() '检测并设置可用的串口且初始化波特率控件
            ToolStripTextBox4.Text = ""
            ' The tree has to be rebuilt before the next two lines. They index Nodes(0).Nodes(0),
            ' which throws if the tree has no root or the root has no child.
            TreeLanguage()
            TreeView1.Nodes(0).Expand()
            ' Setting SelectedNode raises TreeView1_AfterSelect, which opens the page for this
            ' first child node.
            TreeView1.SelectedNode = Me.TreeView1.Nodes(0).Nodes(0)
            If CommonPrj.Common.fr IsNot Nothing Then CommonPrj.Common.fr.Close()

        End If

    End Sub
#End Region

#Region "--新建HGM9000机型--"
    '用于当"新建"单一机型时,使其中一个机型被选中
    Private Sub HGM9320MPUToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles easYGen1800New_Menu.Click, easYgen1800New_Tool.Click
        If MyMsgBox(Info(ParaSet.info_Text.警告), Info(ParaSet.info_Text.新建), MsgBoxStyle.Exclamation, -1, "") = DialogResult.OK Then
            Me.系统工具TToolStripMenuItem.Visible = True
            Me.打印PToolStripMenuItem.Visible = False
            ToolStripMenuItem2.Visible = False
            ' Clears every check mark in both model dropdowns, so that only the two 1800 entries
            ' set below stay checked.
            UncheckMenuTypes()

            easYGen1800New_Menu.Checked = True
            easYgen1800New_Tool.Checked = True
            Define.fr.Close()
            InitValue(0) = "easYgen-1800"
            PLC_Count = 0
            Initial_Value.IndataConfig_Init()
            SetCurrentControl()
            InitConfig.CopyTo(IndataConfig, 0)
            ToolStripTextBox4.Visible = False
            ToolStripLabel4.Visible = False
            Me.打印PToolStripMenuItem.Visible = False
            ToolStripMenuItem2.Visible = False
            Display_MenuTypeName(InitValue(0))
            ComCheck() '检测并设置可用的串口且初始化波特率控件
            ToolStripTextBox4.Text = ""
            TreeLanguage()
            TreeView1.Nodes(0).Expand()
            TreeView1.SelectedNode = Me.TreeView1.Nodes(0).Nodes(0)
            If CommonPrj.Common.fr IsNot Nothing Then CommonPrj.Common.fr.Close()

        End If
    End Sub
#End Region
    Private Sub UncheckMenuTypes()
        ' Only ToolStripMenuItem entries carry a Checked property. Separators and other item types
        ' in the dropdown are skipped.
        For Each ItemInfo As ToolStripItem In Me.NewToolStripMenuItem.DropDownItems
            If TypeOf ItemInfo Is ToolStripMenuItem Then
                CType(ItemInfo, ToolStripMenuItem).Checked = False
            End If
        Next

        For Each ItemInfo As ToolStripItem In Me.ToolStripSplitButton2.DropDownItems
            If TypeOf ItemInfo Is ToolStripMenuItem Then
                CType(ItemInfo, ToolStripMenuItem).Checked = False
            End If
        Next
    End Sub

    '树形菜单切换
    Public Sub TreeLanguage()
        ' A model name that matches no case calls no builder and leaves the tree as it was. 800
        ' and 1800 share one builder, and 700 and 1700 share another.
        Select Case InitValue(0)
            Case "easYgen-800", "easYgen-1800" '800系列的树形菜单
                Call easYgenX800_Tree()
            Case "easYgen-700", "easYgen-1700"
                Call easYgen1700_Tree()
            Case "HGM9210", "HGM9220", "HGM9310", "HGM9320", "HGM9410", "HGM9420"
                Call HGM9000_Basic()
            Case "HGM9510", "HGM9520"
                Call HGM9000_9510_20()
            Case "HGM9610", "HGM9620"
                Call HGM9000_9610_20()
            Case "HGM9560"
                Call HGM9000_9560()
            Case "HGM9580"
                Call HGM9000_9580()
            Case "HGM9120"
                HGM9000_9120()
            Case "HGM9530", "HGM9540"
                HGM9000_9530_40()
        End Select
    End Sub


    ''' <summary>
    ''' Opens the page of the selected node. The models of the other parts open their own pages
    ''' (CurrentContr.TreeViewEvents); for the 800/700 family the node's key names the page, which
    ''' opens as the maximized MDI child held in fr. A parent key opens the page of its first
    ''' child; a key with no page here leaves nothing open.
    ''' </summary>
    Private Sub TreeView1_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView1.AfterSelect
        Select Case InitValue(0)
            Case "easYgen-600", "easYgen-1600", "easYgen-400", "easYgen-1400", "WWDMODEM-3G", "easYlite-200"
                CurrentContr.TreeViewEvents(e)
                Exit Sub
            ' Only these four models fall through to the page lookup below. Any model not listed
            ' returns without closing fr.
            Case "easYgen-800", "easYgen-1800", "easYgen-700", "easYgen-1700"
            Case Else
                Exit Sub
        End Select
        ' The open page is closed first: closing saves its values, with the analog input it was
        ' opened for.
        fr.Close()
        Select Case e.Node.Name
            Case "PARAMETER", "Configure measurement", "Generator"
                fr = FrmWW_Generator
            Case "Load"
                fr = FrmWW_Load
            Case "Mains"
                fr = FrmWW_Mains
            Case "General measurement settings"
                fr = FrmWW_General_measurement_settings
            Case "Configure analog inputs", "Fuel level", "Temperature", "Pressure"
                ' The node decides which analog input the shared sensor page edits. "Temperature"
                ' gives 2, "Pressure" gives 3, and "Configure analog inputs" or "Fuel level" gives
                ' 1. The number is stored before the page is shown.
                AnalogInputNum = IIf(e.Node.Name = "Temperature", 2, IIf(e.Node.Name = "Pressure", 3, 1))
                fr = FrmWW_Sensor1_3
            Case "Configure external outputs", "Configure ext.discr.outputs"
                fr = FrmWW_EXPOutput
            Case "Configure engine", "Engine options"
                fr = FrmWW_Config_Engine
            Case "Configure start/stop"
                fr = FrmWW_Configure_start_stop
            Case "Configure breakers"
                fr = FrmWW_Configure_breakers
            Case "Configure monitoring", "MainsMonitoring", "General mains settings"
                fr = FrmWW_General_mains_settings
            Case "Generator current alarm"
                fr = FrmWW_Generator_current_alarm
            Case "Generator operating range"
                fr = FrmWW_Generator_operating_range
            Case "Miscellaneous"
                fr = FrmWW_Miscellaneous
            Case "Breakers"
                fr = FrmWW_Breakers
            Case "Start/stop"
                fr = FrmWW_Start_stop
            Case "Charge alternator (D+)"
                fr = FrmWW_Charge_alternator
            Case "Configure system management"
                fr = FrmWW_Configure_system_management
            Case "STATUS MENU", "Generator status"
                fr = FrmWW_GenStatus
            Case "Measured values"
                fr = FrmWW_Electric
            Case "MiscellaneousMonitor"
                fr = FrmWW_Miscellaneous_Monitor
            Case "Ext. discrete inputs / outputs"
                fr = FrmWW_EXP_Monitor
            Case "Ext. discrete LEDs"
                fr = FrmWW_EXPLED_Monitor
            Case "Event log and version"
                fr = FrmWW_Event_More
            Case "SDCard"
                fr = FrmWW_SDCard
            Case "Module calibrate", "Data calibrate"
                fr = FrmWW_Calibrate_VoltCurrent
            Case "Remote control"
                fr = FrmWW_RemoteControl
            Case Else
                ' FrmWW_Entries serves every key found in its Blocks. NodeKey tells it which block
                ' to show and is set before Show. At this point fr has already been closed, so an
                ' unknown key leaves no page open.
                If Not FrmWW_Entries.Blocks.ContainsKey(e.Node.Name) Then Exit Sub
                FrmWW_Entries.NodeKey = e.Node.Name
                fr = FrmWW_Entries
        End Select
        ' The page caption and Label1 both take the node's visible text, not its key.
        fr.Text = e.Node.Text
        Label1.Text = e.Node.Text
        fr.AutoScroll = True
        ' No AutoSize: under Mono a maximized MDI child that sizes itself to its content fights the
        ' maximized bounds without end; AutoScroll reaches what does not fit.
        fr.MdiParent = Me
        ' Without a control box the child has no minimize, maximize or close buttons, so pages are
        ' changed only through the tree.
        fr.ControlBox = False
        fr.WindowState = FormWindowState.Maximized
        fr.Show()
    End Sub

End Class
