''' <summary>The oil pressure sensor: curve type, wire break and low limit (as on the easYgen-400).</summary>
Public Class FrmWW_PressureSensor
    ''' <summary>
    ''' Acts only when the form becomes enabled, following the same shared ReadValueFlag as the
    ''' other pages.
    ''' </summary>
    Private Sub Frm_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.EnabledChanged
        ' On re-enable ReadValueFlag picks the direction: reload from the tables or store into them.
        If Me.Enabled Then
            If ReadValueFlag Then ReadValue() Else WriteValue()
        End If
    End Sub

    Private Sub Frm_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        WriteValue()
    End Sub

    Private Sub Frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The three lists must be filled before ReadValue sets SelectedIndex, since an index
        ' beyond a list's items throws and ReadValue stops at that line.
        AddComboItem(ComboBox1, Pressure_C, Pressure_TW, Pressure_E)
        AddComboItem(ComboBox2, Sensor_Action_C, Sensor_Action_TW, Sensor_Action_E)
        AddComboItem(ComboBox3, HighTempSD_Action_C, HighTempSD_Action_TW, HighTempSD_Action_E)
        GroupBox1.Text = GetLanString("油压传感器", "油壓傳感器", "Pressure")
        Label1.Text = GetLanString("曲线类型", "曲綫類型", "Type")
        Label2.Text = GetLanString("开路动作", "開路動作", "Wire break alarm")
        Label3.Text = GetLanString("油压低报警动作", "油壓低報警動作", "Low limit action")
        Button1.Text = GetLanString("曲线", "曲線", "Curve")
        Button2.Text = GetLanString("导入", "導入", "Import")
        EditConfig_1.CName = GetLanString("油压低停机阈值", "油壓低停機閾值", "Low limit shutdown")
        ReadValue()
    End Sub

    Private Sub ReadValue()
        Try
            ' Entry 82 holds the curve type, 0 to 12, as an index into the Pressure list. Setting
            ' it raises ComboBox1_SelectedIndexChanged, which enables or disables the curve
            ' buttons.
            ComboBox1.SelectedIndex = BigConfig_1000.ConfigList(82).IndataValue
            ComboBox2.SelectedIndex = BigConfig_1000.ConfigList(44).IndataValue
            ComboBox3.SelectedIndex = BigConfig_1000.ConfigList(69).IndataValue
            EditConfig_1.CValue = BigConfig_1000.ConfigList(30).IndataValue
        Catch ex As Exception
            MsgBox(Me.Text & " - ReadValue() Error!", MsgBoxStyle.Information, "提示")
        End Try
    End Sub

    ''' <summary>
    ''' The four controls are stored first. The preset copy below runs only if all four succeed,
    ''' because any exception jumps to the Catch.
    ''' </summary>
    Private Sub WriteValue()
        Try
            BigConfig_1000.ConfigList(82).IndataValue = CUShort(ComboBox1.SelectedIndex)
            BigConfig_1000.ConfigList(44).IndataValue = CUShort(ComboBox2.SelectedIndex)
            BigConfig_1000.ConfigList(69).IndataValue = CUShort(ComboBox3.SelectedIndex)
            BigConfig_1000.ConfigList(30).IndataValue = CUShort(EditConfig_1.CValue)
            ' The preset curves 2-8 are copied into the pressure points of BigConfig_1106 (X at 16
            ' to 23 times ten, Y at 24 to 31), as the temperature page does for its curves.
            Select Case ComboBox1.SelectedIndex
                Case 2 To 8
                    ' Each preset string holds eight fields of five characters. For i = 3, Mid
                    ' takes characters 16 to 20, and a field that Val reads as 35 is stored as 350
                    ' in entry 19.
                    For i As Integer = 0 To 7
                        BigConfig_1106.ConfigList(16 + i).IndataValue = Val(Mid(Edit_OilIn_Curve(0, ComboBox1.SelectedIndex), i * 5 + 1, 5)) * 10
                        ' The Y value goes in unscaled at entry 24 + i, matching Frm_curve, which
                        ' reads X back divided by ten and Y as it is.
                        BigConfig_1106.ConfigList(24 + i).IndataValue = Val(Mid(Edit_OilIn_Curve(1, ComboBox1.SelectedIndex), i * 5 + 1, 5))
                    Next
            End Select
        Catch ex As Exception
            MsgBox(Me.Text & " - WriteValue() Error!", MsgBoxStyle.Information, "提示")
        End Try
    End Sub

    ''' <summary>
    ''' The curve reaches Frm_curve through the shared CurveDefine, which must be filled before
    ''' ShowDialog because the dialog reads it in its Load handler.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        CurveDefine.Curve_Caption = GroupBox1.Text
        CurveDefine.Curve_Index = ComboBox1.SelectedIndex
        CurveDefine.Curve_Name = ComboBox1.Text
        CurveDefine.Curve_Type = _Curve_Type.油压
        ' Only index 1 is editable in the dialog, and only that curve is stored back by the
        ' dialog's OK button.
        CurveDefine.Curve_User = (ComboBox1.SelectedIndex = 1)
        If CurveDefine.Curve_User Then CurveDefine.Curve_DefineName = _Curve_DefineName.自定义电阻曲线
        Dim FrmCurve As New Frm_curve
        FrmCurve.ShowDialog()
        ' The selection is taken back from CurveDefine once the dialog closes.
        ComboBox1.SelectedIndex = CurveDefine.Curve_Index
        FrmCurve.Dispose()
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        ' Types 0, 11 and 12 have no curve to show or load.
        Button1.Enabled = Not (ComboBox1.SelectedIndex = 0 Or ComboBox1.SelectedIndex = 11 Or ComboBox1.SelectedIndex = 12)
        ' Import follows the curve button, so loading is also off for the types with no curve.
        Button2.Enabled = Button1.Enabled
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If FrmSelectCurve.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            ' A loaded curve turns a preset choice into the user curve, so WriteValue keeps it.
            If ComboBox1.SelectedIndex > 1 Then ComboBox1.SelectedIndex = 1
            ' Imported X values are scaled by ten like the preset copy in WriteValue, so Frm_curve
            ' shows them at their original size.
            For i As Integer = 0 To 7
                BigConfig_1106.ConfigList(16 + i).IndataValue = selectCurve.PointXY(i).X * 10
                BigConfig_1106.ConfigList(24 + i).IndataValue = selectCurve.PointXY(i).Y
            Next
        End If
    End Sub
End Class
