''' <summary>
''' The confirmation shown before a configuration is written to the controller: OK goes on,
''' Cancel stops the write.
''' </summary>
Public Class FrmWarning
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Dim Label1 As New Label, Button1 As New Button, Button2 As New Button
        Text = "Warning / 警告"
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterParent
        MaximizeBox = False
        MinimizeBox = False
        ClientSize = New Size(340, 120)
        Label1.SetBounds(12, 12, 316, 64)
        Label1.Text = "The configuration will be written to the controller and replace its settings. Continue?" & vbCrLf & "配置将写入控制器并覆盖其设置，是否继续？"
        Button1.Text = "OK"
        ' Setting DialogResult on the button makes a click close the dialog with that value, so no
        ' click handler is needed; the caller reads it from ShowDialog.
        Button1.DialogResult = DialogResult.OK
        Button1.SetBounds(172, 86, 75, 24)
        Button2.Text = "Cancel"
        Button2.DialogResult = DialogResult.Cancel
        Button2.SetBounds(253, 86, 75, 24)
        Controls.AddRange(New Control() {Label1, Button1, Button2})
        ' Enter presses OK and Esc presses Cancel, so the keyboard gives the same two answers as
        ' the mouse.
        AcceptButton = Button1
        CancelButton = Button2
    End Sub
End Class
