Imports CommonPrj.Common

''' <summary>
''' Edits the communication settings: the value in BigConfig_1000 entry 71 and the serial speed in
''' BigConfig_2000 entry 48. Entry 48 holds an index into BaudRate, not the speed itself.
''' </summary>
Public Class FrmWW_Configure_interfaces
    ''' <summary>The serial port speeds, indexed by BigConfig_2000 entry 48.</summary>
    Private BaudRate() As String = {"2400", "4800", "9600", "19200", "38400", "57600", "115200"}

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
        ' The speeds read the same in every language, so one list serves all three.
        AddComboItem(ComboBox1, BaudRate, BaudRate, BaudRate)
        Linguister()
        ReadValue()
    End Sub

    Private Sub ReadValue()
        Try
            EditConfig_1.CValue = BigConfig_1000.ConfigList(71).IndataValue
            ' A stored 2 selects "9600". A value of 7 or more has no item and raises, which the
            ' Catch reports.
            ComboBox1.SelectedIndex = BigConfig_2000.ConfigList(48).IndataValue
        Catch ex As Exception
            MsgBox(Me.Text & " - ReadValue() Error!", MsgBoxStyle.Information, "提示")
        End Try
    End Sub

    Private Sub WriteValue()
        Try
            BigConfig_1000.ConfigList(71).IndataValue = CUShort(EditConfig_1.CValue)
            ' Stores the list position, so 115200 is written as 6. Nothing selected gives -1,
            ' which CUShort cannot convert.
            BigConfig_2000.ConfigList(48).IndataValue = CUShort(ComboBox1.SelectedIndex)
        Catch ex As Exception
            MsgBox(Me.Text & " - WriteValue() Error!", MsgBoxStyle.Information, "提示")
        End Try
    End Sub

    ''' <summary>The value names are those InitPrintStr gives the entries in the current language.</summary>
    Public Sub Linguister()
        InitPrintStr()
        GroupBox1.Text = GetLanString("接口", "接口", "Interfaces")
        EditConfig_1.CName = BigConfig_1000.ConfigList(71).Name
        Label1.Text = BigConfig_2000.ConfigList(48).Name
    End Sub
End Class
