Imports System.IO
Imports Microsoft.Win32
Imports System.Resources

Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form

    Private Sub SaveToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripMenuItem.Click, SaveToolStripButton.Click
        ' Models in this list are saved by this form's SaveFile and all others by CurrentContr.
        ' Keep it identical to the list in the save-as handler and to the values set in
        ' HGM9X00MenuItem_Click.
        Select Case InitValue(0)
            Case "HGM9120", "HGM9210", "HGM9220", "HGM9310", "HGM9320", "easYgen-800", "easYgen-1800", "easYgen-700", "easYgen-1700", "HGM9410", "HGM9420", "HGM9510", "HGM9520", "HGM9560", "HGM9580", "HGM9610", "HGM9620", "HGM9530", "HGM9540"
                ' When SaveFile returns False, the save-as dialog opens so the user can pick a
                ' path.
                If SaveFile(Me.ToolStripTextBox4.Text) = False Then
                    Call 另存为ToolStripMenuItem_Click(sender, e)
                End If
            Case Else
                If CurrentContr.SaveFile(ToolStripTextBox4.Text) = False Then
                    Call 另存为ToolStripMenuItem_Click(sender, e)
                End If
        End Select

    End Sub
    Private Sub 另存为ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 另存为ToolStripMenuItem.Click

        Dim SaveFileDialog1 As New SaveFileDialog
        Dim Initnum As Int32 = 0
        Dim Dignum As Int32 = 0
        With SaveFileDialog1
            .FileName = ""
            .Filter = "config.wsct|*.wsct"
            If .ShowDialog = DialogResult.OK Then
                ' InitValue(1) = 1 selects the English caption, and any other value the Chinese
                ' one.
                ToolStripLabel4.Text = IIf(InitValue(1) = 1, "Config File:", "配置文件：")
                ToolStripLabel4.Visible = True
                ' This path is the one a later plain Save writes to.
                ToolStripTextBox4.Text = .FileName
                ToolStripTextBox4.Visible = True
                Select Case InitValue(0)
                    Case "HGM9120", "HGM9210", "HGM9220", "HGM9310", "HGM9320", "easYgen-800", "easYgen-1800", "easYgen-700", "easYgen-1700", "HGM9410", "HGM9420", "HGM9510", "HGM9520", "HGM9560", "HGM9580", "HGM9610", "HGM9620", "HGM9530", "HGM9540"
                        If SaveFile(Me.ToolStripTextBox4.Text) Then
                            ' Style 48 is MsgBoxStyle.Exclamation.
                            MsgBox(Info(ParaSet.info_Text.文件保存成功), 48, Info(ParaSet.info_Text.保存))
                        Else
                            MsgBox(Info(ParaSet.info_Text.错误), MsgBoxStyle.OkOnly)
                        End If
                    Case Else
                        If CurrentContr.SaveFile(ToolStripTextBox4.Text) Then
                            MsgBox(Info(ParaSet.info_Text.文件保存成功), 48, Info(ParaSet.info_Text.保存))
                        Else
                            MsgBox(Info(ParaSet.info_Text.错误), MsgBoxStyle.OkOnly)
                        End If
                End Select
            End If
        End With

    End Sub
    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        Frm_About.ShowDialog()
        Frm_About.Close()
    End Sub

    Private Sub HGM9X00MenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HGM9210MenuItem.Click, HGM9220MenuItem.Click, HGM9310MenuItem.Click, HGM9320MenuItem.Click, HGM9410MenuItem.Click, HGM9420MenuItem.Click, HGM9510MenuItem.Click, HGM9520MenuItem.Click, HGM9610MenuItem.Click, HGM9620MenuItem.Click, HGM9560MenuItem.Click, HGM9580MenuItem.Click, easYgen800MenuItem.Click, easYgen1800MenuItem.Click, HGM9120MenuItem.Click, HGM9530ToolStripMenuItem.Click, HGM9540ToolStripMenuItem.Click, easYgen1700MenuItem.Click, easYgen700MenuItem.Click
        Dim intstr As String = ""
        Dim mi As System.Windows.Forms.ToolStripMenuItem = sender
        ' The first seven characters of the item name are the model, e.g. "HGM9210MenuItem" gives
        ' "HGM9210". easYgen items all yield "easYgen", so those four are overwritten below with
        ' the hyphenated names the save lists expect.
        intstr = mi.Name.ToString.Substring(0, 7)
        InitValue(0) = intstr
        If mi.Name = easYgen800MenuItem.Name Then
            InitValue(0) = "easYgen-800"
        ElseIf mi.Name = easYgen1800MenuItem.Name Then
            InitValue(0) = "easYgen-1800"
        ElseIf mi.Name = easYgen700MenuItem.Name Then
            InitValue(0) = "easYgen-700"
        ElseIf mi.Name = easYgen1700MenuItem.Name Then
            InitValue(0) = "easYgen-1700"
        End If
        SetCurrentControl()
        Display_MenuTypeName(InitValue(0))
        ComCheck()
        TreeLanguage()
        ' Item(0) needs at least one root node in the tree after TreeLanguage.
        TreeView1.Nodes.Item(0).Expand()
        TreeView1.SelectedNode = TreeView1.Nodes.Item(0)

    End Sub

    Private Sub 密码修改ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 操作权限ToolStripMenuItem.Click
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If MyMsgBox(Info(ParaSet.info_Text.警告), Info(ParaSet.info_Text.确定要取消), MsgBoxStyle.Exclamation, -1, "") = DialogResult.OK Then
            ' Only on OK are the flag reset and the progress controls hidden. Otherwise they stay
            ' as they are.
            CancelFlag = 0
            ToolStripProgressBar1.Visible = False
            Button1.Visible = False
        End If
    End Sub

    Private Sub 在线更新ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 在线更新ToolStripMenuItem.Click
        ' The flag is set before the dialog opens, so Frm_UpDate can read it while it is shown.
        Define.Click_OnLineUpdate = True
        Frm_UpDate.ShowDialog()
    End Sub

    Private Sub 打印PToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 打印PToolStripMenuItem.Click
        Select Case InitValue(0)
            ' Only these two models print, and for any other model this menu does nothing.
            Case "easYgen-1400", "easYgen-400"
                CurrentContr.PrintConfig()
        End Select
    End Sub

End Class
