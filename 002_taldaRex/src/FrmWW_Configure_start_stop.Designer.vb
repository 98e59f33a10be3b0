<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmWW_Configure_start_stop
    Inherits System.Windows.Forms.Form

    'The controls are laid out by CommonPrj.PageLayout; their texts are set by Linguister.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.SuspendLayout()
        Me.GroupBox1 = NewGroup(Me)
        Me.EditConfig_1 = NewEdit(Me.GroupBox1, "", 1, 10)
        Me.EditConfig_2 = NewEdit(Me.GroupBox1, "s", 0, 3600)
        Me.EditConfig_3 = NewEdit(Me.GroupBox1, "s", 0, 3600)
        Me.EditConfig_4 = NewEdit(Me.GroupBox1, "s", 0, 3600)
        Me.EditConfig_5 = NewEdit(Me.GroupBox1, "s", 0, 60)
        Me.EditConfig_6 = NewEdit(Me.GroupBox1, "s", 0, 60)
        Me.EditConfig_7 = NewEdit(Me.GroupBox1, "s", 0, 3600)
        Me.EditConfig_8 = NewEdit(Me.GroupBox1, "s", 0, 3600)
        Me.EditConfig_9 = NewEdit(Me.GroupBox1, "s", 0, 3600)
        Me.GroupBox2 = NewGroup(Me)
        Me.EditConfig_10 = NewEdit(Me.GroupBox2, "s", 0, 3600)
        Me.EditConfig_11 = NewEdit(Me.GroupBox2, "s", 0, 3600)
        Me.EditConfig_12 = NewEdit(Me.GroupBox2, "s", 0, 3600)
        Me.EditConfig_13 = NewEdit(Me.GroupBox2, "s", 0, 3600)
        Me.EditConfig_14 = NewEdit(Me.GroupBox2, "s", 0, 3600)
        Me.GroupBox3 = NewGroup(Me)
        Me.EditConfig_15 = NewEdit(Me.GroupBox3, "s", 0, 20, 10)
        Me.EditConfig_16 = NewEdit(Me.GroupBox3, "s", 0, 20, 10)
        Me.GroupBox4 = NewGroup(Me)
        Me.Label1 = New System.Windows.Forms.Label
        Me.ComboBox1 = NewCombo(Me.GroupBox4, Me.Label1)
        Me.EditConfig_17 = NewEdit(Me.GroupBox4, "r/min", 0, 3000)
        Me.EditConfig_18 = NewEdit(Me.GroupBox4, "Hz", 0, 75, 10)
        Me.EditConfig_19 = NewEdit(Me.GroupBox4, "kPa", 0, 1000)
        Me.EditConfig_20 = NewEdit(Me.GroupBox4, "s", 0, 20, 10)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(640, 480)
        Me.Name = "FrmWW_Configure_start_stop"
        Me.ResumeLayout(False)
    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents EditConfig_1 As UserControl.EditConfig_
    Friend WithEvents EditConfig_2 As UserControl.EditConfig_
    Friend WithEvents EditConfig_3 As UserControl.EditConfig_
    Friend WithEvents EditConfig_4 As UserControl.EditConfig_
    Friend WithEvents EditConfig_5 As UserControl.EditConfig_
    Friend WithEvents EditConfig_6 As UserControl.EditConfig_
    Friend WithEvents EditConfig_7 As UserControl.EditConfig_
    Friend WithEvents EditConfig_8 As UserControl.EditConfig_
    Friend WithEvents EditConfig_9 As UserControl.EditConfig_
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents EditConfig_10 As UserControl.EditConfig_
    Friend WithEvents EditConfig_11 As UserControl.EditConfig_
    Friend WithEvents EditConfig_12 As UserControl.EditConfig_
    Friend WithEvents EditConfig_13 As UserControl.EditConfig_
    Friend WithEvents EditConfig_14 As UserControl.EditConfig_
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents EditConfig_15 As UserControl.EditConfig_
    Friend WithEvents EditConfig_16 As UserControl.EditConfig_
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents EditConfig_17 As UserControl.EditConfig_
    Friend WithEvents EditConfig_18 As UserControl.EditConfig_
    Friend WithEvents EditConfig_19 As UserControl.EditConfig_
    Friend WithEvents EditConfig_20 As UserControl.EditConfig_
End Class
