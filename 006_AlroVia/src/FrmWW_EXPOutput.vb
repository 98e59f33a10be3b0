''' <summary>
''' A form that edits one block of the shared configuration array Define.IndataConfig, starting at
''' offset 1557, through 32 paired combo boxes plus a master combo, ComboBox41. Load fills every
''' combo's item list from one of three list sets chosen by Define.InitValue(1) and then calls
''' ReadValue. ReadValue copies stored indices into the combos, and WriteValue copies selections
''' back, using the same combo order and the same offsets. Re-enabling the form reads or writes
''' according to Define.ReadWriteFlag, and closing it always writes. ComboBox41's selection decides
''' which of Panel2 and Panel3 can be edited.
''' </summary>
Public Class FrmWW_EXPOutput
    ''' <summary>
    ''' Only the change to enabled does anything. A True flag pulls stored values into the combos,
    ''' and a False flag pushes the combos' selections into the array.
    ''' </summary>
    Private Sub Frm_Out_Relay_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.EnabledChanged
        If Me.Enabled Then
            If Define.ReadWriteFlag = True Then
                ReadValue()
            Else
                WriteValue()
            End If
        End If
    End Sub

    Private Sub Frm_Out_Relay_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Writing on close keeps edits made since the last write in the shared array after the
        ' form is gone.
        WriteValue()
    End Sub
    Private Sub Frm_Out_Relay_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Each pair of entries is one output: indices 0 and 1 are output 1, 2 and 3 are output 2,
        ' and so on up to output 16. The order follows the layout, not the control numbers, and
        ' ReadValue and WriteValue must list the combos in the same order or values land at the
        ' wrong offsets.
        Dim ComboAll(31) As ComboBox
        ComboAll(0) = ComboBox1
        ComboAll(1) = ComboBox2
        ComboAll(2) = ComboBox3
        ComboAll(3) = ComboBox4
        ComboAll(4) = ComboBox5
        ComboAll(5) = ComboBox6
        ComboAll(6) = ComboBox7
        ComboAll(7) = ComboBox8
        ComboAll(8) = ComboBox9

        ComboAll(9) = ComboBox10
        ComboAll(10) = ComboBox11
        ComboAll(11) = ComboBox12
        ComboAll(12) = ComboBox19
        ComboAll(13) = ComboBox20
        ComboAll(14) = ComboBox22
        ComboAll(15) = ComboBox23

        ComboAll(16) = ComboBox15
        ComboAll(17) = ComboBox32
        ComboAll(18) = ComboBox13
        ComboAll(19) = ComboBox14
        ComboAll(20) = ComboBox21
        ComboAll(21) = ComboBox29

        ComboAll(22) = ComboBox18
        ComboAll(23) = ComboBox24
        ComboAll(24) = ComboBox25
        ComboAll(25) = ComboBox28

        ComboAll(26) = ComboBox16
        ComboAll(27) = ComboBox17
        ComboAll(28) = ComboBox26
        ComboAll(29) = ComboBox27

        ComboAll(30) = ComboBox30
        ComboAll(31) = ComboBox31

        ' Values 0 and 2 pick their own list, and any other value falls through to the third list
        ' here. The loop below handles only 0, 1 and 2, so any other value leaves the 32 combos
        ' without items.
        If Define.InitValue(1) = 0 Then
            ComboBox41.Items.AddRange(ParaSet.IKD_C)
        ElseIf Define.InitValue(1) = 2 Then
            ComboBox41.Items.AddRange(ParaSet.IKD_TW)
        Else
            ComboBox41.Items.AddRange(ParaSet.IKD_E)
        End If

        Dim Count As Integer = 0
        For Each MyCombo As ComboBox In ComboAll
            Count += 1
            ' Count is incremented first, so it is 1-based: odd Count is the first combo of a pair
            ' and gets an OutputAv list, and even Count is the second, which gets a ConfigControl
            ' list and a widened dropdown.
            If Count Mod 2 <> 0 Then
                Select Case Define.InitValue(1)
                    Case 0
                        MyCombo.Items.AddRange(ParaSet.OutputAv_C)
                    Case 2
                        MyCombo.Items.AddRange(ParaSet.OutputAv_TW)
                    Case 1
                        MyCombo.Items.AddRange(ParaSet.OutputAv_E)
                End Select
            End If
            If Count Mod 2 = 0 Then
                Select Case Define.InitValue(1)
                    Case 0
                        MyCombo.Items.AddRange(Define.ConfigControl.Output_C)
                    Case 2
                        MyCombo.Items.AddRange(Define.ConfigControl.Output_TW)
                    Case 1
                        MyCombo.Items.AddRange(Define.ConfigControl.Output_E)
                End Select
                Common.SetCombobox_DroplistWidth(MyCombo)
            End If
        Next
        ' Reading happens only after the items exist, because SelectedIndex cannot be set on an
        ' empty list.
        ReadValue()
    End Sub
    Private Sub ReadValue()
        Dim ComboAll(31) As ComboBox
        ComboAll(0) = ComboBox1
        ComboAll(1) = ComboBox2
        ComboAll(2) = ComboBox3
        ComboAll(3) = ComboBox4
        ComboAll(4) = ComboBox5
        ComboAll(5) = ComboBox6
        ComboAll(6) = ComboBox7
        ComboAll(7) = ComboBox8
        ComboAll(8) = ComboBox9

        ComboAll(9) = ComboBox10
        ComboAll(10) = ComboBox11
        ComboAll(11) = ComboBox12
        ComboAll(12) = ComboBox19
        ComboAll(13) = ComboBox20
        ComboAll(14) = ComboBox22
        ComboAll(15) = ComboBox23

        ComboAll(16) = ComboBox15
        ComboAll(17) = ComboBox32
        ComboAll(18) = ComboBox13
        ComboAll(19) = ComboBox14
        ComboAll(20) = ComboBox21
        ComboAll(21) = ComboBox29

        ComboAll(22) = ComboBox18
        ComboAll(23) = ComboBox24
        ComboAll(24) = ComboBox25
        ComboAll(25) = ComboBox28

        ComboAll(26) = ComboBox16
        ComboAll(27) = ComboBox17
        ComboAll(28) = ComboBox26
        ComboAll(29) = ComboBox27

        ComboAll(30) = ComboBox30
        ComboAll(31) = ComboBox31

        Try
            ' The base offset 1557 holds ComboBox41's index itself. Setting it raises
            ' SelectedIndexChanged, so the panels' enabled state follows the stored value.
            ComboBox41.SelectedIndex = Define.IndataConfig(1557)
            Dim Count As Integer = 0
            Dim Count1 As Integer = 0
            Dim Count2 As Integer = 0
            For Each MyCombo As ComboBox In ComboAll
                ' Count1 and Count2 each rise once per pair, so both equal the output number n.
                ' For ComboAll(4) and ComboAll(5), n is 3.
                Count += 1
                If Count Mod 2 <> 0 Then
                    Count1 += 1
                    ' The offset is 1557 plus the value of the Config_EXPOutput member whose name
                    ' is built from n. The two name patterns give each output two separate
                    ' offsets.
                    MyCombo.SelectedIndex = Define.IndataConfig(1557 + CInt([Enum].Parse(GetType(Mod_ComProtocol.Config_EXPOutput), "开关量输出口" & Count1 & "有效类型")))
                End If
                If Count Mod 2 = 0 Then
                    Count2 += 1
                    MyCombo.SelectedIndex = Define.IndataConfig(1557 + CInt([Enum].Parse(GetType(Mod_ComProtocol.Config_EXPOutput), "开关量输出口" & Count2 & "设置")))
                End If
            Next
        Catch ex As Exception
            ' Any failure, such as a name missing from the enum or a stored index past the item
            ' count, stops the loop. Combos already set keep their new values, and the rest keep
            ' their old ones.
            MsgBox(Text & "   " & Common.Info(ParaSet.info_Text.读取配置数据错误))

        End Try
    End Sub

    ''' <summary>
    ''' WriteValue is Public, so code outside the form can also copy the current selections into the
    ''' array.
    ''' </summary>
    Public Sub WriteValue()
        Dim ComboAll(31) As ComboBox
        ComboAll(0) = ComboBox1
        ComboAll(1) = ComboBox2
        ComboAll(2) = ComboBox3
        ComboAll(3) = ComboBox4
        ComboAll(4) = ComboBox5
        ComboAll(5) = ComboBox6
        ComboAll(6) = ComboBox7
        ComboAll(7) = ComboBox8
        ComboAll(8) = ComboBox9

        ComboAll(9) = ComboBox10
        ComboAll(10) = ComboBox11
        ComboAll(11) = ComboBox12
        ComboAll(12) = ComboBox19
        ComboAll(13) = ComboBox20
        ComboAll(14) = ComboBox22
        ComboAll(15) = ComboBox23

        ComboAll(16) = ComboBox15
        ComboAll(17) = ComboBox32
        ComboAll(18) = ComboBox13
        ComboAll(19) = ComboBox14
        ComboAll(20) = ComboBox21
        ComboAll(21) = ComboBox29

        ComboAll(22) = ComboBox18
        ComboAll(23) = ComboBox24
        ComboAll(24) = ComboBox25
        ComboAll(25) = ComboBox28

        ComboAll(26) = ComboBox16
        ComboAll(27) = ComboBox17
        ComboAll(28) = ComboBox26
        ComboAll(29) = ComboBox27

        ComboAll(30) = ComboBox30
        ComboAll(31) = ComboBox31

        ' A combo with no selection (SelectedIndex -1, which CUShort cannot convert) leaves its
        ' stored value as it is.
        If ComboBox41.SelectedIndex >= 0 Then Define.IndataConfig(1557) = CUShort(ComboBox41.SelectedIndex)
        Dim Count As Integer = 0
        Dim Count1 As Integer = 0
        Dim Count2 As Integer = 0
        ' The pairing and offsets match ReadValue. There is no Try here, so a failed enum lookup
        ' throws to whoever called WriteValue.
        For Each MyCombo As ComboBox In ComboAll
            Count += 1
            If Count Mod 2 <> 0 Then
                Count1 += 1
                If MyCombo.SelectedIndex >= 0 Then Define.IndataConfig(1557 + CInt([Enum].Parse(GetType(Mod_ComProtocol.Config_EXPOutput), "开关量输出口" & Count1 & "有效类型"))) = CUShort(MyCombo.SelectedIndex)
            End If
            If Count Mod 2 = 0 Then
                Count2 += 1
                If MyCombo.SelectedIndex >= 0 Then Define.IndataConfig(1557 + CInt([Enum].Parse(GetType(Mod_ComProtocol.Config_EXPOutput), "开关量输出口" & Count2 & "设置"))) = CUShort(MyCombo.SelectedIndex)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Index 0 disables both panels, 1 enables only Panel2, and 2 enables both. Any other index,
    ''' including -1, leaves the panels as they were.
    ''' </summary>
    Private Sub ComboBox41_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox41.SelectedIndexChanged
        If ComboBox41.SelectedIndex = 0 Then
            Panel2.Enabled = False
            Panel3.Enabled = False
        ElseIf ComboBox41.SelectedIndex = 1 Then
            Panel2.Enabled = True
            Panel3.Enabled = False
        ElseIf ComboBox41.SelectedIndex = 2 Then
            Panel2.Enabled = True
            Panel3.Enabled = True
        End If
    End Sub
End Class
