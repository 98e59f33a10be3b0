Imports CommonPrj
Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents NewToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSplitButton2 As System.Windows.Forms.ToolStripSplitButton

#Region "--网络参数设置--"
    Private Sub SetIpAddrLan()
        ' A value of 1 selects Arial. Any other value, including an unset one, falls to 宋体.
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
    Private Sub easYGenX800_Click(sender As Object, e As EventArgs) Handles easYGen800New_Menu.Click, easYgen800New_Tool.Click
        ' Nothing is reset unless the user confirms with OK. Any other answer leaves the current
        ' setup untouched.
        If MyMsgBox(Info(ParaSet.info_Text.警告), Info(ParaSet.info_Text.新建), MsgBoxStyle.Exclamation, -1, "") = DialogResult.OK Then
            Me.系统工具TToolStripMenuItem.Visible = True
            Me.打印PToolStripMenuItem.Visible = False
            ToolStripMenuItem2.Visible = False
            Define.fr.Close()
            ' TreeLanguage and Display_MenuTypeName read this value, so it must be set before they
            ' run.
            InitValue(0) = "easYgen-800"
            PLC_Count = 0
            Initial_Value.IndataConfig_Init()
            SetCurrentControl()
            ' Runs after IndataConfig_Init and SetCurrentControl and copies InitConfig into
            ' IndataConfig from index 0. It fails if IndataConfig is shorter than InitConfig.
            InitConfig.CopyTo(IndataConfig, 0)
            ToolStripTextBox4.Visible = False
            ToolStripLabel4.Visible = False
            Display_MenuTypeName(InitValue(0))
            ComCheck() '检测并设置可用的串口且初始化波特率控件
            ToolStripTextBox4.Text = ""
            TreeLanguage()
            TreeView1.Nodes(0).Expand()
            ' This needs TreeLanguage to have built a first root node with at least one child,
            ' otherwise the index throws.
            TreeView1.SelectedNode = Me.TreeView1.Nodes(0).Nodes(0)
            CommonPrj.Common.fr.Close()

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
            ' Clearing every Checked flag in both menus first leaves only the two 1800 items
            ' checked below.
            SetMenuTypeVisibleFalse()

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
            CommonPrj.Common.fr.Close()

        End If
    End Sub
#End Region
    Private Sub SetMenuTypeVisibleFalse()
        ' Only ToolStripMenuItem entries carry Checked, so separators and other item types are
        ' skipped.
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
        ' This Select is case-sensitive under the default Option Compare Binary, so InitValue(0)
        ' must match these spellings exactly. An unmatched model has no Case Else and leaves the
        ' tree as it was.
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


End Class
