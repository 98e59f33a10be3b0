' Binds a settings form for generator overvoltage, undervoltage and voltage-imbalance alarms to
' entries in the shared Define_X400.BigConfig_1000 and BigConfig_5000 lists. Load fills the three
' action combo boxes, applies language texts, then copies list values into the controls.
' WriteValue copies them back as UShort. Each time the form is re-enabled,
' Define_X400.ReadValueFlag picks the direction, and closing the form always writes back.
Imports CommonPrj
Public Class FrmWW_GeneratorVoltage
    ''' <summary>
    ''' Reacts only when the form becomes enabled: with ReadValueFlag True the shared lists
    ''' overwrite the controls, otherwise the controls overwrite the lists.
    ''' </summary>
    Private Sub Frm_Mains_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.EnabledChanged
        If (Me.Enabled = True) Then
            If (Define_X400.ReadValueFlag = True) Then
                ReadValue()
            Else
                WriteValue()
            End If
        End If
    End Sub

    Private Sub Frm_Mains_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        WriteValue()
    End Sub

    Private Sub Frm_Mains_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' All three boxes offer the same three actions, so the stored action codes are used
        ' directly as list positions in ReadValue and WriteValue.
        AddComboItem(Me.ComboBox1, ParaSet_X400.Sensor_Action_C, ParaSet_X400.Sensor_Action_TW, ParaSet_X400.Sensor_Action_E)
        AddComboItem(Me.ComboBox2, ParaSet_X400.Sensor_Action_C, ParaSet_X400.Sensor_Action_TW, ParaSet_X400.Sensor_Action_E)
        AddComboItem(Me.ComboBox3, ParaSet_X400.Sensor_Action_C, ParaSet_X400.Sensor_Action_TW, ParaSet_X400.Sensor_Action_E)

        '调用语言
        Linguister()

        ' Must come after the AddComboItem calls, because setting SelectedIndex on an empty combo
        ' box throws.
        ReadValue()
    End Sub

    Private Sub ReadValue()

        ' The first failure, such as a stored code beyond the combo items, shows one message and
        ' skips every assignment after it.
        Try
            EditConfig_3.CValue = Define_X400.BigConfig_1000.ConfigList(23).IndataValue
            EditConfig_4.CValue = Define_X400.BigConfig_1000.ConfigList(24).IndataValue

            ComboBox1.SelectedIndex = Define_X400.BigConfig_5000.ConfigList(13).IndataValue
            ComboBox2.SelectedIndex = Define_X400.BigConfig_5000.ConfigList(14).IndataValue
            ComboBox3.SelectedIndex = Define_X400.BigConfig_5000.ConfigList(9).IndataValue
            EditConfig_1.CValue = Define_X400.BigConfig_5000.ConfigList(10).IndataValue

        Catch ex As System.Exception
            MsgBox(Me.Text & " - ReadValue() Error!", MsgBoxStyle.Information, "提示")
        End Try
    End Sub

    Private Sub WriteValue()
        Try

            ' CUShort throws OverflowException for values below 0 or above 65535, which stops the
            ' later writes while entries already written keep their new values.
            Define_X400.BigConfig_1000.ConfigList(23).IndataValue = CUShort(EditConfig_3.CValue)
            Define_X400.BigConfig_1000.ConfigList(24).IndataValue = CUShort(EditConfig_4.CValue)

            ' With no item selected, SelectedIndex is -1, so CUShort throws and this entry and
            ' those after it stay unwritten.
            Define_X400.BigConfig_5000.ConfigList(13).IndataValue = CUShort(ComboBox1.SelectedIndex)
            Define_X400.BigConfig_5000.ConfigList(14).IndataValue = CUShort(ComboBox2.SelectedIndex)
            Define_X400.BigConfig_5000.ConfigList(9).IndataValue = CUShort(ComboBox3.SelectedIndex)
            Define_X400.BigConfig_5000.ConfigList(10).IndataValue = CUShort(EditConfig_1.CValue)

        Catch ex As System.Exception
            MsgBox(Me.Text & " - WriteValue() Error!", MsgBoxStyle.Information, "提示")
        End Try
    End Sub

    Public Sub Linguister()
        ' Any language other than the two Chinese variants falls through to English.
        If (Common.Language = Common._Language.CHINESE) Then
            Me.GroupBox6.Text = "发电过压"
            Me.EditConfig_3.CName = "阈值"
            Me.Label1.Text = "报警动作"
            Me.GroupBox1.Text = "发电欠压"
            Me.EditConfig_4.CName = "阈值"
            Me.Label2.Text = "报警动作"
            Me.GroupBox2.Text = "发电电压不平衡"
            Me.EditConfig_1.CName = "阈值"
            Me.Label3.Text = "报警动作"
        ElseIf (Common.Language = Common._Language.TCHINESE) Then
            Me.GroupBox6.Text = "發電過壓"
            Me.EditConfig_3.CName = "閾值"
            Me.Label1.Text = "報警動作"
            Me.GroupBox1.Text = "發電欠壓"
            Me.EditConfig_4.CName = "閾值"
            Me.Label2.Text = "報警動作"
            Me.GroupBox2.Text = "發電電壓不平衡"
            Me.EditConfig_1.CName = "閾值"
            Me.Label3.Text = "報警動作"
        Else
            Me.GroupBox6.Text = "Overvoltage"
            Me.EditConfig_3.CName = "Limit"
            Me.Label1.Text = "Action"
            Me.GroupBox1.Text = "Undervoltage"
            Me.EditConfig_4.CName = "Limit"
            Me.Label2.Text = "Action"
            Me.GroupBox2.Text = "Voltage imbalance"
            Me.EditConfig_1.CName = "Limit"
            Me.Label3.Text = "Action"
        End If
    End Sub

    Private Sub EditConfig_1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditConfig_1.Load

    End Sub
End Class
