<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmWW_Configure_counters
    Inherits System.Windows.Forms.Form

    'The controls are laid out by CommonPrj.PageLayout: the counters now, the new values and the button.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.SuspendLayout()
        Me.GroupBox1 = NewGroup(Me)
        Me.Label1 = NewLabel(Me.GroupBox1)
        Me.EditConfig_1 = NewEdit(Me.GroupBox1, "h", 0, 999999)
        Me.EditConfig_2 = NewEdit(Me.GroupBox1, "", 0, 999999)
        Me.EditConfig_3 = NewEdit(Me.GroupBox1, "kWh", 0, 9999999)
        Me.Button1 = NewButton(Me.GroupBox1)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer1.Interval = 1000
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(640, 480)
        Me.Name = "FrmWW_Configure_counters"
        Me.ResumeLayout(False)
    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents EditConfig_1 As UserControl.EditConfig_
    Friend WithEvents EditConfig_2 As UserControl.EditConfig_
    Friend WithEvents EditConfig_3 As UserControl.EditConfig_
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Private components As System.ComponentModel.IContainer
End Class
