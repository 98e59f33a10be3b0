' Runs the user-page form: a combo box chooses which of three flow panels is shown, a one-shot
' timer fills the two hidden panels through ReadValue, and three buttons load, save or reset the
' shared 60-element buffer UserPageData before it is pushed into the shown panel. The buffer and
' the selected CurrentRow and CurrentPage live in module UserPageDefine_X400, so other code sees
' the same values. BigConfig ties the generic register block to this device's read command 03 and
' single-write command 06, and decides which indices are skipped on write.
Imports CommonPrj

Partial Public Class Frm_UserPage_X400
    Inherits System.Windows.Forms.Form

    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents FlowLayoutPanel1 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button

    ''' <summary>
    ''' Name makes the node findable by key in the collection, and Tag keeps its Enum_NodeType so
    ''' later handlers can branch on the kind of node.
    ''' </summary>
    Private Sub AddNode(ByRef FNode As TreeNodeCollection, ByVal ImageIndex As Integer, ByVal NodeType As Enum_NodeType, ByVal strName As String, ByVal strText As String)
        Dim tempNode As New TreeNode(strText, ImageIndex, ImageIndex)
        tempNode.Name = strName
        tempNode.Tag = NodeType
        FNode.Add(tempNode)
    End Sub

    ''' <summary>
    ''' Only rows of type StatusRow change: they become plain full-row string rows with a localized
    ''' stop-mode label padded with trailing spaces. Every other row is left untouched.
    ''' </summary>
    Private Sub SetStatusRow(ByRef tempDefineRow As DefineRow_X400)
        If tempDefineRow.NodeType = Enum_NodeType.StatusRow Then
            Select Case Common.Language
                Case Common._Language.Chinese_simplified
                    tempDefineRow.DisplayText = "停机模式              "
                Case Common._Language.Chinese_traditional
                    tempDefineRow.DisplayText = "停機模式              "
                Case Else
                    tempDefineRow.DisplayText = "Stop mode             "
            End Select

            tempDefineRow.NodeType = Enum_NodeType.FullRow_Str
        End If
    End Sub

    ''' <summary>
    ''' Index 0 shows panel 1 and hides the load, save and default buttons; indices 1 and 2 show
    ''' panel 2 or 3 with those buttons. Any other index, such as -1 with nothing selected, leaves
    ''' visibility as it was.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        If ComboBox1.SelectedIndex = 0 Then
            Button1.Visible = False
            Button2.Visible = False
            Button3.Visible = False
            FlowLayoutPanel1.Visible = True
            FlowLayoutPanel2.Visible = False
            FlowLayoutPanel3.Visible = False
        ElseIf ComboBox1.SelectedIndex = 1 Then
            Button1.Visible = True
            Button2.Visible = True
            Button3.Visible = True
            FlowLayoutPanel1.Visible = False
            FlowLayoutPanel2.Visible = True
            FlowLayoutPanel3.Visible = False
        ElseIf ComboBox1.SelectedIndex = 2 Then
            Button1.Visible = True
            Button2.Visible = True
            Button3.Visible = True
            FlowLayoutPanel1.Visible = False
            FlowLayoutPanel2.Visible = False
            FlowLayoutPanel3.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Refreshes only the two panels that are not selected, with False as ReadValue's last
    ''' argument, where the file buttons pass True. The timer then disables itself, so each enable
    ''' gives exactly one refresh.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Select Case ComboBox1.SelectedIndex
            Case 0
                ReadValue(FlowLayoutPanel2, 1, False)
                ReadValue(FlowLayoutPanel3, 2, False)
            Case 1
                ReadValue(FlowLayoutPanel1, 0, False)
                ReadValue(FlowLayoutPanel3, 2, False)
            Case 2
                ReadValue(FlowLayoutPanel1, 0, False)
                ReadValue(FlowLayoutPanel2, 1, False)
        End Select


        Timer1.Enabled = False
    End Sub

    ''' <summary>
    ''' Moving onto the form background, panel, tree or group box hides the edit buttons of the
    ''' current row and page; either may be Nothing when nothing is selected.
    ''' </summary>
    Private Sub Frm_UserPage_HGM6100N_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.MouseEnter, Panel1.MouseEnter, TreeView1.MouseEnter, GroupBox2.MouseEnter
        If Not CurrentRow Is Nothing Then CurrentRow.SetButtonVisible(False)
        If Not CurrentPage Is Nothing Then CurrentPage.SetButtonVisible(False)
    End Sub

    Private Sub Frm_UserPage_HGM6100N_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        ' The Double quotient is rounded to even when assigned to the Integer Left: width 1000 and
        ' panel 301 give 349.5, so Left becomes 350.
        Panel1.Left = (Me.Width - Panel1.Width) / 2
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click

        Common.warnFrmShow = True
        ' An edited picture is written with the next configuration write (Main_BigCycle case 6).
        If Common.frm_EditPic.ShowDialog() = DialogResult.OK Then Common.ComCmd.WritePicture = True
        Common.warnFrmShow = False

    End Sub

    ''' <summary>
    ''' Loads a .upg file into UserPageData and shows it in the selected panel. The buffer is
    ''' cleared first, so a short file leaves the remaining entries at 0.
    ''' </summary>
    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim n_File As Integer
        Dim tmp_Addr As UShort
        Dim tmp_Value As UShort
        Dim FileString As String
        Dim MyOpenFile As New OpenFileDialog()
        Dim tempStr As String


        tempStr = ""
        tmp_Addr = 0
        tmp_Value = 0
        FileString = ""
        Try
            MyOpenFile.Filter = "UPG(*.upg)|*.upg"
            If MyOpenFile.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                tempStr = MyOpenFile.FileName
                n_File = FreeFile()
                FileOpen(n_File, tempStr, OpenMode.Input)
                Array.Clear(UserPageData, 0, UserPageData.Length)

                Do Until EOF(n_File)
                    ' Each value goes through Val, so non-numeric text becomes 0; a number above
                    ' 65535 overflows the UInt16 element and ends in the error message box.
                    Input(n_File, FileString)
                    UserPageData(tmp_Addr) = Val(FileString)

                    tmp_Addr = tmp_Addr + 1
                    ' Stops after 60 values (indices 0 to 59); any extra values in the file are
                    ' ignored.
                    If tmp_Addr >= UserPageData.Length Then Exit Do
                Loop

                ' With index 0 selected the data is loaded but no panel is refreshed.
                If ComboBox1.SelectedIndex = 1 Then
                    ReadValue(FlowLayoutPanel2, 1, True)
                ElseIf ComboBox1.SelectedIndex = 2 Then
                    ReadValue(FlowLayoutPanel3, 2, True)
                End If
            End If

        Catch ex As Exception
            MsgBox(Info(ParaSet_X400.info_Text.打开文件时出错), MsgBoxStyle.Exclamation, Common_X400.Info(ParaSet_X400.info_Text.保存))
        Finally
            FileClose(n_File)
        End Try

    End Sub

    ''' <summary>
    ''' Saves UserPageData as a .upg text file, first copying the selected panel's values into it.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim n_File As Integer
        Dim n_Addr As Integer
        Dim tmp_Value As Integer
        Dim MySaveFile As New SaveFileDialog()


        n_Addr = 0
        tmp_Value = 0
        n_File = 0

        With MySaveFile
            .FileName = ""
            .Filter = "UPG(*.upg)|*.upg"

            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                Try

                    ' A name shorter than 5 characters, or one without the extension, ends
                    ' silently. Mid takes the last four characters: "a.upg" has length 5, so Mid
                    ' starts at 2 and yields ".upg".
                    If Len(.FileName) < 5 Then Exit Sub

                    If LCase(Mid(.FileName, Len(.FileName) - 3, 4)) <> ".upg" Then
                        Exit Sub
                    End If

                    ' With index 0 selected the buffer is written as it stands, without reading
                    ' any panel.
                    Select Case ComboBox1.SelectedIndex
                        Case 1
                            DataToArray(FlowLayoutPanel2)
                        Case 2
                            DataToArray(FlowLayoutPanel3)
                    End Select

                    n_File = FreeFile()
                    FileOpen(n_File, .FileName, OpenMode.Output)

                    ' Writes one decimal value per line, 60 lines in all.
                    For n_Addr = 0 To UserPageData.Length - 1
                        Print(n_File, CStr(UserPageData(n_Addr)) & vbCrLf)
                    Next

                    MsgBox(Info(ParaSet_X400.info_Text.文件保存成功), MsgBoxStyle.Exclamation, Common_X400.Info(ParaSet_X400.info_Text.保存))

                Catch ex As Exception
                    MsgBox(Info(ParaSet_X400.info_Text.错误))
                Finally
                    FileClose(n_File)
                End Try
            End If
        End With
    End Sub

    ''' <summary>
    ''' Resets the buffer to the first 60 defaults of InitValue_Config_3000, which must hold at
    ''' least that many entries or Array.Copy throws. Panels 2 and 3 take the same defaults; index 0
    ''' does nothing.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        If ComboBox1.SelectedIndex = 1 Then
            System.Array.Copy(Initvalue_X400.InitValue_Config_3000, 0, UserPageData, 0, UserPageData.Length)
            ReadValue(FlowLayoutPanel2, 1, True)
        ElseIf ComboBox1.SelectedIndex = 2 Then
            System.Array.Copy(Initvalue_X400.InitValue_Config_3000, 0, UserPageData, 0, UserPageData.Length)
            ReadValue(FlowLayoutPanel3, 2, True)
        End If
    End Sub

    ''' <summary>
    ''' One check box enables both the EditConfig_2 editor and the picture-edit button.
    ''' </summary>
    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged
        EditConfig_2.Enabled = CheckBox2.Checked
        Button4.Enabled = CheckBox2.Checked
    End Sub
End Class


Module ModSub
    ''' <summary>
    ''' Numbers pages from 1 in control order, skipping NewPage entries, which get a blank label:
    ''' Normal, NewPage, Normal gives "1", "", "2". Every control in the panel must be a
    ''' DefinePage_X400, or the loop's cast throws.
    ''' </summary>
    Public Sub SetPageID(ByRef tempFLP As FlowLayoutPanel)
        Dim tempDefinePage As DefinePage_X400
        Dim tempID As Integer
        For Each tempDefinePage In tempFLP.Controls
            If tempDefinePage.PageType <> Enum_PageType.NewPage Then
                tempID = tempID + 1
                tempDefinePage.LblID.Text = tempID
            Else
                tempDefinePage.LblID.Text = ""
            End If
        Next

    End Sub

End Module

Module UserPageDefine_X400
    Public Const PageCount As Integer = 12
    Public CurrentRow As DefineRow_X400
    Public CurrentPage As DefinePage_X400


    ''' <summary>
    ''' Upper bound 59 gives 60 elements; the file load, save and default-reset code all size their
    ''' work from Length.
    ''' </summary>
    Public UserPageData(59) As UInt16
End Module

''' <summary>
''' A block of this part's configuration registers; the generic body is CommonPrj.BigConfigBase,
''' the hooks read and write through this part's ReadWriteData.
''' </summary>
Public Class BigConfig
    Inherits CommonPrj.BigConfigBase

    Public Sub New(ByVal InitValue() As UInt16, ByVal BigConfigAddr As UInt32, ByVal ConfigNum As Int16, ByVal _Name As String)
        MyBase.New(InitValue, BigConfigAddr, ConfigNum, _Name)
    End Sub

    ''' <summary>
    ''' On success returns InData as the call left it; on failure returns Nothing, which callers
    ''' must check.
    ''' </summary>
    Protected Overrides Function ReadRegisters(ByVal addr As UInt32, ByVal count As Integer) As UInt16()
        If ReadWriteData(Common.ModAddr, Enum_Command.读取数据_03, addr, count, 0) Then Return InData
        Return Nothing
    End Function

    ''' <summary>
    ''' Writes go to device address 0, while reads use Common.ModAddr; the Boolean is the call's
    ''' success flag.
    ''' </summary>
    Protected Overrides Function WriteRegister(ByVal addr As UInt16, ByVal value As UInt16) As Boolean
        Return ReadWriteData(0, Enum_Command.写入单个数据_06, addr, value, 0)
    End Function

    Protected Overrides ReadOnly Property WriteFailedText As String
        Get
            ' The localized text shown when a register write fails.
            Return Info(ParaSet_X400.info_Text.写入数据失败)
        End Get
    End Property

    Protected Overrides Function SkipWrite(ByVal index As Integer) As Boolean
        ' Index &H49 of BigConfig_1000 is skipped unless a controller password is to be written
        ' and is not empty.
        If Me Is BigConfig_1000 AndAlso index = &H49 And (IFWriteContrPassword = False Or TempContrPassword = "") Then Return True
        ' Indices 7 and 8 of BigConfig_5000 are never written.
        If Me Is BigConfig_5000 AndAlso (index = 7 Or index = 8) Then Return True
        ' Every other index of every block is written.
        Return False
    End Function
End Class

