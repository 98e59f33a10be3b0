' Handles the main form's read, write, compare and language commands, and saves the configuration
' to a .wsct text file. Read and write branch on Define.CurrentMonitorModuleName. The
' easYgen-800/1800/700/1700 family raises Define.ComCmd flags and sets WorkNum. The other models
' build a controller object, load its tree into TreeView1 and raise CommonPrj.Common.ComCmd flags.
' A write on those other models proceeds only when InitValue(0) already matches the current model
' name, which the read handler sets when the model changes. The language handlers store a code in
' InitValue(1), which SaveFile later uses to choose the label of the controller-type line.
#Region "Imports"

Imports CommonPrj.Common
Imports CommonPrj.Common.OscSCConfig

#End Region

Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form

#Region "Declarations"

    ''' <summary>
    ''' One warning dialog instance, created with the form and shown again on every write for models
    ''' outside the 800 family; the 800 family builds a fresh FrmWarning per write instead.
    ''' </summary>
    Private tempWarnfr As New CommonPrj.FrmWarning

    ''' <summary>
    ''' Label and text box that both language handlers and the read handler hide, and whose text
    ''' they clear.
    ''' </summary>
    Friend WithEvents ToolStripLabel4 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripTextBox4 As System.Windows.Forms.ToolStripTextBox
#End Region

#Region "ToolKit Menu Event Hanlder"
    '///////由系统菜单调用函数///////////////////////////////////
    ''' <summary>
    ''' 读取配置菜单或工具栏按钮事件处理函数
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub ToolStripButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton9.Click, 读取配置RToolStripMenuItem.Click
        ' The read path depends only on the model currently being monitored; the case lists below
        ' are exact, case-sensitive string matches.
        Select Case Define.CurrentMonitorModuleName
            Case "easYgen-800", "easYgen-1800", "easYgen-700", "easYgen-1700"
                系统工具TToolStripMenuItem.Visible = True
                ' For the 800 family the read is only requested here, by raising the read flag and
                ' setting WorkNum to 5; the write handler uses 6 for the same family.
                Define.ComCmd.RConfig = True
                WorkNum = 5
            ' For these six models the toolbar label and text box are hidden and the system tools
            ' menu is turned off before any controller object is touched.
            Case "easYgen-600", "easYgen-1600", "easYgen-400", "easYgen-1400", "WWDMODEM-3G", "easYlite-200"
                ToolStripLabel4.Visible = False
                ToolStripTextBox4.Visible = False
                ToolStripTextBox4.Text = ""
                系统工具TToolStripMenuItem.Visible = False
                ' Print and Export stay for 400/1400, as at start and after File → New.
                Dim isX400 As Boolean = Define.CurrentMonitorModuleName = "easYgen-400" Or Define.CurrentMonitorModuleName = "easYgen-1400"
                打印PToolStripMenuItem.Visible = isX400
                ' Print and Export stay visible only when the model is easYgen-400 or
                ' easYgen-1400; for the other four models in this case both are hidden.
                ToolStripMenuItem2.Visible = isX400
                打开dat文件ToolStripMenuItem.Visible = False
                ' The controller object and its tree are rebuilt only when the model changes.
                ' Reading twice from an easYgen-600 keeps the existing Define.CurrentContr, while
                ' switching from easYgen-600 to easYgen-400 replaces it and reloads TreeView1.
                If InitValue(0) <> Define.CurrentMonitorModuleName Then
                    ' InitValue(0) is updated first, so the write handler's model check passes
                    ' after this read.
                    InitValue(0) = Define.CurrentMonitorModuleName
                    Call Display_MenuTypeName(InitValue(0))
                    Select Case Define.CurrentMonitorModuleName
                        Case "easYgen-600", "easYgen-1600"
                            ' The shared form, caption label and progress bar hooks are assigned
                            ' before the controller is constructed and before its tree is loaded;
                            ' each model case keeps that same order.
                            CommonPrj.Common.Frm_MDI = Me
                            CommonPrj.Common.TopLable = Me.Label1
                            CommonPrj.Common.ProgressBar = ToolStripProgressBar1
                            Define.CurrentContr = New taldaRex.taldaRex(InitValue(0), True)
                            Define.CurrentContr.LoadTree(Me.TreeView1)
                        Case "easYgen-400", "easYgen-1400"
                            CommonPrj.Common.Frm_MDI = Me
                            CommonPrj.Common.TopLable = Me.Label1
                            CommonPrj.Common.ProgressBar = ToolStripProgressBar1
                            Define.CurrentContr = New easYgenX400.easYgenX400(InitValue(0), True)
                            Define.CurrentContr.LoadTree(Me.TreeView1)
                        Case "WWDMODEM-3G"
                            CommonPrj.Common.Frm_MDI = Me
                            CommonPrj.Common.TopLable = Me.Label1
                            CommonPrj.Common.ProgressBar = ToolStripProgressBar1
                            Define.CurrentContr = New TORDAREL.TORDAREL(InitValue(0), True)
                            Define.CurrentContr.LoadTree(Me.TreeView1)
                        Case "easYlite-200"
                            CommonPrj.Common.Frm_MDI = Me
                            CommonPrj.Common.TopLable = Me.Label1
                            CommonPrj.Common.ProgressBar = ToolStripProgressBar1
                            Define.CurrentContr = New easYlite_200.easYlite_200(InitValue(0), True)
                            Define.CurrentContr.LoadTree(Me.TreeView1)
                        Case Else
                            MsgBox(Info(ParaSet.info_Text.请选择正确的控制器型号), MsgBoxStyle.Information, Info(ParaSet.info_Text.提示))
                            Exit Sub
                    End Select
                End If
                ' Reached whether or not the controller was rebuilt; the read request is raised on
                ' CommonPrj.Common.ComCmd, not on Define.ComCmd as for the 800 family.
                CommonPrj.Common.ComCmd.RConfig = True
                ToolStripProgressBar1.Visible = True
                ' The progress bar is shown at 10 as the starting value of the read.
                ToolStripProgressBar1.Value = 10
            Case Else
                ' Any model name outside both lists only produces a message; no flag is raised.
                MsgBox(Info(ParaSet.info_Text.请选择正确的控制器型号), MsgBoxStyle.Information, Info(ParaSet.info_Text.提示))
        End Select
    End Sub
    ''' <summary>
    ''' 写入配置菜单或工具栏按钮事件处理函数
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub ToolStripButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton8.Click, 写入配置WToolStripMenuItem.Click
        ' Holds a new warning dialog that is created for each write in the 800 family.
        Dim fw As System.Windows.Forms.Form
        Select Case Define.CurrentMonitorModuleName
            Case "easYgen-800", "easYgen-1800", "easYgen-700", "easYgen-1700"
                ' The value in RealTimeData(170) is compared with 800, 1800, 700 and 1700, and the
                ' selected model name in InitValue(0) must match it. For example, 1800 with
                ' InitValue(0) = "easYgen-800" aborts. Any other value skips the check entirely.
                Select Case RealTimeData(170)
                    Case 800
                        If Define.InitValue(0) <> "easYgen-800" Then
                            MsgBox(Info(ParaSet.info_Text.请选择正确的控制器型号), MsgBoxStyle.Information, Info(ParaSet.info_Text.提示))
                            Exit Sub
                        End If
                    Case 1800
                        If Define.InitValue(0) <> "easYgen-1800" Then
                            MsgBox(Info(ParaSet.info_Text.请选择正确的控制器型号), MsgBoxStyle.Information, Info(ParaSet.info_Text.提示))
                            Exit Sub
                        End If
                    Case 700
                        If Define.InitValue(0) <> "easYgen-700" Then
                            MsgBox(Info(ParaSet.info_Text.请选择正确的控制器型号), MsgBoxStyle.Information, Info(ParaSet.info_Text.提示))
                            Exit Sub
                        End If
                    Case 1700
                        If Define.InitValue(0) <> "easYgen-1700" Then
                            MsgBox(Info(ParaSet.info_Text.请选择正确的控制器型号), MsgBoxStyle.Information, Info(ParaSet.info_Text.提示))
                            Exit Sub
                        End If
                End Select
                fw = New CommonPrj.FrmWarning
                ' IfWriteConfig keeps the dialog outcome; anything but OK leaves it False and ends
                ' the write before any flag is raised.
                IfWriteConfig = fw.ShowDialog() = Windows.Forms.DialogResult.OK
                If Not IfWriteConfig Then Exit Sub
                ' Set together with the write flag and WorkNum 6, in that order, only after the
                ' user has confirmed.
                WriteZiKuFlag = True
                Define.ComCmd.WConfig = True
                WorkNum = 6
            Case Else
                ' For models outside the 800 family a write is refused unless InitValue(0) equals
                ' the monitored model name, which the read handler sets when the model changes.
                If InitValue(0) <> Define.CurrentMonitorModuleName Then
                    MsgBox(Info(ParaSet.info_Text.请选择正确的控制器型号), MsgBoxStyle.Information, Info(ParaSet.info_Text.提示))
                    Exit Sub
                End If
                ' The write flag is raised only when the shared dialog returns OK; cancelling does
                ' nothing and shows no message.
                If tempWarnfr.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    CommonPrj.Common.ComCmd.WConfig = True
                End If
        End Select

    End Sub

    ''' <summary>
    ''' 比较菜单或工具栏按钮事件处理函数
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        ' Compare is delegated entirely to ComCheck, and only the toolbar button is wired to it.
        ComCheck()
    End Sub
    ''' <summary>
    ''' easySET语言菜单设置为中文时的事件处理函数
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub 中文ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 中文ToolStripMenuItem.Click, 简体中文ToolStripMenuItem.Click
        英文ToolStripMenuItem.Checked = False
        中文ToolStripMenuItem.Checked = True

        英文EnglishToolStripMenuItem.Checked = False
        简体中文ToolStripMenuItem.Checked = True

        繁体中文ToolStripMenuItem.Checked = False
        繁体中文ToolStripMenuItem1.Checked = False

        ' The Chinese handler clears the same toolbar text box that the read handler clears.
        ToolStripTextBox4.Visible = False
        ToolStripLabel4.Visible = False
        ToolStripTextBox4.Text = ""

        ' Stored as the string "0" and later read back with CDbl. In SaveFile, 0 selects the
        ' simplified Chinese label and 1 the English one.
        InitValue(1) = CStr(0)

        ' The shared language setting is updated before any tree or form text is translated.
        CommonPrj.Common.Language = CommonPrj.Common._Language.zh_CN
        ' The branch depends on the model saved in InitValue(0), not on the currently monitored
        ' model.
        Select Case InitValue(0)
            Case "easYgen-800", "easYgen-1800", "easYgen-700", "easYgen-1700"
                ' When LFlag is False only the tree and form captions are retranslated; otherwise
                ' the open child form fr is closed first.
                If Not LFlag Then
                    Call TreeLanguage()
                    Call changeLanguage("zh-CN", Me)
                Else
                    fr.Close()
                    Call TreeLanguage()
                    Call changeLanguage("zh-CN", Me)
                    ' fr.Name is read after fr.Close(). Frm_About passes this test but is not
                    ' reopened, because only the calibration form is shown again.
                    If fr.Name = "Frm_Calibrate_VoltCurrent" Or fr.Name = "Frm_About" Then
                        If fr.Name = "Frm_Calibrate_VoltCurrent" Then
                            If InitValue(0) = "HGM9120" Then
                                fr = Frm_Calibrate_VoltCurrent_9120
                            Else
                                fr = FrmWW_Calibrate_VoltCurrent
                            End If
                            ' The reopened calibration form is given a Chinese title, and the main
                            ' caption label is set to match it.
                            fr.Text = "数据校准"
                            Label1.Text = "数据校准"
                            fr.AutoScroll = True
                            fr.MdiParent = Me
                            fr.ControlBox = False
                            fr.WindowState = System.Windows.Forms.FormWindowState.Maximized
                            fr.Show()
                        End If
                    End If
                    ' Reselects the first tree node after retranslation; TreeView1 must hold at
                    ' least one node, or the indexer throws, and this handler has no Try block.
                    TreeView1.Nodes(0).Expand()
                    TreeView1.SelectedNode = TreeView1.Nodes(0)
                End If

                ' The alarm names and PLC alarm strings are rebuilt only for the 800 family, after
                ' the captions have changed.
                AlarmName(False)
                InitPLCAlarmStr()
            ' Other models retranslate the form and reload the tree from CurrentContr, so a
            ' controller object must already exist, normally from an earlier read.
            Case Else
                changeLanguage("zh-CN", Me)
                CurrentContr.LoadTree(Me.TreeView1)
        End Select

        ' InitValue(1) was just set to "0", so the IP control is moved to Left = 360 before
        ' SetIpAddrLan runs.
        If (CDbl(InitValue(1)) = 0) Or (CDbl(InitValue(1)) = 2) Then
            IpAddr1.Left = 360
        Else
            IpAddr1.Left = 560
        End If

        ' Runs last, after the control has been positioned.
        Call SetIpAddrLan()
    End Sub

    ''' <summary>
    ''' easySET语言菜单设置为英文时的事件处理函数
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub 英文ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 英文ToolStripMenuItem.Click, 英文EnglishToolStripMenuItem.Click

        ' Unlike the Chinese handler, failures here are caught and shown in a message box, and the
        ' Finally block still positions the IP control.
        Try
            英文ToolStripMenuItem.Checked = True
            中文ToolStripMenuItem.Checked = False
            英文EnglishToolStripMenuItem.Checked = True
            简体中文ToolStripMenuItem.Checked = False

            繁体中文ToolStripMenuItem.Checked = False
            繁体中文ToolStripMenuItem1.Checked = False

            ToolStripTextBox4.Visible = False
            ToolStripLabel4.Visible = False
            ToolStripTextBox4.Text = ""

            ' The string "1" marks English, and SaveFile then writes "Controller Type=" as its
            ' label.
            InitValue(1) = CStr(1)

            CommonPrj.Common.Language = CommonPrj.Common._Language.en_US


            ' Same structure as the Chinese handler, with "en-US" captions and an English
            ' calibration title.
            Select Case InitValue(0)
                Case "easYgen-800", "easYgen-1800", "easYgen-700", "easYgen-1700"
                    If Not LFlag Then
                        Call TreeLanguage()
                        Call changeLanguage("en-US", Me)
                    Else
                        ' The open child form is closed before retranslation; its name is still
                        ' checked afterwards to decide whether to reopen calibration.
                        fr.Close()
                        Call TreeLanguage()
                        Call changeLanguage("en-US", Me)
                        If fr.Name = "Frm_Calibrate_VoltCurrent" Or fr.Name = "Frm_About" Then
                            If fr.Name = "Frm_Calibrate_VoltCurrent" Then
                                If InitValue(0) = "HGM9120" Then
                                    fr = Frm_Calibrate_VoltCurrent_9120
                                Else
                                    fr = FrmWW_Calibrate_VoltCurrent
                                End If

                                fr.Text = "Data Calibrate"
                                Label1.Text = "Data Calibrate"
                                fr.AutoScroll = True
                                fr.MdiParent = Me
                                fr.ControlBox = False
                                fr.WindowState = System.Windows.Forms.FormWindowState.Maximized
                                fr.Show()
                            End If
                        End If
                        ' Throws if TreeView1 has no nodes; here the exception is caught and shown
                        ' as a message.
                        TreeView1.Nodes(0).Expand()
                        TreeView1.SelectedNode = TreeView1.Nodes(0)
                    End If

                    AlarmName(False)
                    InitPLCAlarmStr()
                ' Requires CurrentContr to be set already; a missing controller ends up in the
                ' Catch block.
                Case Else
                    changeLanguage("en-US", Me)
                    CurrentContr.LoadTree(Me.TreeView1)
            End Select
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            ' In the normal path InitValue(1) is "1", so the else branch runs and Left becomes
            ' 400, which differs from the 560 used by the Chinese handler.
            If (CDbl(InitValue(1)) = 0) Or (CDbl(InitValue(1)) = 2) Then
                IpAddr1.Left = 360
            Else
                IpAddr1.Left = 400
            End If
            ' Runs even when an exception was caught above.
            Call SetIpAddrLan()
        End Try
    End Sub


#End Region

    ''' <summary>
    ''' Text buffer shared by Print1 and SaveFile; SaveFile empties it at the start of each save.
    ''' </summary>
    Dim PrintStr As String

    ''' <summary>
    ''' FileNum is ignored, and text is only appended to PrintStr; nothing reaches the file until
    ''' SaveFile writes the buffer.
    ''' </summary>
    Private Sub Print1(ByVal FileNum As Integer, ByVal tempStr As String)
        PrintStr = PrintStr + tempStr
    End Sub

    ''' <summary>
    ''' 保存Buf中的内容到WSCT文件中
    ''' </summary>
    ''' <param name="FileName">文件路径</param>
    ''' <returns>True:保存成功，False:失败</returns>
    ''' <remarks></remarks>
    Private Function SaveFile(ByVal FileName As String) As Boolean

        ' File number taken from FreeFile; it is also used by the Catch block, where it may still
        ' be zero if the failure came before FreeFile.
        Dim FileNum As Integer
        Dim lLoop As Integer = 0
        ' Returns False unless every step through the final write succeeds.
        SaveFile = False

        ' Names shorter than five characters cannot end in ".wsct" and are rejected without
        ' opening anything.
        If Len(FileName) < 5 Then Exit Function

        ' Takes the last five characters in lower case. "a.WSCT" has length 6, so Mid starts at 2
        ' and yields ".wsct", which is accepted; "a.txt" is rejected.
        If LCase(Mid(FileName, Len(FileName) - 4, 5)) <> ".wsct" Then
            Exit Function
        End If

        Try
            ' Clears any leftover text from a previous save before lines are appended.
            PrintStr = ""

            ' Runs before any GetName call in the loop below.
            Call Fun_Name_init()

            FileNum = FreeFile()
            ' Output mode creates the file or truncates an existing one.
            FileOpen(FileNum, FileName, OpenMode.Output)

            ReadWriteFlag = False
            fr.Enabled = False
            fr.Enabled = True

            WriteValueDes(Config_string.GSM站点信息, 40)

            ' The first buffered line is the file version, built from "Ver" and Soft_Version.
            Print1(FileNum, "File version=" & "Ver" & Soft_Version & vbCrLf)


            ' The label of the controller-type line follows InitValue(1): 0 gives simplified
            ' Chinese, 2 gives traditional characters, and any other value gives English.
            If CDbl(InitValue(1)) = 0 Then
                Print1(FileNum, "控制器型号=" & InitValue(0) & vbCrLf)
            ElseIf CDbl(InitValue(1)) = 2 Then
                Print1(FileNum, "控制器型號=" & InitValue(0) & vbCrLf)
            Else
                Print1(FileNum, "Controller Type=" & InitValue(0) & vbCrLf)
            End If
            Print1(FileNum, "IFWriteContrPassword=" & IFWriteContrPassword & vbCrLf)

            ' Walks configuration slots 0 to 2704 inclusive and emits one "name=value" line per
            ' visited slot.
            For lLoop = 0 To 2704
                ' Each of these ten-slot ranges is written as one line holding a display string,
                ' and the loop then jumps past the rest. At 310 one line is printed, lLoop becomes
                ' 319, and Next moves to 320, so slots 311 to 319 produce no lines.
                If lLoop >= 310 And lLoop < 320 Then
                    Print1(FileNum, GetName(lLoop) & "=" & Define.Config_string.传感器1字符串 & vbCrLf)
                    ' The loop variable is changed inside the For loop; the +9 together with
                    ' Next's +1 gives the skip of ten.
                    lLoop = lLoop + 9
                ElseIf lLoop >= 361 And lLoop < 371 Then
                    Print1(FileNum, GetName(lLoop) & "=" & Define.Config_string.传感器2字符串 & vbCrLf)
                    lLoop = lLoop + 9
                ElseIf lLoop >= 404 And lLoop < 414 Then
                    Print1(FileNum, GetName(lLoop) & "=" & Define.Config_string.传感器3字符串 & vbCrLf)
                    lLoop = lLoop + 9
                ElseIf lLoop >= 451 And lLoop < 461 Then
                    Print1(FileNum, GetName(lLoop) & "=" & Define.Config_string.传感器4字符串 & vbCrLf)
                    lLoop = lLoop + 9
                ElseIf lLoop >= 494 And lLoop < 504 Then
                    Print1(FileNum, GetName(lLoop) & "=" & Define.Config_string.传感器5字符串 & vbCrLf)
                    lLoop = lLoop + 9
                ElseIf lLoop >= 509 And lLoop < 519 Then
                    ' The twelve input ranges start at 509 and are spaced 15 apart, up to 674;
                    ' each range is handled like the sensor ranges.
                    Print1(FileNum, GetName(lLoop) & "=" & Define.Config_string.开关量输入口1显示字符串 & vbCrLf)
                    lLoop = lLoop + 9
                ElseIf lLoop >= 524 And lLoop < 534 Then
                    Print1(FileNum, GetName(lLoop) & "=" & Define.Config_string.开关量输入口2显示字符串 & vbCrLf)
                    lLoop = lLoop + 9
                ElseIf lLoop >= 539 And lLoop < 549 Then
                    Print1(FileNum, GetName(lLoop) & "=" & Define.Config_string.开关量输入口3显示字符串 & vbCrLf)
                    lLoop = lLoop + 9
                ElseIf lLoop >= 554 And lLoop < 564 Then
                    Print1(FileNum, GetName(lLoop) & "=" & Define.Config_string.开关量输入口4显示字符串 & vbCrLf)
                    lLoop = lLoop + 9
                ElseIf lLoop >= 569 And lLoop < 579 Then
                    Print1(FileNum, GetName(lLoop) & "=" & Define.Config_string.开关量输入口5显示字符串 & vbCrLf)
                    lLoop = lLoop + 9
                ElseIf lLoop >= 584 And lLoop < 594 Then
                    Print1(FileNum, GetName(lLoop) & "=" & Define.Config_string.开关量输入口6显示字符串 & vbCrLf)
                    lLoop = lLoop + 9
                ElseIf lLoop >= 599 And lLoop < 609 Then
                    Print1(FileNum, GetName(lLoop) & "=" & Define.Config_string.开关量输入口7显示字符串 & vbCrLf)
                    lLoop = lLoop + 9
                ElseIf lLoop >= 614 And lLoop < 624 Then
                    Print1(FileNum, GetName(lLoop) & "=" & Define.Config_string.开关量输入口8显示字符串 & vbCrLf)
                    lLoop = lLoop + 9
                ElseIf lLoop >= 629 And lLoop < 639 Then
                    Print1(FileNum, GetName(lLoop) & "=" & Define.Config_string.开关量输入口9显示字符串 & vbCrLf)
                    lLoop = lLoop + 9
                ElseIf lLoop >= 644 And lLoop < 654 Then
                    Print1(FileNum, GetName(lLoop) & "=" & Define.Config_string.开关量输入口10显示字符串 & vbCrLf)
                    lLoop = lLoop + 9
                ElseIf lLoop >= 659 And lLoop < 669 Then
                    Print1(FileNum, GetName(lLoop) & "=" & Define.Config_string.开关量输入口11显示字符串 & vbCrLf)
                    lLoop = lLoop + 9
                ElseIf lLoop >= 674 And lLoop < 684 Then
                    Print1(FileNum, GetName(lLoop) & "=" & Define.Config_string.开关量输入口12显示字符串 & vbCrLf)
                    lLoop = lLoop + 9
                ElseIf lLoop = 1322 Then
                    Print1(FileNum, GetName(lLoop) & "=" & Define.Config_string.扩展输入口1显示字符串 & vbCrLf)
                ElseIf lLoop = 1337 Then
                    Print1(FileNum, GetName(lLoop) & "=" & Define.Config_string.扩展输入口2显示字符串 & vbCrLf)
                ElseIf lLoop = 1352 Then
                    Print1(FileNum, GetName(lLoop) & "=" & Define.Config_string.扩展输入口3显示字符串 & vbCrLf)
                ElseIf lLoop = 1367 Then
                    Print1(FileNum, GetName(lLoop) & "=" & Define.Config_string.扩展输入口4显示字符串 & vbCrLf)
                ElseIf lLoop = 1382 Then
                    Print1(FileNum, GetName(lLoop) & "=" & Define.Config_string.扩展输入口5显示字符串 & vbCrLf)
                ElseIf lLoop = 1397 Then
                    Print1(FileNum, GetName(lLoop) & "=" & Define.Config_string.扩展输入口6显示字符串 & vbCrLf)
                ElseIf lLoop = 1412 Then
                    Print1(FileNum, GetName(lLoop) & "=" & Define.Config_string.扩展输入口7显示字符串 & vbCrLf)
                ElseIf lLoop = 1427 Then
                    Print1(FileNum, GetName(lLoop) & "=" & Define.Config_string.扩展输入口8显示字符串 & vbCrLf)
                ElseIf lLoop = 1442 Then
                    Print1(FileNum, GetName(lLoop) & "=" & Define.Config_string.扩展输入口9显示字符串 & vbCrLf)
                ElseIf lLoop = 1457 Then
                    Print1(FileNum, GetName(lLoop) & "=" & Define.Config_string.扩展输入口10显示字符串 & vbCrLf)
                ElseIf lLoop = 1472 Then
                    Print1(FileNum, GetName(lLoop) & "=" & Define.Config_string.扩展输入口11显示字符串 & vbCrLf)
                ElseIf lLoop = 1487 Then
                    Print1(FileNum, GetName(lLoop) & "=" & Define.Config_string.扩展输入口12显示字符串 & vbCrLf)
                ElseIf lLoop = 1502 Then
                    Print1(FileNum, GetName(lLoop) & "=" & Define.Config_string.扩展输入口13显示字符串 & vbCrLf)
                ElseIf lLoop = 1517 Then
                    Print1(FileNum, GetName(lLoop) & "=" & Define.Config_string.扩展输入口14显示字符串 & vbCrLf)
                ElseIf lLoop = 1532 Then
                    Print1(FileNum, GetName(lLoop) & "=" & Define.Config_string.扩展输入口15显示字符串 & vbCrLf)
                ElseIf lLoop = 1547 Then
                    Print1(FileNum, GetName(lLoop) & "=" & Define.Config_string.扩展输入口16显示字符串 & vbCrLf)
                ElseIf lLoop = 1632 Then
                    Print1(FileNum, GetName(lLoop) & "=" & Define.Config_string.扩展AIN24模块1可编程传感器15显示字符串 & vbCrLf)
                ElseIf lLoop = 1675 Then
                    Print1(FileNum, GetName(lLoop) & "=" & Define.Config_string.扩展AIN24模块1可编程传感器16显示字符串 & vbCrLf)
                ElseIf lLoop = 1718 Then
                    Print1(FileNum, GetName(lLoop) & "=" & Define.Config_string.扩展AIN24模块1可编程传感器17显示字符串 & vbCrLf)
                ElseIf lLoop = 1761 Then
                    Print1(FileNum, GetName(lLoop) & "=" & Define.Config_string.扩展AIN24模块1可编程传感器18显示字符串 & vbCrLf)
                ElseIf lLoop = 1804 Then
                    Print1(FileNum, GetName(lLoop) & "=" & Define.Config_string.扩展AIN24模块1可编程传感器19显示字符串 & vbCrLf)
                ElseIf lLoop = 1847 Then
                    Print1(FileNum, GetName(lLoop) & "=" & Define.Config_string.扩展AIN24模块1可编程传感器20显示字符串 & vbCrLf)
                ElseIf lLoop = 1890 Then
                    Print1(FileNum, GetName(lLoop) & "=" & Define.Config_string.扩展AIN24模块1可编程传感器21显示字符串 & vbCrLf)
                ElseIf lLoop = 1933 Then
                    Print1(FileNum, GetName(lLoop) & "=" & Define.Config_string.扩展AIN24模块1可编程传感器22显示字符串 & vbCrLf)
                ElseIf lLoop = 1976 Then
                    Print1(FileNum, GetName(lLoop) & "=" & Define.Config_string.扩展AIN24模块1可编程传感器23显示字符串 & vbCrLf)
                ElseIf lLoop = 2019 Then
                    Print1(FileNum, GetName(lLoop) & "=" & Define.Config_string.扩展AIN24模块1可编程传感器24显示字符串 & vbCrLf)
                ElseIf lLoop = 2070 Then
                    Print1(FileNum, GetName(lLoop) & "=" & Define.Config_string.扩展AIN24模块2可编程传感器15显示字符串 & vbCrLf)
                ElseIf lLoop = 2113 Then
                    Print1(FileNum, GetName(lLoop) & "=" & Define.Config_string.扩展AIN24模块2可编程传感器16显示字符串 & vbCrLf)
                ElseIf lLoop = 2156 Then
                    Print1(FileNum, GetName(lLoop) & "=" & Define.Config_string.扩展AIN24模块2可编程传感器17显示字符串 & vbCrLf)
                ElseIf lLoop = 2199 Then
                    Print1(FileNum, GetName(lLoop) & "=" & Define.Config_string.扩展AIN24模块2可编程传感器18显示字符串 & vbCrLf)
                ElseIf lLoop = 2242 Then
                    Print1(FileNum, GetName(lLoop) & "=" & Define.Config_string.扩展AIN24模块2可编程传感器19显示字符串 & vbCrLf)
                ElseIf lLoop = 2285 Then
                    Print1(FileNum, GetName(lLoop) & "=" & Define.Config_string.扩展AIN24模块2可编程传感器20显示字符串 & vbCrLf)
                ElseIf lLoop = 2328 Then
                    Print1(FileNum, GetName(lLoop) & "=" & Define.Config_string.扩展AIN24模块2可编程传感器21显示字符串 & vbCrLf)
                ElseIf lLoop = 2371 Then
                    Print1(FileNum, GetName(lLoop) & "=" & Define.Config_string.扩展AIN24模块2可编程传感器22显示字符串 & vbCrLf)
                ElseIf lLoop = 2414 Then
                    Print1(FileNum, GetName(lLoop) & "=" & Define.Config_string.扩展AIN24模块2可编程传感器23显示字符串 & vbCrLf)
                ElseIf lLoop = 2457 Then
                    Print1(FileNum, GetName(lLoop) & "=" & Define.Config_string.扩展AIN24模块2可编程传感器24显示字符串 & vbCrLf)
                Else
                    ' Every other slot pairs the name from GetName with the value from
                    ' IndataConfig at the same index.
                    Print1(FileNum, GetName(lLoop) & "=" & IndataConfig(lLoop) & vbCrLf)
                End If
            Next
            ' The whole buffer goes to the file in one Print call; every line already ends in
            ' vbCrLf.
            Print(FileNum, PrintStr)
            FileClose(FileNum)


            ' Success is reported only after the buffer has been written and the file closed.
            SaveFile = True
        Catch
            ' Any error closes the file number and returns False. Because the text is written only
            ' at the end, a failure before that point after FileOpen leaves the file empty.
            FileClose(FileNum)
            SaveFile = False
        End Try

    End Function


End Class
