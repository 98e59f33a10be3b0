''' <summary>
''' Edits the level sensor input: input type, curve type, low warning and shutdown limits, fuel pump
''' on and off limits, and tank capacity, spread over BigConfig_1000 and BigConfig_2000. WriteValue
''' also writes the eight curve points in BigConfig_1106 when a preset curve is chosen. The Curve
''' and Import buttons open dialogs that show the curve or load one into the same points.
''' ComboBox2's choice controls both which buttons are enabled and which curve is written.
''' </summary>
Public Class FrmWW_LevelSensor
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
        ' Both lists are filled before ReadValue; setting ComboBox2's index there also fires its
        ' change handler, which sets the button states for the stored curve type.
        AddComboItem(ComboBox1, LevelInputType_C, LevelInputType_TW, LevelInputType_E)
        AddComboItem(ComboBox2, Level_C, Level_TW, Level_E)
        Linguister()
        ReadValue()
    End Sub

    Private Sub ReadValue()
        Try
            ComboBox1.SelectedIndex = BigConfig_2000.ConfigList(54).IndataValue
            ComboBox2.SelectedIndex = BigConfig_1000.ConfigList(83).IndataValue
            EditConfig_1.CValue = BigConfig_1000.ConfigList(31).IndataValue
            EditConfig_2.CValue = BigConfig_2000.ConfigList(40).IndataValue
            EditConfig_3.CValue = BigConfig_1000.ConfigList(42).IndataValue
            EditConfig_4.CValue = BigConfig_1000.ConfigList(33).IndataValue
            ' Only a stored 1 ticks the capacity checkbox; WriteValue stores 1 or 0.
            CheckBox1.Checked = BigConfig_2000.ConfigList(32).IndataValue = 1
            EditConfig_5.CValue = BigConfig_2000.ConfigList(33).IndataValue
        Catch ex As Exception
            MsgBox(Me.Text & " - ReadValue() Error!", MsgBoxStyle.Information, "提示")
        End Try
    End Sub

    Private Sub WriteValue()
        Try
            BigConfig_2000.ConfigList(54).IndataValue = CUShort(ComboBox1.SelectedIndex)
            BigConfig_1000.ConfigList(83).IndataValue = CUShort(ComboBox2.SelectedIndex)
            BigConfig_1000.ConfigList(31).IndataValue = CUShort(EditConfig_1.CValue)
            BigConfig_2000.ConfigList(40).IndataValue = CUShort(EditConfig_2.CValue)
            BigConfig_1000.ConfigList(42).IndataValue = CUShort(EditConfig_3.CValue)
            BigConfig_1000.ConfigList(33).IndataValue = CUShort(EditConfig_4.CValue)
            BigConfig_2000.ConfigList(32).IndataValue = IIf(CheckBox1.Checked, 1, 0)
            BigConfig_2000.ConfigList(33).IndataValue = CUShort(EditConfig_5.CValue)
            ' The preset curves 2 and 3 are copied into the level points of BigConfig_1106 (X at
            ' 32 to 39 times ten, Y at 40 to 47), as the pressure page does for its curves.
            Select Case ComboBox2.SelectedIndex
                ' Each curve string in Edit_FuelIn_Curve is read as eight 5-character fields, row
                ' 0 for X and row 1 for Y; point i is characters 5i + 1 to 5i + 5, so point 2
                ' reads characters 11 to 15.
                Case 2, 3
                    For i As Integer = 0 To 7
                        ' Val parses the leading number and gives 0 for a blank or non-numeric
                        ' field, so a string that is too short yields zero points.
                        BigConfig_1106.ConfigList(32 + i).IndataValue = Val(Mid(Edit_FuelIn_Curve(0, ComboBox2.SelectedIndex), i * 5 + 1, 5)) * 10
                        BigConfig_1106.ConfigList(40 + i).IndataValue = Val(Mid(Edit_FuelIn_Curve(1, ComboBox2.SelectedIndex), i * 5 + 1, 5))
                    Next
            End Select
        Catch ex As Exception
            MsgBox(Me.Text & " - WriteValue() Error!", MsgBoxStyle.Information, "提示")
        End Try
    End Sub
    Public Sub Linguister()
        GroupBox1.Text = GetLanString("模拟输入口1", "模擬輸入口1", "Analog input 1")
        Label1.Text = GetLanString("液位传感器输入类型", "液位傳感器輸入類型", "Input type")
        Label2.Text = GetLanString("液位类型", "液位類型", "Type")
        Button1.Text = GetLanString("曲线", "曲線", "Curve")
        Button2.Text = GetLanString("导入", "導入", "Import")
        EditConfig_1.CName = GetLanString("液位过低警告值", "液位過低警告值", "Low limit warning")
        EditConfig_2.CName = GetLanString("液位低停机报警百分比", "液位低停機報警百分比", "Low limit shutdown")
        GroupBox2.Text = GetLanString("燃油泵", "燃油泵", "Fuel pump")
        EditConfig_3.CName = GetLanString("燃油泵开阈值", "燃油泵開閾值", "Fuel pump on limit")
        EditConfig_4.CName = GetLanString("燃油泵关阈值", "燃油泵關閾值", "Fuel pump off limit")
        CheckBox1.Text = GetLanString("油箱容积使能", "油箱容積使能", "Fuel tank capacity enable")
        EditConfig_5.CName = GetLanString("油箱容积", "油箱容積", "Fuel tank capacity")
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The dialog takes its settings from the shared CurveDefine fields and can change
        ' Curve_Index, which is read back after the dialog closes to update ComboBox2.
        CurveDefine.Curve_Caption = GroupBox1.Text
        CurveDefine.Curve_Index = ComboBox2.SelectedIndex
        CurveDefine.Curve_Name = ComboBox2.Text
        CurveDefine.Curve_Type = _Curve_Type.液位
        ' Only index 1 is the user curve; Curve_DefineName is set only in that case and otherwise
        ' keeps its previous value.
        CurveDefine.Curve_User = (ComboBox2.SelectedIndex = 1)
        If CurveDefine.Curve_User Then CurveDefine.Curve_DefineName = _Curve_DefineName.自定义电阻曲线
        Dim FrmCurve As New Frm_curve
        FrmCurve.ShowDialog()
        ComboBox2.SelectedIndex = CurveDefine.Curve_Index
        ' ShowDialog does not dispose the form, so Dispose is called once the index has been read
        ' back.
        FrmCurve.Dispose()
    End Sub

    Private Sub ComboBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox2.SelectedIndexChanged
        ' Types 0, 6 and 7 have no curve to show or load.
        Button1.Enabled = Not (ComboBox2.SelectedIndex = 0 Or ComboBox2.SelectedIndex = 6 Or ComboBox2.SelectedIndex = 7)
        ' The handler also runs when ReadValue or the curve dialogs set the index, which keeps
        ' both buttons in step with every change.
        Button2.Enabled = Button1.Enabled
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Nothing is changed unless the selection dialog returns OK.
        If FrmSelectCurve.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            ' A loaded curve turns a preset choice into the user curve, so WriteValue keeps it.
            If ComboBox2.SelectedIndex > 1 Then ComboBox2.SelectedIndex = 1
            For i As Integer = 0 To 7
                ' X is scaled by ten here, as in WriteValue, so points from either source are
                ' stored the same way.
                BigConfig_1106.ConfigList(32 + i).IndataValue = selectCurve.PointXY(i).X * 10
                BigConfig_1106.ConfigList(40 + i).IndataValue = selectCurve.PointXY(i).Y
            Next
        End If
    End Sub
End Class
