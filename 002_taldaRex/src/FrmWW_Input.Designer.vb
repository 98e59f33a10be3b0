<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmWW_Input
    Inherits System.Windows.Forms.Form

    'The controls are laid out by CommonPrj.PageLayout; their texts are set by Linguister.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.SuspendLayout()
        Me.GroupBox1 = NewGroup(Me)
        Me.Label1 = New System.Windows.Forms.Label
        Me.ComboBox1 = NewCombo(Me.GroupBox1, Me.Label1)
        Me.Label2 = New System.Windows.Forms.Label
        Me.ComboBox2 = NewCombo(Me.GroupBox1, Me.Label2)
        Me.EditConfig_1 = NewEdit(Me.GroupBox1, "s", 0, 60, 10)
        Me.GroupBox2 = NewGroup(Me)
        Me.Label3 = New System.Windows.Forms.Label
        Me.ComboBox3 = NewCombo(Me.GroupBox2, Me.Label3)
        Me.Label4 = New System.Windows.Forms.Label
        Me.ComboBox4 = NewCombo(Me.GroupBox2, Me.Label4)
        Me.EditConfig_2 = NewEdit(Me.GroupBox2, "s", 0, 60, 10)
        Me.GroupBox3 = NewGroup(Me)
        Me.Label5 = New System.Windows.Forms.Label
        Me.ComboBox5 = NewCombo(Me.GroupBox3, Me.Label5)
        Me.Label6 = New System.Windows.Forms.Label
        Me.ComboBox6 = NewCombo(Me.GroupBox3, Me.Label6)
        Me.EditConfig_3 = NewEdit(Me.GroupBox3, "s", 0, 60, 10)
        Me.GroupBox4 = NewGroup(Me)
        Me.Label7 = New System.Windows.Forms.Label
        Me.ComboBox7 = NewCombo(Me.GroupBox4, Me.Label7)
        Me.Label8 = New System.Windows.Forms.Label
        Me.ComboBox8 = NewCombo(Me.GroupBox4, Me.Label8)
        Me.EditConfig_4 = NewEdit(Me.GroupBox4, "s", 0, 60, 10)
        Me.GroupBox5 = NewGroup(Me)
        Me.Label9 = New System.Windows.Forms.Label
        Me.ComboBox9 = NewCombo(Me.GroupBox5, Me.Label9)
        Me.Label10 = New System.Windows.Forms.Label
        Me.ComboBox10 = NewCombo(Me.GroupBox5, Me.Label10)
        Me.EditConfig_5 = NewEdit(Me.GroupBox5, "s", 0, 60, 10)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(640, 480)
        Me.Name = "FrmWW_Input"
        Me.ResumeLayout(False)
    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents EditConfig_1 As UserControl.EditConfig_
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ComboBox4 As System.Windows.Forms.ComboBox
    Friend WithEvents EditConfig_2 As UserControl.EditConfig_
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ComboBox5 As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents ComboBox6 As System.Windows.Forms.ComboBox
    Friend WithEvents EditConfig_3 As UserControl.EditConfig_
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents ComboBox7 As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents ComboBox8 As System.Windows.Forms.ComboBox
    Friend WithEvents EditConfig_4 As UserControl.EditConfig_
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents ComboBox9 As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents ComboBox10 As System.Windows.Forms.ComboBox
    Friend WithEvents EditConfig_5 As UserControl.EditConfig_
End Class
