Imports CommonPrj.Common

''' <summary>
''' Edits the mains potential transformer group: a switch and two numbers in BigConfig_2000 entries
''' 45 to 47. It has no combo, so loading needs no item setup.
''' </summary>
Public Class FrmWW_Mains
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
        Linguister()
        ReadValue()
    End Sub

    Private Sub ReadValue()
        Try
            ' The switch shows checked only for a stored 1. Any other value reads as off and is
            ' written back as 0 on the next store.
            CheckBox1.Checked = BigConfig_2000.ConfigList(45).IndataValue = 1
            EditConfig_1.CValue = BigConfig_2000.ConfigList(46).IndataValue
            EditConfig_2.CValue = BigConfig_2000.ConfigList(47).IndataValue
        Catch ex As Exception
            MsgBox(Me.Text & " - ReadValue() Error!", MsgBoxStyle.Information, "提示")
        End Try
    End Sub

    Private Sub WriteValue()
        Try
            ' IIf gives 1 or 0, matching what ReadValue tests. This write runs first, so a failure
            ' in the number conversions below still leaves it stored.
            BigConfig_2000.ConfigList(45).IndataValue = IIf(CheckBox1.Checked, 1, 0)
            BigConfig_2000.ConfigList(46).IndataValue = CUShort(EditConfig_1.CValue)
            ' CUShort throws for a value below 0 or above 65535, which the Catch reports.
            BigConfig_2000.ConfigList(47).IndataValue = CUShort(EditConfig_2.CValue)
        Catch ex As Exception
            MsgBox(Me.Text & " - WriteValue() Error!", MsgBoxStyle.Information, "提示")
        End Try
    End Sub

    ''' <summary>The value names are those InitPrintStr gives the entries in the current language.</summary>
    Public Sub Linguister()
        InitPrintStr()
        GroupBox1.Text = GetLanString("市电电压互感器", "市電電壓互感器", "Mains potential transformer")
        CheckBox1.Text = BigConfig_2000.ConfigList(45).Name
        EditConfig_1.CName = BigConfig_2000.ConfigList(46).Name
        EditConfig_2.CName = BigConfig_2000.ConfigList(47).Name
    End Sub
End Class
