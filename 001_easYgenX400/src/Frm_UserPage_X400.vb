' Edits the device's user display pages as drag-and-drop views, and carries them to and from the
' shared BigConfig_2000 and BigConfig_3000 entry lists. Each view is a FlowLayoutPanel of
' DefinePage_X400 pages that hold DefineRow_X400 rows. ReadValue(FLP, …) decodes the shared
' UserPageData word array into pages, and DataToArray encodes pages back into it. GetValue and
' SetValue move that array to or from the block of entries starting at 0 or at 60. Rows are made
' by dragging TreeView1 nodes, whose Name is the number stored for each row cell; loading fills
' the tree and combo before ReadValue, and re-enabling or closing the form reloads or stores.
Imports System.Windows.Forms.TreeView

Partial Public Class Frm_UserPage_X400
    Inherits System.Windows.Forms.Form

    Friend WithEvents TreeView1 As System.Windows.Forms.TreeView
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents FlowLayoutPanel3 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents FlowLayoutPanel2 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents EditConfig_2 As UserControl.EditConfig_
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' Stores all edits: the start picture delay and enable go to BigConfig_2000 entries 27 and 26,
    ''' and the chosen view index goes to BigConfig_3000 entry 120. Then the second and third views
    ''' go to the user page blocks; the first view holds defaults and is never written back.
    ''' </summary>
    Private Sub WriteValue()

        'Firstview
        BigConfig_2000.ConfigList(27).IndataValue = EditConfig_2.CValue
        ' The checkbox is stored as 1 or 0, matching ReadValue, which ticks it only for exactly 1.
        BigConfig_2000.ConfigList(26).IndataValue = IIf(CheckBox2.Checked, &H1, &H0)

        'ASM Screen
        BigConfig_3000.ConfigList(120).IndataValue = ComboBox1.SelectedIndex ' Page 2 first view

        ' View 2 goes to the block at entry 0 and view 3 to the block at entry 60. Both pass
        ' through the shared UserPageData, so the second call overwrites the array the first one
        ' filled.
        WriteValue(FlowLayoutPanel2, 1)
        WriteValue(FlowLayoutPanel3, 2)

    End Sub

    ''' <summary>
    ''' The counterpart of WriteValue(): loads the start picture settings and the theme, builds the
    ''' visible view, then the two hidden ones as Timer1 does.
    ''' </summary>
    Private Sub ReadValue()
        EditConfig_2.CValue = BigConfig_2000.ConfigList(27).IndataValue
        ' Only the value 1 ticks the box; any other stored value, not only 0, leaves it clear.
        CheckBox2.Checked = BigConfig_2000.ConfigList(26).IndataValue = &H1
        ComboBox1.SelectedIndex = BigConfig_3000.ConfigList(120).IndataValue
        ' Only the selected view is built here; a stored index outside 0 to 2 builds none at this
        ' point.
        Select Case ComboBox1.SelectedIndex
            Case 0
                ReadValue(FlowLayoutPanel1, 0)
            Case 1
                ReadValue(FlowLayoutPanel2, 1)
            Case 2
                ReadValue(FlowLayoutPanel3, 2)
        End Select
        ' The hidden views are built at once too, so a WriteValue() right after never stores
        ' empty views.
        Timer1_Tick(Timer1, EventArgs.Empty)
    End Sub

    ''' <summary>UserPageData from the BigConfig_3000 entries at StartIndex (0 OEM, 60 end user).</summary>
    Private Sub GetValue(ByVal StartIndex As Integer)
        ' Both copies index ConfigList from StartIndex, so the blocks at 0 and 60 stay apart only
        ' while UserPageData holds no more than 60 words.
        For i As Integer = 0 To UserPageData.Length - 1
            UserPageData(i) = BigConfig_3000.ConfigList(StartIndex + i).IndataValue
        Next
    End Sub

    ''' <summary>
    ''' Inverse of GetValue: copies every UserPageData word into the BigConfig_3000 entries from
    ''' StartIndex on, as WriteValue(FLP, SelectID) does after DataToArray.
    ''' </summary>
    Private Sub SetValue(ByVal StartIndex As Integer)
        For i As Integer = 0 To UserPageData.Length - 1
            BigConfig_3000.ConfigList(StartIndex + i).IndataValue = UserPageData(i)
        Next
    End Sub

    ''' <summary>
    ''' The tree is filled before ReadValue because decoding looks rows up among its nodes by Name.
    ''' The combo items must also exist before ReadValue sets SelectedIndex.
    ''' </summary>
    Private Sub Frm_UserPage_X400_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadTreeview()
        AddComboItem(ComboBox1, UserPageSelect_C, UserPageSelect_TW, UserPageSelect_E)
        GroupBox2.Text = GetLanString("开机界面", "開機界面", "Start picture")
        CheckBox2.Text = GetLanString("开机界面使能", "開機界面使能", "Show start picture")
        EditConfig_2.CName = GetLanString("开机界面延时", "開機界面延時", "Start picture delay")
        Button1.Text = GetLanString("打开", "打開", "Open")
        Button2.Text = GetLanString("保存", "保存", "Save")
        Button3.Text = GetLanString("默认", "默認", "Default")
        Button4.Text = GetLanString("编辑开机画面", "編輯開機畫面", "Edit start picture")
        ReadValue()
    End Sub

    ''' <summary>
    ''' Each time the form is enabled again, ReadValueFlag chooses whether the views are rebuilt
    ''' from the config lists or the current edits are stored into them; disabling does nothing.
    ''' </summary>
    Private Sub Frm_UserPage_X400_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.EnabledChanged
        If Me.Enabled Then
            If ReadValueFlag Then ReadValue() Else WriteValue()
        End If
    End Sub

    Private Sub Frm_UserPage_X400_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        ' On closing, not closed: under Mono an MDI child is disposed before FormClosed, and the
        ' views would be empty by then.
        WriteValue()
    End Sub

    Private Sub TreeView1_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles TreeView1.MouseDown
        ' A press inside the tree arms ItemDrag, which starts a drag only while this box is set.
        Dim dragSize As Size = SystemInformation.DragSize
        ' The box is centred on the press point and is as large as the system drag threshold;
        ' MouseUp empties it again.
        dragBoxFromMouseDown = New Rectangle(New Point(e.X - (dragSize.Width \ 2), e.Y - (dragSize.Height \ 2)), dragSize)
    End Sub

    ''' <summary>
    ''' Decodes UserPageData into pages and replaces the contents of FLP. With openFile set, the
    ''' array is taken as already filled; otherwise SelectId 0 loads the defaults from
    ''' InitValue_Config_3000, 1 the block at entry 0 and 2 the block at entry 60.
    ''' </summary>
    Private Sub ReadValue(ByRef FLP As FlowLayoutPanel, ByVal SelectId As Byte, Optional ByVal openFile As Boolean = False)

        If openFile = False Then

            If SelectId = 0 Then
                Array.Copy(InitValue_Config_3000, 0, UserPageData, 0, UserPageData.Length)
            ElseIf SelectId = 1 Then
                GetValue(0)
            ElseIf SelectId = 2 Then
                GetValue(60)
            End If
        End If

        Dim i As Integer
        Dim j As Integer

        Dim DefinePagelist As New List(Of DefinePage_X400)
        Dim page As DefinePage_X400
        Dim IsEmpty As Boolean


        ' Each page takes five words, one per row, so at most 12 pages start at words 0, 5 … 55.
        ' In a row word the high byte names the left cell's node and the low byte the right
        ' cell's.
        For i = 0 To 59 Step 5

            IsEmpty = True

            ' A page counts as empty only if it and every word after it are zero; an all-zero page
            ' between used ones is kept as a page without rows.
            For j = i To 59 ' Page 
                If UserPageData(j) <> 0 Then
                    IsEmpty = False
                    Exit For
                End If
            Next

            ' Trailing empty pages collapse into one blank NormalPage and decoding stops. Example:
            ' pages at words 0 and 5 with zeros after give three pages, the third one blank.
            If IsEmpty Then
                If DefinePagelist.Count >= 12 Then
                    Exit For
                Else
                    page = New DefinePage_X400(Enum_PageType.NormalPage)
                    DefinePagelist.Add(page)
                    Exit For
                End If
            End If

            page = New DefinePage_X400()

            ' A high byte of &HFE or &HFF in a page's first word marks a full page (user or
            ' alarm); its other four words are not read.
            If (UserPageData(i) And &HFF00) >> 8 = &HFE Then
                page.PageType = Enum_PageType.FullPage_UserPage
                DefinePagelist.Add(page)
                Continue For
            ElseIf (UserPageData(i) And &HFF00) >> 8 = &HFF Then
                page.PageType = Enum_PageType.FullPage_Alarm
                DefinePagelist.Add(page)
                Continue For
            Else
                page.PageType = Enum_PageType.NormalPage
            End If

            For j = 0 To 4
                Dim pageRow As DefineRow_X400
                Dim node As TreeNode
                'Create treenode and set value
                If (UserPageData(i + j) And &HFF00) >> 8 <> 0 Then
                    pageRow = New DefineRow_X400 ' left data
                    ' Find searches the whole tree for a node whose Name equals the byte as a
                    ' decimal string; if none matches, the empty result makes the (0) index throw.
                    ' The node's Tag gives the row type, its Name the stored index and its
                    ' ImageIndex the icon.
                    node = TreeView1.Nodes.Find((UserPageData(i + j) And &HFF00) >> 8, True)(0)

                    pageRow.NodeType = node.Tag
                    pageRow.DisplayText = node.Text
                    pageRow.NodeIndex = Val(node.Name)
                    pageRow.PictureBox1.Image = ImageList1.Images(node.ImageIndex)
                    pageRow.ParentPage = page
                    SetStatusRow(pageRow)

                    ' Full-row types span both columns and half-row types one, so a full-row left
                    ' cell covers the right column of that row.
                    Select Case pageRow.NodeType
                        Case Enum_NodeType.FullRow_Icon, Enum_NodeType.FullRow_Str, Enum_NodeType.FullRow_Value
                            page.TableLayoutPanel1.SetColumnSpan(pageRow, 2)
                        Case Enum_NodeType.HalfRow_Icon, Enum_NodeType.HalfRow_Str, Enum_NodeType.HalfRow_Value
                            page.TableLayoutPanel1.SetColumnSpan(pageRow, 1)
                    End Select

                    page.TableLayoutPanel1.Controls.Add(pageRow, 0, j)
                End If

                If (UserPageData(i + j) And &HFF) <> 0 Then
                    pageRow = New DefineRow_X400
                    ' Same lookup for the right cell, which is placed in column 1 of row j.
                    node = TreeView1.Nodes.Find(UserPageData(i + j) And &HFF, True)(0) ' right data
                    pageRow.NodeType = node.Tag
                    pageRow.DisplayText = node.Text
                    pageRow.NodeIndex = Val(node.Name)
                    pageRow.PictureBox1.Image = ImageList1.Images(node.ImageIndex)
                    pageRow.ParentPage = page
                    SetStatusRow(pageRow)

                    Select Case pageRow.NodeType
                        Case Enum_NodeType.FullRow_Icon, Enum_NodeType.FullRow_Str, Enum_NodeType.FullRow_Value
                            page.TableLayoutPanel1.SetColumnSpan(pageRow, 2)
                        Case Enum_NodeType.HalfRow_Icon, Enum_NodeType.HalfRow_Str, Enum_NodeType.HalfRow_Value
                            page.TableLayoutPanel1.SetColumnSpan(pageRow, 1)
                    End Select

                    page.TableLayoutPanel1.Controls.Add(pageRow, 1, j)
                End If


            Next

            DefinePagelist.Add(page)

        Next

        ' Existing pages are dropped before the rebuilt list is added. They are disposed, not only
        ' taken off: under Mono a mouse-enter queued for one (the file dialog closing over it)
        ' would reach it after it has left the panel, and its buttons need the panel.
        For Each oldPage As Control In FLP.Controls.Cast(Of Control).ToArray()
            oldPage.Dispose()
        Next
        FLP.Controls.Clear()
        FLP.SuspendLayout()
        FLP.Controls.AddRange(DefinePagelist.ToArray)
        ' Page IDs are set only once every new page is in the panel, while layout is still
        ' suspended.
        SetPageID(FLP)
        FLP.ResumeLayout()

    End Sub

    ''' <summary>
    ''' Encodes FLP into UserPageData and, for SelectID 1 or 2, stores it at entry 0 or 60; any
    ''' other SelectID leaves the config lists unchanged.
    ''' </summary>
    Public Sub WriteValue(ByRef FLP As FlowLayoutPanel, ByVal SelectID As Integer)
        DataToArray(FLP)
        If SelectID = 1 Then
            SetValue(0)
        ElseIf SelectID = 2 Then
            SetValue(60)
        End If


    End Sub

    Public Sub DataToArray(ByRef FLP As FlowLayoutPanel)
        ' The array is zeroed first, so unused page slots and the four trailing words of a full
        ' page stay 0, which ReadValue reads as empty.
        Array.Clear(UserPageData, 0, UserPageData.Length)
        Dim data1, data2 As UShort
        Dim i As Integer = 0
        Dim ischeck As Boolean
        Dim j As Integer = 0

        ischeck = False

        ' Every control in FLP is cast to DefinePage_X400, so the panel must hold only pages. i
        ' advances five words per page whatever its type, keeping each page on its own five-word
        ' slot.
        For Each ctrl As Control In FLP.Controls ' UserControl

            ' Full pages store only their marker in the high byte of the first word, as ReadValue
            ' expects.
            If CType(ctrl, DefinePage_X400).PageType = Enum_PageType.FullPage_Alarm Then 'Full Page
                UserPageData(i) = &HFF00
                i += 5
            ElseIf CType(ctrl, DefinePage_X400).PageType = Enum_PageType.FullPage_UserPage Then 'Full Page
                UserPageData(i) = &HFE00
                i += 5
            ElseIf CType(ctrl, DefinePage_X400).PageType = Enum_PageType.NormalPage Then


                For j = 0 To 4

                    data1 = 0
                    data2 = 0
                    ischeck = False

                    If CType(ctrl, DefinePage_X400).TableLayoutPanel1.GetControlFromPosition(0, j) Is Nothing Then
                        data1 = 0
                    Else
                        Dim DefineRow As DefineRow_X400 = CType(CType(ctrl, DefinePage_X400).TableLayoutPanel1.GetControlFromPosition(0, j), DefineRow_X400)
                        data1 = DefineRow.NodeIndex
                        Select Case DefineRow.NodeType
                            Case Enum_NodeType.FullRow_Str, Enum_NodeType.FullRow_Icon, Enum_NodeType.FullRow_Value
                                ' A full-row left cell covers the right column, so the right cell
                                ' is not read and data2 stays 0.
                                ischeck = True
                            Case Else
                        End Select


                    End If
                    If ischeck = False Then
                        If CType(ctrl, DefinePage_X400).TableLayoutPanel1.GetControlFromPosition(1, j) Is Nothing Then
                            data2 = 0
                        Else
                            Dim DefineRow As DefineRow_X400 = CType(CType(ctrl, DefinePage_X400).TableLayoutPanel1.GetControlFromPosition(1, j), DefineRow_X400)
                            data2 = DefineRow.NodeIndex

                        End If
                    End If


                    ' Left index goes in the high byte and right in the low. Example: left node 12
                    ' and right node 7 give 12*256+7 = 3079 (&H0C07), which ReadValue splits back
                    ' into 12 and 7.
                    UserPageData(i) = (data1 * 256) + data2
                    i += 1
                Next

            End If

        Next

    End Sub

    ''' <summary>
    ''' The pointer entering or leaving the panel hides the buttons of the page and row last marked
    ''' current, shared through CurrentPage and CurrentRow.
    ''' </summary>
    Private Sub FlowLayoutPanel1_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles FlowLayoutPanel1.MouseEnter

        If Not CurrentPage Is Nothing Then
            CurrentPage.SetButtonVisible(False)
        End If
        If Not CurrentRow Is Nothing Then
            CurrentRow.SetButtonVisible(False)
        End If

    End Sub

    Private Sub FlowLayoutPanel1_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles FlowLayoutPanel1.MouseLeave

        If Not CurrentPage Is Nothing Then
            CurrentPage.SetButtonVisible(False)
        End If
        If Not CurrentRow Is Nothing Then
            CurrentRow.SetButtonVisible(False)
        End If
    End Sub


    Private Sub TreeView1_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles TreeView1.DragEnter

        ' Only dragged rows are accepted over the tree, and Copy is preferred over Move when the
        ' source allows both.
        If e.Data.GetDataPresent(GetType(DefineRow_X400)) = False Then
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
    End Sub

    ''' <summary>
    ''' Rectangle.Empty means no press is pending in the tree; ItemDrag starts a drag only while
    ''' this is non-empty.
    ''' </summary>
    Private dragBoxFromMouseDown As Rectangle

    Private screenOffset As Point

    ''' <summary>
    ''' A drag starts only for a TreeNode, with the left button, after a MouseDown inside the tree
    ''' has set dragBoxFromMouseDown.
    ''' </summary>
    Private Sub TreeView1_ItemDrag(sender As Object, e As ItemDragEventArgs) Handles TreeView1.ItemDrag

        If Not e.Item.GetType() Is GetType(System.Windows.Forms.TreeNode) Then
            Exit Sub
        End If

        If (e.Button And MouseButtons.Left) = MouseButtons.Left Then

            If (dragBoxFromMouseDown <> Rectangle.Empty) Then

                Try

                Catch

                Finally
                    '' Save the current screen's location:
                    ''   This code demonstrates how to deal with extended desktops,
                    ''   where screens could be negative
                    screenOffset = SystemInformation.WorkingArea.Location

                    ' The working area origin is kept for QueryContinueDrag, which measures the
                    ' pointer against the form relative to it.
                    Dim Node As TreeNode = CType(e.Item, TreeNode)
                    ' Nodes tagged NoDragMove never start a drag. The dragged data is a new row
                    ' carrying the node's type, text, index and icon, built before any drop target
                    ' sees it.
                    If Node.Tag <> Enum_NodeType.NoDragMove Then

                        Dim rowPlaceHolder As DefineRow_X400 = New DefineRow_X400(CType(Node.Tag, Enum_NodeType))
                        rowPlaceHolder.DisplayText = Node.Text
                        rowPlaceHolder.NodeIndex = Val(Node.Name)
                        rowPlaceHolder.PictureBox1.Image = ImageList1.Images(Node.ImageIndex)
                        SetStatusRow(rowPlaceHolder)

                        Dim effect As DragDropEffects = DoDragDrop(rowPlaceHolder, DragDropEffects.Copy)

                    End If
                End Try
            End If
        End If

    End Sub

    Private Sub TreeView1_MouseMove(sender As Object, e As MouseEventArgs) Handles TreeView1.MouseMove

    End Sub

    Private Sub TreeView1_MouseUp(sender As Object, e As MouseEventArgs) Handles TreeView1.MouseUp
        ' Reset the drag rectangle when the mouse button is raised.
        dragBoxFromMouseDown = Rectangle.Empty
    End Sub

    ''' <summary>
    ''' Cancels the drag as soon as the pointer, shifted by screenOffset, leaves the form's desktop
    ''' bounds, so rows can only be dropped inside this form.
    ''' </summary>
    Private Sub TreeView1_QueryContinueDrag(ByVal sender As Object, ByVal e As System.Windows.Forms.QueryContinueDragEventArgs) Handles TreeView1.QueryContinueDrag

        Dim currentForm As Form = TreeView1.FindForm

        Dim mousePos As Point = MousePosition

        If (mousePos.X - screenOffset.X) < currentForm.DesktopBounds.Left Or
                (MousePosition.X - screenOffset.X) > currentForm.DesktopBounds.Right Or
                (MousePosition.Y - screenOffset.Y) < currentForm.DesktopBounds.Top Or
                (MousePosition.Y - screenOffset.Y) > currentForm.DesktopBounds.Bottom Then
            e.Action = DragAction.Cancel
            Exit Sub
        End If
    End Sub

End Class
