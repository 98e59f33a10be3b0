Imports CommonPrj.Common

''' <summary>
''' Maps the four BigConfig_1000 entries 52 to 55 onto ComboBox1 to ComboBox4, using each stored
''' value directly as its combo's selected index.
''' </summary>
Public Class FrmWW_Output
    Private Sub Frm_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.EnabledChanged
        ' On re-enable ReadValueFlag picks the direction: reload from the tables or store into them.
        If Me.Enabled Then
            If ReadValueFlag Then ReadValue() Else WriteValue()
        End If
    End Sub

    Private Sub Frm_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Closing always stores the current selections, so edits are kept even without a later
        ' re-enable.
        WriteValue()
    End Sub

    Private Sub Frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' For the one configuration name tested here each combo gets the 28-entry Output_20 lists;
        ' any other name gets the 24-entry Output_10 lists, so stored values 24 to 27 fit only the
        ' first.
        If ContrConfigName = "easYgen-1400" Then
            AddComboItem(ComboBox1, Output_20_C, Output_20_TW, Output_20_E)
        Else
            AddComboItem(ComboBox1, Output_10_C, Output_10_TW, Output_10_E)
        End If
        If ContrConfigName = "easYgen-1400" Then
            AddComboItem(ComboBox2, Output_20_C, Output_20_TW, Output_20_E)
        Else
            AddComboItem(ComboBox2, Output_10_C, Output_10_TW, Output_10_E)
        End If
        If ContrConfigName = "easYgen-1400" Then
            AddComboItem(ComboBox3, Output_20_C, Output_20_TW, Output_20_E)
        Else
            AddComboItem(ComboBox3, Output_10_C, Output_10_TW, Output_10_E)
        End If
        If ContrConfigName = "easYgen-1400" Then
            AddComboItem(ComboBox4, Output_20_C, Output_20_TW, Output_20_E)
        Else
            AddComboItem(ComboBox4, Output_10_C, Output_10_TW, Output_10_E)
        End If
        Linguister()
        ' Must follow the list filling above, since ReadValue sets SelectedIndex and an empty list
        ' would reject every value.
        ReadValue()
    End Sub

    Private Sub ReadValue()
        Try
            ' A stored value outside the list, for example 26 against the 24 Output_10 entries,
            ' throws here; the catch shows the message and the combos after the failing one keep
            ' their old selection.
            ComboBox1.SelectedIndex = BigConfig_1000.ConfigList(52).IndataValue
            ComboBox2.SelectedIndex = BigConfig_1000.ConfigList(53).IndataValue
            ComboBox3.SelectedIndex = BigConfig_1000.ConfigList(54).IndataValue
            ComboBox4.SelectedIndex = BigConfig_1000.ConfigList(55).IndataValue
        Catch ex As Exception
            MsgBox(Me.Text & " - ReadValue() Error!", MsgBoxStyle.Information, "提示")
        End Try
    End Sub

    Private Sub WriteValue()
        Try
            ' With no selection SelectedIndex is -1, CUShort overflows, and the entries after that
            ' combo are left unchanged.
            BigConfig_1000.ConfigList(52).IndataValue = CUShort(ComboBox1.SelectedIndex)
            BigConfig_1000.ConfigList(53).IndataValue = CUShort(ComboBox2.SelectedIndex)
            BigConfig_1000.ConfigList(54).IndataValue = CUShort(ComboBox3.SelectedIndex)
            BigConfig_1000.ConfigList(55).IndataValue = CUShort(ComboBox4.SelectedIndex)
        Catch ex As Exception
            MsgBox(Me.Text & " - WriteValue() Error!", MsgBoxStyle.Information, "提示")
        End Try
    End Sub

    ''' <summary>The value names are those InitPrintStr gives the entries in the current language.</summary>
    Public Sub Linguister()
        InitPrintStr()
        GroupBox1.Text = GetLanString("开关量输出口", "開關量輸出口", "Discrete outputs")
        ' Each label shows the Name of the entry its combo edits, so the order must match the 52
        ' to 55 used in ReadValue and WriteValue.
        Label1.Text = BigConfig_1000.ConfigList(52).Name
        Label2.Text = BigConfig_1000.ConfigList(53).Name
        Label3.Text = BigConfig_1000.ConfigList(54).Name
        Label4.Text = BigConfig_1000.ConfigList(55).Name
    End Sub
End Class
