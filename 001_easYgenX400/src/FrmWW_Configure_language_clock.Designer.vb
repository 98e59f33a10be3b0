<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmWW_Configure_language_clock
    Inherits System.Windows.Forms.Form

    'The controls are laid out by CommonPrj.PageLayout; their texts are set by Linguister.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.SuspendLayout()
        Me.GroupBox1 = NewGroup(Me)
        Me.Label1 = New System.Windows.Forms.Label
        Me.ComboBox1 = NewCombo(Me.GroupBox1, Me.Label1)
        Me.GroupBox2 = NewGroup(Me)
        Me.Label2 = NewLabel(Me.GroupBox2)
        Me.Button1 = NewButton(Me.GroupBox2)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer1.Interval = 1000
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(640, 480)
        Me.Name = "FrmWW_Configure_language_clock"
        Me.ResumeLayout(False)
    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Private components As System.ComponentModel.IContainer
End Class
