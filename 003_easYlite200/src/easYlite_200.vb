Imports CommonPrj.Common

''' <summary>
''' Controller definition of the easYlite-200: its menu tree, the pages the tree opens, and the
''' saving and loading of its one configuration block.
''' </summary>
Public Class easYlite_200
    Inherits CommonPrj.Common

    ''' <summary>
    ''' When ifSetContrName is False, only the monitor name is set and ContrConfigName keeps its
    ''' current value.
    ''' </summary>
    Sub New(ByVal _Name As String, Optional ByVal ifSetContrName As Boolean = True)
        If ifSetContrName Then
            ContrConfigName = _Name
        End If
        ContrMonitorName = _Name
        SetInitvalue()
        TempContrPassword = ""
        IFWriteContrPassword = False
    End Sub

    ''' <summary>The keys ("PARAMETER"/"Module", "STATUS MENU"/"Version") are the same in every language.</summary>
    Public Overrides Sub LoadTree(ByRef TV As System.Windows.Forms.TreeView)
        TV.Nodes.Clear()
        Select Case Language
            Case _Language.中文
                TV.Nodes.Add("PARAMETER", "参数配置")
                TV.Nodes.Item("PARAMETER").Nodes.Add("Module", "模块设置")
                TV.Nodes.Add("STATUS MENU", "状态信息")
                TV.Nodes.Item("STATUS MENU").Nodes.Add("Version", "版本信息")
            Case _Language.中文繁体
                TV.Nodes.Add("PARAMETER", "參數配置")
                TV.Nodes.Item("PARAMETER").Nodes.Add("Module", "模塊設置")
                TV.Nodes.Add("STATUS MENU", "狀態信息")
                TV.Nodes.Item("STATUS MENU").Nodes.Add("Version", "版本信息")
            Case Else
                TV.Nodes.Add("PARAMETER", "Parameter")
                TV.Nodes.Item("PARAMETER").Nodes.Add("Module", "Module")
                TV.Nodes.Add("STATUS MENU", "Status menu")
                TV.Nodes.Item("STATUS MENU").Nodes.Add("Version", "Version")
        End Select
        TV.Nodes.Item(0).Expand()
        TV.SelectedNode = TV.Nodes.Item(0)
    End Sub

    ''' <summary>Opens the page of the selected node; a root opens the page of its child.</summary>
    Public Overrides Sub TreeViewEvents(ByVal e As System.Windows.Forms.TreeViewEventArgs)
        If fr IsNot Nothing Then fr.Close()
        Select Case e.Node.Name
            Case "PARAMETER", "Module"
                fr = New FrmWW_Module
            Case "STATUS MENU", "Version"
                fr = New FrmWW_Version
            Case Else
                Exit Sub
        End Select
        fr.Text = e.Node.Text
        TopLable.Text = e.Node.Text
        fr.AutoScroll = True
        fr.MdiParent = Frm_MDI
        fr.ControlBox = False
        fr.WindowState = FormWindowState.Maximized
        fr.Show()
    End Sub

    ''' <summary>Same XML layout as the other parts: Controller/Info, then Config/Config_Module/N0001….</summary>
    Public Overrides Function SaveFile(ByVal FileName As String) As Boolean
        If LCase(Microsoft.VisualBasic.Right(FileName, 5)) <> ".wsct" Then Return False
        ' The open page stores its edits into the block first; there may be no page open.
        ReadValueFlag = False
        If fr IsNot Nothing Then
            fr.Enabled = False
            fr.Enabled = True
        End If
        WriteConfigFile(FileName, IFWriteContrPassword, BigConfig_Module)
        Return True
    End Function

    ''' <summary>Reads the block back by position; the open page then shows the loaded values.</summary>
    Public Overrides Function LoadFile(ByVal FileName As String) As Boolean
        If Not ReadConfigFile(FileName, IFWriteContrPassword, BigConfig_Module) Then Return False
        ReadValueFlag = True
        If fr IsNot Nothing Then
            fr.Enabled = False
            fr.Enabled = True
        End If
        ReadValueFlag = False
        Return True
    End Function

    Public Overrides Sub Main_Cycle()
        MyBase.Main_Cycle()
        Main_BigCycle()
    End Sub
End Class
