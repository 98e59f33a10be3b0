' Shows load settings 46 and 47 of the shared configuration list in two edit controls, with labels
' set for the current language on load. Each time the form becomes enabled, the shared read flag
' decides whether values flow from the list to the controls or back, and closing always writes
' them back.
Imports CommonPrj

Public Class FrmWW_Load

    Private Sub Frm_Mains_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.EnabledChanged

        ' Disabling does nothing, so only re-enabling triggers a transfer.
        If (Me.Enabled) Then
            If (Define_X600.ReadValueFlag) Then
                Me.ReadValue()
            Else
                Me.WriteValue()
            End If
        End If
    End Sub

    Private Sub Frm_Mains_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        Me.WriteValue()
    End Sub

    Private Sub Frm_Mains_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Call Linguister()

        Call Me.ReadValue()

    End Sub

#Region "Frm_Mains Read/Write Value"
    Private Sub ReadValue()

        Try
            EditConfig_3.CValue = Define_X600.BigConfig_1000.ConfigList(46).IndataValue
            EditConfig_4.CValue = Define_X600.BigConfig_1000.ConfigList(47).IndataValue

        Catch ex As Exception
            ' Any failure is only reported in a message box, and the form stays open.
            MsgBox(MyBase.Text & " - ReadValue() Error!", MsgBoxStyle.Information, "提示")
        End Try
    End Sub
    Private Sub WriteValue()

        Try

            ' CUShort throws on a value outside 0 to 65535, which also skips the write on the next
            ' line.
            Define_X600.BigConfig_1000.ConfigList(46).IndataValue = CUShort(EditConfig_3.CValue)
            Define_X600.BigConfig_1000.ConfigList(47).IndataValue = CUShort(EditConfig_4.CValue)

        Catch ex As Exception
            MsgBox(MyBase.Text & " - WriteValue() Error!", MsgBoxStyle.Information, "提示")
        End Try
    End Sub
#End Region
    Public Sub Linguister()
        ' Any language other than simplified or traditional Chinese falls back to English labels.
        If CommonPrj.Common.Language = Common._Language.CHN_JT Then
            GroupBox6.Text = "负载"
            EditConfig_3.CName = "电流互感器变比"
            EditConfig_4.CName = "满载电流"
        ElseIf CommonPrj.Common.Language = Common._Language.CHN_FT Then
            GroupBox6.Text = "負載"
            EditConfig_3.CName = "電流互感器變比"
            EditConfig_4.CName = "滿載電流"
        Else
            GroupBox6.Text = "Load"
            EditConfig_3.CName = "Load CT primary rated current"
            EditConfig_4.CName = "Load rated current"
        End If
    End Sub
End Class
