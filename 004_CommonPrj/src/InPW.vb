''' <summary>
''' The controller-password dialog shown before a write. The caller sets ModPassword to the
''' password read from the controller. OK closes with DialogResult.OK only when the entry equals
''' it; a wrong entry is refused and the dialog stays open; Cancel closes with DialogResult.Cancel.
''' </summary>
Public Class InPW
    Inherits System.Windows.Forms.Form

    Public ModPassword As UShort

    Private TextBox1 As New TextBox
    Private Label1 As New Label, Label2 As New Label
    Private WithEvents Button1 As New Button
    Private Button2 As New Button

    Public Sub New()
        Text = "Password / 密码"
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterParent
        MaximizeBox = False
        MinimizeBox = False
        ClientSize = New Size(260, 110)
        Label1.SetBounds(12, 14, 236, 18)
        Label1.Text = "Controller password / 控制器密码"
        TextBox1.Name = "TextBox1"
        TextBox1.SetBounds(12, 36, 236, 22)
        TextBox1.UseSystemPasswordChar = True
        Label2.SetBounds(12, 62, 236, 16)
        Label2.ForeColor = Color.Red
        Button1.Text = "OK"
        Button1.SetBounds(92, 80, 75, 24)
        Button2.Text = "Cancel"
        Button2.SetBounds(173, 80, 75, 24)
        Button2.DialogResult = DialogResult.Cancel
        Controls.AddRange(New Control() {Label1, TextBox1, Label2, Button1, Button2})
        AcceptButton = Button1
        CancelButton = Button2
    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button1.Click
        Dim entered As UShort
        If UShort.TryParse(TextBox1.Text.Trim(), entered) AndAlso entered = ModPassword Then
            DialogResult = DialogResult.OK
        Else
            Label2.Text = "Wrong password / 密码错误"
            TextBox1.Clear()
            TextBox1.Focus()
        End If
    End Sub
End Class
