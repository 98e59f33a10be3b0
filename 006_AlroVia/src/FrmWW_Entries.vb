''' <summary>
''' The page of each 800/700 tree node that no page of its own binds: one row per entry of the node's
''' block (Blocks), named as Fun_Name_init names it in the current language (by its index where it
''' has no name), with its value from IndataConfig, chosen from the model's list where Choices has
''' one and else a number in the register's range; the ten entries of a label are one text, the
''' Config_string field that the write encodes into them. Like the other pages it reads the values
''' on open and when enabled again after a read, and writes them back to IndataConfig when enabled
''' again before a write or a save and when it closes. On Configure HMI it also offers the start-up
''' picture.
''' </summary>
Public Class FrmWW_Entries
    Inherits System.Windows.Forms.Form

    ''' <summary>The key of the node the page opens for; TreeView1_AfterSelect sets it first.</summary>
    Public Shared NodeKey As String

    ''' <summary>
    ''' Node key → its block as pairs of first and last IndataConfig index, as Fun_Name_init and the
    ''' write's register blocks group them. A parent node shows its first child's block, or all of
    ''' its children's.
    ''' </summary>
    Public Shared ReadOnly Blocks As New Dictionary(Of String, Integer()) From {
        {"Configure application", {504, 623}}, {"Configure inputs/outputs", {504, 623}}, {"Configure discrete inputs", {504, 623}},
        {"Configure discrete outputs", {684, 703}}, {"DC outputs", {684, 703}}, {"Relay outputs", {684, 703}},
        {"Configure logics", {704, 708}}, {"Engine flag 1", {704, 708}}, {"Engine flag 2", {709, 713}}, {"Engine flag 3", {714, 718}},
        {"Engine flag 4", {719, 723}}, {"Engine flag 5", {724, 728}}, {"Engine flag 6", {729, 733}},
        {"Logic flags 1-2", {734, 745}}, {"Logic flags 3-4", {746, 757}}, {"Logic flags 5-6", {758, 769}},
        {"Analog input 4", {418, 460}}, {"Analog input 5", {461, 503}}, {"Displayed units", {1159, 1160}},
        {"Configure external inputs", {1315, 1436}}, {"Configure ext.discrete inputs", {1315, 1436}},
        {"Ext. discrete inputs 1-8", {1317, 1436}}, {"Ext. discrete inputs 9-16", {1437, 1556}},
        {"Configure ext. 1 discrete LEDs", {2471, 2537}}, {"Configure ext. 2 discrete LEDs", {2538, 2604}},
        {"Configure TEST run", {259, 266, 270, 276, 1191, 1254}},
        {"Frequency / voltage", {8, 23}}, {"MainsFrequency", {16, 23}}, {"MainsVoltage", {8, 15}},
        {"GeneratorMonitoring", {86, 113}}, {"GeneratorVoltage", {86, 91, 98, 105}}, {"GeneratorFrequency", {92, 97, 106, 113}},
        {"Power", {125, 134}}, {"Engine", {42, 58}}, {"Loading speed", {42, 42}}, {"speed", {43, 58}}, {"CAN interface", {149, 150}},
        {"Other monitoring", {59, 67}}, {"Battery voltage", {59, 67}},
        {"Configure interfaces", {143, 143, 146, 258, 934, 957}}, {"Configure maintenance", {267, 269, 1255, 1314}},
        {"Configure counters", {}}, {"Switchable parameter sets", {870, 899}},
        {"Alternative set 1", {870, 879}}, {"Alternative set 2", {880, 889}}, {"Alternative set 3", {890, 899}},
        {"Configure language / clock", {144, 144}}, {"Configure HMI", {1161, 1162}}}

    ''' <summary>Each entry shown, with the control that edits it.</summary>
    Friend ReadOnly Editors As New Dictionary(Of Integer, Control)
    Friend WithEvents Button1 As New Button With {.Location = New Point(8, 8), .Width = 200}

    ''' <summary>
    ''' The label whose text the write encodes into the ten entries from i
    ''' (Config_string_Conversion_A), or Nothing.
    ''' </summary>
    Private Shared Function LabelField(ByVal i As Integer) As Reflection.FieldInfo
        Dim name As String = ""
        If i >= 509 AndAlso i < 684 AndAlso (i - 509) Mod 15 = 0 Then name = "开关量输入口" & (i - 509) \ 15 + 1 & "显示字符串"
        If i >= 1322 AndAlso i < 1557 AndAlso (i - 1322) Mod 15 = 0 Then name = "扩展输入口" & (i - 1322) \ 15 + 1 & "显示字符串"
        If i = 1265 OrElse i = 1285 OrElse i = 1305 Then name = "维护" & (i - 1245) \ 20 & "报警显示字符串"
        If i = 451 OrElse i = 494 Then name = "传感器" & (i - 279) \ 43 & "字符串"
        Return GetType(_Config_string).GetField(name)
    End Function

    ''' <summary>
    ''' The model's list for an entry in the current language: the input functions for the function of
    ''' each discrete and extension input, the output functions for that of each discrete output, as
    ''' the printout names them; Nothing for the others.
    ''' </summary>
    Private Shared Function Choices(ByVal i As Integer) As String()
        With ConfigControl
            If (i >= 504 AndAlso i < 684 AndAlso (i - 504) Mod 15 = 0) OrElse (i >= 1317 AndAlso i < 1557 AndAlso (i - 1317) Mod 15 = 0) Then
                Return New String()() {.Input_C, .Input_E, .Input_TW}(CInt(InitValue(1)))
            End If
            If i >= 685 AndAlso i < 704 AndAlso (i - 685) Mod 2 = 0 Then Return New String()() {.Output_C, .Output_E, .Output_TW}(CInt(InitValue(1)))
        End With
        Return Nothing
    End Function

    Private Sub FrmWW_Entries_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Fun_Name_init()
        Dim y As Integer = 8
        If NodeKey = "Configure HMI" Then
            Button1.Text = New String() {"开机画面", "Start-up picture", "開機畫面"}(CInt(InitValue(1)))
            Controls.Add(Button1)
            y = 44
        End If
        Dim block() As Integer = Blocks(NodeKey)
        For r As Integer = 0 To block.Length - 1 Step 2
            For i As Integer = block(r) To block(r + 1)
                Dim list() As String = Choices(i)
                Dim editor As Control = New NumericUpDown With {.Maximum = UShort.MaxValue}
                If list IsNot Nothing Then
                    editor = New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList}
                    CType(editor, ComboBox).Items.AddRange(list)
                ElseIf LabelField(i) IsNot Nothing Then
                    editor = New TextBox
                End If
                editor.SetBounds(400, y, 260, 22)
                Controls.Add(New Label With {.Text = If(String.IsNullOrEmpty(GetName(i)), CStr(i), GetName(i)), .Location = New Point(8, y + 3), .Width = 390})
                Controls.Add(editor)
                Editors.Add(i, editor)
                If TypeOf editor Is TextBox Then i += 9
                y += 28
            Next
        Next
        ReadValue()
    End Sub

    Private Sub FrmWW_Entries_EnabledChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Me.EnabledChanged
        If Enabled Then
            If ReadWriteFlag Then
                ReadValue()
            Else
                WriteValue()
            End If
        End If
    End Sub

    Private Sub FrmWW_Entries_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        WriteValue()
    End Sub

    Private Sub ReadValue()
        For Each entry As KeyValuePair(Of Integer, Control) In Editors
            If TypeOf entry.Value Is ComboBox Then
                ' A value outside the list selects nothing.
                CType(entry.Value, ComboBox).SelectedIndex = If(IndataConfig(entry.Key) < CType(entry.Value, ComboBox).Items.Count, IndataConfig(entry.Key), -1)
            ElseIf TypeOf entry.Value Is TextBox Then
                entry.Value.Text = LabelField(entry.Key).GetValue(Config_string)
            Else
                CType(entry.Value, NumericUpDown).Value = IndataConfig(entry.Key)
            End If
        Next
    End Sub

    Private Sub WriteValue()
        For Each entry As KeyValuePair(Of Integer, Control) In Editors
            If TypeOf entry.Value Is NumericUpDown Then
                IndataConfig(entry.Key) = CType(entry.Value, NumericUpDown).Value
            ElseIf TypeOf entry.Value Is TextBox Then
                ' Config_string is a structure: the field is set on a boxed copy, which is put back.
                Dim labels As ValueType = Config_string
                LabelField(entry.Key).SetValue(labels, entry.Value.Text)
                Config_string = labels
            ElseIf CType(entry.Value, ComboBox).SelectedIndex >= 0 Then
                IndataConfig(entry.Key) = CType(entry.Value, ComboBox).SelectedIndex
            End If
        Next
    End Sub

    ''' <summary>
    ''' Opens the start-up picture of the model in the picture editor; its OK has the next write send
    ''' the picture after the configuration (WriteConfig).
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button1.Click
        CommonPrj.Common.PicData = If(InitValue(0).EndsWith("700"), PicData_X700, PicData_X800)
        If CommonPrj.Common.frm_EditPic.ShowDialog(Me) = DialogResult.OK Then ComCmd.WritePicture = True
    End Sub
End Class
