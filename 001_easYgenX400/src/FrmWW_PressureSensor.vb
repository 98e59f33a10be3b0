' Edits the oil pressure sensor settings held in the shared BigConfig tables. On load it fills the
' three combo boxes, applies the UI language and then copies the stored values into the controls.
' ReadValue and WriteValue move the same five settings in opposite directions. WriteValue runs
' when the form closes, and also when it is re-enabled while ReadValueFlag is False. The curve
' type in ComboBox1 decides where the eight curve points in BigConfig_1106 come from: a preset
' table on write, or the import dialog, which writes them at once.
Imports CommonPrj
Public Class FrmWW_PressureSensor

    ''' <summary>
    ''' Runs each time the form becomes enabled again, for example after another window that
    ''' disabled it lets go. The shared ReadValueFlag chooses the direction: True reloads the
    ''' controls from the config tables, and False saves the controls into them.
    ''' </summary>
    Private Sub Frm_Mains_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.EnabledChanged
        If Me.Enabled = True Then
            If ReadValueFlag = True Then
                Call ReadValue()
            Else
                Call WriteValue()
            End If
        End If
    End Sub

    Private Sub Frm_Mains_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Call WriteValue()
    End Sub

    Private Sub Frm_Mains_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The combos must be filled before ReadValue runs, because SetComboIndex checks the stored
        ' value against the item count.
        Call AddComboItem(Me.ComboBox1, Pressure_C, Pressure_TW, Pressure_E)
        Call AddComboItem(Me.ComboBox2, _
                             Sensor_Action_C, _
                             Sensor_Action_TW, _
                             Sensor_Action_E)
        AddComboItem(Me.ComboBox3, HighTempSD_Action_C, HighTempSD_Action_TW, HighTempSD_Action_E)
        Call Linguister()
        Call ReadValue()
    End Sub
    Private Sub ReadValue()
        Try
            ' An out-of-range stored value leaves its combo unselected. The other fields are still read.
            SetComboIndex(Me.ComboBox1, BigConfig_1000.ConfigList(82).IndataValue)
            ' Because each call to SetComboIndex checks its own range, a bad value in one entry
            ' does not stop the reads that follow.
            SetComboIndex(Me.ComboBox2, BigConfig_1000.ConfigList(44).IndataValue)
            SetComboIndex(Me.ComboBox3, BigConfig_1000.ConfigList(69).IndataValue)
            Me.EditConfig_1.CValue = BigConfig_1000.ConfigList(30).IndataValue
            Me.EditConfig_2.CValue = BigConfig_5000.ConfigList(1).IndataValue
        Catch ex As Exception
            MsgBox(Me.Text & " - " & "ReadValue() Error!", MsgBoxStyle.Information, "提示")
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Keeps the selection inside the list, since an index outside it would throw. For example, a
    ''' stored value of 5 with 3 items clears the selection (-1) instead.
    ''' </summary>
    Private Sub SetComboIndex(ByVal box As ComboBox, ByVal value As Integer)
        If value >= 0 And value < box.Items.Count Then
            box.SelectedIndex = value
        Else
            box.SelectedIndex = -1
        End If
    End Sub

    Private Sub WriteValue()
        Try
            ' A combo with no selection (-1) leaves its stored value unchanged rather than writing
            ' -1.
            If Me.ComboBox1.SelectedIndex >= 0 Then BigConfig_1000.ConfigList(82).IndataValue = Me.ComboBox1.SelectedIndex
            If Me.ComboBox2.SelectedIndex >= 0 Then BigConfig_1000.ConfigList(44).IndataValue = Me.ComboBox2.SelectedIndex
            If Me.ComboBox3.SelectedIndex >= 0 Then BigConfig_1000.ConfigList(69).IndataValue = Me.ComboBox3.SelectedIndex
            BigConfig_1000.ConfigList(30).IndataValue = Me.EditConfig_1.CValue
            BigConfig_5000.ConfigList(1).IndataValue = Me.EditConfig_2.CValue

            Select Case Me.ComboBox1.SelectedIndex
                Case 2, 3, 4, 5, 6, 7, 8
                    For I As Integer = 0 To 7
                        ' For preset curve types 2 to 8, row 0 (X) and row 1 (Y) of the preset
                        ' string are read as eight fixed 5-character fields. For I = 2 the field
                        ' is characters 11 to 15. X values are multiplied by 10 before being
                        ' stored in slots 16 to 23, and Y values go unscaled into slots 24 to 31.
                        ' Index 1 (user curve) and the other types leave these slots untouched.
                        BigConfig_1106.ConfigList(16 + I).IndataValue = Val(Mid(Edit_OilIn_Curve(0, Me.ComboBox1.SelectedIndex), I * 5 + 1, 5)) * 10
                        BigConfig_1106.ConfigList(24 + I).IndataValue = Val(Mid(Edit_OilIn_Curve(1, Me.ComboBox1.SelectedIndex), I * 5 + 1, 5))
                    Next
            End Select
        Catch ex As Exception
            MsgBox(Me.Text & " - " & "WriteValue() Error!", MsgBoxStyle.Information, "提示")
            Exit Sub
        End Try
    End Sub

    Sub Linguister()
        Select Case Common.Language
            Case Common._Language.CHINA
                Me.GroupBox1.Text = "油压传感器"
                Me.Label1.Text = "曲线类型"
                Me.Label2.Text = "开路动作"
                Me.Label3.Text = "油压低报警动作"
                Me.Button1.Text = "曲线"
                Me.Button2.Text = "导入"
                EditConfig_1.CName = "油压低停机阈值" 'Low limit shutdown
                EditConfig_2.CName = "油压低报警阈值" 'Low limit warning
            Case Common._Language.TaiWan

                Me.GroupBox1.Text = "油壓傳感器"
                Me.Label1.Text = "曲綫類型"
                Me.Label2.Text = "開路動作"
                Me.Label3.Text = "油壓低報警動作"
                Me.Button1.Text = "曲線"
                Me.Button2.Text = "導入"
                EditConfig_1.CName = "油壓低閾值"
                EditConfig_1.CName = "油壓低停機閾值"
                EditConfig_2.CName = "油壓低報警閾值"
            Case Else
                Me.GroupBox1.Text = "Pressure"
                Me.Label1.Text = "Type"
                Me.Label2.Text = "Wire break alarm"
                Me.Label3.Text = "Low limit action"
                Me.Button1.Text = "Curve"
                Me.Button2.Text = "Import"
                EditConfig_1.CName = "Low limit shutdown" 'Low limit shutdown
                EditConfig_2.CName = "Low limit warning" 'Low limit warning
        End Select
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The curve dialog takes its input from these shared CurveDefine fields and returns the
        ' chosen curve in Curve_Index. The combo is updated from that value after the dialog
        ' closes, and the form is disposed only after it has been read.
        CurveDefine.Curve_Caption = Me.GroupBox1.Text
        CurveDefine.Curve_Index = Me.ComboBox1.SelectedIndex
        CurveDefine.Curve_Name = Me.ComboBox1.Text
        CurveDefine.Curve_Type = _Curve_Type.油压
        Select Case Me.ComboBox1.SelectedIndex
            Case 1
                CurveDefine.Curve_User = True '- 自定义曲线标记
                CurveDefine.Curve_DefineName = _Curve_DefineName.自定义电阻曲线
            Case Else
                CurveDefine.Curve_User = False '- 自定义曲线标记
        End Select

        Dim FrmCurve As New Frm_curve
        FrmCurve.ShowDialog()
        Me.ComboBox1.SelectedIndex = CurveDefine.Curve_Index
        FrmCurve.Dispose()
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        ' Types 0, 11 and 12 have no editable or importable curve, so both curve buttons are
        ' disabled for them.
        If ((Me.ComboBox1.SelectedIndex = 0) Or (Me.ComboBox1.SelectedIndex = 11) Or (Me.ComboBox1.SelectedIndex = 12)) Then
            Me.Button1.Enabled = False
            Me.Button2.Enabled = False
        Else
            Me.Button1.Enabled = True
            Me.Button2.Enabled = True
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If Common.FrmSelectCurve.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            ' An imported curve replaces the user curve, so any preset type is switched to index
            ' 1. The points are written straight to BigConfig_1106, using the same scaling as
            ' WriteValue: X times 10 and Y unchanged.
            If Me.ComboBox1.SelectedIndex > 1 Then Me.ComboBox1.SelectedIndex = 1
            Dim index As Byte
            For index = 0 To 7
                BigConfig_1106.ConfigList(16 + index).IndataValue = Common.selectCurve.PointXY(index).X * 10
                BigConfig_1106.ConfigList(24 + index).IndataValue = Common.selectCurve.PointXY(index).Y
            Next
        End If
    End Sub

    ''' <summary>
    ''' Both threshold editors share this handler. The sender picks the editor to update, and
    ''' EditConfig_1 is used if the sender is not one. The kPa value is shown with psi (×0.145) and
    ''' bar (÷100) conversions, so 200 becomes "200 kPa(29.00 psi,2.00 bar)".
    ''' </summary>
    Private Sub EditConfig_1_CValueChange(ByVal sender As Object, ByVal e As System.EventArgs) Handles EditConfig_1.CValueChange, EditConfig_2.CValueChange
        Dim editor As UserControl.EditConfig_ = TryCast(sender, UserControl.EditConfig_)
        If editor Is Nothing Then editor = EditConfig_1
        editor.CView = editor.CValue & " kPa(" & Format(editor.CValue * 0.145, "0.00") & " psi," & Format(editor.CValue / 100, "0.00") & " bar)"
    End Sub
End Class
