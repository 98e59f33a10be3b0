<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmWW_EXPLED1
    Inherits System.Windows.Forms.Form

    'The controls are laid out by CommonPrj.PageLayout; their texts are set by Linguister. Each of the
    '16 LEDs has a row: its caption, then output type, function, colour and flashing.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.SuspendLayout()
        Me.GroupBox1 = NewGroup(Me)
        Me.CheckBox1 = NewCheck(Me.GroupBox1)
        Me.Label1 = New System.Windows.Forms.Label
        Me.ComboBox1 = NewCombo(Me.GroupBox1, Me.Label1)
        Me.CheckBox2 = NewCheck(Me.GroupBox1)
        Me.GroupBox2 = NewGroup(Me)
        Me.GroupBox2.Width = 820
        For n As Integer = 0 To 15
            Me.LedLabel(n) = New System.Windows.Forms.Label
            Me.LedType(n) = NewCombo(Me.GroupBox2, Me.LedLabel(n))
            Me.LedLabel(n).Width = 60
            Me.LedType(n).SetBounds(75, Me.LedType(n).Top, 120, 22)
            Me.LedSet(n) = New System.Windows.Forms.ComboBox
            Me.LedColor(n) = New System.Windows.Forms.ComboBox
            Me.LedFlash(n) = New System.Windows.Forms.ComboBox
            Me.LedSet(n).SetBounds(200, Me.LedType(n).Top, 260, 22)
            Me.LedColor(n).SetBounds(465, Me.LedType(n).Top, 160, 22)
            Me.LedFlash(n).SetBounds(630, Me.LedType(n).Top, 160, 22)
            For Each cb As System.Windows.Forms.ComboBox In New System.Windows.Forms.ComboBox() {Me.LedSet(n), Me.LedColor(n), Me.LedFlash(n)}
                cb.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
                Me.GroupBox2.Controls.Add(cb)
            Next
        Next
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(840, 640)
        Me.Name = "FrmWW_EXPLED1"
        Me.ResumeLayout(False)
    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend LedLabel(15) As System.Windows.Forms.Label
    Friend LedType(15) As System.Windows.Forms.ComboBox
    Friend LedSet(15) As System.Windows.Forms.ComboBox
    Friend LedColor(15) As System.Windows.Forms.ComboBox
    Friend LedFlash(15) As System.Windows.Forms.ComboBox
End Class
