<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmWW_Configure_system_management
    Inherits System.Windows.Forms.Form

    'The controls are laid out by CommonPrj.PageLayout; their texts are set by Linguister.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.SuspendLayout()
        Me.GroupBox1 = NewGroup(Me)
        Me.Label1 = New System.Windows.Forms.Label
        Me.ComboBox1 = NewCombo(Me.GroupBox1, Me.Label1)
        Me.CheckBox1 = NewCheck(Me.GroupBox1)
        Me.GroupBox2 = NewGroup(Me)
        Me.CheckBox2 = NewCheck(Me.GroupBox2)
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.TextBox1.MaxLength = 4
        Me.TextBox1.SetBounds(160, Me.CheckBox2.Bottom + 4, 80, 22)
        Me.GroupBox2.Controls.Add(Me.TextBox1)
        Me.GroupBox2.Height = Me.TextBox1.Bottom + 8
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(640, 480)
        Me.Name = "FrmWW_Configure_system_management"
        Me.ResumeLayout(False)
    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
End Class
