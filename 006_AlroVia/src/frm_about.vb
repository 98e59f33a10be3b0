''' <summary>
''' About dialog whose captions and labels are set on load in one of three languages, chosen by
''' InitValue(1): 0 is simplified Chinese, 1 is English and 2 is traditional Chinese. The version
''' comes from CommonPrj.Common.Soft_Version and the build from BuildID. Closing the form by any
''' route sets FrmMain.Enabled back to True.
''' </summary>
Public Class Frm_About

    Private Sub Frm_About_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        FrmMain.Enabled = True
    End Sub

    Private Sub Frm_About_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Any value other than 0, 1 or 2 keeps the texts set in the designer.
        If InitValue(1) = 0 Then
            Me.Text = "关于 Obtanix AlroVia"
            LabelVersion.Text = "版    本：" + CommonPrj.Common.Soft_Version
            lblBuild.Text = "修订版本：" + BuildID
            LabelProductName.Text = "产品名称：Obtanix AlroVia"
            LabelCopyright.Text = "版权保留"
            LabelCompanyName.Text = "公司名称：Obtanix"
            Me.GroupBox1.Text = "关于"
            Me.Button1.Text = "确定"
        ElseIf InitValue(1) = 1 Then
            Me.Text = "About Obtanix AlroVia"
            LabelVersion.Text = String.Format("Version: {0}", CommonPrj.Common.Soft_Version)
            lblBuild.Text = "Build:     " + BuildID
            LabelProductName.Text = "Obtanix AlroVia"
            LabelCopyright.Text = "CopyRight Reserve"
            LabelCompanyName.Text = "Obtanix"
            Me.GroupBox1.Text = "About"
            Me.Button1.Text = "OK"
        ElseIf InitValue(1) = 2 Then
            Me.Text = "關於 Obtanix AlroVia"
            LabelVersion.Text = String.Format("版    本：{0}", CommonPrj.Common.Soft_Version)
            lblBuild.Text = "修訂版本：" + BuildID
            LabelProductName.Text = "產品名稱：Obtanix AlroVia"
            LabelCopyright.Text = "版權保留"
            LabelCompanyName.Text = "公司名稱：Obtanix"
            Me.GroupBox1.Text = "關於"
            Me.Button1.Text = "確定"
        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
        ' Me.Close already raises FormClosing, which enables FrmMain. This line sets the same
        ' value again.
        FrmMain.Enabled = True
    End Sub
End Class
