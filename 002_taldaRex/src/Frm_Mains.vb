''' <summary>
''' Edits mains settings held in two shared configuration tables: the mains option index, the PT
''' flag and the PT voltages in BigConfig_2000, and four values in BigConfig_1000. On load, the form
''' fills the combo box, sets captions for the current language, and then copies table values into
''' the controls. ReadValue and WriteValue use the same index mapping in opposite directions, so
''' changing one requires the same change in the other. Values are written back when the form closes
''' and, on re-enable, either re-read or written depending on ReadValueFlag.
''' </summary>
Public Class Frm_Mains

    Private Sub Frm_Mains_EnabledChanged(sender As Object, e As System.EventArgs) Handles Me.EnabledChanged

        ' Only the transition to enabled acts; disabling the form leaves both the tables and the
        ' controls untouched.
        If Me.Enabled = True Then
            ' True reloads the controls from the tables, discarding unsaved edits; False commits
            ' the edits instead.
            If ReadValueFlag = True Then
                ReadValue()
            Else
                WriteValue()
            End If
        End If

    End Sub

    Private Sub Frm_Mains_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        WriteValue() '保存数据
    End Sub


    Private Sub Frm_Mains_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load

        '添加“市电选项”
        Call AddComboItem(Me.ComboBox1, MainsOption_C, MainsOption_TW, MainsOption_E)

        ' Captions are set before ReadValue, and the combo items are added first so that
        ' ReadValue's SelectedIndex assignment has items to select.
        Call Linguister() '语言
        Call ReadValue()

    End Sub

    Private Sub ReadValue()
        ' An exception stops the remaining assignments, but controls already set keep their new
        ' values.
        Try
            'ComboBox
            ComboBox1.SelectedIndex = BigConfig_2000.ConfigList(1).IndataValue

            EditConfig_1.CValue = BigConfig_1000.ConfigList(0).IndataValue
            EditConfig_2.CValue = BigConfig_1000.ConfigList(1).IndataValue
            EditConfig_3.CValue = BigConfig_1000.ConfigList(2).IndataValue
            EditConfig_4.CValue = BigConfig_1000.ConfigList(3).IndataValue

            'CheckBox  Mains PT
            CheckBox1.Checked = IIf(BigConfig_2000.ConfigList(45).IndataValue = 1, True, False)
            ' A stored 1 checks the box and any other value unchecks it; a change in Checked fires
            ' CheckedChanged, which enables or disables Panel3 to match.
            EditConfig_7.CValue = BigConfig_2000.ConfigList(46).IndataValue
            EditConfig_8.CValue = BigConfig_2000.ConfigList(47).IndataValue

        Catch ex As Exception
            MsgBox(Me.Text & " - ReadValue() Error!", vbOKOnly + vbInformation, "提示")
        End Try

    End Sub

    Private Sub WriteValue()
        ' Mirrors ReadValue entry for entry; a failure part-way leaves earlier entries already
        ' overwritten.
        Try
            ' ComboBox
            BigConfig_2000.ConfigList(1).IndataValue = ComboBox1.SelectedIndex

            BigConfig_1000.ConfigList(0).IndataValue = EditConfig_1.CValue
            BigConfig_1000.ConfigList(1).IndataValue = EditConfig_2.CValue
            BigConfig_1000.ConfigList(2).IndataValue = EditConfig_3.CValue
            BigConfig_1000.ConfigList(3).IndataValue = EditConfig_4.CValue


            'CheckBox Mains PT
            BigConfig_2000.ConfigList(45).IndataValue = IIf(CheckBox1.Checked = True, 1, 0)
            BigConfig_2000.ConfigList(46).IndataValue = EditConfig_7.CValue
            BigConfig_2000.ConfigList(47).IndataValue = EditConfig_8.CValue

        Catch ex As Exception
            MsgBox(Me.Text & " - WriteValue() Error!", vbOKOnly + vbInformation, "提示")
        End Try
    End Sub


    '语言
    Sub Linguister()

        ' Any language other than the two Chinese variants falls through to the English captions.
        If CommonPrj.Common.Language = CommonPrj.Common._Language.Language_C Then
            GroupBox6.Text = "市电"
            Label1.Text = "市电选项"
            EditConfig_1.CName = "市电正常延时"
            EditConfig_2.CName = "市电异常延时"
            EditConfig_3.CName = "市电欠压阈值"
            EditConfig_4.CName = "市电过压阈值"

            CheckBox1.Text = "电压互感器"
            EditConfig_7.CName = "初级电压"
            EditConfig_8.CName = "次级电压"

        ElseIf CommonPrj.Common.Language = CommonPrj.Common._Language.Language_TW Then
            GroupBox6.Text = "市電"
            Label1.Text = "市電選項"
            EditConfig_1.CName = "市電正常延時"
            EditConfig_2.CName = "市電异常延時"
            EditConfig_3.CName = "市電欠壓閾值"
            EditConfig_4.CName = "市電過壓閾值"

            CheckBox1.Text = "電壓互感器"
            EditConfig_7.CName = "初級電壓"
            EditConfig_8.CName = "次級電壓"
        Else
            GroupBox6.Text = "Mains"
            Label1.Text = "Mains options"
            EditConfig_1.CName = "Mains settling time"
            EditConfig_2.CName = "Mains fail delay time"
            EditConfig_3.CName = "Undervoltage limit"
            EditConfig_4.CName = "Overvoltage limit"

            CheckBox1.Text = "PT fitted"
            EditConfig_7.CName = "Mains PT primary rated voltage"
            EditConfig_8.CName = "Mains PT secondary rated voltage"

        End If


    End Sub

    Private Sub CheckBox1_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CheckBox1.CheckedChanged
        ' Runs only when Checked actually changes, so Panel3 keeps its designer state if the
        ' loaded value matches the initial one.
        Panel3.Enabled = CheckBox1.Checked
    End Sub
End Class
