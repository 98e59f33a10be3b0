''' <summary>
''' The controls of the analog-input page, laid out in code: the sensor type, curve, open-circuit
''' action and name (Panel6), the four limits with their panels (GroupBox1 in Panel9), and the
''' heating, cooling and fuel-pump controls (FlowLayoutPanel1).
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmWW_Sensor1_3
    Inherits System.Windows.Forms.Form

    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents Panel8 As System.Windows.Forms.Panel

    Private Sub InitializeComponent()
        Button1 = New Button : TextBox1 = New TextBox
        ComboBox1 = New ComboBox : ComboBox2 = New ComboBox : ComboBox3 = New ComboBox
        CheckBox1 = New CheckBox : CheckBox2 = New CheckBox : CheckBox3 = New CheckBox : CheckBox4 = New CheckBox
        CheckBox5 = New CheckBox : CheckBox6 = New CheckBox : CheckBox7 = New CheckBox
        GroupBox1 = New GroupBox : GroupBox2 = New GroupBox : FlowLayoutPanel1 = New FlowLayoutPanel
        Panel2 = New Panel : Panel3 = New Panel : Panel4 = New Panel : Panel5 = New Panel : Panel6 = New Panel
        Panel7 = New Panel : Panel8 = New Panel : Panel9 = New Panel : Panel10 = New Panel
        TrackBar1 = New TrackBar : TrackBar2 = New TrackBar : TrackBar3 = New TrackBar : TrackBar4 = New TrackBar
        TrackBar5 = New TrackBar : TrackBar6 = New TrackBar : TrackBar7 = New TrackBar : TrackBar8 = New TrackBar
        TrackBar9 = New TrackBar : TrackBar10 = New TrackBar : TrackBar11 = New TrackBar : TrackBar12 = New TrackBar
        TrackBar13 = New TrackBar : TrackBar14 = New TrackBar : TrackBar15 = New TrackBar : TrackBar16 = New TrackBar
        TrackBar17 = New TrackBar : TrackBar18 = New TrackBar : TrackBar19 = New TrackBar
        NumericUpDown17 = New NumericUpDown : NumericUpDown18 = New NumericUpDown : NumericUpDown19 = New NumericUpDown
        Label41 = New Label : Label49 = New Label : Label51 = New Label : Label60 = New Label : Label62 = New Label : Label64 = New Label
        Label65 = New Label : Label66 = New Label : Label67 = New Label : Label68 = New Label : Label69 = New Label
        Label70 = New Label : Label71 = New Label : Label72 = New Label : Label73 = New Label : Label74 = New Label
        Label75 = New Label : Label76 = New Label : Label77 = New Label : Label78 = New Label : Label79 = New Label
        Label80 = New Label : Label81 = New Label : Label82 = New Label : Label83 = New Label

        Put(Me, Label65, 10, 12, 100, "Sensor type")
        Put(Me, ComboBox1, 120, 8, 260)
        Panel6.SetBounds(10, 40, 740, 90)
        Put(Panel6, Label66, 0, 4, 100, "Curve")
        Put(Panel6, ComboBox2, 110, 0, 260)
        Put(Panel6, Button1, 380, 0, 100, "Curve")
        Put(Panel6, Label67, 0, 34, 100, "Open circuit")
        Put(Panel6, ComboBox3, 110, 30, 260)
        Put(Panel6, Label68, 0, 64, 100, "Name")
        Put(Panel6, TextBox1, 110, 60, 260)
        For Each c As ComboBox In New ComboBox() {ComboBox1, ComboBox2, ComboBox3}
            c.DropDownStyle = ComboBoxStyle.DropDownList
        Next

        ' Limits: enable, threshold, return value and delay of each.
        Panel9.SetBounds(10, 135, 740, 290)
        GroupBox1.Dock = DockStyle.Fill
        GroupBox1.Text = "Limits"
        Panel9.Controls.Add(GroupBox1)
        Put(GroupBox1, Label76, 160, 16, 190, "Threshold")
        Put(GroupBox1, Label77, 360, 16, 190, "Return")
        Put(GroupBox1, Label78, 560, 16, 170, "Delay")
        Limit(CheckBox4, "High shutdown", Panel5, 40, TrackBar7, Nothing, TrackBar6)
        Limit(CheckBox2, "Low shutdown", Panel2, 100, TrackBar5, Nothing, TrackBar4)
        Limit(CheckBox3, "High warning", Panel3, 160, TrackBar16, TrackBar15, TrackBar14)
        Limit(CheckBox1, "Low warning", Panel4, 220, TrackBar3, TrackBar2, TrackBar1)

        FlowLayoutPanel1.SetBounds(10, 430, 740, 480)
        FlowLayoutPanel1.FlowDirection = FlowDirection.TopDown
        FlowLayoutPanel1.WrapContents = False
        ' Heating and cooling control: on and off temperature (°C) and time (min).
        Put(FlowLayoutPanel1, CheckBox6, 0, 0, 300, "Heating control")
        Panel7.Size = New Size(730, 64)
        FlowLayoutPanel1.Controls.Add(Panel7)
        Setting(Panel7, 0, Label79, "On", TrackBar10, -50, 300, Label64)
        Setting(Panel7, 245, Label80, "Off", TrackBar9, -50, 300, Label60)
        Setting(Panel7, 490, Label81, "Time", TrackBar8, 0, 1000, Label62)
        Put(FlowLayoutPanel1, CheckBox5, 0, 0, 300, "Cooling control")
        Panel8.Size = New Size(730, 64)
        FlowLayoutPanel1.Controls.Add(Panel8)
        Setting(Panel8, 0, Label82, "On", TrackBar13, -50, 300, Label51)
        Setting(Panel8, 245, Label83, "Off", TrackBar12, -50, 300, Label41)
        Setting(Panel8, 490, Label74, "Time", TrackBar11, 0, 1000, Label49)
        ' Fuel pump control: on and off level (%) and delay, each also typed in its number box.
        GroupBox2.Size = New Size(730, 150)
        GroupBox2.Text = "Fuel pump control"
        FlowLayoutPanel1.Controls.Add(GroupBox2)
        Put(GroupBox2, CheckBox7, 10, 20, 300, "Enable")
        Panel10.SetBounds(10, 44, 710, 100)
        GroupBox2.Controls.Add(Panel10)
        Setting(Panel10, 0, Label69, "On", TrackBar19, 0, 100, Label75)
        Setting(Panel10, 245, Label70, "Off", TrackBar18, 0, 100, Label71)
        Setting(Panel10, 490, Label72, "Delay", TrackBar17, 0, 3600, Label73)
        Put(Panel10, NumericUpDown19, 0, 66, 80)
        Put(Panel10, NumericUpDown18, 245, 66, 80)
        Put(Panel10, NumericUpDown17, 490, 66, 80)
        NumericUpDown19.Maximum = 100
        NumericUpDown18.Maximum = 100
        NumericUpDown17.Maximum = 3600

        Controls.AddRange(New Control() {Panel6, Panel9, FlowLayoutPanel1})
        AutoScroll = True
        ClientSize = New Size(760, 920)
        Text = "Analog input"
    End Sub

    Private Shared Sub Put(ByVal parent As Control, ByVal c As Control, ByVal x As Integer, ByVal y As Integer, ByVal w As Integer, Optional ByVal text As String = Nothing)
        c.Location = New Point(x, y)
        c.Width = w
        If text IsNot Nothing Then c.Text = text
        parent.Controls.Add(c)
    End Sub

    ''' <summary>A limit row: its check box, and its panel with up to three track bars.</summary>
    Private Sub Limit(ByVal check As CheckBox, ByVal text As String, ByVal panel As Panel, ByVal y As Integer, ByVal threshold As TrackBar, ByVal back As TrackBar, ByVal delay As TrackBar)
        Put(GroupBox1, check, 10, y, 150, text)
        Put(GroupBox1, panel, 150, y - 6, 580)
        panel.Height = 50
        PutBar(panel, threshold, 0, 0, 1000)
        If back IsNot Nothing Then PutBar(panel, back, 200, 0, 1000)
        PutBar(panel, delay, 400, 0, 3600)
    End Sub

    Private Shared Sub Setting(ByVal panel As Panel, ByVal x As Integer, ByVal caption As Label, ByVal text As String, ByVal bar As TrackBar, ByVal min As Integer, ByVal max As Integer, ByVal value As Label)
        Put(panel, caption, x, 0, 160, text)
        PutBar(panel, bar, x, min, max)
        bar.SetBounds(x, 16, 140, bar.Height)
        Put(panel, value, x + 145, 22, 100)
    End Sub

    Private Shared Sub PutBar(ByVal panel As Control, ByVal bar As TrackBar, ByVal x As Integer, ByVal min As Integer, ByVal max As Integer)
        bar.Minimum = min
        bar.Maximum = max
        bar.TickStyle = TickStyle.None
        Put(panel, bar, x, 0, 160)
    End Sub
End Class
