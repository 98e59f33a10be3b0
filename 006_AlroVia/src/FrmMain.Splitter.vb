' Handlers for the main form cover several jobs: printing a configuration listing page by page in
' two columns, switching the interface to traditional Chinese, starting a new configuration for
' the selected controller model, reconnecting TCP/IP after an address change, and showing or
' hiding the side panel from the splitter. Shared state ties them together: InitValue(0) holds the
' model name that picks the code path, InitValue(1) holds the language index that picks the
' headings and layout, and fr is the current MDI child form. TreeFix and SplitState hold the
' panel's pinned state and the splitter's arrow direction. printFont and streamToPrint must be set
' before a print job starts, and PageNum must be reset before a new job, because pd_PrintPage only
' increments it.
Imports System.IO
Imports CommonPrj
Imports System.Reflection.Assembly
Imports System.Drawing.Printing

Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Font used both to draw the listing lines and to measure line height, so it sets how many
    ''' lines fit on a page.
    ''' </summary>
    Private printFont As Font
    ''' <summary>
    ''' Read one line at a time across successive PrintPage calls, so its position carries over and
    ''' each page resumes where the previous page stopped.
    ''' </summary>
    Private streamToPrint As StreamReader
    ''' <summary>
    ''' Incremented once per printed page and never reset here, so a second print job keeps counting
    ''' from the last value unless it is cleared first.
    ''' </summary>
    Private PageNum As Integer

    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter

    ''' <summary>
    ''' Each call prints one page: a heading and page number, then up to LineIn1Page lines from
    ''' streamToPrint, with the first half in a left column and the rest in a column to its right.
    ''' HasMorePages is then set from the stream's end state, so the print framework keeps calling
    ''' this until the stream is used up.
    ''' </summary>
    Private Sub pd_PrintPage(ByVal sender As Object, ByVal ev As PrintPageEventArgs)
        Dim LineCount As Integer = 0
        Dim yPos As Single = 0
        ' Both margins are pulled 50 units up and left of MarginBounds, so the text starts outside
        ' the printer's default margin.
        Dim leftMargin As Single = ev.MarginBounds.Left - 50
        Dim topMargin As Single = ev.MarginBounds.Top - 50
        Dim line As String = Nothing
        '可在一页内容纳的行数
        Dim LineIn1Page As Integer = CInt(ev.MarginBounds.Height / printFont.GetHeight(ev.Graphics)) + 7

        ' The count is doubled for two columns, 67 becomes 134, so it is always even and
        ' LineIn1Page / 2 splits the page exactly.
        LineIn1Page *= 2

        '计算页码
        PageNum = PageNum + 1

        '逐行打印到纸上
        If InitValue(1) = 0 Then
            ev.Graphics.DrawString("HGM9XXX模块配置清单", New Font("Arial", 14), Brushes.Black, leftMargin, 10, New StringFormat)
            ev.Graphics.DrawString("第" & PageNum & "页", New Font("Arial", 10), Brushes.Black, ev.MarginBounds.Width - 100, 30, New StringFormat)
            While LineCount < LineIn1Page
                line = streamToPrint.ReadLine()
                If line Is Nothing Then
                    '如果只有少m行，那么就退出while循环如 果只有少于LineIn1Page行，那么就退出while循环
                    Exit While
                End If
                ' Rows 0 to 66 of the 134-row example go to the left column.
                If LineCount < LineIn1Page / 2 Then
                    yPos = topMargin + LineCount * printFont.GetHeight(ev.Graphics)
                    ev.Graphics.DrawString(line, printFont, Brushes.Black, leftMargin, yPos, New StringFormat)
                Else
                    ' Subtracting half the count restarts the right column at the top: row 67
                    ' lands at topMargin, row 68 one line below it.
                    yPos = topMargin + (LineCount - LineIn1Page / 2) * printFont.GetHeight(ev.Graphics)
                    ev.Graphics.DrawString(line, printFont, Brushes.Black, leftMargin + 300, yPos, New StringFormat)
                End If
                LineCount += 1
            End While
        ElseIf InitValue(1) = 2 Then
            ev.Graphics.DrawString("HGM9XXX模塊配置清單", New Font("Arial", 14), Brushes.Black, leftMargin, 10, New StringFormat)
            ev.Graphics.DrawString("第" & PageNum & "頁", New Font("Arial", 10), Brushes.Black, ev.MarginBounds.Width - 100, 30, New StringFormat)
            While LineCount < LineIn1Page
                line = streamToPrint.ReadLine()
                If line Is Nothing Then
                    '如果只有少m行，那么就退出while循环如 果只有少于LineIn1Page行，那么就退出while循环
                    Exit While
                End If
                If LineCount < LineIn1Page / 2 Then
                    yPos = topMargin + LineCount * printFont.GetHeight(ev.Graphics)
                    ev.Graphics.DrawString(line, printFont, Brushes.Black, leftMargin, yPos, New StringFormat)
                Else
                    yPos = topMargin + (LineCount - LineIn1Page / 2) * printFont.GetHeight(ev.Graphics)
                    ev.Graphics.DrawString(line, printFont, Brushes.Black, leftMargin + 300, yPos, New StringFormat)
                End If
                LineCount += 1
            End While
        Else
            ev.Graphics.DrawString("HGM9XXX Configuration", New Font("Arial", 14), Brushes.Black, leftMargin, 10, New StringFormat)
            ev.Graphics.DrawString("Page " & PageNum, New Font("Arial", 10), Brushes.Black, ev.MarginBounds.Width - 100, 30, New StringFormat)
            While LineCount < LineIn1Page
                line = streamToPrint.ReadLine()
                If line Is Nothing Then
                    '如果只有少m行，那么就退出while循环如 果只有少于LineIn1Page行，那么就退出while循环
                    Exit While
                End If
                If LineCount < LineIn1Page / 2 Then
                    yPos = topMargin + LineCount * printFont.GetHeight(ev.Graphics)
                    ev.Graphics.DrawString(line, printFont, Brushes.Black, leftMargin, yPos, New StringFormat)
                Else
                    yPos = topMargin + (LineCount - LineIn1Page / 2) * printFont.GetHeight(ev.Graphics)
                    ' The English layout sets the second column 400 units to the right instead of
                    ' 300.
                    ev.Graphics.DrawString(line, printFont, Brushes.Black, leftMargin + 400, yPos, New StringFormat)
                End If
                LineCount += 1
            End While
        End If

        '判断是否已经打印完毕
        If Not streamToPrint.EndOfStream = True Then
            ev.HasMorePages = True
        Else
            ev.HasMorePages = False
            MsgBox(Info(info_Text.打印完毕), vbInformation, Info(info_Text.提示))
        End If
    End Sub

    ''' <summary>
    ''' Closes the current child form and shows Frm_Translate in its place, maximized inside this
    ''' MDI parent with no control box. The tree selection is cleared so that no node appears to own
    ''' the new form.
    ''' </summary>
    Private Sub 系统工具TToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 系统工具TToolStripMenuItem.Click
        TreeView1.SelectedNode = Nothing
        fr.Close()
        fr = Frm_Translate
        Label1.Text = 系统工具TToolStripMenuItem.Text
        fr.AutoScroll = True
        fr.MdiParent = Me
        fr.ControlBox = False
        fr.WindowState = FormWindowState.Maximized
        fr.Show()
    End Sub
    Private Sub IpAddr1_IpAddr_ValueChange(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IpAddr1.IpAddr_ValueChange
        If ComStyle = CommonPrj.Common.eComType.TCPIP Then
            ' The connection is reopened on the new address only on a TCP/IP link where a TCP
            ' client already exists. Otherwise the new value is used the next time a connection
            ' opens.
            If (Not TCPClient Is Nothing) Then
                TCPClient.DisConnect()
                TCPClient = Nothing
                OpenCom()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Shared by the menu item and its toolbar counterpart. It ticks traditional Chinese in both
    ''' places, records language index 2 and the common language setting, then relabels the form and
    ''' tree. For models in the first group it also refreshes the alarm texts; for other models it
    ''' lets CurrentContr rebuild the tree.
    ''' </summary>
    Private Sub 繁体中文ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 繁体中文ToolStripMenuItem.Click, 繁体中文ToolStripMenuItem1.Click
        Try
            英文ToolStripMenuItem.Checked = False
            中文ToolStripMenuItem.Checked = False
            繁体中文ToolStripMenuItem.Checked = True

            英文EnglishToolStripMenuItem.Checked = False
            简体中文ToolStripMenuItem.Checked = False
            繁体中文ToolStripMenuItem1.Checked = True

            ToolStripTextBox4.Visible = False
            ToolStripLabel4.Visible = False
            ToolStripTextBox4.Text = ""
            ' Language index 2 is what pd_PrintPage and the Finally block below test for.
            InitValue(1) = 2
            CommonPrj.Common.Language = CommonPrj.Common._Language.Chinese_Trad

            Select Case InitValue(0)
                Case "easYgen-800", "easYgen-1800", "easYgen-700", "easYgen-1700"
                    ' When LFlag is False only the labels and tree are refreshed. Otherwise the
                    ' child form is closed first, and only the voltage/current calibration form is
                    ' reopened afterwards. Any other form stays closed, because that If branch is
                    ' empty.
                    If LFlag = False Then
                        TreeLanguage()
                        changeLanguage("zh-TW", Me)
                    Else
                        fr.Close()
                        TreeLanguage()
                        changeLanguage("zh-TW", Me)
                        ' fr.Name is read after Close, so the decision uses the name of the form
                        ' that was just closed.
                        If fr.Name <> "Frm_Calibrate_VoltCurrent" And fr.Name <> "Frm_About" Then
                        ElseIf fr.Name = "Frm_Calibrate_VoltCurrent" Then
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
                            fr.WindowState = FormWindowState.Maximized
                            fr.Show()
                        End If
                        ' The first root node is expanded and selected after the tree is
                        ' relabelled.
                        TreeView1.Nodes(0).Expand()
                        TreeView1.SelectedNode = TreeView1.Nodes(0)
                    End If
                    AlarmName(False)
                    InitPLCAlarmStr()
                Case Else
                    changeLanguage("zh-TW", Me)
                    CurrentContr.LoadTree(TreeView1)
            End Select
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            ' The Finally block runs even when relabelling throws, so the address control is
            ' always repositioned: 360 for the two Chinese indexes and 400 otherwise. SetIpAddrLan
            ' is always called.
            If InitValue(1) = 0 Or InitValue(1) = 2 Then
                IpAddr1.Left = 360
            Else
                IpAddr1.Left = 400
            End If
            SetIpAddrLan()
        End Try
    End Sub
    ''' <summary>
    ''' Chooses the glyph DrawSplit paints: True draws "&lt;" and False draws "&gt;".
    ''' </summary>
    Public SplitState As Boolean
    ''' <summary>
    ''' Paints the arrow straight onto the splitter through CreateGraphics, centred horizontally
    ''' with an 8-unit offset and raised 20 units. The drawing is not kept, so the next repaint of
    ''' the splitter erases it. The graphics, font and brush are disposed because each call creates
    ''' new ones.
    ''' </summary>
    Private Sub DrawSplit()

        Dim gs As System.Drawing.Graphics = Splitter1.CreateGraphics

        Dim f As New System.Drawing.Font("宋体", 14)
        Dim b As SolidBrush = New SolidBrush(Color.Black)
        gs.Clear(Splitter1.BackColor)
        If SplitState = True Then
            gs.DrawString("<", f, b, Splitter1.Width / 2 - 8, Splitter1.Height / 2 - 20)
        Else
            gs.DrawString(">", f, b, Splitter1.Width / 2 - 8, Splitter1.Height / 2 - 20)
        End If

        gs.Dispose()
        f.Dispose()
        b.Dispose()

    End Sub

    Private Sub Splitter1_MouseCaptureChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Splitter1.MouseCaptureChanged
    End Sub
    Private Sub Splitter1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Splitter1.MouseMove
    End Sub
    Private Sub Splitter1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Splitter1.MouseUp
    End Sub
    Private Sub Splitter1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Splitter1.Paint
    End Sub
    Private Sub FrmMain_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.MouseEnter
    End Sub
    Private Sub FrmMain_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
    End Sub
    ''' <summary>
    ''' When True the panel is pinned visible and hovering over the splitter no longer toggles it.
    ''' </summary>
    Private TreeFix As Boolean
    ''' <summary>
    ''' Every mouse entry toggles the panel while it is unpinned, so two entries in a row restore
    ''' its earlier visibility.
    ''' </summary>
    Private Sub Splitter1_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Splitter1.MouseEnter
        If Not TreeFix Then
            If Panel1.Visible = False Then
                Panel1.Visible = True
            Else
                Panel1.Visible = False
            End If
        End If
    End Sub

    Private Sub Splitter1_LocationChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Splitter1.LocationChanged
        ' Keeps the pin image at the splitter's top-left corner as the splitter moves.
        PictureBox1.Location = New System.Drawing.Point(Splitter1.Location.X, Splitter1.Location.Y)
    End Sub

    ''' <summary>
    ''' Flips the pin state. Unpinning hides the panel at once and pinning shows it, and the image
    ''' switches to match, so the state stays visible to the user.
    ''' </summary>
    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        If TreeFix = True Then
            TreeFix = False
            Panel1.Visible = False
            PictureBox1.Image = My.Resources.unfix
        Else
            TreeFix = True
            Panel1.Visible = True
            PictureBox1.Image = My.Resources.fix
        End If
    End Sub

    Private Sub PictureBox1_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.MouseEnter
        ' The hover colour has an alpha of 230, so it is slightly translucent. MouseLeave restores
        ' an opaque colour.
        PictureBox1.BackColor = Color.FromArgb(230, 220, 210, 255)
    End Sub

    Private Sub PictureBox1_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.MouseLeave
        PictureBox1.BackColor = Color.FromArgb(255, 215, 228, 242)
    End Sub
    ''' <summary>
    ''' Clears every model tick, then ticks the menu and toolbar pair that matches cName. An
    ''' unrecognised name leaves every model unticked.
    ''' </summary>
    Public Sub Display_MenuTypeName(ByVal cName As String)
        UncheckMenuTypes()
        If cName = "easYgen-800" Then
            easYGen800New_Menu.Checked = True
            easYgen800New_Tool.Checked = True
        ElseIf cName = "easYgen-1800" Then
            easYGen1800New_Menu.Checked = True
            easYgen1800New_Tool.Checked = True
        ElseIf cName = "easYgen-700" Then
            easYGen700New_Menu.Checked = True
            easYgen700New_Tool.Checked = True
        ElseIf cName = "easYgen-1700" Then
            easYGen1700New_Menu.Checked = True
            easYgen1700New_Tool.Checked = True
        ElseIf cName = "easYgen-600" Then
            easYGen600New_Menu.Checked = True
            easYgen600New_Tool.Checked = True
        ElseIf cName = "easYgen-1600" Then
            easYGen1600New_Menu.Checked = True
            easYgen1600New_Tool.Checked = True
        ElseIf cName = "easYgen-400" Then
            easYGen400New_Menu.Checked = True
            easYgen400New_Tool.Checked = True
        ElseIf cName = "easYgen-1400" Then
            easYGen1400New_Menu.Checked = True
            easYgen1400New_Tool.Checked = True
        ElseIf cName = "WWDMODEM-3G" Then
            TORDARELNew_Menu.Checked = True
            TORDARELNew_Tool.Checked = True
        ElseIf cName = "easYlite-200" Then
            EasYlite200New_Menu.Checked = True
            EasYlite200New_Tool.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Runs only when the confirmation dialog returns OK. Models in the first group reset the
    ''' shared configuration in place and rebuild the tree here. Other models get a fresh controller
    ''' object, which loads its own tree.
    ''' </summary>
    Private Sub ToolStripSplitButton2_ButtonClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripSplitButton2.ButtonClick
        If MyMsgBox(Info(info_Text.警告), Info(info_Text.新建), MsgBoxStyle.Exclamation, -1, "") = Windows.Forms.DialogResult.OK Then
            Select Case InitValue(0)
                Case "easYgen-800", "easYgen-1800", "easYgen-700", "easYgen-1700"
                    fr.Close()

                    'PLC计数清零
                    PLC_Count = 0
                    IndataConfig_Init()
                    SetCurrentControl()
                    ' Overwrites IndataConfig from index 0 with the defaults in InitConfig, so
                    ' IndataConfig must be at least as long as InitConfig or CopyTo throws.
                    InitConfig.CopyTo(IndataConfig, 0)

                    ToolStripTextBox4.Visible = False
                    ToolStripLabel4.Visible = False
                    ToolStripTextBox4.Text = ""
                    Display_MenuTypeName(InitValue(0))
                    ComCheck()
                    TreeLanguage()
                    TreeView1.Nodes(0).Expand()
                    ' Selects the first child of the first root node, which assumes the rebuilt
                    ' tree has at least one child there.
                    TreeView1.SelectedNode = TreeView1.Nodes(0).Nodes(0)
                    ' Clears any controller password held from the previous configuration, so it
                    ' is not written to the new one.
                    TempContrPassword = ""
                    IFWriteContrPassword = False
                Case "easYgen-600", "easYgen-1600"
                    ToolStripTextBox4.Text = ""
                    ToolStripTextBox4.Visible = False
                    ToolStripLabel4.Visible = False
                    ' The shared child form can be Nothing on these paths, so Close is guarded;
                    ' the first group calls fr.Close() without this check.
                    If CommonPrj.Common.fr IsNot Nothing Then CommonPrj.Common.fr.Close()
                    CurrentContr = New taldaRex.taldaRex(InitValue(0), True)
                    CurrentContr.LoadTree(TreeView1)
                Case "easYgen-400", "easYgen-1400"
                    ToolStripTextBox4.Text = ""
                    ToolStripTextBox4.Visible = False
                    ToolStripLabel4.Visible = False
                    If CommonPrj.Common.fr IsNot Nothing Then CommonPrj.Common.fr.Close()
                    CurrentContr = New easYgenX400.easYgenX400(InitValue(0), True)
                    CurrentContr.LoadTree(TreeView1)
                Case "WWDMODEM-3G"
                    ToolStripTextBox4.Text = ""
                    ToolStripTextBox4.Visible = False
                    ToolStripLabel4.Visible = False
                    If CommonPrj.Common.fr IsNot Nothing Then CommonPrj.Common.fr.Close()
                    CurrentContr = New TORDAREL.TORDAREL(InitValue(0), True)
                    CurrentContr.LoadTree(TreeView1)
                Case "easYlite-200"
                    ToolStripTextBox4.Text = ""
                    ToolStripTextBox4.Visible = False
                    ToolStripLabel4.Visible = False
                    If CommonPrj.Common.fr IsNot Nothing Then CommonPrj.Common.fr.Close()
                    CurrentContr = New easYlite_200.easYlite_200(InitValue(0), True)
                    CurrentContr.LoadTree(TreeView1)
            End Select
        End If
    End Sub

    Private Sub 打开dat文件ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 打开dat文件ToolStripMenuItem.Click
        ' Starts ReadLog.exe from the application folder and passes the language index as its
        ' command-line argument. Process.Start throws if the file is missing, and nothing here
        ' catches the exception.
        System.Diagnostics.Process.Start(Application.StartupPath & "\" & "ReadLog.exe", InitValue(1))

    End Sub
End Class
