' Implements one page tile in a strip of pages the user lays out: each tile sits in a
' FlowLayoutPanel with its siblings and holds a TableLayoutPanel grid that accepts DefineRow_X400
' items dropped onto it. The PageType property switches the tile between a normal grid, a trailing
' NewPage placeholder and two full-page modes, and clears the grid for every mode except the
' normal one. Hover handlers share state through UserPageDefine_X400.CurrentPage and CurrentRow,
' so only the hovered tile shows its move, delete and insert buttons. Dragging the move handle
' reorders tiles, and each insert, delete or reorder then calls SetPageID on the parent. The
' insert paths keep the parent at no more than twelve tiles.
Imports System.ComponentModel
Imports System.Drawing
Imports System.Data
Imports System.Windows.Forms
Imports CommonPrj

Public Class DefinePage_X400
    ''' <summary>
    ''' Drag-threshold box set when the move handle is pressed. Nothing (the empty rectangle) means
    ''' no press is being tracked, so a mouse move cannot start a drag.
    ''' </summary>
    Dim dragBoxFromMouseDown As Rectangle

    ''' <summary>
    ''' Set just before a drag starts and read by PictureBox2_QueryContinueDrag to shift the pointer
    ''' position by the working-area origin.
    ''' </summary>
    Dim screenOffset As Point
    ''' <summary>
    ''' Backing field for PageType; it is only assigned through the property setter, so the visible
    ''' panels always match it.
    ''' </summary>
    Private _PageType As Enum_PageType
    ''' <summary>
    ''' Setting the mode also reconfigures the child controls. Every mode except NormalPage empties
    ''' and disables the grid, so rows already placed are removed and are not brought back by
    ''' switching to NormalPage again.
    ''' </summary>
    <Description("节点显示类型")> _
    Public Property PageType() As Enum_PageType
        Get
            Return _PageType
        End Get
        Set(ByVal value As Enum_PageType)
            _PageType = value
            Select Case _PageType
                Case Enum_PageType.NormalPage
                    Me.TableLayoutPanel1.Enabled = True
                    Me.PnlAlarm.Visible = False
                    Me.PnlUserpage.Visible = False

                    Me.PicNewPage.Visible = False
                Case Enum_PageType.NewPage
                    ' The placeholder tile shows only the add-page picture, so any rows it held
                    ' are dropped.
                    Me.TableLayoutPanel1.Controls.Clear()
                    Me.TableLayoutPanel1.Enabled = False
                    Me.PnlAlarm.Visible = False
                    Me.PnlUserpage.Visible = False

                    Me.PicNewPage.Visible = True
                Case Enum_PageType.FullPage_Alarm
                    Me.TableLayoutPanel1.Controls.Clear()
                    Me.TableLayoutPanel1.Enabled = False
                    Me.PnlAlarm.Visible = True
                    Me.PnlUserpage.Visible = False

                    Me.PicNewPage.Visible = False
                    ' The empty-alarm captions are picked from Common.Language each time this mode
                    ' is set, with English as the fallback for any other language.
                    If Common.Language = Common._Language.Chinese Then
                        Me.Label1.Text = "无停机报警"
                        Me.Label2.Text = "无警告报警"
                    ElseIf Common.Language = Common._Language.TraditionalChinese Then
                        Me.Label1.Text = "無停機報警"
                        Me.Label2.Text = "無警告報警"
                    Else
                        Me.Label1.Text = "No shutdown alarm"
                        Me.Label2.Text = "No warning"
                    End If
                Case Enum_PageType.FullPage_UserPage
                    Me.TableLayoutPanel1.Controls.Clear()
                    Me.TableLayoutPanel1.Enabled = False
                    Me.PnlAlarm.Visible = False
                    Me.PnlUserpage.Visible = True

                    Me.PicNewPage.Visible = False
            End Select
        End Set
    End Property

    ''' <summary>
    ''' The move handle's MouseDown is wired here with AddHandler because PictureBox2_MouseDown has
    ''' no Handles clause, so both constructors must add it.
    ''' </summary>
    Public Sub New()

        ' 此调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
        AddHandler PictureBox2.MouseDown, AddressOf PictureBox2_MouseDown
    End Sub
    Public Sub New(ByVal _PageType As Enum_PageType)

        ' 此调用是 Windows 窗体设计器所必需的。
        InitializeComponent()
        ' PageType is set after InitializeComponent because the setter touches designer-created
        ' controls, which would otherwise still be Nothing.
        PageType = _PageType
        AddHandler PictureBox2.MouseDown, AddressOf PictureBox2_MouseDown
    End Sub
    Private Sub PictureBox3_MouseUp(sender As Object, e As MouseEventArgs) Handles PictureBox3.MouseUp

        PictureBox3.Image = My.Resources.关闭红
    End Sub

    Private Sub PictureBox3_MouseDown(sender As Object, e As MouseEventArgs) Handles PictureBox3.MouseDown

        PictureBox3.Image = My.Resources.关闭灰
    End Sub

    Private Sub PictureBox3_MouseEnter(sender As Object, e As EventArgs) Handles PictureBox3.MouseEnter
        PictureBox3.Image = My.Resources.关闭红
        ' Hovering this tile's delete button hides the buttons of the row item last marked as
        ' current, so only one set of overlays shows at a time.
        If UserPageDefine_X400.CurrentRow IsNot Nothing Then
            UserPageDefine_X400.CurrentRow.SetButtonVisible(False)
        End If
    End Sub

    Private Sub PictureBox3_MouseLeave(sender As Object, e As EventArgs) Handles PictureBox3.MouseLeave
        PictureBox3.Image = My.Resources.关闭灰
    End Sub

    Private Sub PictureBox2_Click(sender As Object, e As EventArgs) Handles PictureBox2.Click

    End Sub

    Private Sub PictureBox2_MouseEnter(sender As Object, e As EventArgs) Handles PictureBox2.MouseEnter
        PictureBox2.Image = My.Resources.movered
        ' Same hand-off as for the delete button: the current row item's buttons are hidden while
        ' the move handle is hovered.
        If UserPageDefine_X400.CurrentRow IsNot Nothing Then
            UserPageDefine_X400.CurrentRow.SetButtonVisible(False)
        End If
    End Sub

    Private Sub PictureBox2_MouseLeave(sender As Object, e As EventArgs) Handles PictureBox2.MouseLeave
        PictureBox2.Image = My.Resources.move
    End Sub

    ''' <summary>
    ''' Shows or hides the move, delete and left/right insert buttons. The placeholder tile never
    ''' shows them. Insert buttons appear only when the parent holds fewer than 12 tiles, or exactly
    ''' 12 with the last one (index 11) being the placeholder, because an insert would then replace
    ''' it. For example, with 12 normal tiles only the move and delete buttons appear.
    ''' </summary>
    Sub SetButtonVisible(Optional ByVal isShow As Boolean = False)
        If isShow And PageType <> Enum_PageType.NewPage Then
            Me.PictureBox2.Visible = True
            Me.PictureBox3.Visible = True
            If Me.Parent.Controls.Count < 12 Then
                Me.PicLeftNew.Visible = True
                Me.PicRightNew.Visible = True
            ElseIf Me.Parent.Controls.Count = 12 Then
                ' The cast from Control relies on every child of the parent being a
                ' DefinePage_X400.
                Dim obj As DefinePage_X400 = Me.Parent.Controls(11)
                If obj.PageType = Enum_PageType.NewPage Then
                    Me.PicLeftNew.Visible = True
                    Me.PicRightNew.Visible = True
                End If
            End If
        Else
            Me.PictureBox2.Visible = False
            Me.PictureBox3.Visible = False
            Me.PicLeftNew.Visible = False
            Me.PicRightNew.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Makes this tile the shared current page. If another tile held that role, its buttons and
    ''' both full-page close buttons are hidden first, so at most one tile shows overlays.
    ''' </summary>
    Public Sub MouseEnter_Define()
        If UserPageDefine_X400.CurrentPage Is Nothing Then
            UserPageDefine_X400.CurrentPage = Me
        Else
            If UserPageDefine_X400.CurrentPage IsNot Me Then
                UserPageDefine_X400.CurrentPage.SetButtonVisible(False)
                UserPageDefine_X400.CurrentPage.PictureBox4.Visible = False
                UserPageDefine_X400.CurrentPage.PictureBox1.Visible = False
            End If
            UserPageDefine_X400.CurrentPage = Me
        End If
        Me.SetButtonVisible(True)
    End Sub

    ''' <summary>
    ''' Handles drops on the tile and its non-grid children. A tile dropped on itself does nothing.
    ''' </summary>
    Private Sub DefinePage_DragDrop(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Me.DragDrop, PictureBox2.DragDrop, PictureBox3.DragDrop, PicNewPage.DragDrop, Panel1.DragDrop, PnlAlarm.DragDrop, Label2.DragDrop, Label1.DragDrop, PnlUserpage.DragDrop
        If e.Data.GetDataPresent(GetType(DefinePage_X400)) Then
            Dim sourceNode As DefinePage_X400 = CType(e.Data.GetData(GetType(DefinePage_X400)), DefinePage_X400)
            If sourceNode Is Me Then Exit Sub
            Dim Myparent As FlowLayoutPanel = CType(Me.Parent, FlowLayoutPanel)
            ' The side of the target is picked by the pointer's X against half the tile width. The
            ' index math makes up for the source's own slot shifting. With tiles A,B,C, dropping A
            ' on C's right half moves A to index 2 (B,C,A), and on C's left half to index 1
            ' (B,A,C). Dropping C on A's right half gives index 1 (A,C,B), and on A's left half
            ' index 0 (C,A,B).
            If Me.PointToClient(Control.MousePosition).X > (Me.Width / 2) Then
                If Myparent.Controls.IndexOf(sourceNode) < Myparent.Controls.IndexOf(Me) Then
                    Myparent.Controls.SetChildIndex(sourceNode, Myparent.Controls.IndexOf(Me))
                Else
                    Myparent.Controls.SetChildIndex(sourceNode, Myparent.Controls.IndexOf(Me) + 1)
                End If
            Else
                If Myparent.Controls.IndexOf(sourceNode) < Myparent.Controls.IndexOf(Me) Then
                    Myparent.Controls.SetChildIndex(sourceNode, Myparent.Controls.IndexOf(Me) - 1)
                Else
                    Myparent.Controls.SetChildIndex(sourceNode, Myparent.Controls.IndexOf(Me))
                End If
            End If

            ' 重新设定节点号
            Call SetPageID(Myparent)
        End If
    End Sub

    ''' <summary>
    ''' Accepts only dragged tiles, and never over the placeholder tile. Copy is preferred when
    ''' allowed, but the drag started by the move handle allows only Move, so tile drags end up as
    ''' Move.
    ''' </summary>
    Private Sub DefinePage_DragEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Me.DragEnter, PictureBox2.DragEnter, PictureBox3.DragEnter, PicNewPage.DragEnter, Panel1.DragEnter, PnlAlarm.DragEnter, Label2.DragEnter, Label1.DragEnter, PnlUserpage.DragEnter
        If e.Data.GetDataPresent(GetType(DefinePage_X400)) Then
            Dim sourceNode As DefinePage_X400 = CType(e.Data.GetData(GetType(DefinePage_X400)), DefinePage_X400)
            If PageType = Enum_PageType.NewPage Then
                e.Effect = DragDropEffects.None
                Exit Sub
            End If

            If (e.AllowedEffect And DragDropEffects.Copy) = DragDropEffects.Copy Then
                e.Effect = DragDropEffects.Copy
            ElseIf (e.AllowedEffect And DragDropEffects.Move) = DragDropEffects.Move Then
                e.Effect = DragDropEffects.Move
            Else
                e.Effect = DragDropEffects.None
                Exit Sub
            End If
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub

    ''' <summary>
    ''' Marks this tile current and clears the current row item's overlays, so hovering a page takes
    ''' the button focus away from any row.
    ''' </summary>
    Private Sub DefinePage_MouseEnter(sender As Object, e As EventArgs) Handles Me.MouseEnter
        Call MouseEnter_Define()
        If UserPageDefine_X400.CurrentRow IsNot Nothing Then
            UserPageDefine_X400.CurrentRow.SetButtonVisible(False)
        End If
    End Sub

    ''' <summary>
    ''' The full-page close buttons are hidden on leave; the Label1 and PnlUserpage enter handlers
    ''' show them again.
    ''' </summary>
    Private Sub DefinePage_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.MouseLeave
        ' 关闭所有按钮
        If UserPageDefine_X400.CurrentRow IsNot Nothing Then
            UserPageDefine_X400.CurrentRow.SetButtonVisible(False)
        End If
        Me.PictureBox4.Visible = False
        Me.PictureBox1.Visible = False
    End Sub

    ''' <summary>
    ''' Drop onto the grid. A dragged row item either turns the whole tile into a full-page mode or
    ''' is placed into a grid cell. A dragged tile is reordered with the same rule as
    ''' DefinePage_DragDrop.
    ''' </summary>
    Private Sub TableLayoutPanel1_DragDrop(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles TableLayoutPanel1.DragDrop
        Dim sourceNode As DefineRow_X400
        If e.Data.GetDataPresent(GetType(DefineRow_X400)) Then
            sourceNode = CType(e.Data.GetData(GetType(DefineRow_X400)), DefineRow_X400)
            ' Full-page row types do not occupy a cell: they only switch the mode, which clears
            ' the grid, and the dragged row item is not added.
            If sourceNode.NodeType = Enum_NodeType.FullPage_Alarm Then
                Me.PageType = Enum_PageType.FullPage_Alarm
                Exit Sub
            End If
            If sourceNode.NodeType = Enum_NodeType.FullPage_UserPage Then
                Me.PageType = Enum_PageType.FullPage_UserPage
                Exit Sub
            End If
            Dim mx, mRow As Integer
            ' 获取表和列
            Dim oPoint As Point = New Point(e.X, e.Y)
            ' The drag event's X and Y are screen coordinates, so they are mapped into the grid's
            ' client area before being divided by the cell size.
            oPoint = Me.TableLayoutPanel1.PointToClient(oPoint)
            ' The cell comes from dividing by the first row's height and the first column's width,
            ' which assumes uniform cells. For example, with rows 30 high and columns 100 wide, a
            ' point at (150, 95) gives column 1, row 3.
            mRow = oPoint.Y \ Me.TableLayoutPanel1.RowStyles.Item(0).Height
            oPoint = New Point(e.X, e.Y)
            oPoint = Me.TableLayoutPanel1.PointToClient(oPoint)
            mx = oPoint.X \ Me.TableLayoutPanel1.ColumnStyles.Item(0).Width
            ' Only a 2-column by 5-row area is accepted, and an occupied target cell makes the
            ' drop do nothing.
            If mRow > 4 Or mx > 1 Then Exit Sub
            If Me.TableLayoutPanel1.GetControlFromPosition(mx, mRow) IsNot Nothing Then
                Exit Sub
            End If
            Select Case sourceNode.NodeType
                ' A full-width row needs the whole row. Because the target cell was checked empty
                ' above, this only removes an item already sitting in the other half of that row;
                ' the new item then spans both columns starting at column 0.
                Case Enum_NodeType.FullRow_Str, Enum_NodeType.FullRow_Icon, Enum_NodeType.FullRow_Value
                    ' 满屏，删掉连续两格里所有内容，设为2列
                    If Me.TableLayoutPanel1.GetControlFromPosition(0, mRow) IsNot Nothing Then
                        Dim trToRemove As DefineRow_X400 = Me.TableLayoutPanel1.GetControlFromPosition(0, mRow)
                        trToRemove.DeleteMe()
                    End If
                    If Me.TableLayoutPanel1.GetControlFromPosition(1, mRow) IsNot Nothing Then
                        Dim trToRemove As DefineRow_X400 = Me.TableLayoutPanel1.GetControlFromPosition(1, mRow)
                        trToRemove.DeleteMe()
                    End If
                    If Me.TableLayoutPanel1.GetColumnSpan(sourceNode) <> 2 Then
                        Me.TableLayoutPanel1.SetColumnSpan(sourceNode, 2)
                    End If
                    mx = 0
                ' A half-width item takes a single cell, so any span it kept from an earlier
                ' full-width placement is reset.
                Case Enum_NodeType.HalfRow_Str, Enum_NodeType.HalfRow_Icon, Enum_NodeType.HalfRow_Value
                    ' 非满屏，列跨度设为1
                    Me.TableLayoutPanel1.SetColumnSpan(sourceNode, 1)
            End Select
            If e.Effect = DragDropEffects.Move Then
                ' For a move, the item is detached from its old container before being added here.
                sourceNode.Parent.Controls.Remove(sourceNode)
            ElseIf e.Effect = DragDropEffects.Copy Then
            End If
            Me.TableLayoutPanel1.SetCellPosition(sourceNode, New TableLayoutPanelCellPosition(mx,
        mRow))
            Me.TableLayoutPanel1.Controls.Add(sourceNode)
            ' The item keeps a reference to the tile that now holds it.
            sourceNode.ParentPage = Me

        ElseIf e.Data.GetDataPresent(GetType(DefinePage_X400)) Then
            ' 拖入了page_X400,则交换次序
            Dim sourcepage As DefinePage_X400 = CType(e.Data.GetData(GetType(DefinePage_X400)), DefinePage_X400)
            ' Tile dropped onto the grid: same side test and index adjustment as
            ' DefinePage_DragDrop, followed by renumbering.
            If sourcepage Is Me Then Exit Sub
            Dim Myparent As FlowLayoutPanel = CType(Me.Parent, FlowLayoutPanel)
            Dim Pos As Point = Me.PointToClient(Control.MousePosition)
            If Pos.X > (Me.Width / 2) Then
                If Myparent.Controls.IndexOf(sourcepage) < Myparent.Controls.IndexOf(Me) Then
                    Myparent.Controls.SetChildIndex(sourcepage, Myparent.Controls.IndexOf(Me))
                Else
                    Myparent.Controls.SetChildIndex(sourcepage, Myparent.Controls.IndexOf(Me) + 1)
                End If
            Else
                If Myparent.Controls.IndexOf(sourcepage) < Myparent.Controls.IndexOf(Me) Then
                    Myparent.Controls.SetChildIndex(sourcepage, Myparent.Controls.IndexOf(Me) - 1)
                Else
                    Myparent.Controls.SetChildIndex(sourcepage, Myparent.Controls.IndexOf(Me))
                End If
            End If

            ' 重新设定节点号
            Call SetPageID(Myparent)
        End If
    End Sub

    ''' <summary>
    ''' Entering the grid or inner panel is raised again as this tile's own MouseEnter, so
    ''' DefinePage_MouseEnter runs even when the pointer comes in over a child.
    ''' </summary>
    Private Sub Panel1_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TableLayoutPanel1.MouseEnter, Panel1.MouseEnter
        MyBase.OnMouseEnter(e)
    End Sub

    Private Sub Panel1_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Panel1.MouseLeave
        MyBase.OnMouseLeave(e)
    End Sub

    Private Sub PictureBox3_Click(sender As Object, e As EventArgs) Handles PictureBox3.Click
        ' Deletion asks for confirmation first; Cancel leaves the tile untouched.
        Dim dialog = MsgBox(Common_X400.Info(ParaSet_X400.info_Text.确定删除吗), MsgBoxStyle.OkCancel Or MsgBoxStyle.Information, Common_X400.Info(ParaSet_X400.info_Text.警告))
        If dialog = MsgBoxResult.Cancel Then Exit Sub
        Dim Myparent As FlowLayoutPanel = CType(Me.Parent, FlowLayoutPanel)
        Myparent.Controls.Remove(Me)
        ' The shared current-page reference is cleared so later hover handling does not reach a
        ' removed tile.
        If UserPageDefine_X400.CurrentPage Is Me Then
            UserPageDefine_X400.CurrentPage = Nothing
        End If
        ' Removing a tile from a full strip of 12 normal tiles leaves 11 with no placeholder, so
        ' one is added at the end to let the user add pages again. A strip that already ends in a
        ' placeholder is left as it is.
        If Myparent.Controls.Count = 11 Then
            If CType(Myparent.Controls(10), DefinePage_X400).PageType <> Enum_PageType.NewPage Then
                Dim Newpage As New DefinePage_X400

                Newpage.PageType = Enum_PageType.NewPage
                Myparent.Controls.Add(Newpage)
            End If
        End If

        ' 重新设定节点号
        Call SetPageID(Myparent)
        ' Disposal is queued on the parent's message loop because this handler is still running
        ' inside the tile being removed.
        Myparent.BeginInvoke(New MethodInvoker(AddressOf Me.Dispose))
    End Sub

    ''' <summary>
    ''' The grid accepts row items and tiles, preferring Copy over Move when both are allowed.
    ''' </summary>
    Private Sub TableLayoutPanel1_DragEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles TableLayoutPanel1.DragEnter
        If e.Data.GetDataPresent(GetType(DefineRow_X400)) Then
            If (e.AllowedEffect And DragDropEffects.Copy) = DragDropEffects.Copy Then
                e.Effect = DragDropEffects.Copy
            ElseIf (e.AllowedEffect And DragDropEffects.Move) = DragDropEffects.Move Then
                e.Effect = DragDropEffects.Move
            Else
                e.Effect = DragDropEffects.None
                Exit Sub
            End If
        ElseIf e.Data.GetDataPresent(GetType(DefinePage_X400)) Then
            Dim sourcepage As DefinePage_X400 = CType(e.Data.GetData(GetType(DefinePage_X400)), DefinePage_X400)
            ' A dragged placeholder tile returns here without changing the effect.
            If sourcepage.PageType = Enum_PageType.NewPage Then
                Exit Sub
            End If
            If (e.AllowedEffect And DragDropEffects.Copy) = DragDropEffects.Copy Then
                e.Effect = DragDropEffects.Copy
            ElseIf (e.AllowedEffect And DragDropEffects.Move) = DragDropEffects.Move Then
                e.Effect = DragDropEffects.Move
            Else
                e.Effect = DragDropEffects.None
                Exit Sub
            End If
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub


    Private Sub PicNewPage_MouseEnter(sender As Object, e As EventArgs) Handles PicNewPage.MouseEnter
        PicNewPage.Image = My.Resources.加页2
    End Sub

    Private Sub PicNewPage_MouseLeave(sender As Object, e As EventArgs) Handles PicNewPage.MouseLeave
        PicNewPage.Image = My.Resources.加页1
    End Sub

    Private Sub PicNewPage_MouseDown(sender As Object, e As MouseEventArgs) Handles PicNewPage.MouseDown
        PicNewPage.Image = My.Resources.加页1
    End Sub

    Private Sub PicNewPage_MouseUp(sender As Object, e As MouseEventArgs) Handles PicNewPage.MouseUp
        PicNewPage.Image = My.Resources.加页2
    End Sub


    ''' <summary>
    ''' Closing the alarm full page puts the tile back into NormalPage, whose grid stays empty
    ''' because setting the full-page mode cleared it.
    ''' </summary>
    Private Sub PictureBox4_Click(sender As Object, e As EventArgs) Handles PictureBox4.Click
        PnlAlarm.Visible = False
        PageType = Enum_PageType.NormalPage
    End Sub

    ''' <summary>
    ''' Shared by both full-page close buttons; sender.Image is late-bound, so it works for
    ''' whichever picture box raised the event.
    ''' </summary>
    Private Sub PictureBox4_MouseDown(sender As Object, e As MouseEventArgs) Handles PictureBox4.MouseDown, PictureBox1.MouseDown
        sender.Image = My.Resources.关闭灰
    End Sub

    Private Sub PictureBox4_MouseEnter(sender As Object, e As EventArgs) Handles PictureBox4.MouseEnter, PictureBox1.MouseEnter
        sender.Image = My.Resources.关闭红
    End Sub

    Private Sub PictureBox4_MouseLeave(sender As Object, e As EventArgs) Handles PictureBox4.MouseLeave, PictureBox1.MouseLeave
        sender.Image = My.Resources.关闭灰
    End Sub

    Private Sub PictureBox4_MouseUp(sender As Object, e As MouseEventArgs) Handles PictureBox4.MouseUp, PictureBox1.MouseUp
        sender.Image = My.Resources.关闭红
    End Sub

    ''' <summary>
    ''' Hovering the alarm panel or its labels also raises this tile's MouseEnter, then shows the
    ''' alarm close button that DefinePage_MouseLeave hides.
    ''' </summary>
    Private Sub Label1_MouseEnter(sender As Object, e As EventArgs) Handles Label1.MouseEnter, Label2.MouseEnter, PnlAlarm.MouseEnter
        MyBase.OnMouseEnter(e)

        PictureBox4.Visible = True
    End Sub

    ''' <summary>
    ''' Closing the user-page full page puts the tile back into NormalPage, the same way as the
    ''' alarm close button.
    ''' </summary>
    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click
        PnlUserpage.Visible = False
        PageType = Enum_PageType.NormalPage
    End Sub

    ''' <summary>
    ''' Same pattern as the alarm panel: forward the enter, then show this panel's close button.
    ''' </summary>
    Private Sub PnlUserpage_MouseEnter(sender As Object, e As EventArgs) Handles PnlUserpage.MouseEnter
        MyBase.OnMouseEnter(e)

        PictureBox1.Visible = True
    End Sub

    

    Private Sub DefinePage_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The move handle is made a drop target so tiles can also be dropped onto it.
        PictureBox2.AllowDrop = True
    End Sub

    Private Sub PictureBox2_MouseMove(sender As Object, e As MouseEventArgs) Handles PictureBox2.MouseMove
        ' A drag starts only while the left button is held, a press has been recorded, and the
        ' pointer has left the drag-size box around that press.
        If ((e.Button And MouseButtons.Left) = MouseButtons.Left) Then
            If Not dragBoxFromMouseDown = Nothing And Not dragBoxFromMouseDown.Contains(e.X, e.Y) Then
                Try
                Catch
                Finally

                    screenOffset = SystemInformation.WorkingArea.Location
                    ' The tile itself is the drag payload, and only Move is offered. DoDragDrop
                    ' blocks until the drop finishes or is cancelled.
                    Dim dropEffect As DragDropEffects = Me.DoDragDrop(Me, DragDropEffects.Move)
                    If dropEffect = DragDropEffects.None Then
                    End If
                End Try
            End If
        Else
        End If
    End Sub

    ''' <summary>Starts tracking a press on the move handle: a box of the drag size around the pointer.</summary>
    Private Sub PictureBox2_MouseDown(sender As Object, e As MouseEventArgs)
        Dim dragSize As Size = SystemInformation.DragSize
        ' The box is centred on the press point. For example, with a 4x4 drag size and a press at
        ' (10, 10), the box spans 8 to 12 on both axes.
        dragBoxFromMouseDown = New Rectangle(New Point(e.X - (dragSize.Width \ 2), e.Y - (dragSize.Height \ 2)), dragSize)
    End Sub

    Private Sub PictureBox2_MouseUp(sender As Object, e As MouseEventArgs) Handles PictureBox2.MouseUp
        ' Releasing the button clears the box so later moves without a press cannot start a drag.
        dragBoxFromMouseDown = Nothing
    End Sub

    Private Sub PictureBox2_QueryContinueDrag(sender As Object, e As QueryContinueDragEventArgs) Handles PictureBox2.QueryContinueDrag
        Dim form As Form = Me.PictureBox2.FindForm()
        If ((MousePosition.X - screenOffset.X) < form.DesktopBounds.Left) Or ((Control.MousePosition.X - screenOffset.X) > form.DesktopBounds.Right) Or ((Control.MousePosition.Y - screenOffset.Y) < form.DesktopBounds.Top) Or ((Control.MousePosition.Y - screenOffset.Y) > form.DesktopBounds.Bottom) Then
        End If
    End Sub

    ''' <summary>
    ''' Both operators delegate to the shared Object.Equals, which returns True for two Nothing
    ''' values and otherwise calls Node1's Equals with Node2.
    ''' </summary>
    Public Shared Operator =(ByVal Node1 As DefinePage_X400, ByVal Node2 As DefinePage_X400) As Boolean
        Return Equals(Node1, Node2)
    End Operator

    Public Shared Operator <>(ByVal Node1 As DefinePage_X400, ByVal Node2 As DefinePage_X400) As Boolean
        Return Not Equals(Node1, Node2)
    End Operator

    ''' <summary>
    ''' Inserts a new normal tile just before this one. At 12 tiles it goes ahead only if the last
    ''' tile is the placeholder, which is removed and disposed to free the slot; otherwise the click
    ''' does nothing.
    ''' </summary>
    Private Sub PicLeftNew_Click(sender As Object, e As EventArgs) Handles PicLeftNew.Click
        ' 左侧添加新节点
        Dim Myparent As FlowLayoutPanel = CType(Me.Parent, FlowLayoutPanel)
        If Myparent.Controls.Count >= 12 Then
            Dim NewPage As DefinePage_X400 = CType(Myparent.Controls(Myparent.Controls.Count - 1), DefinePage_X400)
            If NewPage.PageType = Enum_PageType.NewPage Then
                Myparent.Controls.Remove(NewPage)
                NewPage.Dispose()
            Else
                Exit Sub
            End If
        End If
        ' IndexOf returns -1 when this tile is not in the parent; the new tile then goes to the
        ' front.
        Dim index As Integer = Myparent.Controls.IndexOf(Me)
        If index < 0 Then
            index = 0
        End If
        Dim NewPageX As New DefinePage_X400
        NewPageX.PageType = Enum_PageType.NormalPage
        Myparent.Controls.Add(NewPageX)
        ' Controls.Add appends at the end, so SetChildIndex then moves the new tile into this
        ' tile's slot, pushing this tile one place to the right.
        Myparent.Controls.SetChildIndex(NewPageX, index)
        Call SetPageID(Myparent)
        ' Once the strip holds 12 tiles with no placeholder, this tile's insert buttons are hidden
        ' because no further insert can succeed.
        If Myparent.Controls.Count >= 12 Then
            Dim NewPage As DefinePage_X400 = CType(Myparent.Controls(Myparent.Controls.Count - 1), DefinePage_X400)
            If NewPage.PageType <> Enum_PageType.NewPage Then
                Me.PicLeftNew.Visible = False
                Me.PicRightNew.Visible = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Mirror of PicLeftNew_Click, with the new tile placed just after this one.
    ''' </summary>
    Private Sub PicRightNew_Click(sender As Object, e As EventArgs) Handles PicRightNew.Click
        ' 右侧添加新节点
        Dim Myparent As FlowLayoutPanel = CType(Me.Parent, FlowLayoutPanel)
        If Myparent.Controls.Count >= 12 Then
            Dim NewPage As DefinePage_X400 = CType(Myparent.Controls(Myparent.Controls.Count - 1), DefinePage_X400)
            If NewPage.PageType = Enum_PageType.NewPage Then
                Myparent.Controls.Remove(NewPage)
                NewPage.Dispose()
            Else
                Exit Sub
            End If
        End If
        ' An index one past this tile's slot puts the new tile immediately to its right; with 3
        ' tiles and this one at index 1, the new tile takes index 2.
        Dim index As Integer = Myparent.Controls.IndexOf(Me) + 1
        If index < 0 Then
            index = 0
        End If
        Dim NewPageX As New DefinePage_X400
        NewPageX.PageType = Enum_PageType.NormalPage
        Myparent.Controls.Add(NewPageX)
        Myparent.Controls.SetChildIndex(NewPageX, index)
        Call SetPageID(Myparent)
        If Myparent.Controls.Count >= 12 Then
            Dim NewPage As DefinePage_X400 = CType(Myparent.Controls(Myparent.Controls.Count - 1), DefinePage_X400)
            If NewPage.PageType <> Enum_PageType.NewPage Then
                Me.PicLeftNew.Visible = False
                Me.PicRightNew.Visible = False
            End If
        End If
    End Sub

    Private Sub PicLeftNew_MouseDown(sender As Object, e As MouseEventArgs) Handles PicLeftNew.MouseDown
        Me.PicLeftNew.Image = My.Resources.LeftNew
    End Sub

    Private Sub PicLeftNew_MouseEnter(sender As Object, e As EventArgs) Handles PicLeftNew.MouseEnter
        Me.PicLeftNew.Image = My.Resources.LeftNewRed
    End Sub

    Private Sub PicLeftNew_MouseLeave(sender As Object, e As EventArgs) Handles PicLeftNew.MouseLeave
        Me.PicLeftNew.Image = My.Resources.LeftNew
    End Sub

    Private Sub PicLeftNew_MouseUp(sender As Object, e As MouseEventArgs) Handles PicLeftNew.MouseUp
        Me.PicLeftNew.Image = My.Resources.LeftNewRed
    End Sub

    Private Sub PicRightNew_MouseDown(sender As Object, e As MouseEventArgs) Handles PicRightNew.MouseDown
        Me.PicRightNew.Image = My.Resources.RightNew
    End Sub

    Private Sub PicRightNew_MouseEnter(sender As Object, e As EventArgs) Handles PicRightNew.MouseEnter
        Me.PicRightNew.Image = My.Resources.RightNewRed
    End Sub

    Private Sub PicRightNew_MouseLeave(sender As Object, e As EventArgs) Handles PicRightNew.MouseLeave
        Me.PicRightNew.Image = My.Resources.RightNew
    End Sub

    Private Sub PicRightNew_MouseUp(sender As Object, e As MouseEventArgs) Handles PicRightNew.MouseUp
        Me.PicRightNew.Image = My.Resources.RightNewRed
    End Sub

    ''' <summary>
    ''' Clicking the placeholder adds a page. When the parent already holds 12 tiles, the
    ''' placeholder turns itself into a normal tile instead, since no new slot is free.
    ''' </summary>
    Private Sub PicNewPage_Click(sender As Object, e As EventArgs) Handles PicNewPage.Click
        Dim Myparent As FlowLayoutPanel = CType(Me.Parent, FlowLayoutPanel)
        If Myparent.Controls.Count >= 12 Then
            Me.PageType = Enum_PageType.NormalPage
        Else
            Dim NewPage As New DefinePage_X400
            NewPage.PageType = Enum_PageType.NormalPage
            Myparent.Controls.Add(NewPage)
            ' The new tile takes the placeholder's index, so the placeholder stays last. With five
            ' tiles and the placeholder at index 5, the new tile is added at 6 and moved to 5, and
            ' the placeholder moves to 6.
            Myparent.Controls.SetChildIndex(NewPage, Myparent.Controls.IndexOf(Me))
        End If
        Call SetPageID(Myparent)
    End Sub
End Class
