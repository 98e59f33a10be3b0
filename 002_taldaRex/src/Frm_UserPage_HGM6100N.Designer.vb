<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_UserPage_HGM6100N
    Inherits System.Windows.Forms.Form

    'The item tree on the left; the theme and start picture settings, then the pages of the theme
    'shown as a grid of one row per word (laid out by CommonPrj.PageLayout).
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.SuspendLayout()
        Me.TreeView1 = New System.Windows.Forms.TreeView
        Me.TreeView1.SetBounds(8, 8, 260, 560)
        Me.Controls.Add(Me.TreeView1)
        Me.GroupBox1 = NewGroup(Me)
        Me.GroupBox1.SetBounds(276, 8, 620, 24)
        Me.Label1 = New System.Windows.Forms.Label
        Me.ComboBox1 = NewCombo(Me.GroupBox1, Me.Label1)
        Me.CheckBox2 = NewCheck(Me.GroupBox1)
        Me.EditConfig_2 = NewEdit(Me.GroupBox1, "s", 0, 99)
        Me.Button4 = NewButton(Me.GroupBox1)
        Me.Button3 = NewButton(Me.GroupBox1)
        Me.Button3.Location = New System.Drawing.Point(Me.Button4.Right + 8, Me.Button4.Top)
        Me.DataGridView1 = New System.Windows.Forms.DataGridView
        Me.DataGridView1.AllowDrop = True
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.RowHeadersVisible = False
        Me.DataGridView1.ColumnCount = 4
        Me.DataGridView1.SetBounds(276, Me.GroupBox1.Bottom + 8, 620, 560 - Me.GroupBox1.Bottom)
        Me.Controls.Add(Me.DataGridView1)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(904, 576)
        Me.Name = "Frm_UserPage_HGM6100N"
        Me.ResumeLayout(False)
    End Sub
    Friend WithEvents TreeView1 As System.Windows.Forms.TreeView
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents EditConfig_2 As UserControl.EditConfig_
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
End Class
