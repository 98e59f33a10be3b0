<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmWW_Calibrate_VoltCurrent
    Inherits System.Windows.Forms.Form

    'A grid of the calibrated readings (name, measured, coefficient, actual value) and the button.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.SuspendLayout()
        Me.Button1 = NewButton(Me)
        Me.DataGridView1 = New System.Windows.Forms.DataGridView
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.RowHeadersVisible = False
        Me.DataGridView1.SetBounds(8, Me.Button1.Bottom + 8, 620, 440)
        Me.Controls.Add(Me.DataGridView1)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer1.Interval = 500
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(640, 500)
        Me.Name = "FrmWW_Calibrate_VoltCurrent"
        Me.ResumeLayout(False)
    End Sub
    Private components As System.ComponentModel.IContainer
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
End Class
