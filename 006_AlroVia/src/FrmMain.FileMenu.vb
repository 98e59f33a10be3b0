' Handles the main form's file commands (Save, Save As, Open) plus model selection, About, online
' update, print, export and cancelling a running job. The model name in InitValue(0) picks the
' file path: the HGM9xxx and easYgen-800/1800/700/1700 models listed go through this form's
' SaveFile and OpenFile, and every other model goes through CurrentContr. ToolStripTextBox4 holds
' the current file path. Save As and a successful Open set it, and Save writes to it. OpenFile
' reads lines in the index order that LabelName describes, filling IndataConfig and Config_string,
' and then selects the file's model in the menu if it differs from the current one.
Imports System.IO
Imports Microsoft.Win32
Imports System.Resources

Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form

    Private Sub SaveToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripMenuItem.Click, SaveToolStripButton.Click
        Select Case InitValue(0)
            Case "HGM9120", "HGM9210", "HGM9220", "HGM9310", "HGM9320", "easYgen-800", "easYgen-1800", "easYgen-700", "easYgen-1700", "HGM9410", "HGM9420", "HGM9510", "HGM9520", "HGM9560", "HGM9580", "HGM9610", "HGM9620", "HGM9530", "HGM9540"
                ' A failed save, for example because no path has been chosen yet, falls through to
                ' Save As so the user can pick a file.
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

        ' Initnum and Dignum are declared but never read here.
        Dim SaveFileDialog1 As New SaveFileDialog
        Dim Initnum As Int32 = 0
        Dim Dignum As Int32 = 0
        With SaveFileDialog1
            .FileName = ""
            .Filter = "config.wsct|*.wsct"
            If .ShowDialog = DialogResult.OK Then
                ' InitValue(1) = 1 selects English text and any other value selects Chinese. The
                ' label and path are set before the save runs, so they stay set even when the save
                ' then reports an error.
                ToolStripLabel4.Text = IIf(InitValue(1) = 1, "Config File:", "配置文件：")
                ToolStripLabel4.Visible = True
                ToolStripTextBox4.Text = .FileName
                ToolStripTextBox4.Visible = True
                Select Case InitValue(0)
                    ' This is the same model split as in Save, so each model is written by the
                    ' same routine whether it is saved by Save or by Save As.
                    Case "HGM9120", "HGM9210", "HGM9220", "HGM9310", "HGM9320", "easYgen-800", "easYgen-1800", "easYgen-700", "easYgen-1700", "HGM9410", "HGM9420", "HGM9510", "HGM9520", "HGM9560", "HGM9580", "HGM9610", "HGM9620", "HGM9530", "HGM9540"
                        If SaveFile(Me.ToolStripTextBox4.Text) Then
                            MsgBox(Info(ParaSet.info_Text.文件保存成功), MsgBoxStyle.Exclamation, Info(ParaSet.info_Text.保存))
                        Else
                            MsgBox(Info(ParaSet.info_Text.错误), MsgBoxStyle.OkOnly)
                        End If
                    Case Else
                        If CurrentContr.SaveFile(ToolStripTextBox4.Text) Then
                            MsgBox(Info(ParaSet.info_Text.文件保存成功), MsgBoxStyle.Exclamation, Info(ParaSet.info_Text.保存))
                        Else
                            MsgBox(Info(ParaSet.info_Text.错误), MsgBoxStyle.OkOnly)
                        End If
                End Select
            End If
        End With

    End Sub
    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        ' The dialog is closed after ShowDialog returns, so each menu click opens it afresh.
        Frm_About.ShowDialog()
        Frm_About.Close()
    End Sub

    Private Sub HGM9X00MenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HGM9210MenuItem.Click, HGM9220MenuItem.Click, HGM9310MenuItem.Click, HGM9320MenuItem.Click, HGM9410MenuItem.Click, HGM9420MenuItem.Click, HGM9510MenuItem.Click, HGM9520MenuItem.Click, HGM9610MenuItem.Click, HGM9620MenuItem.Click, HGM9560MenuItem.Click, HGM9580MenuItem.Click, easYgen800MenuItem.Click, easYgen1800MenuItem.Click, HGM9120MenuItem.Click, HGM9530ToolStripMenuItem.Click, HGM9540ToolStripMenuItem.Click, easYgen1700MenuItem.Click, easYgen700MenuItem.Click
        Dim intstr As String = ""
        Dim mi As System.Windows.Forms.ToolStripMenuItem = sender
        ' The model is the first seven characters of the menu item's name, for example
        ' "HGM9530ToolStripMenuItem" gives "HGM9530". The easYgen item names would all give
        ' "easYgen", so the branch below replaces them with the hyphenated model name.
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
        ' The model is stored in InitValue(0) before these calls run. Afterwards the tree's first
        ' node is expanded and selected.
        SetCurrentControl()
        Display_MenuTypeName(InitValue(0))
        ComCheck()
        TreeLanguage()
        TreeView1.Nodes.Item(0).Expand()
        TreeView1.SelectedNode = TreeView1.Nodes.Item(0)

    End Sub

    Private Sub 密码修改ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 操作权限ToolStripMenuItem.Click
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Only an OK answer in the confirmation box clears CancelFlag and hides the progress bar
        ' and this button. Any other answer leaves the job running.
        If MyMsgBox(Info(ParaSet.info_Text.警告), Info(ParaSet.info_Text.确定要取消), MsgBoxStyle.Exclamation, -1, "") = DialogResult.OK Then
            CancelFlag = 0
            ToolStripProgressBar1.Visible = False
            Button1.Visible = False
        End If
    End Sub

    Private Sub 在线更新ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 在线更新ToolStripMenuItem.Click
        ' The flag is set before the update form opens modally.
        Define.Click_OnLineUpdate = True
        Frm_UpDate.ShowDialog()
    End Sub

    Private Sub 打印PToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 打印PToolStripMenuItem.Click
        ' Only easYgen-1400 and easYgen-400 print. For any other model the menu item does nothing.
        Select Case InitValue(0)
            Case "easYgen-1400", "easYgen-400"
                CurrentContr.PrintConfig()
        End Select
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        ' Closing runs FrmMain_FormClosing, which saves the settings and asks before ending.
        Me.Close()
    End Sub

    Private Sub ToolStripMenuItem2_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        Select Case InitValue(0)
            ' Only these two models export, as only they show this menu item.
            Case "easYgen-1400", "easYgen-400"
                CurrentContr.ExportConfig()
        End Select
    End Sub

    Private Sub OpenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenToolStripMenuItem.Click, OpenToolStripButton.Click
        Dim OpenFileDialog1 As New OpenFileDialog
        Dim Opened As Boolean
        With OpenFileDialog1
            .FileName = ""
            .Filter = "config.wsct|*.wsct"
            If .ShowDialog = DialogResult.OK Then
                ' The same split as saving: the models SaveFile writes are read back by OpenFile.
                Select Case InitValue(0)
                    Case "HGM9120", "HGM9210", "HGM9220", "HGM9310", "HGM9320", "easYgen-800", "easYgen-1800", "easYgen-700", "easYgen-1700", "HGM9410", "HGM9420", "HGM9510", "HGM9520", "HGM9560", "HGM9580", "HGM9610", "HGM9620", "HGM9530", "HGM9540"
                        Opened = OpenFile(.FileName)
                    Case Else
                        Opened = CurrentContr.LoadFile(.FileName)
                End Select
                If Opened Then
                    ' As after Save As, a later Save writes to this file.
                    ToolStripLabel4.Text = IIf(InitValue(1) = 1, "Config File:", "配置文件：")
                    ToolStripLabel4.Visible = True
                    ToolStripTextBox4.Text = .FileName
                    ToolStripTextBox4.Visible = True
                Else
                    ' On failure ToolStripTextBox4 keeps the previous path, so Save still writes
                    ' to the old file.
                    MsgBox(Info(ParaSet.info_Text.错误), MsgBoxStyle.OkOnly)
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Reads back a .wsct that SaveFile wrote: the version, model and password-flag lines, then one
    ''' "name=value" line per index in SaveFile's order. A label line goes back into Config_string;
    ''' below index 1000 it stands for its index and the nine after it, which SaveFile skips. Every
    ''' other value goes into IndataConfig. Only the 800/700 family is accepted; a file of another
    ''' model switches the program to it as Options → Module does.
    ''' </summary>
    Private Function OpenFile(ByVal FileName As String) As Boolean
        Dim Lines() As String
        ' A ValueType, unlike an Object, is passed to SetValue without being copied first.
        Dim Labels As ValueType = Config_string
        Dim Model As String
        Dim Value As String
        Dim lLoop As Integer = 0
        Try
            ' Lines are decoded with the system's default code page. A file with fewer than three
            ' lines raises an exception here or below, and the Catch turns that into False.
            Lines = IO.File.ReadAllLines(FileName, System.Text.Encoding.Default)
            ' Mid starts after the first "=", so "Model=easYgen-700" gives "easYgen-700". If a
            ' line has no "=", InStr returns 0 and Mid returns the whole line.
            Model = Mid(Lines(1), InStr(Lines(1), "=") + 1)
            Select Case Model
                Case "easYgen-800", "easYgen-1800", "easYgen-700", "easYgen-1700"
                Case Else
                    Return False
            End Select
            ' CBool accepts text such as "True" or "1". Any other text throws, and the function
            ' returns False.
            IFWriteContrPassword = CBool(Mid(Lines(2), InStr(Lines(2), "=") + 1))
            For n As Integer = 3 To Lines.Length - 1
                Value = Mid(Lines(n), InStr(Lines(n), "=") + 1)
                If LabelName(lLoop) = "" Then
                    ' CUShort throws on text that is not a number in 0 to 65535. Any values
                    ' already stored in IndataConfig stay, while Config_string keeps its old
                    ' labels because the copy-back below is never reached.
                    IndataConfig(lLoop) = CUShort(Value)
                    lLoop += 1
                Else
                    GetType(_Config_string).GetField(LabelName(lLoop)).SetValue(Labels, Value)
                    ' The label at 509 moves lLoop to 519, covering indexes 510 to 518. Labels at
                    ' 1000 and above take only their own index, for example 1322 then 1323.
                    lLoop += IIf(lLoop < 1000, 10, 1)
                End If
            Next
            ' Copies the boxed structure, with the fields set by reflection, back into
            ' Config_string.
            Config_string = CType(Labels, _Config_string)
            ' This field is set after the copy-back from GSM.ReadValueDes(40), not from the file.
            Config_string.GSM站点信息 = GSM.ReadValueDes(40)
            ' The open page shows the values read, so closing it later keeps them.
            ReadWriteFlag = True
            fr.Enabled = False
            fr.Enabled = True
            ReadWriteFlag = False
            For Each mi As ToolStripMenuItem In New ToolStripMenuItem() {easYgen800MenuItem, easYgen1800MenuItem, easYgen700MenuItem, easYgen1700MenuItem}
                ' For example, "easYgen-1800" matches easYgen1800MenuItem. PerformClick runs
                ' HGM9X00MenuItem_Click, which switches the model after the values have been
                ' loaded.
                If Model <> InitValue(0) And mi.Name = Replace(Model, "-", "") & "MenuItem" Then mi.PerformClick()
            Next
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' The Config_string field SaveFile writes at this index, or "" where it writes IndataConfig.
    ''' </summary>
    Private Function LabelName(ByVal Index As Integer) As String
        Select Case Index
            Case 310, 361, 404, 451, 494
                ' The position in the list gives the sensor number, for example 404 is the third
                ' entry and gives "传感器3字符串".
                Return "传感器" & (Array.IndexOf(New Integer() {310, 361, 404, 451, 494}, Index) + 1) & "字符串"
            Case 509 To 674
                ' Labels start every 15 indexes from 509, giving input 1 at 509 up to input 12 at
                ' 674. Indexes between them fall through and return "".
                If (Index - 509) Mod 15 = 0 Then Return "开关量输入口" & ((Index - 509) \ 15 + 1) & "显示字符串"
            Case 1322 To 1547
                ' This gives 16 expansion inputs, from 1322 to 1547, one every 15 indexes.
                If (Index - 1322) Mod 15 = 0 Then Return "扩展输入口" & ((Index - 1322) \ 15 + 1) & "显示字符串"
            Case 1632 To 2019
                ' Numbering starts at 15, for example 1675 = 1632 + 43 gives sensor 16, and 2019
                ' gives sensor 24.
                If (Index - 1632) Mod 43 = 0 Then Return "扩展AIN24模块1可编程传感器" & ((Index - 1632) \ 43 + 15) & "显示字符串"
            Case 2070 To 2457
                ' The second module repeats the same layout from 2070, also numbered 15 to 24.
                If (Index - 2070) Mod 43 = 0 Then Return "扩展AIN24模块2可编程传感器" & ((Index - 2070) \ 43 + 15) & "显示字符串"
        End Select
        Return ""
    End Function

End Class
