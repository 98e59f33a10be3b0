Imports CommonPrj.Common

''' <summary>
''' Controller definition of the WWDMODEM-3G: its menu tree (PARAMETER → SMS), the SMS page, and
''' the saving and loading of its configuration block.
''' </summary>
Public Class TORDAREL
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
        Dim init(Config_GSM1_Count - 1) As UInt16
        BigConfig_GSM1 = New BigConfig(init, Addr_Config_GSM1, Config_GSM1_Count, "Config_GSM1")
        TempContrPassword = ""
        IFWriteContrPassword = False
    End Sub

    ''' <summary>The keys "PARAMETER" and "SMS" are the same in every language.</summary>
    Public Overrides Sub LoadTree(ByRef TV As System.Windows.Forms.TreeView)
        TV.Nodes.Clear()
        Select Case Language
            Case _Language.简体中文
                TV.Nodes.Add("PARAMETER", "参数配置")
                TV.Nodes.Item("PARAMETER").Nodes.Add("SMS", "短信设置")
            Case _Language.繁體中文
                TV.Nodes.Add("PARAMETER", "參數配置")
                TV.Nodes.Item("PARAMETER").Nodes.Add("SMS", "短信設置")
            Case Else
                TV.Nodes.Add("PARAMETER", "Parameter")
                TV.Nodes.Item("PARAMETER").Nodes.Add("SMS", "SMS")
        End Select
        TV.Nodes.Item(0).Expand()
        TV.SelectedNode = TV.Nodes.Item(0)
    End Sub

    Public Overrides Sub TreeViewEvents(ByVal e As System.Windows.Forms.TreeViewEventArgs)
        If fr IsNot Nothing Then fr.Close()
        Select Case e.Node.Name
            Case "PARAMETER", "SMS"
                fr = New FrmWW_SMS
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

    ''' <summary>Same XML layout as the other parts: Controller/Info, then Config/Config_GSM1/N0001….</summary>
    Public Overrides Function SaveFile(ByVal FileName As String) As Boolean
        If LCase(Microsoft.VisualBasic.Right(FileName, 5)) <> ".wsct" Then Return False
        ' The open page stores its edits into the block first; there may be no page open.
        ReadValueFlag = False
        If fr IsNot Nothing Then
            fr.Enabled = False
            fr.Enabled = True
        End If
        WriteConfigFile(FileName, IFWriteContrPassword, BigConfig_GSM1)
        Return True
    End Function

    ''' <summary>Reads the block back by position; the open page then shows the loaded values.</summary>
    Public Overrides Function LoadFile(ByVal FileName As String) As Boolean
        If Not ReadConfigFile(FileName, IFWriteContrPassword, BigConfig_GSM1) Then Return False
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
