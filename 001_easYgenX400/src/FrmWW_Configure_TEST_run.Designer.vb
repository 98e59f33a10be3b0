<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmWW_Configure_TEST_run
    Inherits System.Windows.Forms.Form

    'The controls are laid out by CommonPrj.PageLayout; their texts are set by Linguister.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.SuspendLayout()
        Me.GroupBox1 = NewGroup(Me)
        Me.CheckBox1 = NewCheck(Me.GroupBox1)
        Me.Label1 = New System.Windows.Forms.Label
        Me.ComboBox1 = NewCombo(Me.GroupBox1, Me.Label1)
        Me.Label2 = New System.Windows.Forms.Label
        Me.ComboBox2 = NewCombo(Me.GroupBox1, Me.Label2)
        Me.Label3 = New System.Windows.Forms.Label
        Me.ComboBox3 = NewCombo(Me.GroupBox1, Me.Label3)
        Me.Label4 = New System.Windows.Forms.Label
        Me.ComboBox4 = NewCombo(Me.GroupBox1, Me.Label4)
        Me.EditConfig_1 = NewEdit(Me.GroupBox1, "h", 0, 23)
        Me.EditConfig_2 = NewEdit(Me.GroupBox1, "min", 0, 59)
        Me.EditConfig_3 = NewEdit(Me.GroupBox1, "min", 0, 30000)
        Me.GroupBox2 = NewGroup(Me)
        Me.CheckBox2 = NewCheck(Me.GroupBox2)
        Me.Label5 = New System.Windows.Forms.Label
        Me.ComboBox5 = NewCombo(Me.GroupBox2, Me.Label5)
        Me.Label6 = New System.Windows.Forms.Label
        Me.ComboBox6 = NewCombo(Me.GroupBox2, Me.Label6)
        Me.Label7 = New System.Windows.Forms.Label
        Me.ComboBox7 = NewCombo(Me.GroupBox2, Me.Label7)
        Me.EditConfig_4 = NewEdit(Me.GroupBox2, "h", 0, 23)
        Me.EditConfig_5 = NewEdit(Me.GroupBox2, "min", 0, 59)
        Me.EditConfig_6 = NewEdit(Me.GroupBox2, "min", 0, 30000)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(640, 480)
        Me.Name = "FrmWW_Configure_TEST_run"
        Me.ResumeLayout(False)
    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ComboBox4 As System.Windows.Forms.ComboBox
    Friend WithEvents EditConfig_1 As UserControl.EditConfig_
    Friend WithEvents EditConfig_2 As UserControl.EditConfig_
    Friend WithEvents EditConfig_3 As UserControl.EditConfig_
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ComboBox5 As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents ComboBox6 As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents ComboBox7 As System.Windows.Forms.ComboBox
    Friend WithEvents EditConfig_4 As UserControl.EditConfig_
    Friend WithEvents EditConfig_5 As UserControl.EditConfig_
    Friend WithEvents EditConfig_6 As UserControl.EditConfig_
End Class
