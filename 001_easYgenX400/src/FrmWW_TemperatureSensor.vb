' Binds one temperature-sensor settings form to shared configuration tables. Load fills the three
' combo boxes, sets captions and copies table entries into the controls, while WriteValue copies
' them back and, for curve types 2 to 8, also fills the 16 curve-point entries of BigConfig_1106.
' The form re-reads or writes when it is re-enabled, depending on ReadValueFlag, and always writes
' on close. The two buttons either open a curve viewer or import eight points from a curve picker.
Imports CommonPrj.Common
Imports System.Windows.Forms

Public Class FrmWW_TemperatureSensor
    Private Sub Frm_Mains_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.EnabledChanged
        ' Runs only when the form becomes enabled again, such as after a child dialog closes. The
        ' shared ReadValueFlag decides whether the tables or the controls win.
        If Me.Enabled Then
            If ReadValueFlag Then
                ReadValue()
            Else
                WriteValue()
            End If
        End If

    End Sub

    Private Sub Frm_Mains_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        WriteValue()
    End Sub

    ''' <summary>
    ''' The combo boxes are filled before ReadValue so that assigning SelectedIndex from the tables
    ''' lands inside the item range.
    ''' </summary>
    Private Sub Frm_Mains_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        AddComboItem(ComboBox1, Temperature_C, Temperature_TW, Temperature_E)
        AddComboItem(ComboBox2, Sensor_Action_C, Sensor_Action_TW, Sensor_Action_E)
        AddComboItem(ComboBox3, HighTempSD_Action_C, HighTempSD_Action_TW, HighTempSD_Action_E)

        Linguister()
        ReadValue()

    End Sub
    Private Sub ReadValue()
        Dim ex As Exception
        Try
            ' Setting ComboBox1's index fires SelectedIndexChanged, so the button states follow
            ' the loaded curve type without a separate call.
            ComboBox1.SelectedIndex = BigConfig_1000.ConfigList(81).IndataValue
            ComboBox2.SelectedIndex = BigConfig_1000.ConfigList(43).IndataValue
            ComboBox3.SelectedIndex = BigConfig_1000.ConfigList(68).IndataValue

            EditConfig_1.CValue = BigConfig_1000.ConfigList(29).IndataValue
            EditConfig_5.CValue = BigConfig_5000.ConfigList(0).IndataValue

            EditConfig_2.CValue = BigConfig_2000.ConfigList(3).IndataValue
            EditConfig_3.CValue = BigConfig_2000.ConfigList(4).IndataValue
            EditConfig_4.CValue = BigConfig_2000.ConfigList(5).IndataValue
            
       
        Catch ex
            MsgBox(Me.Text & " - ReadValue() Error!", MsgBoxStyle.Information, "提示")
            Exit Sub
        End Try
    End Sub
    Private Sub WriteValue()
        Dim ex As Exception
        Try
            BigConfig_1000.ConfigList(81).IndataValue = ComboBox1.SelectedIndex
            BigConfig_1000.ConfigList(43).IndataValue = ComboBox2.SelectedIndex
            BigConfig_1000.ConfigList(68).IndataValue = ComboBox3.SelectedIndex

            BigConfig_1000.ConfigList(29).IndataValue = EditConfig_1.CValue
            BigConfig_5000.ConfigList(0).IndataValue = EditConfig_5.CValue

            BigConfig_2000.ConfigList(3).IndataValue = EditConfig_2.CValue
            BigConfig_2000.ConfigList(4).IndataValue = EditConfig_3.CValue
            BigConfig_2000.ConfigList(5).IndataValue = EditConfig_4.CValue
            Dim i As Integer
            ' Indices 0–1 and 9–16 leave BigConfig_1106 untouched, so a curve loaded by Import
            ' survives a later write.
            Select Case ComboBox1.SelectedIndex
                Case 0 To 1
                Case 2 To 8
                    For i = 0 To 7
                        ' Each curve string is read as eight fixed five-character fields starting
                        ' at positions 1, 6, … 36. Entries 0–7 take the first string's fields
                        ' scaled by 10, and entries 8–15 take the second's as they are. For
                        ' example, a field of "25" stores 250.
                        BigConfig_1106.ConfigList(0 + i).IndataValue = Val(Mid$(Edit_TemIn_Curve(0, ComboBox1.SelectedIndex), i * 5 + 1, 5)) * 10
                        BigConfig_1106.ConfigList(8 + i).IndataValue = Val(Mid$(Edit_TemIn_Curve(1, ComboBox1.SelectedIndex), i * 5 + 1, 5))
                    Next
                Case 9 To 16

            End Select
        Catch ex
            MsgBox(Me.Text & " - WriteValue() Error!", MsgBoxStyle.Information, "提示")
            Exit Sub
        End Try
    End Sub

    Public Sub Linguister()
        If Language = _Language.Chinese_C Then '中文简体
            GroupBox1.Text = "温度传感器"
            Label1.Text = "曲线类型"
            Label2.Text = "开路动作"

            EditConfig_1.CName = "温度高停机阈值"
            EditConfig_5.CName = "温度高警告阈值"
            GroupBox2.Text = "加热输出"
            EditConfig_2.CName = "打开"
            EditConfig_3.CName = "关闭"
            EditConfig_4.CName = "最长输出时间"
            Label3.Text = "温度高报警动作"
            Button1.Text = "曲线"
            Button2.Text = "导入"

        ElseIf Language = _Language.ChineseT_TW Then '中文繁体
            GroupBox1.Text = "溫度傳感器"
            Label1.Text = "曲綫類型"
            Label2.Text = "開路動作"

            EditConfig_1.CName = "溫度高停機閾值"
            EditConfig_5.CName = "溫度高警告閾值"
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

            EditConfig_1.CName = "High limit shutdown"
            EditConfig_5.CName = "High limit warning"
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

        '显示曲线
        CurveDefine.Curve_Caption = GroupBox1.Text
        CurveDefine.Curve_Index = ComboBox1.SelectedIndex
        CurveDefine.Curve_Name = ComboBox1.Text
        CurveDefine.Curve_Type = _Curve_Type.温度
        Select Case ComboBox1.SelectedIndex
            ' Only index 1 opens the curve as user-editable, with the custom resistance
            ' definition.
            Case 1 '自定义
                CurveDefine.Curve_User = True
                CurveDefine.Curve_DefineName = _Curve_DefineName.自定义电阻曲线
            Case Else
                CurveDefine.Curve_User = False
        End Select
        Dim FrmCurve As New Frm_curve
        FrmCurve.ShowDialog()
        ' The viewer may change Curve_Index, so the choice is copied back only after the dialog
        ' closes and before the form is disposed.
        ComboBox1.SelectedIndex = CurveDefine.Curve_Index
        FrmCurve.Dispose()

    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        ' Indices 0, 11 and 12 disable both curve buttons. Every other index enables them.
        If ComboBox1.SelectedIndex = 0 Or ComboBox1.SelectedIndex = 11 Or ComboBox1.SelectedIndex = 12 Then
            Button1.Enabled = False
            Button2.Enabled = False
        Else
            Button1.Enabled = True
            Button2.Enabled = True
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button2.Click

        If FrmSelectCurve.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' Importing points forces the type to index 1 when a higher index is selected, so
            ' WriteValue's 2–8 branch cannot overwrite the imported points.
            If (ComboBox1.SelectedIndex > 1) Then ComboBox1.SelectedIndex = 1
            Dim i As Byte
            For i = 0 To 7
                ' This uses the same layout as WriteValue: X values times 10 go in entries 0–7,
                ' and Y values go in entries 8–15.
                BigConfig_1106.ConfigList(0 + i).IndataValue = selectCurve.PointXY(i).X * 10
                BigConfig_1106.ConfigList(8 + i).IndataValue = selectCurve.PointXY(i).Y
            Next
        End If
    End Sub

    ''' <summary>
    ''' A single handler serves editors 1, 2, 3 and 5, so it works on whichever control raised the
    ''' event.
    ''' </summary>
    Private Sub EditConfig_1_CValueChange(ByVal sender As Object, ByVal e As System.EventArgs) Handles EditConfig_1.CValueChange, EditConfig_2.CValueChange, EditConfig_3.CValueChange, EditConfig_5.CValueChange
        Dim E_temp As UserControl.EditConfig_
        E_temp = CType(sender, UserControl.EditConfig_)
        ' Shows Celsius with its Fahrenheit value. For example, 90 gives 32 + 90 × 1.8 = 194, so
        ' the text reads "90 °C(194 °F)".
        E_temp.CView = E_temp.CValue & " °C(" & Format(32 + E_temp.CValue * 1.8, "###") & " °F)"   'Celsius = (Fahrenheit - 32) / 1.8

    End Sub
End Class
