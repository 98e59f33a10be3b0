' Edits temperature-sensor and heater settings held in the shared BigConfig_1000, BigConfig_2000
' and BigConfig_1106 tables. ReadValue copies table entries into the controls, and WriteValue
' copies them back when the form closes or is re-enabled. WriteValue also fills the 16 curve
' entries of BigConfig_1106 from a preset curve string. Button1 opens the curve editor through the
' shared CurveDefine state, and Button2 imports points from the shared curve selector. Linguister
' sets the captions for the current Common.Language.
Imports taldaRex.Define_X600
Imports taldaRex.ParaSet_X600
Imports CommonPrj
Public Class FrmWW_TemperatureSensor


    ''' <summary>
    ''' Runs when the form becomes enabled again, for example after a dialog that disabled it
    ''' closes. ReadValueFlag decides the direction: reload the controls from the tables, or push
    ''' the control values into them.
    ''' </summary>
    Private Sub Frm_Mains_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.EnabledChanged
        If Me.Enabled = True Then

            If ReadValueFlag Then
                ReadValue()
            Else
                WriteValue()
            End If

        End If
    End Sub

    ''' <summary>
    ''' Closing always writes back, so edits are kept without a separate save step.
    ''' </summary>
    Private Sub Frm_Mains_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        WriteValue()
    End Sub

    ''' <summary>
    ''' The combo boxes must be filled before ReadValue, because setting a SelectedIndex beyond the
    ''' item count throws.
    ''' </summary>
    Private Sub Frm_Mains_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        AddComboItem(ComboBox1, ParaSet_X600.Temperature_C, ParaSet_X600.Temperature_TW, ParaSet_X600.Temperature_E)
        AddComboItem(ComboBox2, ParaSet_X600.Sensor_Action_C, ParaSet_X600.Sensor_Action_TW, ParaSet_X600.Sensor_Action_E)
        AddComboItem(ComboBox3, ParaSet_X600.HighTempSD_Action_C, ParaSet_X600.HighTempSD_Action_TW, ParaSet_X600.HighTempSD_Action_E)

        Linguister()

        ReadValue()
    End Sub
    ''' <summary>
    ''' The combo selections are stored as plain indices, so the order of items added in Load must
    ''' match the stored values.
    ''' </summary>
    Private Sub ReadValue()
        Try
            ComboBox1.SelectedIndex = BigConfig_1000.ConfigList(81).IndataValue
            ComboBox2.SelectedIndex = BigConfig_1000.ConfigList(43).IndataValue
            ComboBox3.SelectedIndex = BigConfig_1000.ConfigList(68).IndataValue

            EditConfig_1.CValue = BigConfig_1000.ConfigList(29).IndataValue

            EditConfig_2.CValue = BigConfig_2000.ConfigList(3).IndataValue
            EditConfig_3.CValue = BigConfig_2000.ConfigList(4).IndataValue
            EditConfig_4.CValue = BigConfig_2000.ConfigList(5).IndataValue

        Catch ex As Exception
            MsgBox(Me.Text + " - ReadValue() Error!", vbInformation, "提示")
        End Try
    End Sub
    Private Sub WriteValue()
        Try


            BigConfig_1000.ConfigList(81).IndataValue = ComboBox1.SelectedIndex
            BigConfig_1000.ConfigList(43).IndataValue = ComboBox2.SelectedIndex
            BigConfig_1000.ConfigList(68).IndataValue = ComboBox3.SelectedIndex

            BigConfig_1000.ConfigList(29).IndataValue = EditConfig_1.CValue

            BigConfig_2000.ConfigList(3).IndataValue = EditConfig_2.CValue
            BigConfig_2000.ConfigList(4).IndataValue = EditConfig_3.CValue
            BigConfig_2000.ConfigList(5).IndataValue = EditConfig_4.CValue
            ' Only indices 2 to 8 overwrite the curve table from a preset. Indices 0 and 1, and
            ' any index above 8, leave BigConfig_1106 as it is, so points set by Import or the
            ' curve editor survive.
            Select Case ComboBox1.SelectedIndex
                Case 0

                Case 1

                Case 2 To 8
                    For i As Integer = 0 To 7
                        ' Each preset row holds eight 5-character fields; for i = 2 characters 11
                        ' to 15 are read. Row 0 is multiplied by 10 into entries 0 to 7, and row 1
                        ' goes unscaled into entries 8 to 15. A row-0 field of "  25 " therefore
                        ' stores 250.
                        BigConfig_1106.ConfigList(0 + i).IndataValue = Val(Mid(Edit_TemIn_Curve(0, ComboBox1.SelectedIndex), (i * 5) + 1, 5)) * 10
                        BigConfig_1106.ConfigList(8 + i).IndataValue = Val(Mid(Edit_TemIn_Curve(1, ComboBox1.SelectedIndex), (i * 5) + 1, 5))
                    Next
            End Select

        Catch ex As Exception
            MsgBox(Me.Text + " - WriteValue() Error!", vbInformation, "提示")
        End Try
    End Sub
    Public Sub Linguister()
        '函数功能：实现语言转换
        If Common.Language = Common._Language.中文 Then
            GroupBox1.Text = "温度传感器"
            Label1.Text = "曲线类型"
            Label2.Text = "开路动作"
            EditConfig_1.CName = "温度高阈值"
            GroupBox2.Text = "加热输出"
            EditConfig_2.CName = "打开"
            EditConfig_3.CName = "关闭"
            EditConfig_4.CName = "最长输出时间"
            Label3.Text = "温度高报警动作"
            Button1.Text = "曲线"
            Button2.Text = "导入"

        ElseIf Common.Language = Common._Language.繁体 Then

            GroupBox1.Text = "溫度傳感器"
            Label1.Text = "曲綫類型"
            Label2.Text = "開路動作"
            EditConfig_1.CName = "溫度高閾值"
            GroupBox2.Text = "加熱輸出"
            EditConfig_2.CName = "打開"
            EditConfig_3.CName = "關閉"
            EditConfig_4.CName = "最長輸出時間"
            Label3.Text = "溫度高報警動作"
            Button1.Text = "曲線"
            Button2.Text = "導入"
        Else
            GroupBox1.Text = "Temperature"
            Label1.Text = "Type"
            Label2.Text = "Wire break alarm"
            EditConfig_1.CName = "Limit"
            GroupBox2.Text = "Engine heater control"
            EditConfig_2.CName = "On"
            EditConfig_3.CName = "Off"
            EditConfig_4.CName = "Delay"
            Label3.Text = "High limit action"
            Button1.Text = "Curve"
            Button2.Text = "Import"

        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        CurveDefine.Curve_Caption = GroupBox1.Text
        CurveDefine.Curve_Index = ComboBox1.SelectedIndex
        CurveDefine.Curve_Name = ComboBox1.Text
        CurveDefine.Curve_Type = _Curve_Type.温度
        Select Case ComboBox1.SelectedIndex
            Case 1
                CurveDefine.Curve_User = True
                CurveDefine.Curve_DefineName = _Curve_DefineName.自定义电阻曲线
            Case Else
                CurveDefine.Curve_User = False
        End Select


        Dim FrmCurve As New Frm_curve
        FrmCurve.ShowDialog()
        ComboBox1.SelectedIndex = CurveDefine.Curve_Index
        FrmCurve.Dispose()

    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        ' Indices 0, 11 and 12 have no editable curve, so both curve buttons are disabled. This
        ' also runs when ReadValue sets the index.
        If ((ComboBox1.SelectedIndex = 0) Or (ComboBox1.SelectedIndex = 11) Or (ComboBox1.SelectedIndex = 12)) Then
            Button1.Enabled = False
            Button2.Enabled = False
        Else
            Button1.Enabled = True
            Button2.Enabled = True
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button2.Click
        If Common.FrmSelectCurve.ShowDialog() = System.Windows.Forms.DialogResult.OK Then


            ' Imported points replace the curve entries, so a preset selection above 1 is switched
            ' to index 1. This keeps WriteValue from overwriting the imported points with the
            ' preset.
            If ComboBox1.SelectedIndex > 1 Then
                ComboBox1.SelectedIndex = 1
            End If
            For i As Byte = 0 To 7
                ' Imported X values are scaled by 10 in the same way as the row-0 preset values in
                ' WriteValue.
                BigConfig_1106.ConfigList(0 + i).IndataValue = Common.selectCurve.PointXY(i).X * 10
                BigConfig_1106.ConfigList(8 + i).IndataValue = Common.selectCurve.PointXY(i).Y
            Next
        End If
    End Sub

    Private Sub EditConfig_1_CValueChange(ByVal sender As Object, ByVal e As System.EventArgs) Handles EditConfig_1.CValueChange, EditConfig_2.CValueChange, EditConfig_3.CValueChange
        Dim temp As UserControl.EditConfig_
        temp = sender
        ' Shows the value in both Celsius and Fahrenheit: 100 gives 32 + 180 = 212, so the text
        ' reads "100 °C(212 °F)". The "###" format drops any fraction.
        temp.CView = CStr(temp.CValue) + " °C(" + Format(32 + temp.CValue * 1.8, "###") + " °F)"
    End Sub

End Class
