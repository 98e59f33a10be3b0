' Writes one analog sensor input's settings from this form's controls into the shared Define
' configuration, and rebuilds the dependent lists when the sensor type changes. WriteValue copies
' the combo boxes, check boxes and track bars into Define.IndataConfig. The per-input block goes
' at a base index chosen by Define.AnalogInputNum, and several further blocks go at fixed indexes
' whatever the input. The left-trimmed name text goes into the matching Config_string field.
' ComboBox1_SelectedIndexChanged refills ComboBox2 and ComboBox3 from the language in
' Define.InitValue(1), the ComboBox1 choice, the input number and the model in
' Define.InitValue(0), then toggles the panels and calls SetView. Both rely on
' Define.AnalogInputNum being 1, 2 or 3.
Imports CommonPrj

Partial Public Class FrmWW_Sensor1_3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Gate for ComboBox1_SelectedIndexChanged: while False, selection changes on ComboBox1 leave
    ''' ComboBox2, ComboBox3 and the panels exactly as they are.
    ''' </summary>
    Dim flagcombobox1 As Boolean

    ''' <summary>
    ''' Declared WithEvents so that Handles clauses, such as the one on
    ''' ComboBox1_SelectedIndexChanged, can bind to these controls.
    ''' </summary>
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents TrackBar14 As System.Windows.Forms.TrackBar
    Friend WithEvents TrackBar15 As System.Windows.Forms.TrackBar
    Friend WithEvents TrackBar16 As System.Windows.Forms.TrackBar
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents TrackBar1 As System.Windows.Forms.TrackBar
    Friend WithEvents TrackBar2 As System.Windows.Forms.TrackBar
    Friend WithEvents TrackBar3 As System.Windows.Forms.TrackBar
    Friend WithEvents TrackBar4 As System.Windows.Forms.TrackBar
    Friend WithEvents TrackBar5 As System.Windows.Forms.TrackBar
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents TrackBar6 As System.Windows.Forms.TrackBar
    Friend WithEvents TrackBar7 As System.Windows.Forms.TrackBar
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents FlowLayoutPanel1 As System.Windows.Forms.FlowLayoutPanel
    ''' <summary>
    ''' TrackBar11 to TrackBar13 and CheckBox5 feed slots 324 to 327, which WriteValue writes the
    ''' same way for every input number.
    ''' </summary>
    Friend WithEvents TrackBar11 As System.Windows.Forms.TrackBar
    Friend WithEvents TrackBar12 As System.Windows.Forms.TrackBar
    Friend WithEvents TrackBar13 As System.Windows.Forms.TrackBar
    Friend WithEvents CheckBox5 As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' TrackBar8 feeds slot 323, alongside CheckBox6, TrackBar10 and TrackBar9 in slots 320 to 322.
    ''' </summary>
    Friend WithEvents TrackBar8 As System.Windows.Forms.TrackBar

    ''' <summary>
    ''' Stores the current control states into Define.IndataConfig and the sensor name string. It
    ''' only writes and never reads back, so controls must already hold valid values. A value of
    ''' Define.AnalogInputNum outside 1 to 3 skips the per-input block and the name but still writes
    ''' the shared slots.
    ''' </summary>
    Sub WriteValue()
        Dim num As UInt16
        Dim Searchstr As String = ""
        Dim Songstr As String = ""
        Dim num_protect As UInt16
        Dim num_protection As UInt16 = 511
        Dim num_LineBreak1 As UInt16 = 511
        Dim num_LineBreak2 As UInt16 = 511
        num_protect = 0
        num = 0
        Dim strText As String = ""
        ' Every input uses the same 17-slot layout from a base index (277 for input 1, 328 for
        ' input 2, 371 for input 3). The three combos take base+0 to base+2,
        ' CheckBox4/TrackBar7/TrackBar6 take base+3 to base+5, CheckBox2/TrackBar5/TrackBar4 take
        ' base+6 to base+8, CheckBox3/TrackBar16 to TrackBar14 take base+9 to base+12, and
        ' CheckBox1/TrackBar3 to TrackBar1 take base+13 to base+16.
        Select Case Define.AnalogInputNum
            Case 1
                ' A combo with nothing selected (-1) leaves its stored value as it is.
                If ComboBox1.SelectedIndex >= 0 Then Define.IndataConfig(277) = ComboBox1.SelectedIndex
                If ComboBox2.SelectedIndex >= 0 Then Define.IndataConfig(278) = ComboBox2.SelectedIndex
                If ComboBox3.SelectedIndex >= 0 Then Define.IndataConfig(279) = ComboBox3.SelectedIndex
                ' Check boxes are stored as 1 when checked and 0 otherwise.
                Define.IndataConfig(280) = IIf(CheckBox4.Checked, 1, 0)
                Define.IndataConfig(281) = TrackBar7.Value
                Define.IndataConfig(282) = TrackBar6.Value
                Define.IndataConfig(286) = IIf(CheckBox3.Checked, 1, 0)
                Define.IndataConfig(287) = TrackBar16.Value
                Define.IndataConfig(288) = TrackBar15.Value
                Define.IndataConfig(289) = TrackBar14.Value
                Define.IndataConfig(283) = IIf(CheckBox2.Checked, 1, 0)
                Define.IndataConfig(284) = TrackBar5.Value
                Define.IndataConfig(285) = TrackBar4.Value
                Define.IndataConfig(290) = IIf(CheckBox1.Checked, 1, 0)
                Define.IndataConfig(291) = TrackBar3.Value
                Define.IndataConfig(292) = TrackBar2.Value
                Define.IndataConfig(293) = TrackBar1.Value

            ' Input 2 starts at 328, so CheckBox3 at base+9 lands in slot 337 and TrackBar1 at
            ' base+16 in slot 344.
            Case 2
                If ComboBox1.SelectedIndex >= 0 Then Define.IndataConfig(328) = ComboBox1.SelectedIndex
                If ComboBox2.SelectedIndex >= 0 Then Define.IndataConfig(329) = ComboBox2.SelectedIndex
                If ComboBox3.SelectedIndex >= 0 Then Define.IndataConfig(330) = ComboBox3.SelectedIndex
                Define.IndataConfig(331) = IIf(CheckBox4.Checked, 1, 0)
                Define.IndataConfig(332) = TrackBar7.Value
                Define.IndataConfig(333) = TrackBar6.Value

                Define.IndataConfig(337) = IIf(CheckBox3.Checked, 1, 0)
                Define.IndataConfig(338) = TrackBar16.Value
                Define.IndataConfig(339) = TrackBar15.Value
                Define.IndataConfig(340) = TrackBar14.Value

                Define.IndataConfig(334) = IIf(CheckBox2.Checked, 1, 0)
                Define.IndataConfig(335) = TrackBar5.Value
                Define.IndataConfig(336) = TrackBar4.Value
                Define.IndataConfig(341) = IIf(CheckBox1.Checked, 1, 0)
                Define.IndataConfig(342) = TrackBar3.Value
                Define.IndataConfig(343) = TrackBar2.Value
                Define.IndataConfig(344) = TrackBar1.Value
            ' Input 3 starts at 371, so its block ends with TrackBar1 in slot 387.
            Case 3
                If ComboBox1.SelectedIndex >= 0 Then Define.IndataConfig(371) = ComboBox1.SelectedIndex
                If ComboBox2.SelectedIndex >= 0 Then Define.IndataConfig(372) = ComboBox2.SelectedIndex
                If ComboBox3.SelectedIndex >= 0 Then Define.IndataConfig(373) = ComboBox3.SelectedIndex
                Define.IndataConfig(374) = IIf(CheckBox4.Checked, 1, 0)
                Define.IndataConfig(375) = TrackBar7.Value
                Define.IndataConfig(376) = TrackBar6.Value
                Define.IndataConfig(380) = IIf(CheckBox3.Checked, 1, 0)
                Define.IndataConfig(381) = TrackBar16.Value
                Define.IndataConfig(382) = TrackBar15.Value
                Define.IndataConfig(383) = TrackBar14.Value

                Define.IndataConfig(377) = IIf(CheckBox2.Checked, 1, 0)
                Define.IndataConfig(378) = TrackBar5.Value
                Define.IndataConfig(379) = TrackBar4.Value
                Define.IndataConfig(384) = IIf(CheckBox1.Checked, 1, 0)
                Define.IndataConfig(385) = TrackBar3.Value
                Define.IndataConfig(386) = TrackBar2.Value

                Define.IndataConfig(387) = TrackBar1.Value
        End Select
        ' The blocks from here on are outside the Select Case, so every call overwrites them
        ' regardless of which input is being edited.
        Define.IndataConfig(320) = IIf(CheckBox6.Checked, 1, 0)
        ' TrackBar10, TrackBar9, TrackBar13 and TrackBar12 pass through Common.Cuint16 before
        ' storing, while the other track bars in these blocks are assigned directly.
        Define.IndataConfig(321) = Common.Cuint16(TrackBar10.Value)
        Define.IndataConfig(322) = Common.Cuint16(TrackBar9.Value)
        Define.IndataConfig(323) = TrackBar8.Value

        Define.IndataConfig(324) = IIf(CheckBox5.Checked, 1, 0)
        Define.IndataConfig(325) = Common.Cuint16(TrackBar13.Value)
        Define.IndataConfig(326) = Common.Cuint16(TrackBar12.Value)
        Define.IndataConfig(327) = TrackBar11.Value

        ' CheckBox7 and TrackBar19 to TrackBar17 fill slots 414 to 417, again identical for all
        ' inputs.
        Define.IndataConfig(414) = IIf(CheckBox7.Checked, 1, 0)
        Define.IndataConfig(415) = TrackBar19.Value

        Define.IndataConfig(416) = TrackBar18.Value

        Define.IndataConfig(417) = TrackBar17.Value

        ' Text equal to entry 50 of any of the three language tables (Chinese, Traditional
        ' Chinese, English) is stored as an empty name. Any other text is left-trimmed only, so
        ' trailing spaces stay. The trimmed text is also written back into the box, so "  Oil"
        ' shows and saves as "Oil".
        If TextBox1.Text <> ParaSet.info_Text_C(50) And TextBox1.Text <> ParaSet.info_Text_TW(50) And TextBox1.Text <> ParaSet.info_Text_E(50) Then
            strText = LTrim(TextBox1.Text)
            TextBox1.Text = strText
        Else
            strText = ""
        End If
        ' The name goes to the string field of the input being edited; an input number outside 1
        ' to 3 leaves all three fields unchanged.
        Select Case Define.AnalogInputNum
            Case 1
                Define.Config_string.传感器1字符串 = strText

            Case 2
                Define.Config_string.传感器2字符串 = strText
            Case 3
                Define.Config_string.传感器3字符串 = strText
        End Select
    End Sub
    ''' <summary>
    ''' Rebuilds the unit list (ComboBox2) and the action list (ComboBox3) whenever the sensor type
    ''' in ComboBox1 changes. Both are reset to their first item, so a later WriteValue stores 0 for
    ''' both unless the user picks again.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        If flagcombobox1 = False Then Exit Sub
        ' GroupBox1 is enabled for every choice, including index 0, while the inner panels below
        ' depend on the choice.
        GroupBox1.Enabled = True
        ' Both lists are emptied first so items from the previous type or language never
        ' accumulate.
        ComboBox2.Items.Clear()
        ComboBox3.Items.Clear()
        ' The language code selects the item tables: 0 uses the _C tables, 2 the _TW tables and 1
        ' the _E tables, each with its own "no action" text.
        Select Case Define.InitValue(1)
            Case 0
                ' Indexes 1, 2 and 3 pick temperature, pressure and percentage units. When input 2
                ' runs on the "easYgen-1700" model, the tables come from the alternate sources
                ' (ParaSet._Temperature, ConfigControl.Pressure, ParaSet._Percentage).
                Select Case ComboBox1.SelectedIndex
                    Case 1
                        If Define.AnalogInputNum = 2 And Define.InitValue(0) = "easYgen-1700" Then
                            ComboBox2.Items.AddRange(ParaSet._Temperature_C)
                        Else
                            ComboBox2.Items.AddRange(Define.ConfigControl.Temperature_C)
                        End If
                    Case 2
                        If Define.AnalogInputNum = 2 And Define.InitValue(0) = "easYgen-1700" Then
                            ComboBox2.Items.AddRange(Define.ConfigControl.Pressure_C)
                        Else
                            ComboBox2.Items.AddRange(ParaSet.Pressure_C)
                        End If
                    Case 3
                        If Define.AnalogInputNum = 2 And Define.InitValue(0) = "easYgen-1700" Then
                            ComboBox2.Items.AddRange(ParaSet._Percentage_C)
                        Else
                            ComboBox2.Items.AddRange(ParaSet.Percentage_C)
                        End If
                    ' Index 0 follows the input number instead: input 1 gives temperature, input 2
                    ' pressure and input 3 percentage. Only input 2 on "easYgen-1700" switches to
                    ' the ConfigControl pressure table.
                    Case 0
                        If Define.InitValue(0) = "easYgen-1700" Then
                            If Define.AnalogInputNum = 1 Then
                                ComboBox2.Items.AddRange(Define.ConfigControl.Temperature_C)
                            ElseIf Define.AnalogInputNum = 2 Then
                                ComboBox2.Items.AddRange(Define.ConfigControl.Pressure_C)
                            ElseIf Define.AnalogInputNum = 3 Then
                                ComboBox2.Items.AddRange(ParaSet.Percentage_C)
                            End If
                        Else
                            If Define.AnalogInputNum = 1 Then
                                ComboBox2.Items.AddRange(Define.ConfigControl.Temperature_C)
                            ElseIf Define.AnalogInputNum = 2 Then
                                ComboBox2.Items.AddRange(ParaSet.Pressure_C)
                            ElseIf Define.AnalogInputNum = 3 Then
                                ComboBox2.Items.AddRange(ParaSet.Percentage_C)
                            End If
                        End If
                    ' Index 4 maps input number to units like index 0 but ignores the model, so
                    ' input 2 always gets ParaSet pressure units.
                    Case 4
                        If Define.AnalogInputNum = 1 Then
                            ComboBox2.Items.AddRange(Define.ConfigControl.Temperature_C)
                        ElseIf Define.AnalogInputNum = 2 Then
                            ComboBox2.Items.AddRange(ParaSet.Pressure_C)
                        ElseIf Define.AnalogInputNum = 3 Then
                            ComboBox2.Items.AddRange(ParaSet.Percentage_C)
                        End If
                End Select
                ' Selecting index 0 needs ComboBox2 to have been filled above, which only happens
                ' for ComboBox1 indexes 0 to 4 with an input number of 1 to 3 where required.
                ComboBox2.SelectedIndex = 0
                ' The action list always has three entries: two from the Action table and a "no
                ' action" entry at index 2.
                ComboBox3.Items.Add(ParaSet.Action_C(0))
                ComboBox3.Items.Add(ParaSet.Action_C(1))
                ComboBox3.Items.Add("无动作")
            ' Traditional Chinese branch; same structure as above with the _TW tables.
            Case 2
                Select Case ComboBox1.SelectedIndex
                    Case 1
                        If Define.AnalogInputNum = 2 And Define.InitValue(0) = "easYgen-1700" Then
                            ComboBox2.Items.AddRange(ParaSet._Temperature_TW)
                        Else
                            ComboBox2.Items.AddRange(Define.ConfigControl.Temperature_TW)
                        End If
                    Case 2
                        If Define.AnalogInputNum = 2 And Define.InitValue(0) = "easYgen-1700" Then
                            ComboBox2.Items.AddRange(Define.ConfigControl.Pressure_TW)
                        Else
                            ComboBox2.Items.AddRange(ParaSet.Pressure_TW)
                        End If
                    Case 3
                        If Define.AnalogInputNum = 2 And Define.InitValue(0) = "easYgen-1700" Then
                            ComboBox2.Items.AddRange(ParaSet._Percentage_TW)
                        Else
                            ComboBox2.Items.AddRange(ParaSet.Percentage_TW)
                        End If
                    Case 0
                        If Define.InitValue(0) = "easYgen-1700" Then
                            If Define.AnalogInputNum = 1 Then
                                ComboBox2.Items.AddRange(Define.ConfigControl.Temperature_TW)
                            ElseIf Define.AnalogInputNum = 2 Then
                                ComboBox2.Items.AddRange(Define.ConfigControl.Pressure_TW)
                            ElseIf Define.AnalogInputNum = 3 Then
                                ComboBox2.Items.AddRange(ParaSet.Percentage_TW)
                            End If
                        Else
                            If Define.AnalogInputNum = 1 Then
                                ComboBox2.Items.AddRange(Define.ConfigControl.Temperature_TW)
                            ElseIf Define.AnalogInputNum = 2 Then
                                ComboBox2.Items.AddRange(ParaSet.Pressure_TW)
                            ElseIf Define.AnalogInputNum = 3 Then
                                ComboBox2.Items.AddRange(ParaSet.Percentage_TW)
                            End If
                        End If
                    Case 4
                        If Define.AnalogInputNum = 1 Then
                            ComboBox2.Items.AddRange(Define.ConfigControl.Temperature_TW)
                        ElseIf Define.AnalogInputNum = 2 Then
                            ComboBox2.Items.AddRange(ParaSet.Pressure_TW)
                        ElseIf Define.AnalogInputNum = 3 Then
                            ComboBox2.Items.AddRange(ParaSet.Percentage_TW)
                        End If
                End Select
                ComboBox2.SelectedIndex = 0
                ComboBox3.Items.Add(ParaSet.Action_TW(0))
                ComboBox3.Items.Add(ParaSet.Action_TW(1))
                ComboBox3.Items.Add("無動作")
            ' English branch; same structure with the _E tables.
            Case 1
                Select Case ComboBox1.SelectedIndex
                    Case 1
                        If Define.AnalogInputNum = 2 And Define.InitValue(0) = "easYgen-1700" Then
                            ComboBox2.Items.AddRange(ParaSet._Temperature_E)
                        Else
                            ComboBox2.Items.AddRange(Define.ConfigControl.Temperature_E)
                        End If
                    Case 2
                        If Define.AnalogInputNum = 2 And Define.InitValue(0) = "easYgen-1700" Then
                            ComboBox2.Items.AddRange(Define.ConfigControl.Pressure_E)
                        Else
                            ComboBox2.Items.AddRange(ParaSet.Pressure_E)
                        End If
                    Case 3
                        If Define.AnalogInputNum = 2 And Define.InitValue(0) = "easYgen-1700" Then
                            ComboBox2.Items.AddRange(ParaSet._Percentage_E)
                        Else
                            ComboBox2.Items.AddRange(ParaSet.Percentage_E)
                        End If
                    Case 0
                        If Define.InitValue(0) = "easYgen-1700" Then
                            If Define.AnalogInputNum = 1 Then
                                ComboBox2.Items.AddRange(Define.ConfigControl.Temperature_E)
                            ElseIf Define.AnalogInputNum = 2 Then
                                ComboBox2.Items.AddRange(Define.ConfigControl.Pressure_E)
                            ElseIf Define.AnalogInputNum = 3 Then
                                ComboBox2.Items.AddRange(ParaSet.Percentage_E)
                            End If
                        Else
                            If Define.AnalogInputNum = 1 Then
                                ComboBox2.Items.AddRange(Define.ConfigControl.Temperature_E)
                            ElseIf Define.AnalogInputNum = 2 Then
                                ComboBox2.Items.AddRange(ParaSet.Pressure_E)
                            ElseIf Define.AnalogInputNum = 3 Then
                                ComboBox2.Items.AddRange(ParaSet.Percentage_E)
                            End If
                        End If
                    Case 4
                        If Define.AnalogInputNum = 1 Then
                            ComboBox2.Items.AddRange(Define.ConfigControl.Temperature_E)
                        ElseIf Define.AnalogInputNum = 2 Then
                            ComboBox2.Items.AddRange(ParaSet.Pressure_E)
                        ElseIf Define.AnalogInputNum = 3 Then
                            ComboBox2.Items.AddRange(ParaSet.Percentage_E)
                        End If
                End Select
                ComboBox2.SelectedIndex = 0
                ComboBox3.Items.Add(ParaSet.Action_E(0))
                ComboBox3.Items.Add(ParaSet.Action_E(1))
                ComboBox3.Items.Add("None")
        End Select
        ' This selection needs ComboBox3 to have been filled by one of the three language
        ' branches, which requires Define.InitValue(1) to be 0, 1 or 2.
        ComboBox3.SelectedIndex = 0
        ' Index 0 disables Panel6, Panel9 and FlowLayoutPanel1, and any other index enables them;
        ' the ElseIf is simply the complement of the first test.
        If ComboBox1.SelectedIndex = 0 Then
            Panel6.Enabled = False
            Panel9.Enabled = False
            FlowLayoutPanel1.Enabled = False
        ElseIf ComboBox1.SelectedIndex <> 0 Then
            Panel6.Enabled = True
            Panel9.Enabled = True
            FlowLayoutPanel1.Enabled = True
        End If
        ' SetView is called only after both lists, their selections and the panel enable states
        ' have been updated.
        SetView()
    End Sub
End Class
