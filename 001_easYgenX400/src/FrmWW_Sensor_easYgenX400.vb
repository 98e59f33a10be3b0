' Edits the settings of one analog sensor input: input type, curve type and open-circuit action
' combo boxes plus two threshold editors, backed by entries 55 to 59 of BigConfig_2000.ConfigList.
' On load the combo lists are filled, captions are localized and ReadValue copies stored values
' into the controls; WriteValue copies them back when the form closes or is re-enabled while
' ReadValueFlag is false. The input type selection decides which curve list, units and conversion
' text are shown. Curve points go into BigConfig_1106.ConfigList entries 48 to 63, from built-in
' curve tables on write, from the Frm_curve dialog, or from an imported curve.
Imports CommonPrj.Common
Public Class FrmWW_Sensor_easYgenX400

    ''' <summary>
    ''' Acts only when the form becomes enabled; the shared ReadValueFlag picks the direction: true
    ''' reloads the controls from the stored configuration, false saves the controls back into it.
    ''' </summary>
    Private Sub Frm_Mains_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.EnabledChanged
        If Me.Enabled Then
            If ReadValueFlag Then
                ReadValue()
            Else
                WriteValue()
            End If

        End If
    End Sub

    ''' <summary>
    ''' Saving on close keeps edits made here in the configuration list even if the form is never
    ''' re-enabled.
    ''' </summary>
    Private Sub Frm_Mains_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        WriteValue()
    End Sub

    ''' <summary>
    ''' The combo lists are filled before ReadValue so that its SelectedIndex assignments fall
    ''' within the item ranges.
    ''' </summary>
    Private Sub Frm_Mains_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        AddComboItem(Me.ComboBox1, Temperature_C, Temperature_TW, Temperature_E)
        AddComboItem(Me.ComboBox2, Sensor_Action_C, Sensor_Action_TW, Sensor_Action_E)
        AddComboItem(Me.ComboBox3, SensorInputType_C, SensorInputType_TW, SensorInputType_E)
        Linguister()
        ReadValue()
    End Sub

    Private Sub ReadValue()
        ' ComboBox3 is set first because its SelectedIndexChanged handler refills ComboBox1 for
        ' that input type; ComboBox1's stored index is then applied to the matching list.
        Me.ComboBox3.SelectedIndex = BigConfig_2000.ConfigList(55).IndataValue
        Me.ComboBox1.SelectedIndex = BigConfig_2000.ConfigList(56).IndataValue
        Me.ComboBox2.SelectedIndex = BigConfig_2000.ConfigList(57).IndataValue
        Me.EditConfig_1.CValue = BigConfig_2000.ConfigList(58).IndataValue
        Me.EditConfig_2.CValue = BigConfig_2000.ConfigList(59).IndataValue
    End Sub
    Private Sub WriteValue()
        Try
            ' The entry order mirrors ReadValue: 55 input type, 56 curve type, 57 open-circuit
            ' action, 58 and 59 the two thresholds.
            BigConfig_2000.ConfigList(55).IndataValue = Me.ComboBox3.SelectedIndex
            BigConfig_2000.ConfigList(56).IndataValue = Me.ComboBox1.SelectedIndex
            BigConfig_2000.ConfigList(57).IndataValue = Me.ComboBox2.SelectedIndex
            BigConfig_2000.ConfigList(58).IndataValue = Me.EditConfig_1.CValue
            BigConfig_2000.ConfigList(59).IndataValue = Me.EditConfig_2.CValue
            ' Built-in curves are expanded into the eight X entries 48-55 and eight Y entries
            ' 56-63 of BigConfig_1106 only for curve indexes 2 to 8 (2 and 3 for input type 3).
            ' Other indexes leave those entries untouched, so points set through Button1 or
            ' Button2 are kept.
            Select Case Me.ComboBox3.SelectedIndex
                Case 0

                Case 1
                    Select Case Me.ComboBox1.SelectedIndex
                        Case 2, 3, 4, 5, 6, 7, 8
                            For i As Integer = 0 To 7
                                ' Row 0 of the curve table holds X values and row 1 holds Y
                                ' values, each a string of five-character fields; point i is read
                                ' from characters i*5+1 to i*5+5, so i = 2 reads characters 11-15.
                                ' X is multiplied by 10 before storing, while Y is stored as
                                ' parsed.
                                BigConfig_1106.ConfigList(48 + i).IndataValue = Val(Mid(Edit_TemIn_Curve(0, Me.ComboBox1.SelectedIndex), (i * 5) + 1, 5)) * 10
                                BigConfig_1106.ConfigList(56 + i).IndataValue = Val(Mid(Edit_TemIn_Curve(1, Me.ComboBox1.SelectedIndex), (i * 5) + 1, 5))
                            Next
                        Case Else
                    End Select
                Case 2
                    Select Case Me.ComboBox1.SelectedIndex
                        Case 2, 3, 4, 5, 6, 7, 8
                            For i As Integer = 0 To 7
                                BigConfig_1106.ConfigList(48 + i).IndataValue = Val(Mid(Edit_OilIn_Curve(0, Me.ComboBox1.SelectedIndex), (i * 5) + 1, 5)) * 10
                                BigConfig_1106.ConfigList(56 + i).IndataValue = Val(Mid(Edit_OilIn_Curve(1, Me.ComboBox1.SelectedIndex), (i * 5) + 1, 5))
                            Next
                        Case Else
                    End Select
                Case 3
                    Select Case Me.ComboBox1.SelectedIndex
                        Case 2, 3
                            For i As Integer = 0 To 7
                                BigConfig_1106.ConfigList(48 + i).IndataValue = Val(Mid(Edit_FuelIn_Curve(0, Me.ComboBox1.SelectedIndex), (i * 5) + 1, 5)) * 10
                                BigConfig_1106.ConfigList(56 + i).IndataValue = Val(Mid(Edit_FuelIn_Curve(1, Me.ComboBox1.SelectedIndex), (i * 5) + 1, 5))
                            Next
                        Case Else
                    End Select
                Case Else
            End Select
        Catch ex As Exception
            ' An exception ends the save at that point; assignments already made stay in place and
            ' the user only sees a message.
            MsgBox(Me.Text + " - WriteValue() Error!", MsgBoxStyle.Information, "提示")
        End Try
    End Sub
    Public Sub Linguister()
        ' Any language other than the two Chinese settings falls through to the English captions.
        If Language = _Language.Chinese Then

            GroupBox1.Text = "模拟输入口2(与开关量输入口5共用一个输入口)"
            Label3.Text = "输入类型"
            Label1.Text = "曲线类型"
            Label2.Text = "开路动作"
            Button1.Text = "曲线"
            Button2.Text = "导入"
            Me.EditConfig_1.CName = "停机阈值"
            Me.EditConfig_2.CName = "警告阈值"
            Me.CheckBox2.Text = "禁止停机使能"

        ElseIf Language = _Language.Taiwan Then
            GroupBox1.Text = "模擬輸入口2(與開關量輸入口5共用一個輸入口)"
            Label3.Text = "輸入類型"
            Label1.Text = "曲線類型"
            Label2.Text = "開路動作"
            Button1.Text = "曲線"
            Button2.Text = "導入"
            Me.EditConfig_1.CName = "停機閾值"
            Me.EditConfig_2.CName = "警告閾值"
            Me.CheckBox2.Text = "禁止停機使能"

        Else
            GroupBox1.Text = "Analog input 2(or Configure discrete input 5)"
            Label3.Text = "Input type"
            Label1.Text = "Curve type"
            Label2.Text = "Wire break alarm"
            Button1.Text = "Curve"
            Button2.Text = "Import"
            Me.EditConfig_1.CName = "Limit shutdown"
            Me.EditConfig_2.CName = "Limit warning"
            Me.CheckBox2.Text = "Stop Inhibit"
        End If

    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Fills the shared CurveDefine with the caption, the selected curve index and its name
        ' before Frm_curve is opened.
        CurveDefine.Curve_Caption = CommonPrj.Common.TopLable.Text
        CurveDefine.Curve_Index = ComboBox1.SelectedIndex
        CurveDefine.Curve_Name = ComboBox1.Text
        CurveDefine.Curve_Type = _Curve_Type.可编程
        Dim FrmTemp As Frm_curve
        ' Curve index 1 marks the user-defined resistance curve, and only then is Curve_User true.
        ' Types 1 and 2 share this handling and differ only in Sensor_Type_Specific; type 0 sets
        ' neither field, leaving whatever CurveDefine already held.
        Select Case ComboBox3.SelectedIndex
            Case 1, 2
                Select Case ComboBox1.SelectedIndex
                    Case 1
                        CurveDefine.Curve_User = True
                        CurveDefine.Curve_DefineName = _Curve_DefineName.自定义电阻曲线
                    Case Else
                        CurveDefine.Curve_User = False
                End Select
                If ComboBox3.SelectedIndex = 1 Then
                    CurveDefine.Sensor_Type_Specific = _Curve_Type.温度
                Else
                    CurveDefine.Sensor_Type_Specific = _Curve_Type.油压
                End If
            Case 3
                CurveDefine.Sensor_Type_Specific = _Curve_Type.液位
                Select Case ComboBox1.SelectedIndex
                    Case 1
                        CurveDefine.Curve_User = True
                        CurveDefine.Curve_DefineName = _Curve_DefineName.自定义电阻曲线
                    Case Else
                        CurveDefine.Curve_User = False
                End Select
        End Select


        FrmTemp = New Frm_curve
        FrmTemp.ShowDialog()
        ' After the modal dialog closes, the index left in CurveDefine is pushed back into
        ' ComboBox1, which also re-runs the button enabling in ComboBox1_SelectedIndexChanged.
        Me.ComboBox1.SelectedIndex = CurveDefine.Curve_Index
        FrmTemp.Dispose()

    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        Select Case Me.ComboBox3.SelectedIndex
            Case 1, 2
                ' For temperature and pressure lists, indexes 0, 11 and 12 disable both curve
                ' buttons; for the level list (type 3), indexes 0, 6 and 7 do. Input type 0 leaves
                ' the buttons as they were.
                If Me.ComboBox1.SelectedIndex = 0 Or Me.ComboBox1.SelectedIndex = 11 Or Me.ComboBox1.SelectedIndex = 12 Then
                    Me.Button1.Enabled = False
                    Me.Button2.Enabled = False
                Else
                    Me.Button1.Enabled = True
                    Me.Button2.Enabled = True
                End If
            Case 3
                If Me.ComboBox1.SelectedIndex = 0 Or Me.ComboBox1.SelectedIndex = 6 Or Me.ComboBox1.SelectedIndex = 7 Then
                    Me.Button1.Enabled = False
                    Me.Button2.Enabled = False
                Else
                    Me.Button1.Enabled = True
                    Me.Button2.Enabled = True
                End If
        End Select
    End Sub

    Private Sub ComboBox3_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox3.SelectedIndexChanged
        ' The previous curve index is remembered because AddComboItem refills ComboBox1; -1
        ' (nothing selected yet) becomes 0. If the new list is too short, e.g. index 10 with fewer
        ' than 11 items, selection falls back to 0.
        Dim Index As Integer
        Index = Me.ComboBox1.SelectedIndex
        If Index = -1 Then Index = 0
        Select Case Me.ComboBox3.SelectedIndex
            Case 0
                ' Type 0 disables Panel2 but still uses the temperature list and units; every
                ' other handled type enables it.
                Me.Panel2.Enabled = False
                AddComboItem(Me.ComboBox1, Temperature_C, Temperature_TW, Temperature_E)
                If Index >= Me.ComboBox1.Items.Count Then
                    Me.ComboBox1.SelectedIndex = 0
                Else
                    Me.ComboBox1.SelectedIndex = Index
                End If


                Me.EditConfig_1.CRange = "(0-1000)°C"
                Me.EditConfig_1.CUnit = "°C"
                Me.EditConfig_2.CRange = "(0-1000)°C"
                Me.EditConfig_2.CUnit = "°C"
                ' The view shows Celsius plus Fahrenheit from F = 32 + C × 1.8 with no decimals,
                ' so 100 reads as "100 °C(212 °F)".
                Me.EditConfig_1.CView = (Me.EditConfig_1.CValue & " °C(") + Format((32.0 + Me.EditConfig_1.CValue * 1.8), "###") + " °F)"
                Me.EditConfig_2.CView = (Me.EditConfig_2.CValue & " °C(") + Format((32.0 + Me.EditConfig_2.CValue * 1.8), "###") + " °F)"

            Case 1
                Me.Panel2.Enabled = True
                AddComboItem(Me.ComboBox1, Temperature_C, Temperature_TW, Temperature_E)
                If Index >= Me.ComboBox1.Items.Count Then
                    Me.ComboBox1.SelectedIndex = 0
                Else
                    Me.ComboBox1.SelectedIndex = Index
                End If

                Me.EditConfig_1.CRange = "(0-1000)°C"
                Me.EditConfig_1.CUnit = "°C"
                Me.EditConfig_2.CRange = "(0-1000)°C"
                Me.EditConfig_2.CUnit = "°C"

                Me.EditConfig_1.CView = (Me.EditConfig_1.CValue & " °C(") + Format((32.0 + Me.EditConfig_1.CValue * 1.8), "###") + " °F)"
                Me.EditConfig_2.CView = (Me.EditConfig_2.CValue & " °C(") + Format((32.0 + Me.EditConfig_2.CValue * 1.8), "###") + " °F)"
            Case 2
                Me.Panel2.Enabled = True
                AddComboItem(Me.ComboBox1, Pressure_C, Pressure_TW, Pressure_E)
                If Index >= Me.ComboBox1.Items.Count Then
                    Me.ComboBox1.SelectedIndex = 0
                Else
                    Me.ComboBox1.SelectedIndex = Index
                End If
                Me.EditConfig_1.CRange = "(0-1000)kPa"
                Me.EditConfig_1.CUnit = "kPa"
                Me.EditConfig_2.CRange = "(0-1000)kPa"
                Me.EditConfig_2.CUnit = "kPa"
                ' Pressure is converted to psi with factor 0.145 and to bar by dividing by 100, so
                ' 200 kPa reads "200 kPa(29.00 psi,2.00 bar)".
                Me.EditConfig_1.CView = Me.EditConfig_1.CValue & " kPa(" & Format(Me.EditConfig_1.CValue * 0.145, "0.00") & " psi," & Format(Me.EditConfig_1.CValue / 100, "0.00") & " bar)"
                Me.EditConfig_2.CView = Me.EditConfig_2.CValue & " kPa(" & Format(Me.EditConfig_2.CValue * 0.145, "0.00") & " psi," & Format(Me.EditConfig_2.CValue / 100, "0.00") & " bar)"
            Case 3
                Me.Panel2.Enabled = True
                AddComboItem(Me.ComboBox1, Level_C, Level_TW, Level_E)
                If Index >= Me.ComboBox1.Items.Count Then
                    Me.ComboBox1.SelectedIndex = 0
                Else
                    Me.ComboBox1.SelectedIndex = Index
                End If
                Me.EditConfig_1.CRange = "(0-1000)%"
                Me.EditConfig_1.CUnit = "%"
                Me.EditConfig_2.CRange = "(0-1000)%"
                Me.EditConfig_2.CUnit = "%"
                ' Level percentages have no unit conversion, so the view text is cleared.
                Me.EditConfig_1.CView = ""
                Me.EditConfig_2.CView = ""
            Case Else
        End Select
    End Sub

    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If FrmSelectCurve.ShowDialog() = DialogResult.OK Then
            ' An accepted import moves a built-in curve selection (index above 1) to index 1, and
            ' WriteValue only expands built-in tables for indexes 2 and up, so the imported points
            ' are not replaced on save.
            If Me.ComboBox1.SelectedIndex > 1 Then
                Me.ComboBox1.SelectedIndex = 1
            End If
            For i As Byte = 0 To 7
                ' Eight points are copied with the same scaling as the built-in tables: X times 10
                ' into entries 48-55, Y unchanged into 56-63.
                BigConfig_1106.ConfigList(48 + i).IndataValue = selectCurve.PointXY(i).X * 10
                BigConfig_1106.ConfigList(56 + i).IndataValue = selectCurve.PointXY(i).Y
            Next
        End If
    End Sub

    ''' <summary>
    ''' Shared by both threshold editors; sender tells which one changed, and its view text is
    ''' rebuilt with the same conversions as in ComboBox3_SelectedIndexChanged. Level type 3 has no
    ''' case here, so its view text stays as it was.
    ''' </summary>
    Private Sub EditConfig_1_CValueChange(ByVal sender As Object, ByVal e As System.EventArgs) Handles EditConfig_1.CValueChange, EditConfig_2.CValueChange
        Dim EditConfig_ As UserControl.EditConfig_
        EditConfig_ = sender
        Select Case Me.ComboBox3.SelectedIndex
            Case 0, 1
                EditConfig_.CView = (EditConfig_.CValue & " °C(") + Format((32.0 + EditConfig_.CValue * 1.8), "###") + " °F)"
            Case 2
                EditConfig_.CView = EditConfig_.CValue & " kPa(" & Format(EditConfig_.CValue * 0.145, "0.00") & " psi," & Format(EditConfig_.CValue / 100, "0.00") & " bar)"
        End Select
    End Sub
End Class
