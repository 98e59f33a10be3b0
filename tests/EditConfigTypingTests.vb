''' <summary>Keys typed into a page editor's number box, as its window gets them from the keyboard.</summary>
Public Class EditConfigTypingTests
    ''' <summary>WM_KEYDOWN, WM_CHAR and WM_KEYUP of one key, through the box's own WndProc.</summary>
    Private Shared Sub TypeKey(ByVal box As Control, ByVal key As Char)
        Dim wndProc As Reflection.MethodInfo = GetType(Control).GetMethod("WndProc", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
        For Each msg As Integer In {&H100, &H102, &H101}
            wndProc.Invoke(box, New Object() {Message.Create(box.Handle, msg, New IntPtr(AscW(key)), IntPtr.Zero)})
        Next
    End Sub

    <Fact>
    Public Sub Single_digit_typed_over_the_shown_value_is_kept()
        Dim page As New Form
        Dim other As New TextBox
        page.Controls.Add(other)
        ' The editor of a page's register, 0-64, showing 0.
        Dim ed As UserControl.EditConfig_ = CommonPrj.PageLayout.NewEdit(page, "", 0, 64)
        ed.CValue = 0
        page.Show()
        Try
            ed.NumericUpDown1.Focus()
            ed.NumericUpDown1.Select(0, ed.NumericUpDown1.Text.Length)
            TypeKey(ed.NumericUpDown1.Controls.OfType(Of TextBox)().First(), "5"c)
            other.Focus()
            Application.DoEvents()
            Assert.Equal(5L, ed.CValue)
        Finally
            page.Close()
        End Try
    End Sub
End Class
