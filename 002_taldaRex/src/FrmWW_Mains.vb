' Edits a PT fitted flag and the primary and secondary rated voltages, all stored in
' Define_X600.BigConfig_2000 entries 45–47. The read and write timing is the same as the general
' mains form: read on load, on re-enable when ReadValueFlag is set, otherwise write, and always
' write on close. The checkbox also enables or disables Panel3.
Imports CommonPrj

Public Class FrmWW_Mains

    Private Sub Frm_Mains_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.EnabledChanged
        If Me.Enabled = True Then
            If Define_X600.ReadValueFlag = True Then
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
        Linguister()
        ReadValue()
    End Sub

    Private Sub ReadValue()
        Try
            ' Only a stored value of exactly 1 checks the box. Any other value, such as 2, leaves
            ' it unchecked.
            CheckBox1.Checked = IIf(Define_X600.BigConfig_2000.ConfigList(45).IndataValue = 1, True, False)
            EditConfig_7.CValue = Define_X600.BigConfig_2000.ConfigList(46).IndataValue
            EditConfig_8.CValue = Define_X600.BigConfig_2000.ConfigList(47).IndataValue

        Catch ex As Exception
            MsgBox(Me.Text + " - ReadValue() Error!", MsgBoxStyle.Information, "提示")
        End Try
    End Sub

    Private Sub WriteValue()
        Try
            ' The value is written back strictly as 1 or 0, whatever number was read.
            Define_X600.BigConfig_2000.ConfigList(45).IndataValue = IIf(CheckBox1.Checked, 1, 0)
            Define_X600.BigConfig_2000.ConfigList(46).IndataValue = EditConfig_7.CValue
            Define_X600.BigConfig_2000.ConfigList(47).IndataValue = EditConfig_8.CValue

        Catch ex As Exception
            MsgBox(Me.Text + " - WriteValue() Error!", MsgBoxStyle.Information, "提示")
        End Try
    End Sub

    Sub Linguister()
        Select Case Common.Language
            Case Common._Language.C
                CheckBox1.Text = "电压互感器"
                EditConfig_7.CName = "初级电压"
                EditConfig_8.CName = "次级电压"

            Case Common._Language.TW
                CheckBox1.Text = "電壓互感器"
                EditConfig_7.CName = "初級電壓"
                EditConfig_8.CName = "次級電壓"

            Case Else
                CheckBox1.Text = "PT fitted"
                EditConfig_7.CName = "Mains PT primary rated voltage"
                EditConfig_8.CName = "Mains PT secondary rated voltage"

        End Select
    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        ' This runs only when Checked actually changes, including the change made by ReadValue.
        Panel3.Enabled = CheckBox1.Checked
    End Sub

End Class
