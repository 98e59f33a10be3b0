<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmWW_Electric
    Inherits System.Windows.Forms.Form

    'One label per reading of FrmWW_Electric.Items; laid out by CommonPrj.PageLayout.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.SuspendLayout()
        Me.GroupBox1 = NewGroup(Me)
        For n As Integer = 0 To Me.ValueLabel.Length - 1
            Me.ValueLabel(n) = NewLabel(Me.GroupBox1)
        Next
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer1.Interval = 500
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(640, 480)
        Me.Name = "FrmWW_Electric"
        Me.ResumeLayout(False)
    End Sub
    Private components As System.ComponentModel.IContainer
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend ValueLabel(Items.GetLength(0) - 1) As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
End Class
