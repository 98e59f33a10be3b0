' Edits the system-management settings that live in the shared Define.IndataConfig array: the
' module power-up mode at index 142, a numeric controller password at 145, and two ten-character
' device names at 1163 and 1173. ReadValue copies these values into the controls and WriteValue
' copies them back. Load fills the combo box and then reads. EnabledChanged reads or writes
' depending on Define.ReadWriteFlag, and FormClosed always writes. An empty name box shows a grey
' localized placeholder, which WriteValue recognizes and saves as spaces.
Imports System.Windows.Forms.Form

Public Class FrmWW_Configure_system_management
    ''' <summary>
    ''' Set True only at the very end of Load, so the TextBox2/TextBox3 placeholder handlers do
    ''' nothing while the first ReadValue fills the boxes.
    ''' </summary>
    Dim frmLoad As Boolean = False
    Const charSet As String = "0123456789"
    ''' <summary>
    ''' Tracks whether the password is shown in plain text; because it starts False, the first click
    ''' on PictureBox1 takes the visible branch.
    ''' </summary>
    Dim isOpen As Boolean = False

    Private Sub FrmWW_Configure_system_management_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.EnabledChanged
        ' EnabledChanged fires both when the form is enabled and when it is disabled, so the
        ' shared flag alone decides the direction of the copy.
        If Define.ReadWriteFlag Then          '从配置工具文件中读取参数
            ReadValue()
        Else               '将参数写入到配置工具文件
            WriteValue()
        End If
    End Sub

    Private Sub FrmWW_Configure_system_management_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        WriteValue()
    End Sub

    Private Sub FrmWW_Configure_system_management_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' InitValue(1) selects the language: 0 uses the _C list, 2 the _TW list, and any other
        ' value the _E list. The items must exist before ReadValue sets SelectedIndex.
        If Define.InitValue(1) = 0 Then
            ComboBox1.Items.AddRange(ParaSet.ShangDianModule_C)
        Else
            If Define.InitValue(1) = 2 Then
                ComboBox1.Items.AddRange(ParaSet.ShangDianModule_TW)
            Else
                ComboBox1.Items.AddRange(ParaSet.ShangDianModule_E)
            End If
        End If
        ReadValue()
        Linguister()
        frmLoad = True
    End Sub
    Private Sub ReadValue()
        Dim i As Byte
        Dim tempdevice_name1 As String = ""
        Try

            ' If the stored index is outside the item range, this line throws and the catch shows
            ' an error, so none of the fields below get loaded.
            ComboBox1.SelectedIndex = Define.IndataConfig(142)
            ' Pads a stored password to four digits, e.g. "7" becomes "0007"; an empty password
            ' stays empty.
            TextBox1.Text = IIf(Define.TempContrPassword = "", "", Format(Val(Define.TempContrPassword), "0000"))
            CheckBox1.Checked = Define.IFWriteContrPassword
            tempdevice_name1 = "" '控制器描述
            TextBox2.Text = ""
            TextBox3.Text = ""
            ' Each device name is ten consecutive character codes; WriteValue pads unused
            ' positions with 32, and the Trim calls below remove those spaces again.
            For i = 0 To 9
                TextBox2.Text = TextBox2.Text + ChrW(Define.IndataConfig(1163 + i)) '前10个字符为设备名称1
                TextBox3.Text = TextBox3.Text + ChrW(Define.IndataConfig(1173 + i)) '前10个字符为设备名称2
            Next
            TextBox2.Text = Trim(TextBox2.Text)
            TextBox3.Text = Trim(TextBox3.Text)
            ' A blank name is replaced by the grey placeholder text, which the click and focus
            ' handlers below test for.
            If Len(Trim(TextBox2.Text)) = 0 Then      '设备名称1为空
                TextBox2.Text = Common.Info(ParaSet.info_Text.输入控制器描述) ' "输入控制器描述"
                TextBox2.ForeColor = Color.FromArgb(124, 124, 124)
            End If
            If Len(Trim(TextBox3.Text)) = 0 Then      '设备名称2为空
                TextBox3.Text = Common.Info(ParaSet.info_Text.输入控制器描述) ' "输入控制器描述"
                TextBox3.ForeColor = Color.FromArgb(124, 124, 124)
            End If

        Catch E As Exception
            MsgBox(Me.Text + "   " + Common.Info(ParaSet.info_Text.读取配置数据错误))
        End Try
    End Sub
    Public Sub WriteValue()    '参数写入
        Dim i As Byte
        ' A SelectedIndex of -1 (nothing chosen) leaves the stored mode unchanged.
        If ComboBox1.SelectedIndex >= 0 Then Define.IndataConfig(142) = ComboBox1.SelectedIndex
        Define.TempContrPassword = TextBox1.Text
        ' Val turns an empty box into 0, so a cleared password is stored as 0 in slot 145, while
        ' TempContrPassword keeps the raw text.
        Define.IndataConfig(145) = Val(Define.TempContrPassword)
        


        ' The placeholder text is compared in all three languages, so it is never saved as a name,
        ' whatever language is active; in that case the ten slots are all set to spaces.
        If TextBox2.Text = ParaSet.info_Text_C(65) Or TextBox2.Text = ParaSet.info_Text_TW(65) Or TextBox2.Text = ParaSet.info_Text_E(65) Then
            For i = 1 To 10
                Define.IndataConfig(1163 + i - 1) = 32
            Next
        Else
            ' The name is trimmed and then truncated or padded to ten slots, e.g. "AB" gives 65,
            ' 66 followed by eight 32s.
            For i = 1 To 10
                If i <= Trim(TextBox2.Text).Length Then
                    Define.IndataConfig(1163 + i - 1) = AscW(Mid(Trim(TextBox2.Text), i, 1))
                Else
                    Define.IndataConfig(1163 + i - 1) = 32
                End If
            Next

        End If

        If TextBox3.Text = ParaSet.info_Text_C(65) Or TextBox3.Text = ParaSet.info_Text_TW(65) Or TextBox3.Text = ParaSet.info_Text_E(65) Then
            For i = 1 To 10
                Define.IndataConfig(1173 + i - 1) = 32
            Next
        Else
            For i = 1 To 10
                If i <= Trim(TextBox3.Text).Length Then
                    Define.IndataConfig(1173 + i - 1) = AscW(Mid(Trim(TextBox3.Text), i, 1))
                Else
                    Define.IndataConfig(1173 + i - 1) = 32
                End If
            Next
        End If
    End Sub

    Private Sub TextBox1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyUp


    End Sub


    Private Sub textbox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress

        ' Accepts only the digits in charSet and backspace; any other key press is marked handled,
        ' so it never reaches the box.
        If (charSet.IndexOf(e.KeyChar) = -1 And (e.KeyChar.ToString() <> ControlChars.Back)) Or e.KeyChar = "%" Or e.KeyChar = "'" Then
            e.Handled = True
        End If

    End Sub
    Private Sub Linguister()
        ' For InitValue(1) values other than 0, 1 or 2, none of the branches match and the control
        ' captions stay unchanged.
        If Define.InitValue(1) = 0 Then '0代表中文 1代表英文
            Me.GroupBox1.Text = "系统"
            Me.Label1.Text = "模块上电模式"
            Me.CheckBox1.Text = "口令设置"
            Me.Label25.Text = "控制器描述1"
            Me.Label26.Text = "控制器描述2"
        Else
            If Define.InitValue(1) = 2 Then
                Me.GroupBox1.Text = "系統"
                Me.Label1.Text = "模塊上電模式"
                Me.CheckBox1.Text = "口令設置"
                Me.Label25.Text = "控制器描述1"
                Me.Label26.Text = "控制器描述2"
            Else
                If Define.InitValue(1) = 1 Then
                    Me.GroupBox1.Text = "Configure system management"
                    Me.Label1.Text = "Startup in mode"
                    Me.CheckBox1.Text = "Password"
                    Me.Label25.Text = "Device name 1"
                    Me.Label26.Text = "Device name 2"
                End If
            End If
        End If
    End Sub


    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        ' Clamps the value to four digits, e.g. "12345" becomes "9999". Setting Text raises this
        ' event again, but the new value is in range, so the handler does not recurse further.
        If Val(TextBox1.Text) > 9999 Then
            TextBox1.Text = "9999"
        Else
            If Val(TextBox1.Text) < 0 Then
                TextBox1.Text = "0000"
            End If
        End If
    End Sub

    Private Sub TextBox2_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.LostFocus
        If frmLoad = True Then
            ' When the box loses focus while empty, it gets the grey placeholder back.
            If Trim(TextBox2.Text) = "" Or TextBox2.Text = Common.Info(ParaSet.info_Text.输入控制器描述) Then
                TextBox2.Text = Common.Info(ParaSet.info_Text.输入控制器描述) '"输入控制器描述"
                TextBox2.ForeColor = Color.FromArgb(124, 124, 124)
            End If
        End If
    End Sub

    Private Sub TextBox2_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TextBox2.MouseClick
        If frmLoad = True Then
            ' Clicking the box clears the placeholder and switches to black text, so the user can
            ' type a real name.
            If TextBox2.Text = Common.Info(ParaSet.info_Text.输入控制器描述) Then
                TextBox2.Text = ""
                TextBox2.ForeColor = Color.Black
            End If
        End If
    End Sub

    Private Sub TextBox3_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox3.LostFocus
        If frmLoad = True Then
            ' Works the same way as TextBox2_LostFocus, but for the second device name.
            If Trim(TextBox3.Text) = "" Or TextBox3.Text = Common.Info(ParaSet.info_Text.输入控制器描述) Then
                TextBox3.Text = Common.Info(ParaSet.info_Text.输入控制器描述) '"输入控制器描述"
                TextBox3.ForeColor = Color.FromArgb(124, 124, 124)
            End If
        End If
    End Sub

    Private Sub TextBox3_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TextBox3.MouseClick
        If frmLoad = True Then
            ' Works the same way as TextBox2_MouseClick, but for the second device name.
            If TextBox3.Text = Common.Info(ParaSet.info_Text.输入控制器描述) Then
                TextBox3.Text = ""
                TextBox3.ForeColor = Color.Black
            End If
        End If
    End Sub

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        ' Switches between a masked and a plain-text password and swaps the eye icon to match.
        If isOpen = True Then
            isOpen = False
            PictureBox1.Image = My.Resources.Resources.闭眼
            TextBox1.PasswordChar = "*"c
        Else
            isOpen = True
            PictureBox1.Image = My.Resources.Resources.睁眼
            TextBox1.PasswordChar = ""
        End If
    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        ' The flag changes as soon as the box is ticked, not at WriteValue. Because ReadValue sets
        ' CheckBox1.Checked, this handler also runs during loading whenever the stored value
        ' differs from the current state.
        TextBox1.Enabled = CheckBox1.Checked
        Label19.Enabled = CheckBox1.Checked
        PictureBox1.Enabled = CheckBox1.Checked
        If CheckBox1.Checked = True Then
            PictureBox1.BackColor = TextBox1.BackColor
            Define.IFWriteContrPassword = True
        Else
            PictureBox1.BackColor = Me.BackColor
            Define.IFWriteContrPassword = False
        End If

    End Sub

    Private Sub PictureBox1_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.MouseEnter
        ' Hover highlight in a nearly transparent colour (alpha 10); MouseLeave restores the
        ' password box's background.
        PictureBox1.BackColor = Color.FromArgb(10, 249, 207, 148)
    End Sub

    Private Sub PictureBox1_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.MouseLeave
        PictureBox1.BackColor = TextBox1.BackColor
    End Sub
End Class
