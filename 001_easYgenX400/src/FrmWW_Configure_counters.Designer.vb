<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmWW_Configure_counters
    Inherits System.Windows.Forms.Form

    'The controls are laid out by CommonPrj.PageLayout; their texts are set in Load.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.SuspendLayout()
        Me.GroupBox1 = NewGroup(Me)
        Me.EditConfig_1 = NewEdit(Me.GroupBox1, "h", 0, 999999)
        Me.EditConfig_2 = NewEdit(Me.GroupBox1, "min", 0, 59)
        Me.EditConfig_3 = NewEdit(Me.GroupBox1, "", 0, 999999)
        Me.EditConfig_4 = NewEdit(Me.GroupBox1, "kWh", 0, 99999999)
        Me.Button1 = NewButton(Me.GroupBox1)
        Me.Button2 = NewButton(Me.GroupBox1)
        Me.Button2.Location = New System.Drawing.Point(Me.Button1.Right + 8, Me.Button1.Top)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(640, 480)
        Me.Name = "FrmWW_Configure_counters"
        Me.ResumeLayout(False)
    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents EditConfig_1 As UserControl.EditConfig_
    Friend WithEvents EditConfig_2 As UserControl.EditConfig_
    Friend WithEvents EditConfig_3 As UserControl.EditConfig_
    Friend WithEvents EditConfig_4 As UserControl.EditConfig_
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
End Class
