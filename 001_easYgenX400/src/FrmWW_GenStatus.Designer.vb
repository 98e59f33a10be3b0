<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmWW_GenStatus
    Inherits System.Windows.Forms.Form

    'Laid out by CommonPrj.PageLayout: the states, the counters and the list of active alarms.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.SuspendLayout()
        Me.GroupBox1 = NewGroup(Me)
        For n As Integer = 0 To Me.ValueLabel.Length - 1
            Me.ValueLabel(n) = NewLabel(Me.GroupBox1)
        Next
        Me.GroupBox2 = NewGroup(Me)
        Me.ListBox1 = New System.Windows.Forms.ListBox
        Me.ListBox1.SetBounds(10, 20, 590, 160)
        Me.GroupBox2.Controls.Add(Me.ListBox1)
        Me.GroupBox2.Height = 190
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer1.Interval = 500
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(640, 480)
        Me.Name = "FrmWW_GenStatus"
        Me.ResumeLayout(False)
    End Sub
    Private components As System.ComponentModel.IContainer
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend ValueLabel(8) As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
End Class
