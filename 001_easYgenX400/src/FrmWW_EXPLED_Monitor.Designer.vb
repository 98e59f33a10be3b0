<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmWW_EXPLED_Monitor
    Inherits System.Windows.Forms.Form

    'Two boards of 16 LEDs, each a lamp picture and a label; laid out by CommonPrj.PageLayout.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.SuspendLayout()
        Me.GroupBox1 = NewGroup(Me)
        Me.GroupBox2 = NewGroup(Me)
        Me.GroupBox2.Left = 640
        Me.GroupBox2.Top = Me.GroupBox1.Top
        For n As Integer = 0 To 31
            Dim g As System.Windows.Forms.GroupBox = If(n < 16, Me.GroupBox1, Me.GroupBox2)
            Me.LedLabel(n) = NewLabel(g)
            Me.LedLabel(n).SetBounds(34, Me.LedLabel(n).Top, 560, 20)
            Me.LedPicture(n) = New System.Windows.Forms.PictureBox
            Me.LedPicture(n).SetBounds(10, Me.LedLabel(n).Top, 16, 16)
            Me.LedPicture(n).Image = My.Resources.Resources.Green_Ulight
            g.Controls.Add(Me.LedPicture(n))
        Next
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer1.Interval = 500
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1280, 480)
        Me.Name = "FrmWW_EXPLED_Monitor"
        Me.ResumeLayout(False)
    End Sub
    Private components As System.ComponentModel.IContainer
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend LedLabel(31) As System.Windows.Forms.Label
    Friend LedPicture(31) As System.Windows.Forms.PictureBox
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
End Class
