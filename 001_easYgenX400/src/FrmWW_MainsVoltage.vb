' Lets the user edit two mains voltage limits by copying values between two edit controls and
' entries 3 and 2 of BigConfig_1000.ConfigList. On load, labels are set for the current language
' and the stored values are read in. When the form is enabled again, ReadValueFlag decides whether
' to read or write, and closing always writes back.
Imports CommonPrj

Public Class FrmWW_MainsVoltage

    Private Sub Frm_Mains_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.EnabledChanged
        If Me.Enabled Then
            ' True reloads the editors from the config list, discarding unsaved edits; false
            ' pushes the edits into the list.
            If ReadValueFlag Then ReadValue() Else WriteValue()
        End If
    End Sub
    Private Sub Frm_Mains_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        WriteValue()
    End Sub
    Private Sub Frm_Mains_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Linguister()
        ReadValue()
    End Sub
    Private Sub ReadValue()
        Try
            ' EditConfig_1 maps to index 3 and EditConfig_2 to index 2; WriteValue keeps this
            ' pairing, so change both together.
            EditConfig_1.CValue = BigConfig_1000.ConfigList(3).IndataValue
            EditConfig_2.CValue = BigConfig_1000.ConfigList(2).IndataValue
        Catch ex As Exception
            MsgBox(Me.Text & " - ReadValue() Error!", MsgBoxStyle.Information, "提示")
        End Try
    End Sub
    Private Sub WriteValue()
        Try
            BigConfig_1000.ConfigList(3).IndataValue = EditConfig_1.CValue
            BigConfig_1000.ConfigList(2).IndataValue = EditConfig_2.CValue
        Catch ex As Exception
            MsgBox(Me.Text & " - WriteValue() Error!", MsgBoxStyle.Information, "提示")
        End Try
    End Sub

    Public Sub Linguister()
        ' Any language other than the two Chinese variants falls through to the English labels.
        If Common.Language = Common._Language.CHS Then
            GroupBox6.Text = "市电过压"
            EditConfig_1.CName = "阈值"

            GroupBox1.Text = "市电欠压"
            EditConfig_2.CName = "阈值"
        ElseIf Common.Language = Common._Language.CHT Then
            GroupBox6.Text = "市電過壓"
            EditConfig_2.CName = "閾值"

            GroupBox1.Text = "市電欠壓"
            EditConfig_1.CName = "閾值"
        Else
            GroupBox6.Text = "Overvoltage"
            EditConfig_2.CName = "Limit"

            GroupBox1.Text = "Undervoltage"
            EditConfig_1.CName = "Limit"
        End If
    End Sub

End Class
