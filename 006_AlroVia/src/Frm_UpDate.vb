''' <summary>
''' Online update (Help → online update sets Click_OnLineUpdate and shows this dialog). No update
''' server can be reached from here, so where the check would ask the server the dialog says so.
''' </summary>
Public Class Frm_UpDate
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label1 As New Label With {.Location = New Point(12, 16), .Size = New Size(300, 40)}
    Friend WithEvents Button1 As New Button With {.Text = "OK", .Location = New Point(237, 64), .DialogResult = DialogResult.OK}

    Public Sub New()
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterScreen
        MaximizeBox = False
        MinimizeBox = False
        ShowInTaskbar = False
        ClientSize = New Size(324, 100)
        Text = SoftwareName
        AcceptButton = Button1
        Controls.AddRange(New Control() {Label1, Button1})
    End Sub

    Private Sub Frm_UpDate_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        If Not Click_OnLineUpdate Then Exit Sub
        Click_OnLineUpdate = False
        Label1.Text = CommonPrj.SharedFun.GetLanString("无法连接更新服务器。", "無法連接更新伺服器。", "No update server is reachable.")
    End Sub
End Class
