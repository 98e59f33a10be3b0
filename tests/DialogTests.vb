Imports System.Windows.Forms

Public Class DialogTests
    ''' <summary>Shows InPW for the controller password pw, types the entry and presses OK, then Cancel if it is still open.</summary>
    Private Function EnterPassword(ByVal pw As UShort, ByVal typed As String) As DialogResult
        Using f As New CommonPrj.InPW
            f.ModPassword = pw
            AddHandler f.Shown, Sub()
                                    f.Controls("TextBox1").Text = typed
                                    CType(f.AcceptButton, Button).PerformClick()
                                    If f.DialogResult = DialogResult.None Then CType(f.CancelButton, Button).PerformClick()
                                End Sub
            Return f.ShowDialog()
        End Using
    End Function

    <Fact>
    Public Sub InPW_accepts_the_controller_password_only()
        Assert.Equal(DialogResult.OK, EnterPassword(1234, "1234"))
        Assert.Equal(DialogResult.Cancel, EnterPassword(1234, "1235"))
    End Sub
End Class
