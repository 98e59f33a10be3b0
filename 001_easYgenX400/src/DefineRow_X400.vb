''' <summary>
''' One row of a page in the HMI page editor: the sample text (and icon) of a tree node, placed in a
''' cell of DefinePage_X400.TableLayoutPanel1. It is dragged out of the tree, moved between cells
''' by dragging it, and removed with its close button.
''' </summary>
Public Class DefineRow_X400
    Inherits System.Windows.Forms.UserControl

    Friend WithEvents PictureBox1 As New PictureBox
    Friend WithEvents Label1 As New Label
    Friend WithEvents PictureBox2 As New PictureBox

    ''' <summary>What the row shows; its NodeIndex is the byte stored in UserPageData.</summary>
    Public Property NodeType As Enum_NodeType
    Public Property NodeIndex As Integer
    Public Property ParentPage As DefinePage_X400

    Private dragBoxFromMouseDown As Rectangle

    Public Sub New()
        Me.Dock = DockStyle.Fill
        Me.Margin = New Padding(0)
        Me.BackColor = Color.Lime
        PictureBox1.SetBounds(0, 2, 16, 16)
        PictureBox1.SizeMode = PictureBoxSizeMode.Zoom
        Label1.SetBounds(18, 0, 200, 20)
        Label1.AutoSize = True
        Label1.Font = New Font("宋体", 9)
        PictureBox2.Size = New Size(16, 16)
        PictureBox2.Dock = DockStyle.Right
        PictureBox2.Image = My.Resources.关闭灰
        PictureBox2.Visible = False
        Me.Controls.AddRange(New Control() {PictureBox2, PictureBox1, Label1})
    End Sub

    Public Sub New(ByVal NodeType As Enum_NodeType)
        Me.New()
        Me.NodeType = NodeType
    End Sub

    Public Property DisplayText As String
        Get
            Return Label1.Text
        End Get
        Set(ByVal value As String)
            Label1.Text = value
        End Set
    End Property

    ''' <summary>Takes the row out of its page.</summary>
    Public Sub DeleteMe()
        If Me.Parent IsNot Nothing Then Me.Parent.Controls.Remove(Me)
        If UserPageDefine_X400.CurrentRow Is Me Then UserPageDefine_X400.CurrentRow = Nothing
    End Sub

    Public Sub SetButtonVisible(Optional ByVal isShow As Boolean = False)
        PictureBox2.Visible = isShow
    End Sub

    Private Sub DefineRow_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles Me.MouseEnter, Label1.MouseEnter, PictureBox1.MouseEnter
        If UserPageDefine_X400.CurrentRow IsNot Nothing AndAlso UserPageDefine_X400.CurrentRow IsNot Me Then UserPageDefine_X400.CurrentRow.SetButtonVisible(False)
        UserPageDefine_X400.CurrentRow = Me
        SetButtonVisible(True)
    End Sub

    Private Sub DefineRow_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Me.MouseDown, Label1.MouseDown, PictureBox1.MouseDown
        Dim dragSize As Size = SystemInformation.DragSize
        dragBoxFromMouseDown = New Rectangle(New Point(e.X - dragSize.Width \ 2, e.Y - dragSize.Height \ 2), dragSize)
    End Sub

    Private Sub DefineRow_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Me.MouseUp, Label1.MouseUp, PictureBox1.MouseUp
        dragBoxFromMouseDown = Rectangle.Empty
    End Sub

    ''' <summary>Dragging the row offers Move, so the page it is dropped on takes it out of this one.</summary>
    Private Sub DefineRow_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Me.MouseMove, Label1.MouseMove, PictureBox1.MouseMove
        If (e.Button And MouseButtons.Left) = MouseButtons.Left AndAlso dragBoxFromMouseDown <> Rectangle.Empty AndAlso Not dragBoxFromMouseDown.Contains(e.X, e.Y) Then
            dragBoxFromMouseDown = Rectangle.Empty
            DoDragDrop(Me, DragDropEffects.Move)
        End If
    End Sub

    Private Sub PictureBox2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles PictureBox2.Click
        DeleteMe()
    End Sub
End Class
