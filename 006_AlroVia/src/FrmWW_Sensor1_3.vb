' Edits the settings of one analog sensor input, chosen by Define.AnalogInputNum (1 to 3), by
' copying values between Define.IndataConfig and the form's controls. On load, InitForm fills the
' three lists in the language given by Define.InitValue(1). ReadValue then sets every control from
' the configuration array, and SetView shows only the control groups that suit the chosen sensor
' type. Check boxes enable their panels, and track bars keep their labels (and, for 17 to 19,
' their number boxes) in step. Re-enabling the form either re-reads the values or calls
' WriteValue, depending on Define.ReadWriteFlag; closing it always calls WriteValue.
Partial Public Class FrmWW_Sensor1_3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Track bars 10 and 9 hold the two temperatures shown in °C and °F by Label64 and Label60;
    ''' ReadValue loads them from IndataConfig(321) and (322).
    ''' </summary>
    Friend WithEvents TrackBar9 As System.Windows.Forms.TrackBar
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents TrackBar10 As System.Windows.Forms.TrackBar
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents CheckBox6 As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' SetView makes GroupBox2 visible only when the resolved sensor kind is 3.
    ''' </summary>
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel10 As System.Windows.Forms.Panel
    ''' <summary>
    ''' Number boxes 17 to 19 mirror track bars 17 to 19, and the handlers at the end of the class
    ''' copy values in both directions.
    ''' </summary>
    Friend WithEvents NumericUpDown17 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown18 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown19 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents Label72 As System.Windows.Forms.Label
    Friend WithEvents Label73 As System.Windows.Forms.Label
    Friend WithEvents Label74 As System.Windows.Forms.Label
    Friend WithEvents Label75 As System.Windows.Forms.Label
    Friend WithEvents TrackBar17 As System.Windows.Forms.TrackBar
    Friend WithEvents TrackBar18 As System.Windows.Forms.TrackBar
    Friend WithEvents Label76 As System.Windows.Forms.Label
    Friend WithEvents Label77 As System.Windows.Forms.Label
    Friend WithEvents TrackBar19 As System.Windows.Forms.TrackBar
    Friend WithEvents Label78 As System.Windows.Forms.Label
    Friend WithEvents Label79 As System.Windows.Forms.Label
    Friend WithEvents Label80 As System.Windows.Forms.Label
    ''' <summary>
    ''' CheckBox7 enables Panel10 and is loaded from IndataConfig(414), the same index whichever
    ''' input is being edited.
    ''' </summary>
    Friend WithEvents CheckBox7 As System.Windows.Forms.CheckBox
    Friend WithEvents Label81 As System.Windows.Forms.Label
    Friend WithEvents Label82 As System.Windows.Forms.Label
    Friend WithEvents Label83 As System.Windows.Forms.Label

    ''' <summary>
    ''' Runs on every change of Enabled, to True or to False, so at each toggle Define.ReadWriteFlag
    ''' decides whether the controls are refreshed from the configuration or WriteValue is called.
    ''' </summary>
    Private Sub Frm_Sensor1_3_EnabledChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.EnabledChanged
        If Define.ReadWriteFlag = True Then    '读取数据
            ReadValue()
            ' Button1 opens the curve dialog and stays disabled while ComboBox2 shows its first
            ' entry.
            If ComboBox2.SelectedIndex = 0 Then
                Button1.Enabled = False
            Else
                Button1.Enabled = True
            End If
            ' Restores the gray prompt text when the name box is blank; unlike ReadValue, this
            ' path does not set the colour back to black for a non-empty name.
            If Len(Trim(TextBox1.Text)) = 0 Then
                TextBox1.Text = Common.Info(ParaSet.info_Text.输入传感器名称)
                TextBox1.ForeColor = System.Drawing.Color.FromArgb(124, 124, 124)
            End If
        Else        '写入数据
            WriteValue()
        End If
    End Sub

    ''' <summary>
    ''' WriteValue runs on every close, whatever Define.ReadWriteFlag holds.
    ''' </summary>
    Private Sub Frm_Sensor1_3_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        WriteValue()
    End Sub

    ''' <summary>
    ''' Order matters: InitForm must fill the lists before ReadValue sets their SelectedIndex,
    ''' because an index beyond a list's items throws and sends ReadValue to its Catch. SetView then
    ''' needs the index that ReadValue loaded into ComboBox1.
    ''' </summary>
    Private Sub Frm_Sensor1_3_FormLoad(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        InitForm()
        ' Each language branch of InitForm clears flagcombobox1; it is set again here once the
        ' lists are built.
        flagcombobox1 = True
        ReadValue()
        If ComboBox2.SelectedIndex = 0 Then
            Button1.Enabled = False
        Else
            Button1.Enabled = True
        End If
        SetView()
        ' Fahrenheit is 32 + °C × 1.8 formatted with "###", so 25 shows "25 °C (77 °F)" and 21
        ' gives 69.8, shown as 70. These lines are needed because a loaded value equal to the
        ' current one raises no ValueChanged.
        Label64.Text = CStr(TrackBar10.Value) + " °C (" + Format(32 + TrackBar10.Value * 1.8, "###") + " °F)"
        Label60.Text = CStr(TrackBar9.Value) + " °C (" + Format(32 + TrackBar9.Value * 1.8, "###") + " °F)"
        Label62.Text = CStr(TrackBar8.Value) + " min"

        ' Track bars 13 and 12 use the same conversion; track bars 8 and 11 show minutes.
        Label51.Text = CStr(TrackBar13.Value) + " °C (" + Format(32 + TrackBar13.Value * 1.8, "###") + " °F)"
        Label41.Text = CStr(TrackBar12.Value) + " °C (" + Format(32 + TrackBar12.Value * 1.8, "###") + " °F)"
        Label49.Text = CStr(TrackBar11.Value) + " min"

        Label75.Text = CStr(TrackBar19.Value) + " %"
        Label71.Text = CStr(TrackBar18.Value) + " %"
        ' The time label is built by DisTime from the raw track bar value and 1, not from a plain
        ' number.
        Label73.Text = DisTime(TrackBar17.Value, 1)

        ' Sensor type 0 disables Panel6 and Panel9. This is checked only at load, right after
        ' InitForm has enabled both panels.
        If ComboBox1.SelectedIndex = 0 Then
            Panel6.Enabled = False
            Panel9.Enabled = False
        End If
    End Sub


    ''' <summary>
    ''' Each check box enables the panel of its feature group (4 with Panel5, 2 with Panel2, 3 with
    ''' Panel3, 1 with Panel4). ReadValue applies the same pairs again after loading.
    ''' </summary>
    Private Sub CheckBox4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox4.CheckedChanged
        Panel5.Enabled = CheckBox4.Checked
    End Sub

    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged
        Panel2.Enabled = CheckBox2.Checked
    End Sub

    Private Sub CheckBox3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox3.CheckedChanged
        Panel3.Enabled = CheckBox3.Checked
    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        Panel4.Enabled = CheckBox1.Checked
    End Sub

    ''' <summary>
    ''' Maps the ComboBox1 sensor type to Define.Curve_Type: indexes 1, 2 and 3 give 0, 1 and 2.
    ''' Index 4 uses the input number instead (input 2 gives 1) and sets isECUSensor. Index 0 leaves
    ''' Curve_Type at whatever it held before.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Define.isECUSensor = False
        Select Case ComboBox1.SelectedIndex
            Case 1
                Define.Curve_Type = 0
            Case 2
                Define.Curve_Type = 1
            Case 3
                Define.Curve_Type = 2
            Case 4
                If Define.AnalogInputNum = 1 Then
                    Define.Curve_Type = 0
                ElseIf Define.AnalogInputNum = 2 Then
                    Define.Curve_Type = 1
                ElseIf Define.AnalogInputNum = 3 Then
                    Define.Curve_Type = 2
                End If
                Define.isECUSensor = True
        End Select
        ' Curve_CommBox receives the ComboBox2 object itself, so anything done through it acts on
        ' this form's list.
        Define.Curve_Caption = Me.Text + "--" + ComboBox1.Text
        Define.Curve_CommBox = ComboBox2
        ' ShowDialog blocks until the curve window closes, so Close runs only after the user has
        ' finished with it.
        Frm_curve.ShowDialog()
        Frm_curve.Close()
    End Sub

    ''' <summary>
    ''' Rebuilds the three lists for the language code in Define.InitValue(1): 0 uses the _C tables,
    ''' 2 the _TW tables and 1 the _E tables. Input 3 gets SensorType_* while inputs 1 and 2 get
    ''' SensorType_1_*.
    ''' </summary>
    Private Sub InitForm()
        ComboBox1.Items.Clear()
        ComboBox2.Items.Clear()
        ComboBox3.Items.Clear()

        If Define.InitValue(1) = 0 Then
            flagcombobox1 = False
            If Define.AnalogInputNum = 3 Then
                ComboBox1.Items.AddRange(ParaSet.SensorType_C)
            Else
                ComboBox1.Items.AddRange(ParaSet.SensorType_1_C)
            End If
            Panel6.Enabled = True
            Panel9.Enabled = True

            ComboBox2.Items.AddRange(Define.ConfigControl.Temperature_C)
            ComboBox2.SelectedIndex = 0
            ' ComboBox3 gets two actions from the language table plus a third "no action" entry in
            ' the same language, so index 2 always means no action.
            ComboBox3.Items.Add(ParaSet.Action_C(0))
            ComboBox3.Items.Add(ParaSet.Action_C(1))
            ComboBox3.Items.Add("无动作")
        ElseIf Define.InitValue(1) = 2 Then
            flagcombobox1 = False
            If Define.AnalogInputNum = 3 Then
                ComboBox1.Items.AddRange(ParaSet.SensorType_TW)
            Else
                ComboBox1.Items.AddRange(ParaSet.SensorType_1_TW)
            End If
            Panel6.Enabled = True
            Panel9.Enabled = True

            ComboBox2.Items.AddRange(Define.ConfigControl.Temperature_TW)
            ComboBox2.SelectedIndex = 0
            ComboBox3.Items.Add(ParaSet.Action_TW(0))
            ComboBox3.Items.Add(ParaSet.Action_TW(1))
            ComboBox3.Items.Add("無動作")
        ElseIf Define.InitValue(1) = 1 Then
            flagcombobox1 = False
            If Define.AnalogInputNum = 3 Then
                ComboBox1.Items.AddRange(ParaSet.SensorType_E)
            Else
                ComboBox1.Items.AddRange(ParaSet.SensorType_1_E)
            End If
            Panel6.Enabled = True
            Panel9.Enabled = True

            ComboBox2.Items.AddRange(Define.ConfigControl.Temperature_E)
            ComboBox2.SelectedIndex = 0
            ComboBox3.Items.Add(ParaSet.Action_E(0))
            ComboBox3.Items.Add(ParaSet.Action_E(1))
            ComboBox3.Items.Add("None")
        End If
        ' Entry 0 is only a default; ReadValue later overwrites it with the stored index.
        ComboBox3.SelectedIndex = 0

    End Sub

    ''' <summary>
    ''' Copies one input's block of Define.IndataConfig into the controls, then the blocks that
    ''' every input shares, and finally syncs the panels with their check boxes.
    ''' </summary>
    Private Sub ReadValue()
        Dim m_OUT1 As Byte = 0
        Dim m_OUT2 As UInt16 = 0
        Dim m_OUT3 As UInt16 = 0
        Dim strSensorName As String = ""
        Dim out_int16 As UInt16 = 0
        Try
            ' Each input's block holds the same 17 settings in the same order, starting at 277 for
            ' input 1, 328 for input 2 and 371 for input 3. ComboBox3, for example, sits at base +
            ' 2: 279, 330 or 373. The code assigns them out of order, but the indexes are
            ' contiguous.
            Select Case Define.AnalogInputNum
                Case 1
                    ' Assigning SelectedIndex or TrackBar.Value fires the change handlers. An
                    ' index outside the list, or a value outside Minimum..Maximum, throws and
                    ' jumps to the Catch.
                    ComboBox1.SelectedIndex = Define.IndataConfig(277)
                    ComboBox2.SelectedIndex = Define.IndataConfig(278)
                    ComboBox3.SelectedIndex = Define.IndataConfig(279)
                    ' Check boxes take a stored number, and any nonzero value reads as checked.
                    CheckBox4.Checked = Define.IndataConfig(280)
                    TrackBar7.Value = Define.IndataConfig(281)
                    TrackBar6.Value = Define.IndataConfig(282)

                    CheckBox3.Checked = Define.IndataConfig(286)
                    TrackBar16.Value = Define.IndataConfig(287)
                    TrackBar15.Value = Define.IndataConfig(288)
                    TrackBar14.Value = Define.IndataConfig(289)

                    CheckBox2.Checked = Define.IndataConfig(283)
                    TrackBar5.Value = Define.IndataConfig(284)
                    TrackBar4.Value = Define.IndataConfig(285)
                    CheckBox1.Checked = Define.IndataConfig(290)
                    TrackBar3.Value = Define.IndataConfig(291)
                    TrackBar2.Value = Define.IndataConfig(292)
                    TrackBar1.Value = Define.IndataConfig(293)
                Case 2
                    ComboBox1.SelectedIndex = Define.IndataConfig(328)
                    ComboBox2.SelectedIndex = Define.IndataConfig(329)
                    ComboBox3.SelectedIndex = Define.IndataConfig(330)
                    CheckBox4.Checked = Define.IndataConfig(331)
                    TrackBar7.Value = Define.IndataConfig(332)
                    TrackBar6.Value = Define.IndataConfig(333)

                    CheckBox3.Checked = Define.IndataConfig(337)
                    TrackBar16.Value = Define.IndataConfig(338)
                    TrackBar15.Value = Define.IndataConfig(339)
                    TrackBar14.Value = Define.IndataConfig(340)

                    CheckBox2.Checked = Define.IndataConfig(334)
                    TrackBar5.Value = Define.IndataConfig(335)
                    TrackBar4.Value = Define.IndataConfig(336)
                    CheckBox1.Checked = Define.IndataConfig(341)
                    TrackBar3.Value = Define.IndataConfig(342)
                    TrackBar2.Value = Define.IndataConfig(343)
                    TrackBar1.Value = Define.IndataConfig(344)
                Case 3
                    ComboBox1.SelectedIndex = Define.IndataConfig(371)
                    ComboBox2.SelectedIndex = Define.IndataConfig(372)
                    ComboBox3.SelectedIndex = Define.IndataConfig(373)
                    CheckBox4.Checked = Define.IndataConfig(374)
                    TrackBar7.Value = Define.IndataConfig(375)
                    TrackBar6.Value = Define.IndataConfig(376)

                    CheckBox3.Checked = Define.IndataConfig(380)
                    TrackBar16.Value = Define.IndataConfig(381)
                    TrackBar15.Value = Define.IndataConfig(382)
                    TrackBar14.Value = Define.IndataConfig(383)

                    CheckBox2.Checked = Define.IndataConfig(377)
                    TrackBar5.Value = Define.IndataConfig(378)
                    TrackBar4.Value = Define.IndataConfig(379)
                    CheckBox1.Checked = Define.IndataConfig(384)
                    TrackBar3.Value = Define.IndataConfig(385)
                    TrackBar2.Value = Define.IndataConfig(386)
                    TrackBar1.Value = Define.IndataConfig(387)
            End Select

            ' Indexes 320 to 327 and 414 to 417 are read whatever the input number, so every input
            ' shows the same values for these groups.
            CheckBox6.Checked = Define.IndataConfig(320)
            ' The four temperature values pass through Cint16 before assignment, while the minute
            ' values at 323 and 327 are assigned directly.
            TrackBar10.Value = Cint16(Define.IndataConfig(321))
            TrackBar9.Value = Cint16(Define.IndataConfig(322))
            TrackBar8.Value = Define.IndataConfig(323)

            CheckBox5.Checked = Define.IndataConfig(324)
            TrackBar13.Value = Cint16(Define.IndataConfig(325))
            TrackBar12.Value = Cint16(Define.IndataConfig(326))
            TrackBar11.Value = Define.IndataConfig(327)

            CheckBox7.Checked = Define.IndataConfig(414)
            ' Through the TrackBar handlers, these assignments also update NumericUpDown19, 18 and
            ' 17 and their labels.
            TrackBar19.Value = (Define.IndataConfig(415))
            TrackBar18.Value = (Define.IndataConfig(416))
            TrackBar17.Value = (Define.IndataConfig(417))

            ' The name comes from the Config_string field that matches the input number; any other
            ' number leaves it empty, so the prompt is shown.
            Select Case Define.AnalogInputNum
                Case 1
                    strSensorName = Define.Config_string.传感器1字符串
                Case 2
                    strSensorName = Define.Config_string.传感器2字符串
                Case 3
                    strSensorName = Define.Config_string.传感器3字符串
            End Select
            TextBox1.Text = Trim(strSensorName)
            ' An empty name is replaced by gray prompt text, and a real name is drawn black so
            ' that a gray prompt colour left over from earlier does not carry over.
            If Len(Trim(TextBox1.Text)) = 0 Then
                TextBox1.Text = Common.Info(ParaSet.info_Text.输入传感器名称)
                TextBox1.ForeColor = System.Drawing.Color.FromArgb(124, 124, 124)
            Else
                TextBox1.ForeColor = System.Drawing.Color.Black
            End If
        Catch ex As Exception
            MsgBox(Me.Text + "   " + Common.Info(ParaSet.info_Text.读取配置数据错误))
            Exit Sub
        End Try

        ' Panels follow their check boxes here as well, because CheckedChanged does not fire when
        ' a loaded value equals the current one.
        Panel5.Enabled = CheckBox4.Checked
        Panel2.Enabled = CheckBox2.Checked
        Panel3.Enabled = CheckBox3.Checked
        Panel4.Enabled = CheckBox1.Checked
        Panel8.Enabled = CheckBox5.Checked
        Panel7.Enabled = CheckBox6.Checked
        Panel10.Enabled = CheckBox7.Checked
    End Sub


    ''' <summary>
    ''' The heating and cooling controls belong to a temperature sensor and the fuel-pump control to
    ''' a level sensor; type 4 takes the kind of its input (1 temperature, 2 pressure, 3 level).
    ''' </summary>
    Private Sub SetView()
        ' Example: type 2 hides both temperature groups and GroupBox2 on any input, while type 4
        ' on input 3 resolves to kind 3 and shows only GroupBox2.
        Dim kind As Integer = ComboBox1.SelectedIndex
        If kind = 4 Then kind = Define.AnalogInputNum
        CheckBox6.Visible = (kind = 1)
        Panel7.Visible = (kind = 1)
        CheckBox5.Visible = (kind = 1)
        Panel8.Visible = (kind = 1)
        GroupBox2.Visible = (kind = 3)
    End Sub

    Private Sub CheckBox6_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox6.CheckedChanged
        Panel7.Enabled = CheckBox6.Checked
    End Sub

    Private Sub CheckBox7_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox7.CheckedChanged
        Panel10.Enabled = CheckBox7.Checked
    End Sub

    ''' <summary>
    ''' Handling both Scroll and ValueChanged makes the label follow a drag as well as a value set
    ''' from code such as ReadValue.
    ''' </summary>
    Private Sub TrackBar10_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar10.Scroll, TrackBar10.ValueChanged
        Label64.Text = CStr(TrackBar10.Value) + " °C (" + Format(32 + TrackBar10.Value * 1.8, "###") + " °F)"
    End Sub

    Private Sub TrackBar9_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar9.Scroll, TrackBar9.ValueChanged
        Label60.Text = CStr(TrackBar9.Value) + " °C (" + Format(32 + TrackBar9.Value * 1.8, "###") + " °F)"
    End Sub

    ''' <summary>Each track bar and its number box set each other; an unchanged Value raises no event.</summary>
    Private Sub TrackBar19_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar19.Scroll, TrackBar19.ValueChanged
        ' Setting NumericUpDown19 fires NumericUpDown_ValueChanged, which writes all three track
        ' bars back. Bars that already match raise nothing, so the round trip stops after one
        ' pass.
        NumericUpDown19.Value = TrackBar19.Value
        Label75.Text = CStr(TrackBar19.Value) + " %"
    End Sub

    Private Sub TrackBar18_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar18.Scroll, TrackBar18.ValueChanged
        NumericUpDown18.Value = TrackBar18.Value
        Label71.Text = CStr(TrackBar18.Value) + " %"
    End Sub

    Private Sub TrackBar17_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar17.Scroll, TrackBar17.ValueChanged
        NumericUpDown17.Value = TrackBar17.Value
        Label73.Text = DisTime(TrackBar17.Value, 1)
    End Sub

    ''' <summary>
    ''' One handler serves all three boxes and assigns every track bar, not just the sender's. The
    ''' Decimal box values are converted to Integer for TrackBar.Value.
    ''' </summary>
    Private Sub NumericUpDown_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown17.ValueChanged, NumericUpDown18.ValueChanged, NumericUpDown19.ValueChanged
        TrackBar17.Value = NumericUpDown17.Value
        TrackBar18.Value = NumericUpDown18.Value
        TrackBar19.Value = NumericUpDown19.Value
    End Sub

End Class
