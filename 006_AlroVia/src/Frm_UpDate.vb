''' <summary>
''' Online update (Help → online update sets Click_OnLineUpdate and shows this dialog): asks the
''' update server (setting UpdateServer in AlroVia.exe.config) for the newest version with an HTTP
''' GET and compares it with the program's own version.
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
        Dim server As String = If(Configuration.ConfigurationManager.AppSettings("UpdateServer"), "http://127.0.0.1:8080/")
        Dim newest As Version
        Try
            newest = New Version(New Net.WebClient().DownloadString(server).Trim())
        Catch ex As Net.WebException
            Label1.Text = CommonPrj.SharedFun.GetLanString("无法连接更新服务器。", "無法連接更新伺服器。", "No update server is reachable.")
            Exit Sub
        End Try
        If newest > New Version(Application.ProductVersion) Then
            Label1.Text = CommonPrj.SharedFun.GetLanString("有新版本可用：", "有新版本可用：", "A newer version is available: ") & newest.ToString()
        Else
            Label1.Text = CommonPrj.SharedFun.GetLanString("当前版本已是最新版本。", "當前版本已是最新版本。", "This version is the newest.")
        End If
    End Sub
End Class
