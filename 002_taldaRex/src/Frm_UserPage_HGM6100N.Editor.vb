''' <summary>
''' The HMI user-page editor (as Frm_UserPage_X400): ComboBox1 picks the theme the controller shows
''' and the view edited here. A view is 12 pages of 5 words; in each word the high byte is the left
''' item and the low byte the right one, each the key of its node in TreeView1, and &amp;HFF00 or
''' &amp;HFE00 in a page's first word makes it the full alarm or user information page. Nodes are
''' dragged from the tree onto the grid; Delete clears the selected item.
''' </summary>
Partial Public Class Frm_UserPage_HGM6100N

    ''' <summary>What a node of the tree places on a page; kept in TreeNode.Tag.</summary>
    Private Enum Enum_NodeType
        NoDragMove
        StatusRow
        FullPage_Alarm
        FullPage_UserPage
        FullRow_Str
        FullRow_Icon
        FullRow_Value
        HalfRow_Str
        HalfRow_Icon
        HalfRow_Value
    End Enum

    ''' <summary>
    ''' The words of the three views: 0 the defaults (not edited), 1 the OEM view (BigConfig_3000
    ''' entries 0 to 59), 2 the end user view (60 to 119).
    ''' </summary>
    Private Views(2)() As UInt16

    Private Sub AddNode(ByRef FNode As TreeNodeCollection, ByVal ImageIndex As Integer, ByVal NodeType As Enum_NodeType, ByVal strName As String, ByVal strText As String)
        Dim tempNode As New TreeNode(strText, ImageIndex, ImageIndex)
        ' Name is the key for finding the node. Tag holds its node type.
        tempNode.Name = strName
        tempNode.Tag = NodeType
        FNode.Add(tempNode)
    End Sub

    Private Sub Frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadTreeview()
        AddComboItem(ComboBox1, UserPageSelect_C, UserPageSelect_TW, UserPageSelect_E)
        GroupBox1.Text = GetLanString("用户自定义界面", "用戶自定義界面", "HMI")
        Label1.Text = GetLanString("主题选择", "主題選擇", "Select theme")
        CheckBox2.Text = GetLanString("开机界面使能", "開機界面使能", "Show start picture")
        EditConfig_2.CName = GetLanString("开机界面延时", "開機界面延時", "Start picture delay")
        Button3.Text = GetLanString("默认", "默認", "Default")
        Button4.Text = GetLanString("编辑开机画面", "編輯開機畫面", "Edit start picture")
        Dim heads() As String = GetLanString("页,行,左,右", "頁,行,左,右", "Page,Row,Left,Right").Split(","c)
        For i As Integer = 0 To 3
            DataGridView1.Columns(i).HeaderText = heads(i)
        Next
        ReadValue()
    End Sub

    Private Sub Frm_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.EnabledChanged
        ' On re-enable ReadValueFlag picks the direction: reload from the tables or store into them.
        If Me.Enabled Then
            If ReadValueFlag Then ReadValue() Else WriteValue()
        End If
    End Sub

    Private Sub Frm_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        WriteValue()
    End Sub

    Private Sub ReadValue()
        Views(0) = InitValue_Config_3000.Take(60).ToArray()
        Views(1) = BigConfig_3000.ConfigList.Take(60).Select(Function(c) c.IndataValue).ToArray()
        Views(2) = BigConfig_3000.ConfigList.Skip(60).Take(60).Select(Function(c) c.IndataValue).ToArray()
        EditConfig_2.CValue = BigConfig_2000.ConfigList(27).IndataValue
        CheckBox2.Checked = BigConfig_2000.ConfigList(26).IndataValue = 1
        ComboBox1.SelectedIndex = BigConfig_3000.ConfigList(120).IndataValue
        ShowView()
    End Sub

    Private Sub WriteValue()
        If Views(1) Is Nothing Then Exit Sub
        BigConfig_2000.ConfigList(27).IndataValue = CUShort(EditConfig_2.CValue)
        BigConfig_2000.ConfigList(26).IndataValue = IIf(CheckBox2.Checked, 1, 0)
        BigConfig_3000.ConfigList(120).IndataValue = CUShort(ComboBox1.SelectedIndex)
        For i As Integer = 0 To 59
            BigConfig_3000.ConfigList(i).IndataValue = Views(1)(i)
            BigConfig_3000.ConfigList(60 + i).IndataValue = Views(2)(i)
        Next
    End Sub

    ''' <summary>One grid row per word: page, row, and the texts of the left and right items.</summary>
    Private Sub ShowView()
        If Views(0) Is Nothing OrElse ComboBox1.SelectedIndex < 0 Then Exit Sub
        Dim w() As UInt16 = Views(ComboBox1.SelectedIndex)
        DataGridView1.Rows.Clear()
        For i As Integer = 0 To 59
            DataGridView1.Rows.Add(i \ 5 + 1, i Mod 5 + 1, ItemText(w(i) >> 8), ItemText(w(i) And &HFF))
        Next
        Button3.Enabled = ComboBox1.SelectedIndex > 0
    End Sub

    Private Function FindItem(ByVal key As Integer) As TreeNode
        Dim found() As TreeNode = TreeView1.Nodes.Find(CStr(key), True)
        Return If(found.Length > 0, found(0), Nothing)
    End Function

    Private Function ItemText(ByVal key As Integer) As String
        If key = 0 Then Return ""
        Dim node As TreeNode = FindItem(key)
        Return If(node Is Nothing, CStr(key), node.Text)
    End Function

    ''' <summary>
    ''' Places an item on word i of the edited view: a full page takes the page's first word and
    ''' clears the rest of it; a full row (the status row too) takes the whole word as its left
    ''' byte; a half row takes the left or right byte, and clears a full row standing there.
    ''' </summary>
    Private Sub PutItem(ByVal i As Integer, ByVal right As Boolean, ByVal type As Enum_NodeType, ByVal key As Integer)
        Dim w() As UInt16 = Views(ComboBox1.SelectedIndex)
        Dim first As Integer = i - i Mod 5
        If type = Enum_NodeType.FullPage_Alarm Or type = Enum_NodeType.FullPage_UserPage Or w(first) >= &HFE00 Then Array.Clear(w, first, 5)
        Select Case type
            Case Enum_NodeType.FullPage_Alarm, Enum_NodeType.FullPage_UserPage
                w(first) = CUShort(key << 8)
            Case Enum_NodeType.HalfRow_Str, Enum_NodeType.HalfRow_Icon, Enum_NodeType.HalfRow_Value
                Dim left As TreeNode = FindItem(w(i) >> 8)
                If left IsNot Nothing AndAlso CType(left.Tag, Enum_NodeType) < Enum_NodeType.HalfRow_Str Then w(i) = 0
                w(i) = If(right, (w(i) And &HFF00US) Or CUShort(key), (w(i) And &HFFUS) Or CUShort(key << 8))
            Case Else
                w(i) = CUShort(key << 8)
        End Select
        ShowView()
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        ShowView()
    End Sub

    Private Sub TreeView1_ItemDrag(ByVal sender As Object, ByVal e As ItemDragEventArgs) Handles TreeView1.ItemDrag
        ' NoDragMove nodes are the group headers; they cannot be placed.
        Dim node As TreeNode = CType(e.Item, TreeNode)
        If CType(node.Tag, Enum_NodeType) <> Enum_NodeType.NoDragMove Then DoDragDrop(node, DragDropEffects.Copy)
    End Sub

    Private Sub DataGridView1_DragEnter(ByVal sender As Object, ByVal e As DragEventArgs) Handles DataGridView1.DragEnter
        ' The default view is not edited.
        e.Effect = If(ComboBox1.SelectedIndex > 0 AndAlso e.Data.GetDataPresent(GetType(TreeNode)), DragDropEffects.Copy, DragDropEffects.None)
    End Sub

    Private Sub DataGridView1_DragDrop(ByVal sender As Object, ByVal e As DragEventArgs) Handles DataGridView1.DragDrop
        Dim p As Point = DataGridView1.PointToClient(New Point(e.X, e.Y))
        Dim hit As DataGridView.HitTestInfo = DataGridView1.HitTest(p.X, p.Y)
        If hit.RowIndex < 0 Then Exit Sub
        Dim node As TreeNode = CType(e.Data.GetData(GetType(TreeNode)), TreeNode)
        PutItem(hit.RowIndex, hit.ColumnIndex = 3, CType(node.Tag, Enum_NodeType), CInt(Val(node.Name)))
    End Sub

    Private Sub DataGridView1_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles DataGridView1.KeyDown
        If e.KeyCode <> Keys.Delete OrElse ComboBox1.SelectedIndex <= 0 OrElse DataGridView1.CurrentCell Is Nothing Then Exit Sub
        Dim w() As UInt16 = Views(ComboBox1.SelectedIndex)
        Dim i As Integer = DataGridView1.CurrentCell.RowIndex
        ' A full page is cleared whole; otherwise the item of the selected column.
        If w(i - i Mod 5) >= &HFE00 Then
            Array.Clear(w, i - i Mod 5, 5)
        ElseIf DataGridView1.CurrentCell.ColumnIndex = 3 Then
            w(i) = w(i) And &HFF00US
        Else
            w(i) = w(i) And &HFFUS
        End If
        ShowView()
    End Sub

    Private Sub Button3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button3.Click
        Views(ComboBox1.SelectedIndex) = CType(Views(0).Clone(), UInt16())
        ShowView()
    End Sub

    Private Sub Button4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' The flag stays set only while the picture editor is shown modally.
        warnFrmShow = True
        ' An edited picture is written with the next configuration write (Main_BigCycle case 6).
        If frm_EditPic.ShowDialog() = DialogResult.OK Then ComCmd.WritePicture = True
        warnFrmShow = False
    End Sub
End Class
