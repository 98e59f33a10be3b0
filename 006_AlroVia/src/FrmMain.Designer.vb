<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmMain
    Inherits System.Windows.Forms.Form

    Public Sub New()
        ' 此调用是 Windows 窗体设计器所必需的。
        InitializeComponent()
    End Sub

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmMain))
        Me.MenuStrip = New System.Windows.Forms.MenuStrip
        Me.FileMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.NewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.easYGen800New_Menu = New System.Windows.Forms.ToolStripMenuItem
        Me.easYGen1800New_Menu = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.easYGen700New_Menu = New System.Windows.Forms.ToolStripMenuItem
        Me.easYGen1700New_Menu = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator
        Me.easYGen600New_Menu = New System.Windows.Forms.ToolStripMenuItem
        Me.easYGen1600New_Menu = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator
        Me.easYGen400New_Menu = New System.Windows.Forms.ToolStripMenuItem
        Me.easYGen1400New_Menu = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator
        Me.TORDARELNew_Menu = New System.Windows.Forms.ToolStripMenuItem
        Me.EasYlite200New_Menu = New System.Windows.Forms.ToolStripMenuItem
        Me.OpenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SaveToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.另存为ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.打印PToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.连接EToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.端口UToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.toolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator
        Me.读取配置RToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.写入配置WToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.选项TToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.模块MToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.easYgenX800ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.easYgen800MenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.easYgen1800MenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HGM9310MenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HGM9320MenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EasYgenX700ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.easYgen700MenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.easYgen1700MenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.HGM9120MenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HGM92XXToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.HGM9210MenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HGM9220MenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HGM94XXToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.HGM9410MenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HGM9420MenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HGM95XXToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.HGM9510MenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HGM9520MenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HGM9530ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HGM9540ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HGM9560MenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HGM9580MenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HGM96XXToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.HGM9610MenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HGM9620MenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.语言ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.中文ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.英文ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.繁体中文ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.操作权限ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.打开dat文件ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.配置转换ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HGM6100UToHGM6100NToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HGM6110NNCCANToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.HGM6120NNCCANToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.HGToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HGM410NToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HGM420NToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.系统工具TToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.语言ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.简体中文ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.英文EnglishToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.繁体中文ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.HelpMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.ContentsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.在线更新ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.TreeView1 = New System.Windows.Forms.TreeView
        Me.Splitter1 = New System.Windows.Forms.Splitter
        Me.StatusStrip = New System.Windows.Forms.StatusStrip
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStripProgressBar1 = New System.Windows.Forms.ToolStripProgressBar
        Me.ToolStripStatusLabel4 = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStripStatusLabel6 = New System.Windows.Forms.ToolStripStatusLabel
        Me.TLSRS485 = New System.Windows.Forms.ToolStripStatusLabel
        Me.TslGSM = New System.Windows.Forms.ToolStripStatusLabel
        Me.TmrMain = New System.Windows.Forms.Timer(Me.components)
        Me.Label1 = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripLabel3 = New System.Windows.Forms.ToolStripLabel
        Me.ToolStripTextBox3 = New System.Windows.Forms.ToolStripComboBox
        Me.ToolStripLabel5 = New System.Windows.Forms.ToolStripLabel
        Me.ToolStripSplitButton1 = New System.Windows.Forms.ToolStripComboBox
        Me.ToolStripButton7 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripLabel4 = New System.Windows.Forms.ToolStripLabel
        Me.ToolStripTextBox4 = New System.Windows.Forms.ToolStripTextBox
        Me.ToolStrip = New System.Windows.Forms.ToolStrip
        Me.ToolStripSplitButton2 = New System.Windows.Forms.ToolStripSplitButton
        Me.easYgen800New_Tool = New System.Windows.Forms.ToolStripMenuItem
        Me.easYgen1800New_Tool = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.easYgen700New_Tool = New System.Windows.Forms.ToolStripMenuItem
        Me.easYgen1700New_Tool = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator
        Me.easYgen600New_Tool = New System.Windows.Forms.ToolStripMenuItem
        Me.easYgen1600New_Tool = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator
        Me.easYgen400New_Tool = New System.Windows.Forms.ToolStripMenuItem
        Me.easYgen1400New_Tool = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator
        Me.TORDARELNew_Tool = New System.Windows.Forms.ToolStripMenuItem
        Me.EasYlite200New_Tool = New System.Windows.Forms.ToolStripMenuItem
        Me.OpenToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.SaveToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton9 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton8 = New System.Windows.Forms.ToolStripButton
        Me.TCB_Baudrate = New System.Windows.Forms.ToolStripComboBox
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel
        Me.TmrAlarm = New System.Windows.Forms.Timer(Me.components)
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.IpAddr1 = New AlroVia.IpAddr
        Me.MenuStrip.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.StatusStrip.SuspendLayout()
        Me.ToolStrip.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MenuStrip
        '
        Me.MenuStrip.AccessibleDescription = Nothing
        Me.MenuStrip.AccessibleName = Nothing
        resources.ApplyResources(Me.MenuStrip, "MenuStrip")
        Me.MenuStrip.BackgroundImage = Nothing
        Me.MenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileMenu, Me.连接EToolStripMenuItem, Me.选项TToolStripMenuItem, Me.系统工具TToolStripMenuItem, Me.语言ToolStripMenuItem1, Me.HelpMenu})
        Me.MenuStrip.Name = "MenuStrip"
        '
        'FileMenu
        '
        Me.FileMenu.AccessibleDescription = Nothing
        Me.FileMenu.AccessibleName = Nothing
        resources.ApplyResources(Me.FileMenu, "FileMenu")
        Me.FileMenu.BackgroundImage = Nothing
        Me.FileMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewToolStripMenuItem, Me.OpenToolStripMenuItem, Me.SaveToolStripMenuItem, Me.另存为ToolStripMenuItem, Me.打印PToolStripMenuItem, Me.ToolStripMenuItem2, Me.ToolStripSeparator4, Me.ExitToolStripMenuItem})
        Me.FileMenu.Name = "FileMenu"
        Me.FileMenu.ShortcutKeyDisplayString = Nothing
        '
        'NewToolStripMenuItem
        '
        Me.NewToolStripMenuItem.AccessibleDescription = Nothing
        Me.NewToolStripMenuItem.AccessibleName = Nothing
        resources.ApplyResources(Me.NewToolStripMenuItem, "NewToolStripMenuItem")
        Me.NewToolStripMenuItem.BackgroundImage = Nothing
        Me.NewToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.easYGen800New_Menu, Me.easYGen1800New_Menu, Me.ToolStripSeparator3, Me.easYGen700New_Menu, Me.easYGen1700New_Menu, Me.ToolStripSeparator11, Me.easYGen600New_Menu, Me.easYGen1600New_Menu, Me.ToolStripSeparator6, Me.easYGen400New_Menu, Me.easYGen1400New_Menu, Me.ToolStripSeparator9, Me.TORDARELNew_Menu, Me.EasYlite200New_Menu})
        Me.NewToolStripMenuItem.Name = "NewToolStripMenuItem"
        Me.NewToolStripMenuItem.ShortcutKeyDisplayString = Nothing
        '
        'easYGen800New_Menu
        '
        Me.easYGen800New_Menu.AccessibleDescription = Nothing
        Me.easYGen800New_Menu.AccessibleName = Nothing
        resources.ApplyResources(Me.easYGen800New_Menu, "easYGen800New_Menu")
        Me.easYGen800New_Menu.BackgroundImage = Nothing
        Me.easYGen800New_Menu.Name = "easYGen800New_Menu"
        Me.easYGen800New_Menu.ShortcutKeyDisplayString = Nothing
        '
        'easYGen1800New_Menu
        '
        Me.easYGen1800New_Menu.AccessibleDescription = Nothing
        Me.easYGen1800New_Menu.AccessibleName = Nothing
        resources.ApplyResources(Me.easYGen1800New_Menu, "easYGen1800New_Menu")
        Me.easYGen1800New_Menu.BackgroundImage = Nothing
        Me.easYGen1800New_Menu.Name = "easYGen1800New_Menu"
        Me.easYGen1800New_Menu.ShortcutKeyDisplayString = Nothing
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.AccessibleDescription = Nothing
        Me.ToolStripSeparator3.AccessibleName = Nothing
        resources.ApplyResources(Me.ToolStripSeparator3, "ToolStripSeparator3")
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        '
        'easYGen700New_Menu
        '
        Me.easYGen700New_Menu.AccessibleDescription = Nothing
        Me.easYGen700New_Menu.AccessibleName = Nothing
        resources.ApplyResources(Me.easYGen700New_Menu, "easYGen700New_Menu")
        Me.easYGen700New_Menu.BackgroundImage = Nothing
        Me.easYGen700New_Menu.Name = "easYGen700New_Menu"
        Me.easYGen700New_Menu.ShortcutKeyDisplayString = Nothing
        '
        'easYGen1700New_Menu
        '
        Me.easYGen1700New_Menu.AccessibleDescription = Nothing
        Me.easYGen1700New_Menu.AccessibleName = Nothing
        resources.ApplyResources(Me.easYGen1700New_Menu, "easYGen1700New_Menu")
        Me.easYGen1700New_Menu.BackgroundImage = Nothing
        Me.easYGen1700New_Menu.Name = "easYGen1700New_Menu"
        Me.easYGen1700New_Menu.ShortcutKeyDisplayString = Nothing
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.AccessibleDescription = Nothing
        Me.ToolStripSeparator11.AccessibleName = Nothing
        resources.ApplyResources(Me.ToolStripSeparator11, "ToolStripSeparator11")
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        '
        'easYGen600New_Menu
        '
        Me.easYGen600New_Menu.AccessibleDescription = Nothing
        Me.easYGen600New_Menu.AccessibleName = Nothing
        resources.ApplyResources(Me.easYGen600New_Menu, "easYGen600New_Menu")
        Me.easYGen600New_Menu.BackgroundImage = Nothing
        Me.easYGen600New_Menu.Name = "easYGen600New_Menu"
        Me.easYGen600New_Menu.ShortcutKeyDisplayString = Nothing
        '
        'easYGen1600New_Menu
        '
        Me.easYGen1600New_Menu.AccessibleDescription = Nothing
        Me.easYGen1600New_Menu.AccessibleName = Nothing
        resources.ApplyResources(Me.easYGen1600New_Menu, "easYGen1600New_Menu")
        Me.easYGen1600New_Menu.BackgroundImage = Nothing
        Me.easYGen1600New_Menu.Name = "easYGen1600New_Menu"
        Me.easYGen1600New_Menu.ShortcutKeyDisplayString = Nothing
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.AccessibleDescription = Nothing
        Me.ToolStripSeparator6.AccessibleName = Nothing
        resources.ApplyResources(Me.ToolStripSeparator6, "ToolStripSeparator6")
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        '
        'easYGen400New_Menu
        '
        Me.easYGen400New_Menu.AccessibleDescription = Nothing
        Me.easYGen400New_Menu.AccessibleName = Nothing
        resources.ApplyResources(Me.easYGen400New_Menu, "easYGen400New_Menu")
        Me.easYGen400New_Menu.BackgroundImage = Nothing
        Me.easYGen400New_Menu.Name = "easYGen400New_Menu"
        Me.easYGen400New_Menu.ShortcutKeyDisplayString = Nothing
        '
        'easYGen1400New_Menu
        '
        Me.easYGen1400New_Menu.AccessibleDescription = Nothing
        Me.easYGen1400New_Menu.AccessibleName = Nothing
        resources.ApplyResources(Me.easYGen1400New_Menu, "easYGen1400New_Menu")
        Me.easYGen1400New_Menu.BackgroundImage = Nothing
        Me.easYGen1400New_Menu.Name = "easYGen1400New_Menu"
        Me.easYGen1400New_Menu.ShortcutKeyDisplayString = Nothing
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.AccessibleDescription = Nothing
        Me.ToolStripSeparator9.AccessibleName = Nothing
        resources.ApplyResources(Me.ToolStripSeparator9, "ToolStripSeparator9")
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        '
        'TORDARELNew_Menu
        '
        Me.TORDARELNew_Menu.AccessibleDescription = Nothing
        Me.TORDARELNew_Menu.AccessibleName = Nothing
        resources.ApplyResources(Me.TORDARELNew_Menu, "TORDARELNew_Menu")
        Me.TORDARELNew_Menu.BackgroundImage = Nothing
        Me.TORDARELNew_Menu.Name = "TORDARELNew_Menu"
        Me.TORDARELNew_Menu.ShortcutKeyDisplayString = Nothing
        '
        'EasYlite200New_Menu
        '
        Me.EasYlite200New_Menu.AccessibleDescription = Nothing
        Me.EasYlite200New_Menu.AccessibleName = Nothing
        resources.ApplyResources(Me.EasYlite200New_Menu, "EasYlite200New_Menu")
        Me.EasYlite200New_Menu.BackgroundImage = Nothing
        Me.EasYlite200New_Menu.Name = "EasYlite200New_Menu"
        Me.EasYlite200New_Menu.ShortcutKeyDisplayString = Nothing
        '
        'OpenToolStripMenuItem
        '
        Me.OpenToolStripMenuItem.AccessibleDescription = Nothing
        Me.OpenToolStripMenuItem.AccessibleName = Nothing
        resources.ApplyResources(Me.OpenToolStripMenuItem, "OpenToolStripMenuItem")
        Me.OpenToolStripMenuItem.BackgroundImage = Nothing
        Me.OpenToolStripMenuItem.Name = "OpenToolStripMenuItem"
        Me.OpenToolStripMenuItem.ShortcutKeyDisplayString = Nothing
        '
        'SaveToolStripMenuItem
        '
        Me.SaveToolStripMenuItem.AccessibleDescription = Nothing
        Me.SaveToolStripMenuItem.AccessibleName = Nothing
        resources.ApplyResources(Me.SaveToolStripMenuItem, "SaveToolStripMenuItem")
        Me.SaveToolStripMenuItem.BackgroundImage = Nothing
        Me.SaveToolStripMenuItem.Name = "SaveToolStripMenuItem"
        Me.SaveToolStripMenuItem.ShortcutKeyDisplayString = Nothing
        '
        '另存为ToolStripMenuItem
        '
        Me.另存为ToolStripMenuItem.AccessibleDescription = Nothing
        Me.另存为ToolStripMenuItem.AccessibleName = Nothing
        resources.ApplyResources(Me.另存为ToolStripMenuItem, "另存为ToolStripMenuItem")
        Me.另存为ToolStripMenuItem.BackgroundImage = Nothing
        Me.另存为ToolStripMenuItem.Name = "另存为ToolStripMenuItem"
        Me.另存为ToolStripMenuItem.ShortcutKeyDisplayString = Nothing
        '
        '打印PToolStripMenuItem
        '
        Me.打印PToolStripMenuItem.AccessibleDescription = Nothing
        Me.打印PToolStripMenuItem.AccessibleName = Nothing
        resources.ApplyResources(Me.打印PToolStripMenuItem, "打印PToolStripMenuItem")
        Me.打印PToolStripMenuItem.BackgroundImage = Nothing
        Me.打印PToolStripMenuItem.Image = My.Resources.Resources.PrintHS
        Me.打印PToolStripMenuItem.Name = "打印PToolStripMenuItem"
        Me.打印PToolStripMenuItem.ShortcutKeyDisplayString = Nothing
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.AccessibleDescription = Nothing
        Me.ToolStripMenuItem2.AccessibleName = Nothing
        resources.ApplyResources(Me.ToolStripMenuItem2, "ToolStripMenuItem2")
        Me.ToolStripMenuItem2.BackgroundImage = Nothing
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.ShortcutKeyDisplayString = Nothing
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.AccessibleDescription = Nothing
        Me.ToolStripSeparator4.AccessibleName = Nothing
        resources.ApplyResources(Me.ToolStripSeparator4, "ToolStripSeparator4")
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.AccessibleDescription = Nothing
        Me.ExitToolStripMenuItem.AccessibleName = Nothing
        resources.ApplyResources(Me.ExitToolStripMenuItem, "ExitToolStripMenuItem")
        Me.ExitToolStripMenuItem.BackgroundImage = Nothing
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.ShortcutKeyDisplayString = Nothing
        '
        '连接EToolStripMenuItem
        '
        Me.连接EToolStripMenuItem.AccessibleDescription = Nothing
        Me.连接EToolStripMenuItem.AccessibleName = Nothing
        resources.ApplyResources(Me.连接EToolStripMenuItem, "连接EToolStripMenuItem")
        Me.连接EToolStripMenuItem.BackgroundImage = Nothing
        Me.连接EToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.端口UToolStripMenuItem, Me.toolStripSeparator13, Me.读取配置RToolStripMenuItem, Me.写入配置WToolStripMenuItem})
        Me.连接EToolStripMenuItem.Name = "连接EToolStripMenuItem"
        Me.连接EToolStripMenuItem.ShortcutKeyDisplayString = Nothing
        '
        '端口UToolStripMenuItem
        '
        Me.端口UToolStripMenuItem.AccessibleDescription = Nothing
        Me.端口UToolStripMenuItem.AccessibleName = Nothing
        resources.ApplyResources(Me.端口UToolStripMenuItem, "端口UToolStripMenuItem")
        Me.端口UToolStripMenuItem.BackgroundImage = Nothing
        Me.端口UToolStripMenuItem.Name = "端口UToolStripMenuItem"
        Me.端口UToolStripMenuItem.ShortcutKeyDisplayString = Nothing
        '
        'toolStripSeparator13
        '
        Me.toolStripSeparator13.AccessibleDescription = Nothing
        Me.toolStripSeparator13.AccessibleName = Nothing
        resources.ApplyResources(Me.toolStripSeparator13, "toolStripSeparator13")
        Me.toolStripSeparator13.Name = "toolStripSeparator13"
        '
        '读取配置RToolStripMenuItem
        '
        Me.读取配置RToolStripMenuItem.AccessibleDescription = Nothing
        Me.读取配置RToolStripMenuItem.AccessibleName = Nothing
        resources.ApplyResources(Me.读取配置RToolStripMenuItem, "读取配置RToolStripMenuItem")
        Me.读取配置RToolStripMenuItem.BackgroundImage = Nothing
        Me.读取配置RToolStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.读取配置RToolStripMenuItem.Name = "读取配置RToolStripMenuItem"
        Me.读取配置RToolStripMenuItem.ShortcutKeyDisplayString = Nothing
        '
        '写入配置WToolStripMenuItem
        '
        Me.写入配置WToolStripMenuItem.AccessibleDescription = Nothing
        Me.写入配置WToolStripMenuItem.AccessibleName = Nothing
        resources.ApplyResources(Me.写入配置WToolStripMenuItem, "写入配置WToolStripMenuItem")
        Me.写入配置WToolStripMenuItem.BackgroundImage = Nothing
        Me.写入配置WToolStripMenuItem.Name = "写入配置WToolStripMenuItem"
        Me.写入配置WToolStripMenuItem.ShortcutKeyDisplayString = Nothing
        '
        '选项TToolStripMenuItem
        '
        Me.选项TToolStripMenuItem.AccessibleDescription = Nothing
        Me.选项TToolStripMenuItem.AccessibleName = Nothing
        resources.ApplyResources(Me.选项TToolStripMenuItem, "选项TToolStripMenuItem")
        Me.选项TToolStripMenuItem.BackgroundImage = Nothing
        Me.选项TToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.模块MToolStripMenuItem, Me.语言ToolStripMenuItem, Me.操作权限ToolStripMenuItem, Me.打开dat文件ToolStripMenuItem, Me.配置转换ToolStripMenuItem})
        Me.选项TToolStripMenuItem.Name = "选项TToolStripMenuItem"
        Me.选项TToolStripMenuItem.ShortcutKeyDisplayString = Nothing
        '
        '模块MToolStripMenuItem
        '
        Me.模块MToolStripMenuItem.AccessibleDescription = Nothing
        Me.模块MToolStripMenuItem.AccessibleName = Nothing
        resources.ApplyResources(Me.模块MToolStripMenuItem, "模块MToolStripMenuItem")
        Me.模块MToolStripMenuItem.BackgroundImage = Nothing
        Me.模块MToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.easYgenX800ToolStripMenuItem2, Me.EasYgenX700ToolStripMenuItem, Me.ToolStripMenuItem1, Me.HGM92XXToolStripMenuItem2, Me.HGM94XXToolStripMenuItem2, Me.HGM95XXToolStripMenuItem2, Me.HGM96XXToolStripMenuItem2})
        Me.模块MToolStripMenuItem.Name = "模块MToolStripMenuItem"
        Me.模块MToolStripMenuItem.ShortcutKeyDisplayString = Nothing
        '
        'easYgenX800ToolStripMenuItem2
        '
        Me.easYgenX800ToolStripMenuItem2.AccessibleDescription = Nothing
        Me.easYgenX800ToolStripMenuItem2.AccessibleName = Nothing
        resources.ApplyResources(Me.easYgenX800ToolStripMenuItem2, "easYgenX800ToolStripMenuItem2")
        Me.easYgenX800ToolStripMenuItem2.BackgroundImage = Nothing
        Me.easYgenX800ToolStripMenuItem2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.easYgen800MenuItem, Me.easYgen1800MenuItem, Me.HGM9310MenuItem, Me.HGM9320MenuItem})
        Me.easYgenX800ToolStripMenuItem2.Name = "easYgenX800ToolStripMenuItem2"
        Me.easYgenX800ToolStripMenuItem2.ShortcutKeyDisplayString = Nothing
        '
        'easYgen800MenuItem
        '
        Me.easYgen800MenuItem.AccessibleDescription = Nothing
        Me.easYgen800MenuItem.AccessibleName = Nothing
        resources.ApplyResources(Me.easYgen800MenuItem, "easYgen800MenuItem")
        Me.easYgen800MenuItem.BackgroundImage = Nothing
        Me.easYgen800MenuItem.Name = "easYgen800MenuItem"
        Me.easYgen800MenuItem.ShortcutKeyDisplayString = Nothing
        '
        'easYgen1800MenuItem
        '
        Me.easYgen1800MenuItem.AccessibleDescription = Nothing
        Me.easYgen1800MenuItem.AccessibleName = Nothing
        resources.ApplyResources(Me.easYgen1800MenuItem, "easYgen1800MenuItem")
        Me.easYgen1800MenuItem.BackgroundImage = Nothing
        Me.easYgen1800MenuItem.Name = "easYgen1800MenuItem"
        Me.easYgen1800MenuItem.ShortcutKeyDisplayString = Nothing
        '
        'HGM9310MenuItem
        '
        Me.HGM9310MenuItem.AccessibleDescription = Nothing
        Me.HGM9310MenuItem.AccessibleName = Nothing
        resources.ApplyResources(Me.HGM9310MenuItem, "HGM9310MenuItem")
        Me.HGM9310MenuItem.BackgroundImage = Nothing
        Me.HGM9310MenuItem.Name = "HGM9310MenuItem"
        Me.HGM9310MenuItem.ShortcutKeyDisplayString = Nothing
        '
        'HGM9320MenuItem
        '
        Me.HGM9320MenuItem.AccessibleDescription = Nothing
        Me.HGM9320MenuItem.AccessibleName = Nothing
        resources.ApplyResources(Me.HGM9320MenuItem, "HGM9320MenuItem")
        Me.HGM9320MenuItem.BackgroundImage = Nothing
        Me.HGM9320MenuItem.Name = "HGM9320MenuItem"
        Me.HGM9320MenuItem.ShortcutKeyDisplayString = Nothing
        '
        'EasYgenX700ToolStripMenuItem
        '
        Me.EasYgenX700ToolStripMenuItem.AccessibleDescription = Nothing
        Me.EasYgenX700ToolStripMenuItem.AccessibleName = Nothing
        resources.ApplyResources(Me.EasYgenX700ToolStripMenuItem, "EasYgenX700ToolStripMenuItem")
        Me.EasYgenX700ToolStripMenuItem.BackgroundImage = Nothing
        Me.EasYgenX700ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.easYgen700MenuItem, Me.easYgen1700MenuItem})
        Me.EasYgenX700ToolStripMenuItem.Name = "EasYgenX700ToolStripMenuItem"
        Me.EasYgenX700ToolStripMenuItem.ShortcutKeyDisplayString = Nothing
        '
        'easYgen700MenuItem
        '
        Me.easYgen700MenuItem.AccessibleDescription = Nothing
        Me.easYgen700MenuItem.AccessibleName = Nothing
        resources.ApplyResources(Me.easYgen700MenuItem, "easYgen700MenuItem")
        Me.easYgen700MenuItem.BackgroundImage = Nothing
        Me.easYgen700MenuItem.Name = "easYgen700MenuItem"
        Me.easYgen700MenuItem.ShortcutKeyDisplayString = Nothing
        '
        'easYgen1700MenuItem
        '
        Me.easYgen1700MenuItem.AccessibleDescription = Nothing
        Me.easYgen1700MenuItem.AccessibleName = Nothing
        resources.ApplyResources(Me.easYgen1700MenuItem, "easYgen1700MenuItem")
        Me.easYgen1700MenuItem.BackgroundImage = Nothing
        Me.easYgen1700MenuItem.Name = "easYgen1700MenuItem"
        Me.easYgen1700MenuItem.ShortcutKeyDisplayString = Nothing
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.AccessibleDescription = Nothing
        Me.ToolStripMenuItem1.AccessibleName = Nothing
        resources.ApplyResources(Me.ToolStripMenuItem1, "ToolStripMenuItem1")
        Me.ToolStripMenuItem1.BackgroundImage = Nothing
        Me.ToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HGM9120MenuItem})
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.ShortcutKeyDisplayString = Nothing
        '
        'HGM9120MenuItem
        '
        Me.HGM9120MenuItem.AccessibleDescription = Nothing
        Me.HGM9120MenuItem.AccessibleName = Nothing
        resources.ApplyResources(Me.HGM9120MenuItem, "HGM9120MenuItem")
        Me.HGM9120MenuItem.BackgroundImage = Nothing
        Me.HGM9120MenuItem.Name = "HGM9120MenuItem"
        Me.HGM9120MenuItem.ShortcutKeyDisplayString = Nothing
        '
        'HGM92XXToolStripMenuItem2
        '
        Me.HGM92XXToolStripMenuItem2.AccessibleDescription = Nothing
        Me.HGM92XXToolStripMenuItem2.AccessibleName = Nothing
        resources.ApplyResources(Me.HGM92XXToolStripMenuItem2, "HGM92XXToolStripMenuItem2")
        Me.HGM92XXToolStripMenuItem2.BackgroundImage = Nothing
        Me.HGM92XXToolStripMenuItem2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HGM9210MenuItem, Me.HGM9220MenuItem})
        Me.HGM92XXToolStripMenuItem2.Name = "HGM92XXToolStripMenuItem2"
        Me.HGM92XXToolStripMenuItem2.ShortcutKeyDisplayString = Nothing
        '
        'HGM9210MenuItem
        '
        Me.HGM9210MenuItem.AccessibleDescription = Nothing
        Me.HGM9210MenuItem.AccessibleName = Nothing
        resources.ApplyResources(Me.HGM9210MenuItem, "HGM9210MenuItem")
        Me.HGM9210MenuItem.BackgroundImage = Nothing
        Me.HGM9210MenuItem.Name = "HGM9210MenuItem"
        Me.HGM9210MenuItem.ShortcutKeyDisplayString = Nothing
        '
        'HGM9220MenuItem
        '
        Me.HGM9220MenuItem.AccessibleDescription = Nothing
        Me.HGM9220MenuItem.AccessibleName = Nothing
        resources.ApplyResources(Me.HGM9220MenuItem, "HGM9220MenuItem")
        Me.HGM9220MenuItem.BackgroundImage = Nothing
        Me.HGM9220MenuItem.Name = "HGM9220MenuItem"
        Me.HGM9220MenuItem.ShortcutKeyDisplayString = Nothing
        '
        'HGM94XXToolStripMenuItem2
        '
        Me.HGM94XXToolStripMenuItem2.AccessibleDescription = Nothing
        Me.HGM94XXToolStripMenuItem2.AccessibleName = Nothing
        resources.ApplyResources(Me.HGM94XXToolStripMenuItem2, "HGM94XXToolStripMenuItem2")
        Me.HGM94XXToolStripMenuItem2.BackgroundImage = Nothing
        Me.HGM94XXToolStripMenuItem2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HGM9410MenuItem, Me.HGM9420MenuItem})
        Me.HGM94XXToolStripMenuItem2.Name = "HGM94XXToolStripMenuItem2"
        Me.HGM94XXToolStripMenuItem2.ShortcutKeyDisplayString = Nothing
        '
        'HGM9410MenuItem
        '
        Me.HGM9410MenuItem.AccessibleDescription = Nothing
        Me.HGM9410MenuItem.AccessibleName = Nothing
        resources.ApplyResources(Me.HGM9410MenuItem, "HGM9410MenuItem")
        Me.HGM9410MenuItem.BackgroundImage = Nothing
        Me.HGM9410MenuItem.Name = "HGM9410MenuItem"
        Me.HGM9410MenuItem.ShortcutKeyDisplayString = Nothing
        '
        'HGM9420MenuItem
        '
        Me.HGM9420MenuItem.AccessibleDescription = Nothing
        Me.HGM9420MenuItem.AccessibleName = Nothing
        resources.ApplyResources(Me.HGM9420MenuItem, "HGM9420MenuItem")
        Me.HGM9420MenuItem.BackgroundImage = Nothing
        Me.HGM9420MenuItem.Name = "HGM9420MenuItem"
        Me.HGM9420MenuItem.ShortcutKeyDisplayString = Nothing
        '
        'HGM95XXToolStripMenuItem2
        '
        Me.HGM95XXToolStripMenuItem2.AccessibleDescription = Nothing
        Me.HGM95XXToolStripMenuItem2.AccessibleName = Nothing
        resources.ApplyResources(Me.HGM95XXToolStripMenuItem2, "HGM95XXToolStripMenuItem2")
        Me.HGM95XXToolStripMenuItem2.BackgroundImage = Nothing
        Me.HGM95XXToolStripMenuItem2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HGM9510MenuItem, Me.HGM9520MenuItem, Me.HGM9530ToolStripMenuItem, Me.HGM9540ToolStripMenuItem, Me.HGM9560MenuItem, Me.HGM9580MenuItem})
        Me.HGM95XXToolStripMenuItem2.Name = "HGM95XXToolStripMenuItem2"
        Me.HGM95XXToolStripMenuItem2.ShortcutKeyDisplayString = Nothing
        '
        'HGM9510MenuItem
        '
        Me.HGM9510MenuItem.AccessibleDescription = Nothing
        Me.HGM9510MenuItem.AccessibleName = Nothing
        resources.ApplyResources(Me.HGM9510MenuItem, "HGM9510MenuItem")
        Me.HGM9510MenuItem.BackgroundImage = Nothing
        Me.HGM9510MenuItem.Name = "HGM9510MenuItem"
        Me.HGM9510MenuItem.ShortcutKeyDisplayString = Nothing
        '
        'HGM9520MenuItem
        '
        Me.HGM9520MenuItem.AccessibleDescription = Nothing
        Me.HGM9520MenuItem.AccessibleName = Nothing
        resources.ApplyResources(Me.HGM9520MenuItem, "HGM9520MenuItem")
        Me.HGM9520MenuItem.BackgroundImage = Nothing
        Me.HGM9520MenuItem.Name = "HGM9520MenuItem"
        Me.HGM9520MenuItem.ShortcutKeyDisplayString = Nothing
        '
        'HGM9530ToolStripMenuItem
        '
        Me.HGM9530ToolStripMenuItem.AccessibleDescription = Nothing
        Me.HGM9530ToolStripMenuItem.AccessibleName = Nothing
        resources.ApplyResources(Me.HGM9530ToolStripMenuItem, "HGM9530ToolStripMenuItem")
        Me.HGM9530ToolStripMenuItem.BackgroundImage = Nothing
        Me.HGM9530ToolStripMenuItem.Name = "HGM9530ToolStripMenuItem"
        Me.HGM9530ToolStripMenuItem.ShortcutKeyDisplayString = Nothing
        '
        'HGM9540ToolStripMenuItem
        '
        Me.HGM9540ToolStripMenuItem.AccessibleDescription = Nothing
        Me.HGM9540ToolStripMenuItem.AccessibleName = Nothing
        resources.ApplyResources(Me.HGM9540ToolStripMenuItem, "HGM9540ToolStripMenuItem")
        Me.HGM9540ToolStripMenuItem.BackgroundImage = Nothing
        Me.HGM9540ToolStripMenuItem.Name = "HGM9540ToolStripMenuItem"
        Me.HGM9540ToolStripMenuItem.ShortcutKeyDisplayString = Nothing
        '
        'HGM9560MenuItem
        '
        Me.HGM9560MenuItem.AccessibleDescription = Nothing
        Me.HGM9560MenuItem.AccessibleName = Nothing
        resources.ApplyResources(Me.HGM9560MenuItem, "HGM9560MenuItem")
        Me.HGM9560MenuItem.BackgroundImage = Nothing
        Me.HGM9560MenuItem.Name = "HGM9560MenuItem"
        Me.HGM9560MenuItem.ShortcutKeyDisplayString = Nothing
        '
        'HGM9580MenuItem
        '
        Me.HGM9580MenuItem.AccessibleDescription = Nothing
        Me.HGM9580MenuItem.AccessibleName = Nothing
        resources.ApplyResources(Me.HGM9580MenuItem, "HGM9580MenuItem")
        Me.HGM9580MenuItem.BackgroundImage = Nothing
        Me.HGM9580MenuItem.Name = "HGM9580MenuItem"
        Me.HGM9580MenuItem.ShortcutKeyDisplayString = Nothing
        '
        'HGM96XXToolStripMenuItem2
        '
        Me.HGM96XXToolStripMenuItem2.AccessibleDescription = Nothing
        Me.HGM96XXToolStripMenuItem2.AccessibleName = Nothing
        resources.ApplyResources(Me.HGM96XXToolStripMenuItem2, "HGM96XXToolStripMenuItem2")
        Me.HGM96XXToolStripMenuItem2.BackgroundImage = Nothing
        Me.HGM96XXToolStripMenuItem2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HGM9610MenuItem, Me.HGM9620MenuItem})
        Me.HGM96XXToolStripMenuItem2.Name = "HGM96XXToolStripMenuItem2"
        Me.HGM96XXToolStripMenuItem2.ShortcutKeyDisplayString = Nothing
        '
        'HGM9610MenuItem
        '
        Me.HGM9610MenuItem.AccessibleDescription = Nothing
        Me.HGM9610MenuItem.AccessibleName = Nothing
        resources.ApplyResources(Me.HGM9610MenuItem, "HGM9610MenuItem")
        Me.HGM9610MenuItem.BackgroundImage = Nothing
        Me.HGM9610MenuItem.Name = "HGM9610MenuItem"
        Me.HGM9610MenuItem.ShortcutKeyDisplayString = Nothing
        '
        'HGM9620MenuItem
        '
        Me.HGM9620MenuItem.AccessibleDescription = Nothing
        Me.HGM9620MenuItem.AccessibleName = Nothing
        resources.ApplyResources(Me.HGM9620MenuItem, "HGM9620MenuItem")
        Me.HGM9620MenuItem.BackgroundImage = Nothing
        Me.HGM9620MenuItem.Name = "HGM9620MenuItem"
        Me.HGM9620MenuItem.ShortcutKeyDisplayString = Nothing
        '
        '语言ToolStripMenuItem
        '
        Me.语言ToolStripMenuItem.AccessibleDescription = Nothing
        Me.语言ToolStripMenuItem.AccessibleName = Nothing
        resources.ApplyResources(Me.语言ToolStripMenuItem, "语言ToolStripMenuItem")
        Me.语言ToolStripMenuItem.BackgroundImage = Nothing
        Me.语言ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.中文ToolStripMenuItem, Me.英文ToolStripMenuItem, Me.繁体中文ToolStripMenuItem})
        Me.语言ToolStripMenuItem.Image = My.Resources.Resources.Language
        Me.语言ToolStripMenuItem.Name = "语言ToolStripMenuItem"
        Me.语言ToolStripMenuItem.ShortcutKeyDisplayString = Nothing
        '
        '中文ToolStripMenuItem
        '
        Me.中文ToolStripMenuItem.AccessibleDescription = Nothing
        Me.中文ToolStripMenuItem.AccessibleName = Nothing
        resources.ApplyResources(Me.中文ToolStripMenuItem, "中文ToolStripMenuItem")
        Me.中文ToolStripMenuItem.BackgroundImage = Nothing
        Me.中文ToolStripMenuItem.Name = "中文ToolStripMenuItem"
        Me.中文ToolStripMenuItem.ShortcutKeyDisplayString = Nothing
        '
        '英文ToolStripMenuItem
        '
        Me.英文ToolStripMenuItem.AccessibleDescription = Nothing
        Me.英文ToolStripMenuItem.AccessibleName = Nothing
        resources.ApplyResources(Me.英文ToolStripMenuItem, "英文ToolStripMenuItem")
        Me.英文ToolStripMenuItem.BackgroundImage = Nothing
        Me.英文ToolStripMenuItem.Name = "英文ToolStripMenuItem"
        Me.英文ToolStripMenuItem.ShortcutKeyDisplayString = Nothing
        '
        '繁体中文ToolStripMenuItem
        '
        Me.繁体中文ToolStripMenuItem.AccessibleDescription = Nothing
        Me.繁体中文ToolStripMenuItem.AccessibleName = Nothing
        resources.ApplyResources(Me.繁体中文ToolStripMenuItem, "繁体中文ToolStripMenuItem")
        Me.繁体中文ToolStripMenuItem.BackgroundImage = Nothing
        Me.繁体中文ToolStripMenuItem.Name = "繁体中文ToolStripMenuItem"
        Me.繁体中文ToolStripMenuItem.ShortcutKeyDisplayString = Nothing
        '
        '操作权限ToolStripMenuItem
        '
        Me.操作权限ToolStripMenuItem.AccessibleDescription = Nothing
        Me.操作权限ToolStripMenuItem.AccessibleName = Nothing
        resources.ApplyResources(Me.操作权限ToolStripMenuItem, "操作权限ToolStripMenuItem")
        Me.操作权限ToolStripMenuItem.BackgroundImage = Nothing
        Me.操作权限ToolStripMenuItem.Name = "操作权限ToolStripMenuItem"
        Me.操作权限ToolStripMenuItem.ShortcutKeyDisplayString = Nothing
        '
        '打开dat文件ToolStripMenuItem
        '
        Me.打开dat文件ToolStripMenuItem.AccessibleDescription = Nothing
        Me.打开dat文件ToolStripMenuItem.AccessibleName = Nothing
        resources.ApplyResources(Me.打开dat文件ToolStripMenuItem, "打开dat文件ToolStripMenuItem")
        Me.打开dat文件ToolStripMenuItem.BackgroundImage = Nothing
        Me.打开dat文件ToolStripMenuItem.Image = My.Resources.Resources.curve
        Me.打开dat文件ToolStripMenuItem.Name = "打开dat文件ToolStripMenuItem"
        Me.打开dat文件ToolStripMenuItem.ShortcutKeyDisplayString = Nothing
        '
        '配置转换ToolStripMenuItem
        '
        Me.配置转换ToolStripMenuItem.AccessibleDescription = Nothing
        Me.配置转换ToolStripMenuItem.AccessibleName = Nothing
        resources.ApplyResources(Me.配置转换ToolStripMenuItem, "配置转换ToolStripMenuItem")
        Me.配置转换ToolStripMenuItem.BackgroundImage = Nothing
        Me.配置转换ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HGM6100UToHGM6100NToolStripMenuItem, Me.HGToolStripMenuItem})
        Me.配置转换ToolStripMenuItem.Name = "配置转换ToolStripMenuItem"
        Me.配置转换ToolStripMenuItem.ShortcutKeyDisplayString = Nothing
        '
        'HGM6100UToHGM6100NToolStripMenuItem
        '
        Me.HGM6100UToHGM6100NToolStripMenuItem.AccessibleDescription = Nothing
        Me.HGM6100UToHGM6100NToolStripMenuItem.AccessibleName = Nothing
        resources.ApplyResources(Me.HGM6100UToHGM6100NToolStripMenuItem, "HGM6100UToHGM6100NToolStripMenuItem")
        Me.HGM6100UToHGM6100NToolStripMenuItem.BackgroundImage = Nothing
        Me.HGM6100UToHGM6100NToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HGM6110NNCCANToolStripMenuItem1, Me.HGM6120NNCCANToolStripMenuItem2})
        Me.HGM6100UToHGM6100NToolStripMenuItem.Name = "HGM6100UToHGM6100NToolStripMenuItem"
        Me.HGM6100UToHGM6100NToolStripMenuItem.ShortcutKeyDisplayString = Nothing
        '
        'HGM6110NNCCANToolStripMenuItem1
        '
        Me.HGM6110NNCCANToolStripMenuItem1.AccessibleDescription = Nothing
        Me.HGM6110NNCCANToolStripMenuItem1.AccessibleName = Nothing
        resources.ApplyResources(Me.HGM6110NNCCANToolStripMenuItem1, "HGM6110NNCCANToolStripMenuItem1")
        Me.HGM6110NNCCANToolStripMenuItem1.BackgroundImage = Nothing
        Me.HGM6110NNCCANToolStripMenuItem1.Name = "HGM6110NNCCANToolStripMenuItem1"
        Me.HGM6110NNCCANToolStripMenuItem1.ShortcutKeyDisplayString = Nothing
        '
        'HGM6120NNCCANToolStripMenuItem2
        '
        Me.HGM6120NNCCANToolStripMenuItem2.AccessibleDescription = Nothing
        Me.HGM6120NNCCANToolStripMenuItem2.AccessibleName = Nothing
        resources.ApplyResources(Me.HGM6120NNCCANToolStripMenuItem2, "HGM6120NNCCANToolStripMenuItem2")
        Me.HGM6120NNCCANToolStripMenuItem2.BackgroundImage = Nothing
        Me.HGM6120NNCCANToolStripMenuItem2.Name = "HGM6120NNCCANToolStripMenuItem2"
        Me.HGM6120NNCCANToolStripMenuItem2.ShortcutKeyDisplayString = Nothing
        '
        'HGToolStripMenuItem
        '
        Me.HGToolStripMenuItem.AccessibleDescription = Nothing
        Me.HGToolStripMenuItem.AccessibleName = Nothing
        resources.ApplyResources(Me.HGToolStripMenuItem, "HGToolStripMenuItem")
        Me.HGToolStripMenuItem.BackgroundImage = Nothing
        Me.HGToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HGM410NToolStripMenuItem, Me.HGM420NToolStripMenuItem})
        Me.HGToolStripMenuItem.Name = "HGToolStripMenuItem"
        Me.HGToolStripMenuItem.ShortcutKeyDisplayString = Nothing
        '
        'HGM410NToolStripMenuItem
        '
        Me.HGM410NToolStripMenuItem.AccessibleDescription = Nothing
        Me.HGM410NToolStripMenuItem.AccessibleName = Nothing
        resources.ApplyResources(Me.HGM410NToolStripMenuItem, "HGM410NToolStripMenuItem")
        Me.HGM410NToolStripMenuItem.BackgroundImage = Nothing
        Me.HGM410NToolStripMenuItem.Name = "HGM410NToolStripMenuItem"
        Me.HGM410NToolStripMenuItem.ShortcutKeyDisplayString = Nothing
        '
        'HGM420NToolStripMenuItem
        '
        Me.HGM420NToolStripMenuItem.AccessibleDescription = Nothing
        Me.HGM420NToolStripMenuItem.AccessibleName = Nothing
        resources.ApplyResources(Me.HGM420NToolStripMenuItem, "HGM420NToolStripMenuItem")
        Me.HGM420NToolStripMenuItem.BackgroundImage = Nothing
        Me.HGM420NToolStripMenuItem.Name = "HGM420NToolStripMenuItem"
        Me.HGM420NToolStripMenuItem.ShortcutKeyDisplayString = Nothing
        '
        '系统工具TToolStripMenuItem
        '
        Me.系统工具TToolStripMenuItem.AccessibleDescription = Nothing
        Me.系统工具TToolStripMenuItem.AccessibleName = Nothing
        resources.ApplyResources(Me.系统工具TToolStripMenuItem, "系统工具TToolStripMenuItem")
        Me.系统工具TToolStripMenuItem.BackgroundImage = Nothing
        Me.系统工具TToolStripMenuItem.Name = "系统工具TToolStripMenuItem"
        Me.系统工具TToolStripMenuItem.ShortcutKeyDisplayString = Nothing
        '
        '语言ToolStripMenuItem1
        '
        Me.语言ToolStripMenuItem1.AccessibleDescription = Nothing
        Me.语言ToolStripMenuItem1.AccessibleName = Nothing
        resources.ApplyResources(Me.语言ToolStripMenuItem1, "语言ToolStripMenuItem1")
        Me.语言ToolStripMenuItem1.BackgroundImage = Nothing
        Me.语言ToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.简体中文ToolStripMenuItem, Me.英文EnglishToolStripMenuItem, Me.繁体中文ToolStripMenuItem1})
        Me.语言ToolStripMenuItem1.Name = "语言ToolStripMenuItem1"
        Me.语言ToolStripMenuItem1.ShortcutKeyDisplayString = Nothing
        '
        '简体中文ToolStripMenuItem
        '
        Me.简体中文ToolStripMenuItem.AccessibleDescription = Nothing
        Me.简体中文ToolStripMenuItem.AccessibleName = Nothing
        resources.ApplyResources(Me.简体中文ToolStripMenuItem, "简体中文ToolStripMenuItem")
        Me.简体中文ToolStripMenuItem.BackgroundImage = Nothing
        Me.简体中文ToolStripMenuItem.Name = "简体中文ToolStripMenuItem"
        Me.简体中文ToolStripMenuItem.ShortcutKeyDisplayString = Nothing
        '
        '英文EnglishToolStripMenuItem
        '
        Me.英文EnglishToolStripMenuItem.AccessibleDescription = Nothing
        Me.英文EnglishToolStripMenuItem.AccessibleName = Nothing
        resources.ApplyResources(Me.英文EnglishToolStripMenuItem, "英文EnglishToolStripMenuItem")
        Me.英文EnglishToolStripMenuItem.BackgroundImage = Nothing
        Me.英文EnglishToolStripMenuItem.Name = "英文EnglishToolStripMenuItem"
        Me.英文EnglishToolStripMenuItem.ShortcutKeyDisplayString = Nothing
        '
        '繁体中文ToolStripMenuItem1
        '
        Me.繁体中文ToolStripMenuItem1.AccessibleDescription = Nothing
        Me.繁体中文ToolStripMenuItem1.AccessibleName = Nothing
        resources.ApplyResources(Me.繁体中文ToolStripMenuItem1, "繁体中文ToolStripMenuItem1")
        Me.繁体中文ToolStripMenuItem1.BackgroundImage = Nothing
        Me.繁体中文ToolStripMenuItem1.Name = "繁体中文ToolStripMenuItem1"
        Me.繁体中文ToolStripMenuItem1.ShortcutKeyDisplayString = Nothing
        '
        'HelpMenu
        '
        Me.HelpMenu.AccessibleDescription = Nothing
        Me.HelpMenu.AccessibleName = Nothing
        resources.ApplyResources(Me.HelpMenu, "HelpMenu")
        Me.HelpMenu.BackgroundImage = Nothing
        Me.HelpMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ContentsToolStripMenuItem, Me.ToolStripSeparator8, Me.AboutToolStripMenuItem, Me.ToolStripSeparator2, Me.在线更新ToolStripMenuItem})
        Me.HelpMenu.Name = "HelpMenu"
        Me.HelpMenu.ShortcutKeyDisplayString = Nothing
        '
        'ContentsToolStripMenuItem
        '
        Me.ContentsToolStripMenuItem.AccessibleDescription = Nothing
        Me.ContentsToolStripMenuItem.AccessibleName = Nothing
        resources.ApplyResources(Me.ContentsToolStripMenuItem, "ContentsToolStripMenuItem")
        Me.ContentsToolStripMenuItem.BackgroundImage = Nothing
        Me.ContentsToolStripMenuItem.Image = My.Resources.Resources.Help
        Me.ContentsToolStripMenuItem.Name = "ContentsToolStripMenuItem"
        Me.ContentsToolStripMenuItem.ShortcutKeyDisplayString = Nothing
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.AccessibleDescription = Nothing
        Me.ToolStripSeparator8.AccessibleName = Nothing
        resources.ApplyResources(Me.ToolStripSeparator8, "ToolStripSeparator8")
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.AccessibleDescription = Nothing
        Me.AboutToolStripMenuItem.AccessibleName = Nothing
        resources.ApplyResources(Me.AboutToolStripMenuItem, "AboutToolStripMenuItem")
        Me.AboutToolStripMenuItem.BackgroundImage = Nothing
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.ShortcutKeyDisplayString = Nothing
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.AccessibleDescription = Nothing
        Me.ToolStripSeparator2.AccessibleName = Nothing
        resources.ApplyResources(Me.ToolStripSeparator2, "ToolStripSeparator2")
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        '
        '在线更新ToolStripMenuItem
        '
        Me.在线更新ToolStripMenuItem.AccessibleDescription = Nothing
        Me.在线更新ToolStripMenuItem.AccessibleName = Nothing
        resources.ApplyResources(Me.在线更新ToolStripMenuItem, "在线更新ToolStripMenuItem")
        Me.在线更新ToolStripMenuItem.BackgroundImage = Nothing
        Me.在线更新ToolStripMenuItem.Name = "在线更新ToolStripMenuItem"
        Me.在线更新ToolStripMenuItem.ShortcutKeyDisplayString = Nothing
        '
        'Panel1
        '
        Me.Panel1.AccessibleDescription = Nothing
        Me.Panel1.AccessibleName = Nothing
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.BackgroundImage = Nothing
        Me.Panel1.Controls.Add(Me.TreeView1)
        Me.Panel1.Font = Nothing
        Me.Panel1.Name = "Panel1"
        '
        'TreeView1
        '
        Me.TreeView1.AccessibleDescription = Nothing
        Me.TreeView1.AccessibleName = Nothing
        resources.ApplyResources(Me.TreeView1, "TreeView1")
        Me.TreeView1.BackgroundImage = Nothing
        Me.TreeView1.HideSelection = False
        Me.TreeView1.ItemHeight = 20
        Me.TreeView1.Name = "TreeView1"
        Me.TreeView1.Nodes.AddRange(New System.Windows.Forms.TreeNode() {CType(resources.GetObject("TreeView1.Nodes"), System.Windows.Forms.TreeNode), CType(resources.GetObject("TreeView1.Nodes1"), System.Windows.Forms.TreeNode), CType(resources.GetObject("TreeView1.Nodes2"), System.Windows.Forms.TreeNode)})
        Me.TreeView1.ShowNodeToolTips = True
        '
        'Splitter1
        '
        Me.Splitter1.AccessibleDescription = Nothing
        Me.Splitter1.AccessibleName = Nothing
        resources.ApplyResources(Me.Splitter1, "Splitter1")
        Me.Splitter1.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.Splitter1.BackgroundImage = Nothing
        Me.Splitter1.Font = Nothing
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.TabStop = False
        '
        'StatusStrip
        '
        Me.StatusStrip.AccessibleDescription = Nothing
        Me.StatusStrip.AccessibleName = Nothing
        resources.ApplyResources(Me.StatusStrip, "StatusStrip")
        Me.StatusStrip.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.StatusStrip.BackgroundImage = Nothing
        Me.StatusStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.ToolStripStatusLabel2, Me.ToolStripStatusLabel3, Me.ToolStripProgressBar1, Me.ToolStripStatusLabel4, Me.ToolStripStatusLabel6, Me.TLSRS485, Me.TslGSM})
        Me.StatusStrip.Name = "StatusStrip"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.AccessibleDescription = Nothing
        Me.ToolStripStatusLabel1.AccessibleName = Nothing
        resources.ApplyResources(Me.ToolStripStatusLabel1, "ToolStripStatusLabel1")
        Me.ToolStripStatusLabel1.BackgroundImage = Nothing
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.AccessibleDescription = Nothing
        Me.ToolStripStatusLabel2.AccessibleName = Nothing
        resources.ApplyResources(Me.ToolStripStatusLabel2, "ToolStripStatusLabel2")
        Me.ToolStripStatusLabel2.BackgroundImage = Nothing
        Me.ToolStripStatusLabel2.Image = My.Resources.Resources.通讯故障
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        '
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.AccessibleDescription = Nothing
        Me.ToolStripStatusLabel3.AccessibleName = Nothing
        resources.ApplyResources(Me.ToolStripStatusLabel3, "ToolStripStatusLabel3")
        Me.ToolStripStatusLabel3.BackgroundImage = Nothing
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        '
        'ToolStripProgressBar1
        '
        Me.ToolStripProgressBar1.AccessibleDescription = Nothing
        Me.ToolStripProgressBar1.AccessibleName = Nothing
        resources.ApplyResources(Me.ToolStripProgressBar1, "ToolStripProgressBar1")
        Me.ToolStripProgressBar1.Name = "ToolStripProgressBar1"
        '
        'ToolStripStatusLabel4
        '
        Me.ToolStripStatusLabel4.AccessibleDescription = Nothing
        Me.ToolStripStatusLabel4.AccessibleName = Nothing
        resources.ApplyResources(Me.ToolStripStatusLabel4, "ToolStripStatusLabel4")
        Me.ToolStripStatusLabel4.BackgroundImage = Nothing
        Me.ToolStripStatusLabel4.Name = "ToolStripStatusLabel4"
        '
        'ToolStripStatusLabel6
        '
        Me.ToolStripStatusLabel6.AccessibleDescription = Nothing
        Me.ToolStripStatusLabel6.AccessibleName = Nothing
        Me.ToolStripStatusLabel6.ActiveLinkColor = System.Drawing.Color.WhiteSmoke
        resources.ApplyResources(Me.ToolStripStatusLabel6, "ToolStripStatusLabel6")
        Me.ToolStripStatusLabel6.BackColor = System.Drawing.Color.Red
        Me.ToolStripStatusLabel6.BackgroundImage = Nothing
        Me.ToolStripStatusLabel6.ForeColor = System.Drawing.Color.White
        Me.ToolStripStatusLabel6.Name = "ToolStripStatusLabel6"
        '
        'TLSRS485
        '
        Me.TLSRS485.AccessibleDescription = Nothing
        Me.TLSRS485.AccessibleName = Nothing
        resources.ApplyResources(Me.TLSRS485, "TLSRS485")
        Me.TLSRS485.BackgroundImage = Nothing
        Me.TLSRS485.Image = My.Resources.Resources.ULight2
        Me.TLSRS485.Margin = New System.Windows.Forms.Padding(0, 3, 1, 2)
        Me.TLSRS485.Name = "TLSRS485"
        Me.TLSRS485.Spring = True
        '
        'TslGSM
        '
        Me.TslGSM.AccessibleDescription = Nothing
        Me.TslGSM.AccessibleName = Nothing
        resources.ApplyResources(Me.TslGSM, "TslGSM")
        Me.TslGSM.BackgroundImage = Nothing
        Me.TslGSM.Image = My.Resources.Resources.GSM0
        Me.TslGSM.Name = "TslGSM"
        '
        'TmrMain
        '
        Me.TmrMain.Interval = 50
        '
        'Label1
        '
        Me.Label1.AccessibleDescription = Nothing
        Me.Label1.AccessibleName = Nothing
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.Label1.Name = "Label1"
        '
        'Button1
        '
        Me.Button1.AccessibleDescription = Nothing
        Me.Button1.AccessibleName = Nothing
        resources.ApplyResources(Me.Button1, "Button1")
        Me.Button1.BackgroundImage = Nothing
        Me.Button1.Name = "Button1"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.AccessibleDescription = Nothing
        Me.ToolStripSeparator1.AccessibleName = Nothing
        resources.ApplyResources(Me.ToolStripSeparator1, "ToolStripSeparator1")
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        '
        'ToolStripLabel3
        '
        Me.ToolStripLabel3.AccessibleDescription = Nothing
        Me.ToolStripLabel3.AccessibleName = Nothing
        resources.ApplyResources(Me.ToolStripLabel3, "ToolStripLabel3")
        Me.ToolStripLabel3.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripLabel3.BackgroundImage = Nothing
        Me.ToolStripLabel3.Name = "ToolStripLabel3"
        '
        'ToolStripTextBox3
        '
        Me.ToolStripTextBox3.AccessibleDescription = Nothing
        Me.ToolStripTextBox3.AccessibleName = Nothing
        resources.ApplyResources(Me.ToolStripTextBox3, "ToolStripTextBox3")
        Me.ToolStripTextBox3.ForeColor = System.Drawing.Color.Red
        Me.ToolStripTextBox3.Name = "ToolStripTextBox3"
        '
        'ToolStripLabel5
        '
        Me.ToolStripLabel5.AccessibleDescription = Nothing
        Me.ToolStripLabel5.AccessibleName = Nothing
        resources.ApplyResources(Me.ToolStripLabel5, "ToolStripLabel5")
        Me.ToolStripLabel5.BackgroundImage = Nothing
        Me.ToolStripLabel5.Name = "ToolStripLabel5"
        '
        'ToolStripSplitButton1
        '
        Me.ToolStripSplitButton1.AccessibleDescription = Nothing
        Me.ToolStripSplitButton1.AccessibleName = Nothing
        resources.ApplyResources(Me.ToolStripSplitButton1, "ToolStripSplitButton1")
        Me.ToolStripSplitButton1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ToolStripSplitButton1.Name = "ToolStripSplitButton1"
        '
        'ToolStripButton7
        '
        Me.ToolStripButton7.AccessibleDescription = Nothing
        Me.ToolStripButton7.AccessibleName = Nothing
        resources.ApplyResources(Me.ToolStripButton7, "ToolStripButton7")
        Me.ToolStripButton7.BackgroundImage = Nothing
        Me.ToolStripButton7.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton7.Name = "ToolStripButton7"
        '
        'ToolStripLabel4
        '
        Me.ToolStripLabel4.AccessibleDescription = Nothing
        Me.ToolStripLabel4.AccessibleName = Nothing
        resources.ApplyResources(Me.ToolStripLabel4, "ToolStripLabel4")
        Me.ToolStripLabel4.BackgroundImage = Nothing
        Me.ToolStripLabel4.Name = "ToolStripLabel4"
        '
        'ToolStripTextBox4
        '
        Me.ToolStripTextBox4.AccessibleDescription = Nothing
        Me.ToolStripTextBox4.AccessibleName = Nothing
        resources.ApplyResources(Me.ToolStripTextBox4, "ToolStripTextBox4")
        Me.ToolStripTextBox4.BackColor = System.Drawing.Color.Gainsboro
        Me.ToolStripTextBox4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ToolStripTextBox4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ToolStripTextBox4.Name = "ToolStripTextBox4"
        Me.ToolStripTextBox4.ReadOnly = True
        '
        'ToolStrip
        '
        Me.ToolStrip.AccessibleDescription = Nothing
        Me.ToolStrip.AccessibleName = Nothing
        resources.ApplyResources(Me.ToolStrip, "ToolStrip")
        Me.ToolStrip.BackgroundImage = Nothing
        Me.ToolStrip.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSplitButton2, Me.OpenToolStripButton, Me.SaveToolStripButton, Me.ToolStripSeparator1, Me.ToolStripButton9, Me.ToolStripButton8, Me.ToolStripLabel3, Me.ToolStripTextBox3, Me.ToolStripLabel5, Me.ToolStripSplitButton1, Me.TCB_Baudrate, Me.ToolStripButton7, Me.ToolStripLabel1, Me.ToolStripLabel4, Me.ToolStripTextBox4})
        Me.ToolStrip.Name = "ToolStrip"
        '
        'ToolStripSplitButton2
        '
        Me.ToolStripSplitButton2.AccessibleDescription = Nothing
        Me.ToolStripSplitButton2.AccessibleName = Nothing
        resources.ApplyResources(Me.ToolStripSplitButton2, "ToolStripSplitButton2")
        Me.ToolStripSplitButton2.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripSplitButton2.BackgroundImage = Nothing
        Me.ToolStripSplitButton2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripSplitButton2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.easYgen800New_Tool, Me.easYgen1800New_Tool, Me.ToolStripSeparator5, Me.easYgen700New_Tool, Me.easYgen1700New_Tool, Me.ToolStripSeparator12, Me.easYgen600New_Tool, Me.easYgen1600New_Tool, Me.ToolStripSeparator7, Me.easYgen400New_Tool, Me.easYgen1400New_Tool, Me.ToolStripSeparator10, Me.TORDARELNew_Tool, Me.EasYlite200New_Tool})
        Me.ToolStripSplitButton2.Image = My.Resources.Resources.NEW0
        Me.ToolStripSplitButton2.Name = "ToolStripSplitButton2"
        '
        'easYgen800New_Tool
        '
        Me.easYgen800New_Tool.AccessibleDescription = Nothing
        Me.easYgen800New_Tool.AccessibleName = Nothing
        resources.ApplyResources(Me.easYgen800New_Tool, "easYgen800New_Tool")
        Me.easYgen800New_Tool.BackgroundImage = Nothing
        Me.easYgen800New_Tool.Name = "easYgen800New_Tool"
        Me.easYgen800New_Tool.ShortcutKeyDisplayString = Nothing
        '
        'easYgen1800New_Tool
        '
        Me.easYgen1800New_Tool.AccessibleDescription = Nothing
        Me.easYgen1800New_Tool.AccessibleName = Nothing
        resources.ApplyResources(Me.easYgen1800New_Tool, "easYgen1800New_Tool")
        Me.easYgen1800New_Tool.BackgroundImage = Nothing
        Me.easYgen1800New_Tool.Name = "easYgen1800New_Tool"
        Me.easYgen1800New_Tool.ShortcutKeyDisplayString = Nothing
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.AccessibleDescription = Nothing
        Me.ToolStripSeparator5.AccessibleName = Nothing
        resources.ApplyResources(Me.ToolStripSeparator5, "ToolStripSeparator5")
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        '
        'easYgen700New_Tool
        '
        Me.easYgen700New_Tool.AccessibleDescription = Nothing
        Me.easYgen700New_Tool.AccessibleName = Nothing
        resources.ApplyResources(Me.easYgen700New_Tool, "easYgen700New_Tool")
        Me.easYgen700New_Tool.BackgroundImage = Nothing
        Me.easYgen700New_Tool.Name = "easYgen700New_Tool"
        Me.easYgen700New_Tool.ShortcutKeyDisplayString = Nothing
        '
        'easYgen1700New_Tool
        '
        Me.easYgen1700New_Tool.AccessibleDescription = Nothing
        Me.easYgen1700New_Tool.AccessibleName = Nothing
        resources.ApplyResources(Me.easYgen1700New_Tool, "easYgen1700New_Tool")
        Me.easYgen1700New_Tool.BackgroundImage = Nothing
        Me.easYgen1700New_Tool.Name = "easYgen1700New_Tool"
        Me.easYgen1700New_Tool.ShortcutKeyDisplayString = Nothing
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.AccessibleDescription = Nothing
        Me.ToolStripSeparator12.AccessibleName = Nothing
        resources.ApplyResources(Me.ToolStripSeparator12, "ToolStripSeparator12")
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        '
        'easYgen600New_Tool
        '
        Me.easYgen600New_Tool.AccessibleDescription = Nothing
        Me.easYgen600New_Tool.AccessibleName = Nothing
        resources.ApplyResources(Me.easYgen600New_Tool, "easYgen600New_Tool")
        Me.easYgen600New_Tool.BackgroundImage = Nothing
        Me.easYgen600New_Tool.Name = "easYgen600New_Tool"
        Me.easYgen600New_Tool.ShortcutKeyDisplayString = Nothing
        '
        'easYgen1600New_Tool
        '
        Me.easYgen1600New_Tool.AccessibleDescription = Nothing
        Me.easYgen1600New_Tool.AccessibleName = Nothing
        resources.ApplyResources(Me.easYgen1600New_Tool, "easYgen1600New_Tool")
        Me.easYgen1600New_Tool.BackgroundImage = Nothing
        Me.easYgen1600New_Tool.Name = "easYgen1600New_Tool"
        Me.easYgen1600New_Tool.ShortcutKeyDisplayString = Nothing
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.AccessibleDescription = Nothing
        Me.ToolStripSeparator7.AccessibleName = Nothing
        resources.ApplyResources(Me.ToolStripSeparator7, "ToolStripSeparator7")
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        '
        'easYgen400New_Tool
        '
        Me.easYgen400New_Tool.AccessibleDescription = Nothing
        Me.easYgen400New_Tool.AccessibleName = Nothing
        resources.ApplyResources(Me.easYgen400New_Tool, "easYgen400New_Tool")
        Me.easYgen400New_Tool.BackgroundImage = Nothing
        Me.easYgen400New_Tool.Name = "easYgen400New_Tool"
        Me.easYgen400New_Tool.ShortcutKeyDisplayString = Nothing
        '
        'easYgen1400New_Tool
        '
        Me.easYgen1400New_Tool.AccessibleDescription = Nothing
        Me.easYgen1400New_Tool.AccessibleName = Nothing
        resources.ApplyResources(Me.easYgen1400New_Tool, "easYgen1400New_Tool")
        Me.easYgen1400New_Tool.BackgroundImage = Nothing
        Me.easYgen1400New_Tool.Name = "easYgen1400New_Tool"
        Me.easYgen1400New_Tool.ShortcutKeyDisplayString = Nothing
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.AccessibleDescription = Nothing
        Me.ToolStripSeparator10.AccessibleName = Nothing
        resources.ApplyResources(Me.ToolStripSeparator10, "ToolStripSeparator10")
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        '
        'TORDARELNew_Tool
        '
        Me.TORDARELNew_Tool.AccessibleDescription = Nothing
        Me.TORDARELNew_Tool.AccessibleName = Nothing
        resources.ApplyResources(Me.TORDARELNew_Tool, "TORDARELNew_Tool")
        Me.TORDARELNew_Tool.BackgroundImage = Nothing
        Me.TORDARELNew_Tool.Name = "TORDARELNew_Tool"
        Me.TORDARELNew_Tool.ShortcutKeyDisplayString = Nothing
        '
        'EasYlite200New_Tool
        '
        Me.EasYlite200New_Tool.AccessibleDescription = Nothing
        Me.EasYlite200New_Tool.AccessibleName = Nothing
        resources.ApplyResources(Me.EasYlite200New_Tool, "EasYlite200New_Tool")
        Me.EasYlite200New_Tool.BackgroundImage = Nothing
        Me.EasYlite200New_Tool.Name = "EasYlite200New_Tool"
        Me.EasYlite200New_Tool.ShortcutKeyDisplayString = Nothing
        '
        'OpenToolStripButton
        '
        Me.OpenToolStripButton.AccessibleDescription = Nothing
        Me.OpenToolStripButton.AccessibleName = Nothing
        resources.ApplyResources(Me.OpenToolStripButton, "OpenToolStripButton")
        Me.OpenToolStripButton.BackgroundImage = Nothing
        Me.OpenToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.OpenToolStripButton.Name = "OpenToolStripButton"
        '
        'SaveToolStripButton
        '
        Me.SaveToolStripButton.AccessibleDescription = Nothing
        Me.SaveToolStripButton.AccessibleName = Nothing
        resources.ApplyResources(Me.SaveToolStripButton, "SaveToolStripButton")
        Me.SaveToolStripButton.BackgroundImage = Nothing
        Me.SaveToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.SaveToolStripButton.Image = My.Resources.Resources.保存
        Me.SaveToolStripButton.Name = "SaveToolStripButton"
        '
        'ToolStripButton9
        '
        Me.ToolStripButton9.AccessibleDescription = Nothing
        Me.ToolStripButton9.AccessibleName = Nothing
        resources.ApplyResources(Me.ToolStripButton9, "ToolStripButton9")
        Me.ToolStripButton9.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripButton9.BackgroundImage = Nothing
        Me.ToolStripButton9.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton9.Name = "ToolStripButton9"
        '
        'ToolStripButton8
        '
        Me.ToolStripButton8.AccessibleDescription = Nothing
        Me.ToolStripButton8.AccessibleName = Nothing
        resources.ApplyResources(Me.ToolStripButton8, "ToolStripButton8")
        Me.ToolStripButton8.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripButton8.BackgroundImage = Nothing
        Me.ToolStripButton8.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton8.Name = "ToolStripButton8"
        '
        'TCB_Baudrate
        '
        Me.TCB_Baudrate.AccessibleDescription = Nothing
        Me.TCB_Baudrate.AccessibleName = Nothing
        resources.ApplyResources(Me.TCB_Baudrate, "TCB_Baudrate")
        Me.TCB_Baudrate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.TCB_Baudrate.Items.AddRange(New Object() {resources.GetString("TCB_Baudrate.Items"), resources.GetString("TCB_Baudrate.Items1"), resources.GetString("TCB_Baudrate.Items2"), resources.GetString("TCB_Baudrate.Items3")})
        Me.TCB_Baudrate.Name = "TCB_Baudrate"
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.AccessibleDescription = Nothing
        Me.ToolStripLabel1.AccessibleName = Nothing
        resources.ApplyResources(Me.ToolStripLabel1, "ToolStripLabel1")
        Me.ToolStripLabel1.BackgroundImage = Nothing
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        '
        'TmrAlarm
        '
        Me.TmrAlarm.Enabled = True
        Me.TmrAlarm.Interval = 600
        '
        'PictureBox1
        '
        Me.PictureBox1.AccessibleDescription = Nothing
        Me.PictureBox1.AccessibleName = Nothing
        resources.ApplyResources(Me.PictureBox1, "PictureBox1")
        Me.PictureBox1.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.PictureBox1.BackgroundImage = Nothing
        Me.PictureBox1.Font = Nothing
        Me.PictureBox1.Image = My.Resources.Resources.fix
        Me.PictureBox1.ImageLocation = Nothing
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.TabStop = False
        '
        'IpAddr1
        '
        Me.IpAddr1.AccessibleDescription = Nothing
        Me.IpAddr1.AccessibleName = Nothing
        Me.IpAddr1.Addr1 = 192
        Me.IpAddr1.Addr2 = 168
        Me.IpAddr1.Addr3 = 0
        Me.IpAddr1.Addr4 = 144
        resources.ApplyResources(Me.IpAddr1, "IpAddr1")
        Me.IpAddr1.BackColor = System.Drawing.SystemColors.Window
        Me.IpAddr1.BackgroundImage = Nothing
        Me.IpAddr1.Font = Nothing
        Me.IpAddr1.ForeColor = System.Drawing.Color.Black
        Me.IpAddr1.IpAddress = "192.168.0.144"
        Me.IpAddr1.Name = "IpAddr1"
        '
        'FrmMain
        '
        Me.AccessibleDescription = Nothing
        Me.AccessibleName = Nothing
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        resources.ApplyResources(Me, "$this")
        Me.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.BackgroundImage = Nothing
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.IpAddr1)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Splitter1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.ToolStrip)
        Me.Controls.Add(Me.MenuStrip)
        Me.Controls.Add(Me.StatusStrip)
        Me.Font = Nothing
        Me.IsMdiContainer = True
        Me.KeyPreview = True
        Me.MainMenuStrip = Me.MenuStrip
        Me.Name = "FrmMain"
        Me.MenuStrip.ResumeLayout(False)
        Me.MenuStrip.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.StatusStrip.ResumeLayout(False)
        Me.StatusStrip.PerformLayout()
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip As System.Windows.Forms.MenuStrip
    Friend WithEvents FileMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 另存为ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 连接EToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolStripSeparator13 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 选项TToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 模块MToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 语言ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 操作权限ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContentsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 在线更新ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StatusStrip As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel3 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripLabel5 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripButton7 As System.Windows.Forms.ToolStripButton
    Friend WithEvents OpenToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents SaveToolStripButton As System.Windows.Forms.ToolStripButton
End Class
