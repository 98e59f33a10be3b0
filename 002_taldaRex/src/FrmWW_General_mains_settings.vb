' Binds a mains options combo box and two delay editors to shared configuration entries held by
' Define_X600. Load fills the combo, sets the label language and then copies stored values into
' the controls with ReadValue. Each time the form is re-enabled, Define_X600.ReadValueFlag decides
' the direction: either the controls are refreshed from the store or the store is updated from the
' controls. Closing the form always writes back.
Imports CommonPrj

Public Class FrmWW_General_mains_settings

    Private Sub Frm_Mains_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.EnabledChanged
        ' The handler also fires when the form is disabled, so this check limits the sync to the
        ' moment it becomes usable again.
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
        ' The items must exist before ReadValue assigns SelectedIndex, so this call has to stay
        ' ahead of it in Load.
        AddComboItem(ComboBox1, _
                        ParaSet_X600.MainsOption_C, _
                        ParaSet_X600.MainsOption_TW, _
                        ParaSet_X600.MainsOption_E)


        Linguister()
        ReadValue()
    End Sub

    Private Sub ReadValue()
        Try
            ' The stored number is used directly as the item position. For example, 1 selects the
            ' TW option. A value outside 0–2 throws, and the Catch reports it.
            ComboBox1.SelectedIndex = Define_X600.BigConfig_2000.ConfigList(1).IndataValue

            EditConfig_1.CValue = Define_X600.BigConfig_1000.ConfigList(0).IndataValue
            EditConfig_2.CValue = Define_X600.BigConfig_1000.ConfigList(1).IndataValue

        Catch ex As Exception
            ' Any exception skips the remaining assignments, so later editors keep their previous
            ' values.
            MsgBox(Me.Text + " - ReadValue() Error!", MsgBoxStyle.Information, "提示")
        End Try
    End Sub

    Private Sub WriteValue()
        Try
            ' With nothing selected, SelectedIndex is -1, and that is stored as is.
            Define_X600.BigConfig_2000.ConfigList(1).IndataValue = ComboBox1.SelectedIndex

            Define_X600.BigConfig_1000.ConfigList(0).IndataValue = EditConfig_1.CValue
            Define_X600.BigConfig_1000.ConfigList(1).IndataValue = EditConfig_2.CValue

        Catch ex As Exception
            MsgBox(Me.Text + " - WriteValue() Error!", MsgBoxStyle.Information, "提示")
        End Try
    End Sub

    Sub Linguister()
        ' Any language other than C or TW falls through to the English captions.
        Select Case Common.Language
            Case Common._Language.C
                GroupBox6.Text = "市电"
                Label1.Text = "市电选项"

                EditConfig_1.CName = "市电正常延时"
                EditConfig_2.CName = "市电异常延时"

            Case Common._Language.TW
                GroupBox6.Text = "市電"
                Label1.Text = "市電選項"

                EditConfig_1.CName = "市電正常延時"
                EditConfig_2.CName = "市電异常延時"

            Case Else
                GroupBox6.Text = "General mains settings"
                Label1.Text = "Mains options"

                EditConfig_1.CName = "Mains settling time"
                EditConfig_2.CName = "Mains fail delay time"

        End Select

    End Sub

End Class
