''' <summary>
''' Binds four entries of the shared Define.IndataConfig array (68 to 71) to a checkbox and three
''' track bars, each track bar mirrored by a NumericUpDown and a label. ReadValue copies the array
''' into the controls and WriteValue copies them back. Which one runs when the form's Enabled state
''' changes depends on Define.ReadWriteFlag, and closing the form always writes. Panel10 is usable
''' only while CheckBox5 is checked.
''' </summary>
Public Class FrmWW_Charge_alternator

    ''' <summary>
    ''' A true ReadWriteFlag reloads the controls from the array; otherwise the current control
    ''' values are saved into it.
    ''' </summary>
    Private Sub Frm_Charge_alternator_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.EnabledChanged
        If Define.ReadWriteFlag Then
            ReadValue()
        Else
            WriteValue()
        End If
    End Sub

    Private Sub Frm_Charge_alternator_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        WriteValue()
    End Sub


    Private Sub Frm_Charge_alternator_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ReadValue()
        ' This is set explicitly because CheckedChanged does not fire when the loaded value leaves
        ' CheckBox5 unchanged.
        Panel10.Enabled = CheckBox5.Checked
    End Sub

    Private Sub CheckBox5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox5.CheckedChanged
        Panel10.Enabled = CheckBox5.Checked

    End Sub

    Private Sub ReadValue()
        Try
            ' A stored value outside a track bar's Minimum to Maximum range throws. The catch then
            ' shows the message, and any fields after the failing one are left unloaded.
            CheckBox5.Checked = Define.IndataConfig(68)
            TrackBar19.Value = Define.IndataConfig(69)
            TrackBar21.Value = Define.IndataConfig(70)
            TrackBar22.Value = Define.IndataConfig(71)

            Label51.Text = Format(TrackBar19.Value / 10, "0.0") & " V"
            Label52.Text = Format(TrackBar21.Value / 10, "0.0") & " V"
            Label53.Text = Common.DisTime(TrackBar22.Value, 1)
        Catch ex As Exception
            MsgBox(Me.Text & "   " & Common.Info(ParaSet.info_Text.读取配置数据错误))
        End Try
    End Sub

    Public Sub WriteValue()
        ' The checkbox is stored as 1 or 0 rather than as a Boolean.
        Define.IndataConfig(68) = IIf(CheckBox5.Checked, 1, 0)
        Define.IndataConfig(69) = TrackBar19.Value
        Define.IndataConfig(70) = TrackBar21.Value
        Define.IndataConfig(71) = TrackBar22.Value
    End Sub

    Private Sub TrackBar19_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar19.Scroll, TrackBar19.ValueChanged
        ' Voltages are held in tenths, so a value of 125 shows as 12.5 here and as "12.5 V" in the
        ' label. The NumericUpDown handler then writes 125 back, which leaves the value unchanged,
        ' so the two handlers do not loop.
        NumericUpDown8.Value = Format(TrackBar19.Value / 10, "0.0")
        Label51.Text = Format(TrackBar19.Value / 10, "0.0") & " V"
    End Sub

    Private Sub TrackBar21_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar21.Scroll, TrackBar21.ValueChanged
        NumericUpDown9.Value = Format(TrackBar21.Value / 10, "0.0")
        Label52.Text = Format(TrackBar21.Value / 10, "0.0") & " V"
    End Sub

    Private Sub TrackBar22_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar22.Scroll, TrackBar22.ValueChanged
        NumericUpDown10.Value = TrackBar22.Value
        Label53.Text = Common.DisTime(TrackBar22.Value, 1)
    End Sub

    Private Sub MultiNumericUpDown_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown8.ValueChanged, NumericUpDown9.ValueChanged, NumericUpDown10.ValueChanged
        Dim Temp As System.Windows.Forms.NumericUpDown = sender
        ' This dispatches on the control's Name string, so renaming one of the controls silently
        ' stops its sync.
        Select Case Temp.Name
            Case "NumericUpDown8"
                TrackBar19.Value = (NumericUpDown8.Value * 10)
            Case "NumericUpDown9"
                TrackBar21.Value = NumericUpDown9.Value * 10
            Case "NumericUpDown10"
                ' The time value is not scaled and is copied one to one.
                TrackBar22.Value = NumericUpDown10.Value
        End Select
    End Sub
End Class
