<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmWW_LevelSensor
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
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button1.Image = My.Resources.Resources.曲线
        Me.Button1.SetBounds(425, Me.ComboBox2.Top, 80, 22)
        Me.GroupBox1.Controls.Add(Me.Button1)
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button2.BackgroundImage = My.Resources.Resources.openfolderHS
        Me.Button2.SetBounds(509, Me.ComboBox2.Top, 80, 22)
        Me.GroupBox1.Controls.Add(Me.Button2)
        Me.EditConfig_1 = NewEdit(Me.GroupBox1, "%", 0, 100)
        Me.EditConfig_2 = NewEdit(Me.GroupBox1, "%", 0, 100)
        Me.GroupBox2 = NewGroup(Me)
        Me.EditConfig_3 = NewEdit(Me.GroupBox2, "%", 0, 100)
        Me.EditConfig_4 = NewEdit(Me.GroupBox2, "%", 0, 100)
        Me.CheckBox1 = NewCheck(Me.GroupBox2)
        Me.EditConfig_5 = NewEdit(Me.GroupBox2, "L", 0, 10000)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(640, 480)
        Me.Name = "FrmWW_LevelSensor"
        Me.ResumeLayout(False)
    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents EditConfig_1 As UserControl.EditConfig_
    Friend WithEvents EditConfig_2 As UserControl.EditConfig_
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents EditConfig_3 As UserControl.EditConfig_
    Friend WithEvents EditConfig_4 As UserControl.EditConfig_
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents EditConfig_5 As UserControl.EditConfig_
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
End Class
