''' <summary>
''' The program's message box behind Common.MyMsgBox: an icon, the message, and OK and Cancel.
''' MyMsgBox sets Text, Label1, PictureBox1 and btn1String, then calls SetSize before ShowDialog.
''' </summary>
Public Class FrmMsgBox
    Inherits System.Windows.Forms.Form

    ''' <summary>Caption of the OK button; empty keeps "OK".</summary>
    Public btn1String As String = ""

    Friend WithEvents PictureBox1 As New PictureBox With {.Location = New Point(12, 16), .Size = New Size(32, 32), .SizeMode = PictureBoxSizeMode.Zoom}
    Friend WithEvents Label1 As New Label With {.Location = New Point(56, 16)}
    Friend WithEvents Button1 As New Button With {.DialogResult = DialogResult.OK}
    Friend WithEvents Button2 As New Button With {.Text = "Cancel", .DialogResult = DialogResult.Cancel}

    Public Sub New()
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterScreen
        MaximizeBox = False
        MinimizeBox = False
        ShowInTaskbar = False
        AcceptButton = Button1
        CancelButton = Button2
        Controls.AddRange(New Control() {PictureBox1, Label1, Button1, Button2})
        SetSize(-1)
    End Sub

    ''' <summary>Lays the box out intWidth pixels wide; -1 gives the default width of 360.</summary>
    Public Sub SetSize(ByVal intWidth As Integer)
        If intWidth = -1 Then intWidth = 360
        ClientSize = New Size(intWidth, 130)
        Label1.Size = New Size(intWidth - 68, 60)
        Button1.Text = If(btn1String = "", "OK", btn1String)
        Button1.Location = New Point(intWidth - 170, 92)
        Button2.Location = New Point(intWidth - 88, 92)
    End Sub
End Class
