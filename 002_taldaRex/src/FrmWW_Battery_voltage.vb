' Keeps two editable thresholds in step with entries 40 and 41 of the shared
' BigConfig_1000.ConfigList, shown in EditConfig_6 and EditConfig_7. On load the labels are
' localized and the editors are filled from the list; on close the editors' values are written
' back. Each time the form becomes enabled, the shared ReadValueFlag picks the direction: true
' refreshes the editors, false stores their values. Labels follow Common.Language, with English as
' the fallback.
Imports CommonPrj

Public Class FrmWW_Battery_voltage
    Private Sub Frm_Engine_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.EnabledChanged

        If Me.Enabled = True Then
            ' ReadValueFlag is not owned by this form, so re-enabling the form is what triggers
            ' the sync in whichever direction it currently says.
            If ReadValueFlag Then
                ReadValue()
            Else
                WriteValue()
            End If
        End If
    End Sub

    Private Sub Frm_Engine_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ' Closing writes regardless of ReadValueFlag, so edits survive even if the form is never
        ' re-enabled.
        WriteValue()
    End Sub

    Private Sub Frm_Engine_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Linguister()
        ReadValue()
    End Sub

    Private Sub ReadValue()
        Try
            With EditConfig_6
                .CValue = BigConfig_1000.ConfigList(40).IndataValue
            End With
            With EditConfig_7
                .CValue = BigConfig_1000.ConfigList(41).IndataValue
            End With
        Catch ex As Exception
            MsgBox(Me.Text & " - ReadValue() Error!", MsgBoxStyle.Information, "提示")
        End Try
    End Sub

    Private Sub WriteValue()
        Try
            BigConfig_1000.ConfigList(40).IndataValue = CUShort(EditConfig_6.CValue)
            ' If this conversion throws, entry 40 has already been stored, so the two entries can
            ' end up differing from what the editors show.
            BigConfig_1000.ConfigList(41).IndataValue = CUShort(EditConfig_7.CValue)
        Catch ex As Exception
            MsgBox(Me.Text & " - WriteValue() Error!", MsgBoxStyle.Information, "提示")
        End Try
    End Sub

    Public Sub Linguister()

        If Common.Language = Common._Language.ChineseSimplified Then
            Me.GroupBox1.Text = "电池过压"
            Me.EditConfig_6.CName = "阈值"

            Me.GroupBox2.Text = "电池欠压"
            Me.EditConfig_7.CName = "阈值"
        ElseIf Common.Language = Common._Language.ChineseTraditional Then
            Me.GroupBox1.Text = "電池過壓"
            Me.EditConfig_6.CName = "閾值"

            Me.GroupBox2.Text = "電池欠壓"
            Me.EditConfig_7.CName = "閾值"
        Else
            Me.GroupBox1.Text = "Overvoltage"
            Me.EditConfig_6.CName = "Limit"

            Me.GroupBox2.Text = "Undervoltage"
            Me.EditConfig_7.CName = "Limit"
        End If
    End Sub


End Class
