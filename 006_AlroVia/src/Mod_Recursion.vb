''' <summary>
''' Detects reference loops among the configurable outputs chosen in combo boxes. Check_Item runs
''' when a combo's selection changes; it rejects a choice that points back at its owner or closes a
''' loop, and restores the previous index kept in the combo's Tag. Check_Recur walks the sources
''' each output reads from IndataConfig depth-first. The shared flag_msgbox stops the walk and
''' signals a loop, and flag_combSelectIndexChange mutes the change handler while an index is being
''' restored.
''' </summary>
Module Mod_Recursion
    ''' <summary>
    ''' Check_Recur sets this when it finds a loop, and the end of Check_Item clears it. While it is
    ''' True, both methods return at once.
    ''' </summary>
    Public flag_msgbox As Boolean = False               '递归检测窗口弹出 标志位
    Public flag_combSelectIndexChange As Boolean = True '当代码外部修改时,combox的index时,不执行事件
    ''' <summary>
    ''' Holds 25 offsets, one per Enum_DefineZH value. Each offset is added to 684 to pick the
    ''' IndataConfig entry read as that output's source. For example, value 7 reads IndataConfig(684
    ''' + 51).
    ''' </summary>
    Public Arr_Enum() As Integer = {0, 24, 29, 34, 39, 44, 49, 51, 53, 55, 57, 59, 61, 63, 65, 67, 69, 71, 73, 75, 77, 79, 81, 83, 85}
    Public Enum Enum_DefineZH                           '自定义ZH
        未使用 = 0
        自定义时间段输出1
        自定义时间段输出2
        自定义时间段输出3
        自定义时间段输出4
        自定义时间段输出5
        自定义时间段输出6
        自定义组合输出配置内容1或输出1内容
        自定义组合输出配置内容1或输出2内容
        自定义组合输出配置内容1与输出内容
        自定义组合输出配置内容2或输出1内容
        自定义组合输出配置内容2或输出2内容
        自定义组合输出配置内容2与输出内容
        自定义组合输出配置内容3或输出1内容
        自定义组合输出配置内容3或输出2内容
        自定义组合输出配置内容3与输出内容
        自定义组合输出配置内容4或输出1内容
        自定义组合输出配置内容4或输出2内容
        自定义组合输出配置内容4与输出内容
        自定义组合输出配置内容5或输出1内容
        自定义组合输出配置内容5或输出2内容
        自定义组合输出配置内容5与输出内容
        自定义组合输出配置内容6或输出1内容
        自定义组合输出配置内容6或输出2内容
        自定义组合输出配置内容6与输出内容
    End Enum
    Public Enum Enum_DefineCondition                    ' 自定义条件
        未使用 = 0
        自定义时间段输出1
        自定义时间段输出2
        自定义时间段输出3
        自定义时间段输出4
        自定义时间段输出5
        自定义时间段输出6
        自定义组合输出1
        自定义组合输出2
        自定义组合输出3
        自定义组合输出4
        自定义组合输出5
        自定义组合输出6
    End Enum
    ''' <summary>
    ''' The selected index is compared directly with owner_id, so the combo's item order must match
    ''' Enum_DefineCondition. Only indices 1 to 12 are walked; index 0 is accepted without a check.
    ''' </summary>
    Sub Check_Item(ByRef comb As ComboBox, ByVal owner_id As Enum_DefineCondition)
        If flag_msgbox = True Then
            Exit Sub
        End If
        If flag_combSelectIndexChange = False Then
            Exit Sub
        End If
        If comb.SelectedIndex = owner_id Then
            MsgBox(Info(ParaSet.info_Text.不允许循环调用), MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Info(ParaSet.info_Text.警告))
            ' Clearing the flag before setting SelectedIndex makes the re-entered Check_Item
            ' return at its second guard, so the restore itself is not checked again.
            flag_combSelectIndexChange = False
            comb.SelectedIndex = comb.Tag
            flag_combSelectIndexChange = True
            Exit Sub
        ElseIf comb.SelectedIndex >= 1 And comb.SelectedIndex <= 12 Then
            Dim temp_List_ID_1 As New List(Of Integer)  ' 临时ID列表 储存判断过的ID 用于跳出递归
            Dim temp_List_ID_2 As New List(Of Integer)  ' 临时ID列表 储存判断过的ID 不会清除
            Check_Recur(comb.SelectedIndex, comb, temp_List_ID_1, temp_List_ID_2)
            If flag_msgbox = True Then
                MsgBox(Info(ParaSet.info_Text.不允许循环调用), MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Info(ParaSet.info_Text.警告))
                flag_combSelectIndexChange = False
                comb.SelectedIndex = comb.Tag
                flag_combSelectIndexChange = True
            End If
        End If
        flag_msgbox = False
        ' When a choice was rejected, this stores the restored index, so Tag always holds the last
        ' accepted value to fall back to.
        comb.Tag = comb.SelectedIndex               ' 储存正确的index
    End Sub
    ''' <summary>
    ''' tempList_ID_1 holds the IDs on the current path. tempList_ID_2 collects the IDs this call
    ''' chain added, so the caller knows how many to pop afterwards.
    ''' </summary>
    Sub Check_Recur(ByVal SelectID As Integer, ByRef comb As ComboBox, ByVal tempList_ID_1 As List(Of Integer), ByVal tempList_ID_2 As List(Of Integer))

        If flag_msgbox = True Then                          ' 如果已经触发循环开关则跳出函数
            Exit Sub
        End If
        Dim tempList_1, tempList_2, tempList_3 As List(Of Integer)
        Select Case SelectID
            Case 1 To 6                                     ' 时间段
                tempList_ID_1.Add(SelectID)
                tempList_ID_2.Add(SelectID)
                ' For example, SelectID 2 reads IndataConfig(684 + 29). A source of 0 or above 12
                ' matches no Case, which ends this branch.
                If tempList_ID_1.Contains(IndataConfig(684 + Arr_Enum(SelectID))) = True Then
                    '循环调用 弹出窗体,并恢复上一次挑选的值
                    flag_msgbox = True
                    Exit Sub
                Else
                    Check_Recur(IndataConfig(684 + Arr_Enum(SelectID)), comb, tempList_ID_1, tempList_ID_2)
                End If
            Case 7 To 12
                If tempList_ID_1.Contains(SelectID) = True Then
                    flag_msgbox = True
                    Exit Sub                    ' 弹窗警告
                End If
                tempList_ID_1.Add(SelectID)     ' 如果没有弹窗警告  则加入ID 循环
                tempList_ID_2.Add(SelectID)
                ' Each combination output owns three consecutive slots. SelectID 8 gives
                ' temp_index 10, so its sources come from offsets 57, 59 and 61.
                Dim temp_index As Integer = (SelectID - 7) * 3 + 7
                If tempList_ID_1.Contains(IndataConfig(684 + Arr_Enum(temp_index))) = True Then
                    ' 如果发现重复 警告 
                    flag_msgbox = True
                    Exit Sub
                Else
                    ' 如果没有重复 则进入下一循环
                    tempList_1 = New List(Of Integer)    ' 重置数组
                    ' The fresh list counts exactly what this branch pushed, so RemoveRange pops
                    ' only those IDs and the next sibling sees the path as it was before.
                    Check_Recur(IndataConfig(684 + Arr_Enum(temp_index)), comb, tempList_ID_1, tempList_1)
                    '删除本次函数调用添加的
                    tempList_ID_1.RemoveRange(tempList_ID_1.Count - tempList_1.Count, tempList_1.Count)
                End If
                tempList_2 = New List(Of Integer)   ' 重置数组
                ' The second and third sources are not checked here first; the repeat check inside
                ' the called Check_Recur catches a loop.
                Check_Recur(IndataConfig(684 + Arr_Enum(temp_index + 1)), comb, tempList_ID_1, tempList_2)
                tempList_ID_1.RemoveRange(tempList_ID_1.Count - tempList_2.Count, tempList_2.Count)
                tempList_3 = New List(Of Integer)     ' 重置数组
                Check_Recur(IndataConfig(684 + Arr_Enum(temp_index + 2)), comb, tempList_ID_1, tempList_3)
                tempList_ID_1.RemoveRange(tempList_ID_1.Count - tempList_3.Count, tempList_3.Count)
        End Select
    End Sub
End Module
