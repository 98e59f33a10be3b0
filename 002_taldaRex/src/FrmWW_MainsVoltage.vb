' Keeps two mains-voltage thresholds in sync between the form's editors and entries 3 and 2 of
' Define_X600.BigConfig_1000.ConfigList. Load sets captions, then reads stored values; re-enabling
' reloads or stores depending on Define_X600.ReadValueFlag; closing always stores the editors
' back.
Imports CommonPrj

Public Class FrmWW_MainsVoltage

    Private Sub Frm_Mains_EnabledChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.EnabledChanged
        ' Only becoming enabled acts; disabling does nothing.
        If Me.Enabled Then
            If Define_X600.ReadValueFlag Then
                '读数据
                Call ReadValue()
            Else
                Call WriteValue()
            End If
        End If
    End Sub

    Private Sub Frm_Mains_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Call WriteValue()
    End Sub

    Private Sub Frm_Mains_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Call Linguister()
        Call ReadValue()
    End Sub


    Private Sub ReadValue()
        Dim ex As Exception
        Try
            ' EditConfig_1 pairs with entry 3 and EditConfig_2 with entry 2; WriteValue keeps the
            ' same pairing.
            EditConfig_1.CValue = CLng(Define_X600.BigConfig_1000.ConfigList(3).IndataValue)
            EditConfig_2.CValue = CLng(Define_X600.BigConfig_1000.ConfigList(2).IndataValue)
        Catch ex
            MsgBox(Me.Text + " - ReadValue() Error!", MsgBoxStyle.Information, "提示")
        End Try
    End Sub

    Private Sub WriteValue()
        Dim ex As Exception
        Try
            ' CUShort throws outside 0 to 65535, e.g. -1 or 70000; if only the second conversion
            ' fails, entry 3 is already written.
            Define_X600.BigConfig_1000.ConfigList(3).IndataValue = CUShort(EditConfig_1.CValue)
            Define_X600.BigConfig_1000.ConfigList(2).IndataValue = CUShort(EditConfig_2.CValue)
        Catch ex
            MsgBox(Me.Text + " - WriteValue() Error!", MsgBoxStyle.Information, "提示")
        End Try
    End Sub

    Public Sub Linguister()
        ' Any language not listed falls through to the English texts.
        If Common.Language = Common._Language.语言Chinese Then
            GroupBox6.Text = "市电过压"
            EditConfig_1.CName = "阈值"
            GroupBox1.Text = "市电欠压"
            EditConfig_2.CName = "阈值"
        ElseIf Common.Language = Common._Language.语言ChineseFan Then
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
