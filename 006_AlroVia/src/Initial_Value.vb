Partial Module Initial_Value
    '报警信息
    Public Sub AlarmName(Optional ByVal isGSM As Boolean = False)
        ' Fills Define.GetActionName with one text per index. The texts follow the controller
        ' model in InitValue(0) and the language in InitValue(1): 0 is Simplified Chinese, 2
        ' Traditional Chinese, 1 English. Any other language value matches no branch and leaves
        ' every entry Nothing after the ReDim below. isGSM only changes offsets 0 to 7 of block
        ' 544.
        Dim i As Integer = 0
        ' ReDim without Preserve throws away every earlier text, so each call rebuilds the table
        ' from scratch. Any index the chosen branch does not write stays Nothing. The bound 751
        ' gives 752 slots. The branches fill 45 blocks of 16, indexes 0 to 719, so 720 to 751 are
        ' never written. Room is left for two more blocks (720 and 736). A third would write past
        ' 751 and throw IndexOutOfRangeException unless the bound grows.
        ReDim Define.GetActionName(751)
        ' When True, the variable-input slots of blocks 32, 48, 336 and 352 carry analog input
        ' texts. When False they carry temperature, oil pressure and level texts. False is also
        ' the result for every model not named below.
        Dim blnInt As Boolean = False
        ' There is no Case Else, so any other model keeps blnInt False whatever RealTimeData(171)
        ' holds.
        Select Case Define.InitValue(0)
            ' Only these four model strings pick a threshold. Select Case compares the whole
            ' string, so a model string with any extra characters matches neither case and keeps
            ' blnInt at its declared False.
            Case "easYgen-800", "easYgen-1800"
                ' The test is strict. For this family a reading of 29 gives False and a reading of
                ' exactly 30 gives True.
                If Define.RealTimeData(171) < 30 Then
                    ' A reading of 12, for example, takes this arm. The If blnInt tests in every
                    ' language branch then take their Else arms, which write the temperature, oil
                    ' pressure and level texts into blocks 32, 48, 336 and 352.
                    blnInt = False
                Else
                    ' A reading of 45 takes this arm. Within each branch, offsets 11 and 15 of
                    ' blocks 32 and 336 get the same text in both arms. So blnInt only changes
                    ' offsets 8 to 10 and 12 to 14 of those blocks, plus offsets 0 to 2 of blocks
                    ' 48 and 352.
                    blnInt = True
                End If
            ' Select Case stops at the first matching Case, and the two lists share no model
            ' string, so each model is tested against one threshold only.
            Case "easYgen-700", "easYgen-1700"
                ' This family uses 20 as its threshold instead of 30. A reading of 20 already
                ' gives True; 19 gives False.
                If Define.RealTimeData(171) < 20 Then
                    ' A reading of 19 lands here and keeps the temperature, oil pressure and level
                    ' texts for this family.
                    blnInt = False
                Else
                    ' A reading of 25 gives True for this family but False for the 800 and 1800
                    ' family above, because the two thresholds differ by 10.
                    blnInt = True
                End If


        End Select
        ' Holds the enum member name handed to Enum.Parse. In the Simplified Chinese branch it
        ' often doubles as the stored text.
        Dim tmp As String
        ' The language tests run in the order 0, 2, 1, and only the first match runs. A call
        ' therefore writes at most one language, and blnInt and isGSM only matter inside the
        ' branch that runs.
        If Define.InitValue(1) = 0 Then '中文
            ' Block 0, indexes 0 to 15: common alarm and operating mode texts. This block is
            ' written by absolute index; i is not used until the next block.
            Define.GetActionName(0) = "公共报警"
            Define.GetActionName(1) = "公共停机报警"
            Define.GetActionName(2) = "公共警告报警"
            Define.GetActionName(3) = "公共跳闸停机报警"
            Define.GetActionName(4) = "公共跳闸不停机"
            Define.GetActionName(5) = "公共跳闸停机报警和公共停机报警"
            ' Indexes 6 and 7 get a placeholder text instead of staying Nothing. Indexes 12 to 15
            ' below do the same, so every slot of block 0 holds a string after this branch.
            Define.GetActionName(6) = "保留"
            Define.GetActionName(7) = "保留"
            ' Indexes 8 to 11 hold the four operating modes. The English branch writes them at the
            ' same indexes as test, auto, manual and stop.
            Define.GetActionName(8) = "系统在手动试机模式"
            Define.GetActionName(9) = "系统在自动模式"
            Define.GetActionName(10) = "系统在手动模式"
            Define.GetActionName(11) = "系统在停机模式"
            Define.GetActionName(12) = "保留"
            Define.GetActionName(13) = "保留"
            Define.GetActionName(14) = "保留"
            Define.GetActionName(15) = "保留"

            ' From here on, each block is written as i + 0 to i + 15, and i moves by 16 between
            ' blocks. The index is the block start plus the offset. Here i is 16, so offset 4 is
            ' index 20 and offset 15 is index 31.
            i = 16
            ' Here i is 16, so offset 0 is index 16. Each line writes a different index, so the
            ' sixteen lines of the block could run in any order with the same result.
            Define.GetActionName(i + 0) = "紧急停机报警"
            Define.GetActionName(i + 1) = "超速报警停机"
            Define.GetActionName(i + 2) = "欠速报警停机"
            Define.GetActionName(i + 3) = "速度信号丢失报警"
            Define.GetActionName(i + 4) = "发电过频报警停机"
            Define.GetActionName(i + 5) = "发电欠频停机"
            Define.GetActionName(i + 6) = "发电过压停机"
            Define.GetActionName(i + 7) = "发电欠压停机"
            Define.GetActionName(i + 8) = "起动失败报警"
            Define.GetActionName(i + 9) = "发电过流停机"
            ' Index 26 gets the maintenance 1 text. The same text is also written at indexes 193,
            ' 257, 332, 460 and 496, so looking up an index by its text can find several matches.
            Define.GetActionName(i + 10) = "维护1时间到"
            Define.GetActionName(i + 11) = "ECU报警停机"
            Define.GetActionName(i + 12) = "逆功率报警停机"
            Define.GetActionName(i + 13) = "过功率报警停机"
            ' Offsets 14 and 15 (indexes 30 and 31) close block 16. Nothing writes index 32 until
            ' i grows by 16 below.
            Define.GetActionName(i + 14) = "温度高输入报警停机"
            Define.GetActionName(i + 15) = "油压低输入报警停机"

            ' Block 32, indexes 32 to 47. Offsets 0 to 7 are the same for every model. Offsets 8
            ' to 15 depend on blnInt.
            i = i + 16
            ' Here i is 32, so offset 0 is index 32 and offset 7 is index 39. These eight texts do
            ' not depend on the model.
            Define.GetActionName(i + 0) = "ECU通信失败报警停机"
            Define.GetActionName(i + 1) = "MSC ID错误报警停机"
            Define.GetActionName(i + 2) = "电压总线错误报警停机"
            Define.GetActionName(i + 3) = "发电相序错误报警停机"
            Define.GetActionName(i + 4) = "电压总线相序错误停机"
            Define.GetActionName(i + 5) = "电流不平衡报警停机"
            Define.GetActionName(i + 6) = "接地故障报警停机"
            Define.GetActionName(i + 7) = "失磁故障报警停机"
            ' Both arms fill offsets 8 to 15 of block 32, then advance i by 16 themselves, so i is
            ' 48 after End If either way. If one arm skipped that step, the lines after End If
            ' would overwrite block 32 instead of block 48.
            If blnInt Then
                ' Index 40 (32 + 8) gets the analog input 2 open text in this arm and the
                ' temperature sensor text in the Else arm.
                Define.GetActionName(i + 8) = "模拟输入口2开路"
                Define.GetActionName(i + 9) = "模拟输入口2高"
                Define.GetActionName(i + 10) = "模拟输入口2低"
                ' Offset 11 (index 43) gets the same text in both arms. Changing it in one arm
                ' alone would make that slot depend on blnInt.
                Define.GetActionName(i + 11) = "MSC优先级错误报警停机"
                Define.GetActionName(i + 12) = "模拟输入口3开路"
                Define.GetActionName(i + 13) = "模拟输入口3高"
                Define.GetActionName(i + 14) = "模拟输入口3低"
                Define.GetActionName(i + 15) = "保留"

                ' Block 48 starts inside the arm. Offsets 0 to 3 come from this arm and offsets 4
                ' to 15 from the shared lines after End If.
                i = i + 16
                ' i is now 48, so these four lines write indexes 48 to 51.
                Define.GetActionName(i + 0) = "模拟输入口1开路"
                Define.GetActionName(i + 1) = "模拟输入口1高"
                Define.GetActionName(i + 2) = "模拟输入口1低"
                ' Index 51 gets the reserved text in both arms of this branch, so the model choice
                ' does not affect it.
                Define.GetActionName(i + 3) = "保留"

            Else
                ' Same offsets as the True arm. Index 41 holds the high temperature text here
                ' where the True arm stores the analog input 2 high text.
                Define.GetActionName(i + 8) = "温度传感器开路"
                Define.GetActionName(i + 9) = "温度高报警停机"
                Define.GetActionName(i + 10) = "温度低报警停机"
                Define.GetActionName(i + 11) = "MSC优先级错误报警停机"
                Define.GetActionName(i + 12) = "油压传感器开路"
                Define.GetActionName(i + 13) = "油压高报警停机"
                Define.GetActionName(i + 14) = "油压低报警停机"
                Define.GetActionName(i + 15) = "保留"

                i = i + 16
                ' Index 48 holds the level sensor text in this arm and the analog input 1 open
                ' text in the other.
                Define.GetActionName(i + 0) = "液位传感器开路"
                Define.GetActionName(i + 1) = "液位高报警停机"
                Define.GetActionName(i + 2) = "液位低报警停机"
                Define.GetActionName(i + 3) = "保留"

            End If
            ' Still block 48, shared by both arms: offsets 4 to 15, which are indexes 52 to 63.
            Define.GetActionName(i + 4) = "模拟输入口4开路"
            Define.GetActionName(i + 5) = "模拟输入口4高"
            Define.GetActionName(i + 6) = "模拟输入口4低"
            Define.GetActionName(i + 7) = "保留"
            ' Analog inputs 4 and 5 follow the open, high, low, reserved order at +0 to +3 of a
            ' group of four. For input 5 the open text sits at offset 8, index 48 + 8 = 56.
            Define.GetActionName(i + 8) = "模拟输入口5开路"
            Define.GetActionName(i + 9) = "模拟输入口5高"
            Define.GetActionName(i + 10) = "模拟输入口5低"
            Define.GetActionName(i + 11) = "保留"
            ' Offsets 12 to 14 (indexes 60 to 62) keep the same open, high, low order for
            ' programmable input 3. Offset 15 (index 63) closes block 48 with the reserved text.
            Define.GetActionName(i + 12) = "可编程3开路停机"
            Define.GetActionName(i + 13) = "可编程3高停机"
            Define.GetActionName(i + 14) = "可编程3低停机"
            Define.GetActionName(i + 15) = "保留"

            ' Block 64, indexes 64 to 79, input module 1. Texts run three per sensor (open, high,
            ' low) after two module texts. That makes 2 + 3 × 10 = 32 entries, so sensor 19 spills
            ' from offset 15 here into block 80.
            i = i + 16
            ' Here i is 64. The two module texts take offsets 0 and 1, so sensor n opens at 64 + 2
            ' + 3 × (n − 15). Sensor 18 open is 64 + 2 + 9 = 75, which is offset 11 here.
            Define.GetActionName(i + 0) = "输入模块1通信失败"
            Define.GetActionName(i + 1) = "输入模块1排气温度高"
            Define.GetActionName(i + 2) = "输入模块1传感器15开路"
            Define.GetActionName(i + 3) = "输入模块1传感器15高"
            Define.GetActionName(i + 4) = "输入模块1传感器15低"
            Define.GetActionName(i + 5) = "输入模块1传感器16开路"
            Define.GetActionName(i + 6) = "输入模块1传感器16高"
            Define.GetActionName(i + 7) = "输入模块1传感器16低"
            Define.GetActionName(i + 8) = "输入模块1传感器17开路"
            Define.GetActionName(i + 9) = "输入模块1传感器17高"
            Define.GetActionName(i + 10) = "输入模块1传感器17低"
            Define.GetActionName(i + 11) = "输入模块1传感器18开路"
            Define.GetActionName(i + 12) = "输入模块1传感器18高"
            Define.GetActionName(i + 13) = "输入模块1传感器18低"
            Define.GetActionName(i + 14) = "输入模块1传感器19开路"
            ' Index 79 holds sensor 19 high, and sensor 19 open sits at index 78. The low text
            ' follows in the next block.
            Define.GetActionName(i + 15) = "输入模块1传感器19高"

            ' Block 80, indexes 80 to 95. Sensor 19 low at offset 0 finishes the sensor started at
            ' offset 14 of block 64.
            i = i + 16
            ' The same formula crosses the block edge. Sensor 20 open is 64 + 2 + 15 = 81, offset
            ' 1 of block 80.
            Define.GetActionName(i + 0) = "输入模块1传感器19低"
            Define.GetActionName(i + 1) = "输入模块1传感器20开路"
            Define.GetActionName(i + 2) = "输入模块1传感器20高"
            Define.GetActionName(i + 3) = "输入模块1传感器20低"
            Define.GetActionName(i + 4) = "输入模块1传感器21开路"
            Define.GetActionName(i + 5) = "输入模块1传感器21高"
            Define.GetActionName(i + 6) = "输入模块1传感器21低"
            Define.GetActionName(i + 7) = "输入模块1传感器22开路"
            Define.GetActionName(i + 8) = "输入模块1传感器22高"
            Define.GetActionName(i + 9) = "输入模块1传感器22低"
            Define.GetActionName(i + 10) = "输入模块1传感器23开路"
            Define.GetActionName(i + 11) = "输入模块1传感器23高"
            Define.GetActionName(i + 12) = "输入模块1传感器23低"
            Define.GetActionName(i + 13) = "输入模块1传感器24开路"
            Define.GetActionName(i + 14) = "输入模块1传感器24高"
            ' Sensor 24 low is 64 + 2 + 27 + 2 = 95, the last slot of block 80. Module 1 therefore
            ' fills indexes 64 to 95 without a gap.
            Define.GetActionName(i + 15) = "输入模块1传感器24低"

            ' Block 96 and block 112 repeat the layout of blocks 64 and 80 for input module 2.
            i = i + 16
            ' Here i is 96. Module 2 uses the module 1 layout shifted by 32, so sensor 18 open is
            ' 75 + 32 = 107, offset 11 here.
            Define.GetActionName(i + 0) = "输入模块2通信失败"
            Define.GetActionName(i + 1) = "输入模块2排气温度高"
            Define.GetActionName(i + 2) = "输入模块2传感器15开路"
            Define.GetActionName(i + 3) = "输入模块2传感器15高"
            Define.GetActionName(i + 4) = "输入模块2传感器15低"
            Define.GetActionName(i + 5) = "输入模块2传感器16开路"
            Define.GetActionName(i + 6) = "输入模块2传感器16高"
            Define.GetActionName(i + 7) = "输入模块2传感器16低"
            Define.GetActionName(i + 8) = "输入模块2传感器17开路"
            Define.GetActionName(i + 9) = "输入模块2传感器17高"
            Define.GetActionName(i + 10) = "输入模块2传感器17低"
            Define.GetActionName(i + 11) = "输入模块2传感器18开路"
            Define.GetActionName(i + 12) = "输入模块2传感器18高"
            Define.GetActionName(i + 13) = "输入模块2传感器18低"
            Define.GetActionName(i + 14) = "输入模块2传感器19开路"
            Define.GetActionName(i + 15) = "输入模块2传感器19高"

            ' Here i is 112. Index 127 (offset 15) ends module 2 just before block 128.
            i = i + 16
            Define.GetActionName(i + 0) = "输入模块2传感器19低"
            Define.GetActionName(i + 1) = "输入模块2传感器20开路"
            Define.GetActionName(i + 2) = "输入模块2传感器20高"
            Define.GetActionName(i + 3) = "输入模块2传感器20低"
            Define.GetActionName(i + 4) = "输入模块2传感器21开路"
            Define.GetActionName(i + 5) = "输入模块2传感器21高"
            Define.GetActionName(i + 6) = "输入模块2传感器21低"
            Define.GetActionName(i + 7) = "输入模块2传感器22开路"
            Define.GetActionName(i + 8) = "输入模块2传感器22高"
            Define.GetActionName(i + 9) = "输入模块2传感器22低"
            Define.GetActionName(i + 10) = "输入模块2传感器23开路"
            Define.GetActionName(i + 11) = "输入模块2传感器23高"
            Define.GetActionName(i + 12) = "输入模块2传感器23低"
            Define.GetActionName(i + 13) = "输入模块2传感器24开路"
            Define.GetActionName(i + 14) = "输入模块2传感器24高"
            Define.GetActionName(i + 15) = "输入模块2传感器24低"

            ' Block 128, indexes 128 to 143: input shutdown texts, expansion light board texts and
            ' PLC functions 1 to 4.
            i = i + 16
            ' Here i is 128. If an Enum.Parse in this or any later loop throws, the blocks written
            ' so far keep the new texts. Every later index stays Nothing, because the ReDim at the
            ' top has already cleared the table.
            For j As Integer = 1 To 8
                ' For j = 1 the key is "输入口1停机". In this branch tmp serves as both key and stored
                ' text, so the stored text equals the enum member name.
                tmp = "输入口" & j & "停机"
                ' The offset inside the block is the value of the JianKong9 member named by tmp,
                ' not j itself. Enum.Parse throws ArgumentException when tmp is not a member name.
                ' Renaming a member or changing the text built for tmp therefore fails at run
                ' time, not at compile time.
                Define.GetActionName(i + CType(System.Enum.Parse(GetType(Mod_ComProtocol.JianKong9), tmp), Integer)) = tmp
            Next
            ' These fixed offsets are written after the loop. If a JianKong9 value falls on 8 to
            ' 15, the fixed text here replaces what the loop stored.
            Define.GetActionName(i + 8) = "扩展灯板1通信失败"
            Define.GetActionName(i + 9) = "扩展灯板2通信失败"
            ' Inputs 11 and 12 sit at fixed offsets 10 and 11 (indexes 138 and 139). No enum
            ' lookup is involved, so renaming enum members does not move them.
            Define.GetActionName(i + 10) = "输入口11停机"
            Define.GetActionName(i + 11) = "输入口12停机"
            ' Indexes 140 to 143 start the PLC function numbering at 1, and block 144 continues it
            ' at 5. PLC functions 1 to 20 thus occupy indexes 140 to 159.
            Define.GetActionName(i + 12) = "PLC功能1"
            Define.GetActionName(i + 13) = "PLC功能2"
            Define.GetActionName(i + 14) = "PLC功能3"
            Define.GetActionName(i + 15) = "PLC功能4"

            ' Block 144. VB evaluates j + 5 before &, so j = 0 gives "PLC功能5" and j = 15 gives
            ' "PLC功能20". Together with block 128 this numbers PLC functions 1 to 20 without a gap.
            i = i + 16
            ' Here i is 144, so j = 0 writes index 144 and j = 15 writes index 159. The + 0 in the
            ' index changes nothing.
            For j As Integer = 0 To 15
                Define.GetActionName(i + 0 + j) = "PLC功能" & j + 5
            Next
            ' Block 160. Offsets 0 to 3 are fixed; the rest come from the Jiankong11 values for
            ' switch inputs 1 to 12.
            i = i + 16
            ' Here i is 160. Four fixed texts come first and twelve switch inputs follow, 4 + 12 =
            ' 16 writes. A Jiankong11 value in 4 to 15 fills the rest of the block.
            Define.GetActionName(i + 0) = "维护2时间到"
            Define.GetActionName(i + 1) = "维护3时间到"
            Define.GetActionName(i + 2) = "扩展IKD1通信失败"
            Define.GetActionName(i + 3) = "扩展IKD2通信失败"

            ' The loop runs after the fixed offsets 0 to 3. A Jiankong11 value of 0 to 3 would
            ' replace one of those texts.
            For j As Integer = 1 To 12
                ' For j = 1 the key is "扩展开关输入1" and for j = 10 it is "扩展开关输入10". The number has
                ' no leading zero, so the member names must use that same form.
                tmp = "扩展开关输入" & j
                ' The stored text is rebuilt from j instead of reusing tmp. The two strings are
                ' equal in this branch, so the stored text matches the key.
                Define.GetActionName(i + CType(System.Enum.Parse(GetType(Mod_ComProtocol.Jiankong11), tmp), Integer)) = "扩展开关输入" & j
            Next


            ' Block 176. Switch inputs 13 to 16 take their offsets from Jiankong12. Offsets 4 to
            ' 10 are fixed, and the reserved names complete the block.
            i = i + 16
            ' Here i is 176. Only inputs 13 to 16 go here, because inputs 1 to 12 already went to
            ' block 160 through Jiankong11.
            For j As Integer = 13 To 16
                tmp = "扩展开关输入" & j
                Define.GetActionName(i + CType(System.Enum.Parse(GetType(Mod_ComProtocol.Jiankong12), tmp), Integer)) = "扩展开关输入" & j
            Next
            ' These seven fixed texts fill indexes 180 to 186. With four switch inputs and five
            ' reserved names the block takes 4 + 7 + 5 = 16 writes.
            Define.GetActionName(i + 4) = "输入模块1缸体温差大"
            Define.GetActionName(i + 5) = "输入模块1缸温高"
            Define.GetActionName(i + 6) = "输入模块2缸体温差大"
            Define.GetActionName(i + 7) = "输入模块2缸温高"
            Define.GetActionName(i + 8) = "水位低报警停机"
            Define.GetActionName(i + 9) = "爆震报警停机"
            Define.GetActionName(i + 10) = "燃气泄漏报警停机"
            ' This loop runs last in the block. If a Jiankong12 value for 保留9 to 保留13 equals one
            ' of the offsets 4 to 10, that slot ends up as "保留" instead of the fixed text above.
            ' The five names must still exist in Jiankong12, even though only "保留" is stored.
            For j As Integer = 9 To 13
                ' j = 9 gives the key "保留9" and j = 13 gives "保留13". All five keys are looked up
                ' in Jiankong12, the same enum as the switch inputs 13 to 16.
                tmp = "保留" & j
                Define.GetActionName(i + CType(System.Enum.Parse(GetType(Mod_ComProtocol.Jiankong12), tmp), Integer)) = "保留"
            Next

            ' Block 192, indexes 192 to 207: trip with shutdown. Offsets 0 to 3 are fixed, the
            ' inputs come from Jiankong13, and offsets 12 to 15 are fixed.
            i = i + 16
            ' Here i is 192, the first block of the trip-with-shutdown group. Offset 1 (index 193)
            ' repeats the maintenance 1 text of index 26.
            Define.GetActionName(i + 0) = "过流跳闸停机"
            Define.GetActionName(i + 1) = "维护1时间到"
            Define.GetActionName(i + 2) = "逆功率跳闸停机"
            Define.GetActionName(i + 3) = "过功率跳闸停机"

            ' The fixed texts at 12 to 15 below are written after this loop, so they win if a
            ' Jiankong13 value reaches that range.
            For j As Integer = 1 To 8
                ' For j = 3 the key is "输入口3跳闸停机". It is looked up in Jiankong13 rather than
                ' JianKong9, so the same input number can sit at a different offset in each group.
                tmp = "输入口" & j & "跳闸停机"
                Define.GetActionName(i + CType(System.Enum.Parse(GetType(Mod_ComProtocol.Jiankong13), tmp), Integer)) = tmp
            Next
            ' Indexes 204 to 207 hold the two light board texts and the two IKD texts. Together
            ' with 4 fixed texts and 8 looped inputs this makes 16 writes.
            Define.GetActionName(i + 12) = "扩展灯板1通信失败"
            Define.GetActionName(i + 13) = "扩展灯板2通信失败"
            Define.GetActionName(i + 14) = "扩展IKD1通信失败"
            Define.GetActionName(i + 15) = "扩展IKD2通信失败"


            ' Block 208. Here the numbers come from j + 1, so offsets 0 to 15 hold PLC functions 1
            ' to 16, unlike the j + 5 of block 144.
            i = i + 16
            ' Here i is 208. j = 0 writes "PLC功能1" at index 208, and j = 15 writes "PLC功能16" at
            ' index 223.
            For j As Integer = 0 To 15
                Define.GetActionName(i + 0 + j) = "PLC功能" & j + 1
            Next

            ' Block 224. PLC functions 17 to 20 continue from block 208, and the switch input
            ' offsets come from JianKong15.
            i = i + 16
            ' Here i is 224. The six fixed texts go in first, so a JianKong15 value of 0 to 5
            ' would replace one of them. Ten switch inputs plus six fixed texts make sixteen
            ' writes.
            Define.GetActionName(i + 0) = "PLC功能17"
            Define.GetActionName(i + 1) = "PLC功能18"
            Define.GetActionName(i + 2) = "PLC功能19"
            Define.GetActionName(i + 3) = "PLC功能20"
            Define.GetActionName(i + 4) = "维护2时间到"
            Define.GetActionName(i + 5) = "维护3时间到"
            For j As Integer = 1 To 10
                tmp = "扩展开关输入" & j
                Define.GetActionName(i + CType(System.Enum.Parse(GetType(Mod_ComProtocol.JianKong15), tmp), Integer)) = "扩展开关输入" & j
            Next

            ' Block 240, indexes 240 to 255. Switch inputs 11 to 16 come from Jiankong16; offsets
            ' 6 to 15 are fixed.
            i = i + 16
            ' Here i is 240. This loop writes before the fixed offsets 6 to 15, so those fixed
            ' texts win wherever a Jiankong16 value lands in that range.
            For j As Integer = 11 To 16
                tmp = "扩展开关输入" & j
                Define.GetActionName(i + CType(System.Enum.Parse(GetType(Mod_ComProtocol.Jiankong16), tmp), Integer)) = "扩展开关输入" & j
            Next
            ' Indexes 246 to 255 hold the mains and synchronisation trip texts for this block.
            Define.GetActionName(i + 6) = "市电过频跳闸停机"
            Define.GetActionName(i + 7) = "市电欠频跳闸停机"
            Define.GetActionName(i + 8) = "市电过压跳闸停机"
            Define.GetActionName(i + 9) = "市电欠压跳闸停机"
            Define.GetActionName(i + 10) = "市电频率变化跳闸停机"
            Define.GetActionName(i + 11) = "市电矢量漂移跳闸停机"
            Define.GetActionName(i + 12) = "同步失败跳闸停机"
            Define.GetActionName(i + 13) = "失磁故障跳闸停机"
            Define.GetActionName(i + 14) = "接地故障跳闸停机"
            Define.GetActionName(i + 15) = "电流不平衡跳闸停机"

            ' Block 256 starts the trip-without-shutdown group. Blocks 256 to 304 follow the
            ' offsets of blocks 192 to 240 and use the enums JianKong17, Jiankong19 and
            ' JianKong20.
            i = i + 16
            ' Here i is 256. Offsets 0 to 3 mirror block 192, using the trip-without-shutdown
            ' wording.
            Define.GetActionName(i + 0) = "过流跳闸不停机"
            Define.GetActionName(i + 1) = "维护1时间到"
            Define.GetActionName(i + 2) = "逆功率跳闸不停机"
            Define.GetActionName(i + 3) = "过功率跳闸不停机"

            ' For j = 1 the key is "输入口1跳闸不停机". Its JianKong17 value decides the offset from index
            ' 256.
            For j As Integer = 1 To 8
                tmp = "输入口" & j & "跳闸不停机"
                Define.GetActionName(i + CType(System.Enum.Parse(GetType(Mod_ComProtocol.JianKong17), tmp), Integer)) = tmp
            Next
            ' These lines run after the loop, so they decide indexes 268 to 271 whatever
            ' JianKong17 holds.
            Define.GetActionName(i + 12) = "扩展灯板1通信失败"
            Define.GetActionName(i + 13) = "扩展灯板2通信失败"
            Define.GetActionName(i + 14) = "扩展IKD1通信失败"
            Define.GetActionName(i + 15) = "扩展IKD2通信失败"


            ' Block 272: PLC functions 1 to 16 again, from j + 1.
            i = i + 16
            ' Here i is 272, so this loop writes PLC functions 1 to 16 at indexes 272 to 287.
            For j As Integer = 0 To 15
                Define.GetActionName(i + 0 + j) = "PLC功能" & j + 1
            Next

            ' Block 288: PLC functions 17 to 20, maintenance texts, and switch inputs 1 to 10 from
            ' Jiankong19.
            i = i + 16
            ' Here i is 288. Indexes 288 to 293 are fixed before the Jiankong19 loop, in the same
            ' order as block 224.
            Define.GetActionName(i + 0) = "PLC功能17"
            Define.GetActionName(i + 1) = "PLC功能18"
            Define.GetActionName(i + 2) = "PLC功能19"
            Define.GetActionName(i + 3) = "PLC功能20"
            Define.GetActionName(i + 4) = "维护2时间到"
            Define.GetActionName(i + 5) = "维护3时间到"
            For j As Integer = 1 To 10
                tmp = "扩展开关输入" & j
                ' The stored text equals the key, so this block holds the Simplified switch input
                ' names at the offsets Jiankong19 gives.
                Define.GetActionName(i + CType(System.Enum.Parse(GetType(Mod_ComProtocol.Jiankong19), tmp), Integer)) = "扩展开关输入" & j
            Next

            ' Block 304, indexes 304 to 319. Switch inputs 11 to 16 come from JianKong20; offsets
            ' 6 to 15 are fixed.
            i = i + 16
            ' Here i is 304. The loop writes first and the fixed offsets 6 to 15 follow, as in
            ' block 240.
            For j As Integer = 11 To 16
                tmp = "扩展开关输入" & j
                Define.GetActionName(i + CType(System.Enum.Parse(GetType(Mod_ComProtocol.JianKong20), tmp), Integer)) = "扩展开关输入" & j
            Next
            ' Indexes 310 to 319 hold bus, breaker, capacity and MSC texts here. Block 240 holds
            ' mains protection texts at the same offsets.
            Define.GetActionName(i + 6) = "母排2相序错误"
            Define.GetActionName(i + 7) = "市电输出功率限制"
            Define.GetActionName(i + 8) = "发电容量不足"
            Define.GetActionName(i + 9) = "市电开关失败"
            Define.GetActionName(i + 10) = "发电开关失败"
            Define.GetActionName(i + 11) = "MSC模块少跳闸不停机"
            Define.GetActionName(i + 12) = "失磁故障跳闸不停机"
            Define.GetActionName(i + 13) = "接地故障跳闸不停机"
            Define.GetActionName(i + 14) = "电流不平衡跳闸不停机"
            Define.GetActionName(i + 15) = "同步失败跳闸不停机"


            ' Block 320, indexes 320 to 335, the first warning block.
            i = i + 16
            ' Here i is 320, so offset 0 is index 320 and offset 15 is index 335. Index 332
            ' repeats the maintenance 1 text again.
            Define.GetActionName(i + 0) = "超速警告"
            Define.GetActionName(i + 1) = "欠速警告"
            Define.GetActionName(i + 2) = "速度信号丢失警告"
            Define.GetActionName(i + 3) = "发电过频警告"
            Define.GetActionName(i + 4) = "发电欠频警告"
            Define.GetActionName(i + 5) = "发电过压警告"
            Define.GetActionName(i + 6) = "发电欠压警告"
            Define.GetActionName(i + 7) = "发电过流警告"
            Define.GetActionName(i + 8) = "停机失败警告"
            Define.GetActionName(i + 9) = "充电失败警告"
            Define.GetActionName(i + 10) = "电池过压警告"
            Define.GetActionName(i + 11) = "电池欠压警告"
            Define.GetActionName(i + 12) = "维护1时间到"
            Define.GetActionName(i + 13) = "逆功率警告"
            Define.GetActionName(i + 14) = "过功率警告"
            Define.GetActionName(i + 15) = "ECU警告"

            ' Block 336. Offsets 8 to 15 depend on blnInt as in block 32. Both arms leave i at
            ' 352.
            i = i + 16
            ' Here i is 336. Offsets 0 to 7 (indexes 336 to 343) are the same for every model.
            Define.GetActionName(i + 0) = "发电缺相警告"
            Define.GetActionName(i + 1) = "发电逆相序警告"
            Define.GetActionName(i + 2) = "同步失败警告"
            Define.GetActionName(i + 3) = "电流不平衡警告"
            Define.GetActionName(i + 4) = "接地故障警告"
            Define.GetActionName(i + 5) = "失磁故障警告"
            Define.GetActionName(i + 6) = "市电开关失败警告"
            Define.GetActionName(i + 7) = "发电开关失败警告"
            ' Unlike in block 48, neither arm writes offset 3 of block 352. The shared line after
            ' End If writes it, so it is the same for every model.
            If blnInt Then
                ' Index 344 (336 + 8) gets the analog input 2 open text in this arm and the
                ' temperature sensor text in the Else arm.
                Define.GetActionName(i + 8) = "模拟输入口2开路"
                Define.GetActionName(i + 9) = "模拟输入口2高"
                Define.GetActionName(i + 10) = "模拟输入口2低"
                ' Offsets 11 and 15 (indexes 347 and 351) get the same texts in both arms. So only
                ' offsets 8 to 10 and 12 to 14 of this block follow blnInt.
                Define.GetActionName(i + 11) = "GOV达到限制值"
                Define.GetActionName(i + 12) = "模拟输入口3开路"
                Define.GetActionName(i + 13) = "模拟输入口3高"
                Define.GetActionName(i + 14) = "模拟输入口3低"
                Define.GetActionName(i + 15) = "AVR达到限制值"

                i = i + 16
                ' i is now 352, so these lines write indexes 352 to 354. Offset 3 is left to the
                ' shared line after End If.
                Define.GetActionName(i + 0) = "模拟输入口1开路"
                Define.GetActionName(i + 1) = "模拟输入口1高"
                Define.GetActionName(i + 2) = "模拟输入口1低"

            Else
                ' Index 344 holds the temperature sensor open text in this arm. Index 345 gets the
                ' high temperature warning.
                Define.GetActionName(i + 8) = "温度传感器开路"
                Define.GetActionName(i + 9) = "温度高警告"
                Define.GetActionName(i + 10) = "温度低警告"
                Define.GetActionName(i + 11) = "GOV达到限制值"
                Define.GetActionName(i + 12) = "油压传感器开路"
                Define.GetActionName(i + 13) = "油压高警告"
                Define.GetActionName(i + 14) = "油压低警告"
                Define.GetActionName(i + 15) = "AVR达到限制值"
                i = i + 16
                ' Indexes 352 to 354 hold the level sensor texts in this arm.
                Define.GetActionName(i + 0) = "液位传感器开路"
                Define.GetActionName(i + 1) = "液位高警告"
                Define.GetActionName(i + 2) = "液位低警告"
            End If
            ' Block 352, offset 3, index 355. It is shared by both arms and is written once i
            ' already points at 352.
            Define.GetActionName(i + 3) = "母排容量不足"
            ' Offsets 4 to 15 (indexes 356 to 367) follow block 48's open, high, low, reserved
            ' pattern for analog inputs 4 and 5 and programmable input 3. The wording here carries
            ' no shutdown suffix.
            Define.GetActionName(i + 4) = "模拟输入口4开路"
            Define.GetActionName(i + 5) = "模拟输入口4高"
            Define.GetActionName(i + 6) = "模拟输入口4低"
            Define.GetActionName(i + 7) = "保留"
            Define.GetActionName(i + 8) = "模拟输入口5开路"
            Define.GetActionName(i + 9) = "模拟输入口5高"
            Define.GetActionName(i + 10) = "模拟输入口5低"
            Define.GetActionName(i + 11) = "保留"
            Define.GetActionName(i + 12) = "可编程3开路"
            Define.GetActionName(i + 13) = "可编程3高"
            Define.GetActionName(i + 14) = "可编程3低"
            Define.GetActionName(i + 15) = "保留"

            ' Blocks 368 to 416 repeat the module 1 and module 2 layout of blocks 64 to 112 for
            ' the warning group.
            i = i + 16
            ' Here i is 368. In this group, sensor n of module 1 opens at 368 + 2 + 3 × (n − 15).
            ' Sensor 17 open is 368 + 8 = 376, offset 8 here.
            Define.GetActionName(i + 0) = "输入模块1通信失败"
            Define.GetActionName(i + 1) = "输入模块1排气温度高"
            Define.GetActionName(i + 2) = "输入模块1传感器15开路"
            Define.GetActionName(i + 3) = "输入模块1传感器15高"
            Define.GetActionName(i + 4) = "输入模块1传感器15低"
            Define.GetActionName(i + 5) = "输入模块1传感器16开路"
            Define.GetActionName(i + 6) = "输入模块1传感器16高"
            Define.GetActionName(i + 7) = "输入模块1传感器16低"
            Define.GetActionName(i + 8) = "输入模块1传感器17开路"
            Define.GetActionName(i + 9) = "输入模块1传感器17高"
            Define.GetActionName(i + 10) = "输入模块1传感器17低"
            Define.GetActionName(i + 11) = "输入模块1传感器18开路"
            Define.GetActionName(i + 12) = "输入模块1传感器18高"
            Define.GetActionName(i + 13) = "输入模块1传感器18低"
            Define.GetActionName(i + 14) = "输入模块1传感器19开路"
            Define.GetActionName(i + 15) = "输入模块1传感器19高"

            ' Here i is 384. Index 384 completes sensor 19, whose open and high texts sit at
            ' indexes 382 and 383.
            i = i + 16
            Define.GetActionName(i + 0) = "输入模块1传感器19低"
            Define.GetActionName(i + 1) = "输入模块1传感器20开路"
            Define.GetActionName(i + 2) = "输入模块1传感器20高"
            Define.GetActionName(i + 3) = "输入模块1传感器20低"
            Define.GetActionName(i + 4) = "输入模块1传感器21开路"
            Define.GetActionName(i + 5) = "输入模块1传感器21高"
            Define.GetActionName(i + 6) = "输入模块1传感器21低"
            Define.GetActionName(i + 7) = "输入模块1传感器22开路"
            Define.GetActionName(i + 8) = "输入模块1传感器22高"
            Define.GetActionName(i + 9) = "输入模块1传感器22低"
            Define.GetActionName(i + 10) = "输入模块1传感器23开路"
            Define.GetActionName(i + 11) = "输入模块1传感器23高"
            Define.GetActionName(i + 12) = "输入模块1传感器23低"
            Define.GetActionName(i + 13) = "输入模块1传感器24开路"
            Define.GetActionName(i + 14) = "输入模块1传感器24高"
            Define.GetActionName(i + 15) = "输入模块1传感器24低"

            ' Here i is 400, 32 above block 368. Module 2 sits 32 indexes after module 1, the same
            ' spacing as in blocks 64 to 127.
            i = i + 16
            Define.GetActionName(i + 0) = "输入模块2通信失败"
            Define.GetActionName(i + 1) = "输入模块2排气温度高"
            Define.GetActionName(i + 2) = "输入模块2传感器15开路"
            Define.GetActionName(i + 3) = "输入模块2传感器15高"
            Define.GetActionName(i + 4) = "输入模块2传感器15低"
            Define.GetActionName(i + 5) = "输入模块2传感器16开路"
            Define.GetActionName(i + 6) = "输入模块2传感器16高"
            Define.GetActionName(i + 7) = "输入模块2传感器16低"
            Define.GetActionName(i + 8) = "输入模块2传感器17开路"
            Define.GetActionName(i + 9) = "输入模块2传感器17高"
            Define.GetActionName(i + 10) = "输入模块2传感器17低"
            Define.GetActionName(i + 11) = "输入模块2传感器18开路"
            Define.GetActionName(i + 12) = "输入模块2传感器18高"
            Define.GetActionName(i + 13) = "输入模块2传感器18低"
            Define.GetActionName(i + 14) = "输入模块2传感器19开路"
            Define.GetActionName(i + 15) = "输入模块2传感器19高"

            ' Here i is 416. Index 431 ends module 2 and with it the warning sensor area.
            i = i + 16
            Define.GetActionName(i + 0) = "输入模块2传感器19低"
            Define.GetActionName(i + 1) = "输入模块2传感器20开路"
            Define.GetActionName(i + 2) = "输入模块2传感器20高"
            Define.GetActionName(i + 3) = "输入模块2传感器20低"
            Define.GetActionName(i + 4) = "输入模块2传感器21开路"
            Define.GetActionName(i + 5) = "输入模块2传感器21高"
            Define.GetActionName(i + 6) = "输入模块2传感器21低"
            Define.GetActionName(i + 7) = "输入模块2传感器22开路"
            Define.GetActionName(i + 8) = "输入模块2传感器22高"
            Define.GetActionName(i + 9) = "输入模块2传感器22低"
            Define.GetActionName(i + 10) = "输入模块2传感器23开路"
            Define.GetActionName(i + 11) = "输入模块2传感器23高"
            Define.GetActionName(i + 12) = "输入模块2传感器23低"
            Define.GetActionName(i + 13) = "输入模块2传感器24开路"
            Define.GetActionName(i + 14) = "输入模块2传感器24高"
            Define.GetActionName(i + 15) = "输入模块2传感器24低"


            ' Block 432. Offsets 0 to 2 are fixed; the thirteen switch inputs take their offsets
            ' from JianKong28.
            i = i + 16
            ' Here i is 432. These three fixed texts are written first, so a JianKong28 value of 0
            ' to 2 would replace one of them. 3 fixed plus 13 switch inputs make sixteen.
            Define.GetActionName(i + 0) = "GSM通信失败警告"
            Define.GetActionName(i + 1) = "扩展IKD1通信失败"
            Define.GetActionName(i + 2) = "扩展IKD2通信失败"

            ' Thirteen inputs go here. Inputs 14 to 16 go to block 448 through JianKong29.
            For j As Integer = 1 To 13
                tmp = "扩展开关输入" & j
                Define.GetActionName(i + CType([Enum].Parse(GetType(Mod_ComProtocol.JianKong28), tmp), Integer)) = "扩展开关输入" & j
            Next

            ' Block 448. Switch inputs 14 to 16 come from JianKong29, and offsets 3 to 15 are
            ' fixed after the loop.
            i = i + 16
            For j As Integer = 14 To 16
                tmp = "扩展开关输入" & j
                Define.GetActionName(i + CType([Enum].Parse(GetType(Mod_ComProtocol.JianKong29), tmp), Integer)) = "扩展开关输入" & j
            Next
            ' These lines run after the JianKong29 loop, so indexes 451 to 463 keep these texts
            ' whatever the loop stored there.
            Define.GetActionName(i + 3) = "市电过频警告"
            Define.GetActionName(i + 4) = "市电欠频警告"
            Define.GetActionName(i + 5) = "市电过压警告"
            Define.GetActionName(i + 6) = "市电欠压警告"
            Define.GetActionName(i + 7) = "市电频率变化警告"
            Define.GetActionName(i + 8) = "市电矢量漂移警告"
            Define.GetActionName(i + 9) = "频率误差大警告"
            Define.GetActionName(i + 10) = "MSC模块少警告"
            ' Offsets 11 and 15 (indexes 459 and 463) get numbered reserved texts, unlike the
            ' plain reserved text used in most blocks.
            Define.GetActionName(i + 11) = "保留1"
            Define.GetActionName(i + 12) = "维护1时间到"
            Define.GetActionName(i + 13) = "维护2时间到"
            Define.GetActionName(i + 14) = "维护3时间到"
            Define.GetActionName(i + 15) = "保留2"

            ' Block 464: warning inputs from JianKong30, then fixed offsets 8 to 15 written after
            ' the loop.
            i = i + 16
            ' Here i is 464. For j = 2 the key is "输入口2警告", looked up in JianKong30.
            For j As Integer = 1 To 8
                tmp = "输入口" & j & "警告"
                Define.GetActionName(i + CType(System.Enum.Parse(GetType(Mod_ComProtocol.JianKong30), tmp), Integer)) = tmp
            Next
            ' These run after the loop, so indexes 472 to 479 keep the light board, input 11 and
            ' 12 and PLC 1 to 4 texts.
            Define.GetActionName(i + 8) = "扩展灯板1通信失败"
            Define.GetActionName(i + 9) = "扩展灯板2通信失败"
            Define.GetActionName(i + 10) = "输入口11警告"
            Define.GetActionName(i + 11) = "输入口12警告"
            Define.GetActionName(i + 12) = "PLC功能1"
            Define.GetActionName(i + 13) = "PLC功能2"
            Define.GetActionName(i + 14) = "PLC功能3"
            Define.GetActionName(i + 15) = "PLC功能4"

            ' Block 480: PLC functions 5 to 20, the same j + 5 arithmetic as block 144.
            i = i + 16
            ' Here i is 480. j = 0 writes "PLC功能5" at index 480, and j = 15 writes "PLC功能20" at
            ' index 495.
            For j As Integer = 0 To 15
                Define.GetActionName(i + 0 + j) = "PLC功能" & j + 5
            Next

            ' Block 496. The index i + 4 + j for j = 0 to 11 covers offsets 4 to 15 with PLC
            ' functions 1 to 12. Offset 4 is index 500 and offset 15 is index 511.
            i = i + 16
            ' Here i is 496. Indexes 496 to 499 hold the three maintenance texts and the GSM text
            ' ahead of the PLC range.
            Define.GetActionName(i + 0) = "维护1时间到"
            Define.GetActionName(i + 1) = "维护2时间到"
            Define.GetActionName(i + 2) = "维护3时间到"
            Define.GetActionName(i + 3) = "GSM通信失败"
            For j As Integer = 0 To 11
                Define.GetActionName(i + 4 + j) = "PLC功能" & j + 1
            Next

            ' Block 512 has fixed texts only. PLC functions 13 to 20 continue the numbering of
            ' block 496.
            i = i + 16
            ' Here i is 512. PLC 13 to 20 sit at indexes 512 to 519, completing a fifth full
            ' numbering of PLC 1 to 20. The others sit at 140 to 159, 208 to 227, 272 to 291 and
            ' 476 to 495.
            Define.GetActionName(i + 0) = "PLC功能13"
            Define.GetActionName(i + 1) = "PLC功能14"
            Define.GetActionName(i + 2) = "PLC功能15"
            Define.GetActionName(i + 3) = "PLC功能16"
            Define.GetActionName(i + 4) = "PLC功能17"
            Define.GetActionName(i + 5) = "PLC功能18"
            Define.GetActionName(i + 6) = "PLC功能19"
            Define.GetActionName(i + 7) = "PLC功能20"
            Define.GetActionName(i + 8) = "GSM禁止开机"
            Define.GetActionName(i + 9) = "功率管理模式"
            Define.GetActionName(i + 10) = "选择性配置1"
            Define.GetActionName(i + 11) = "选择性配置2"
            Define.GetActionName(i + 12) = "选择性配置3"
            ' Indexes 525 to 527 hold over current, reverse power and over power with no group
            ' suffix.
            Define.GetActionName(i + 13) = "过电流"
            Define.GetActionName(i + 14) = "逆功率"
            Define.GetActionName(i + 15) = "过功率"

            ' Block 528: indication texts for inputs from JianKong34, then fixed offsets 8 to 15.
            i = i + 16
            ' Here i is 528. For j = 8 the key is "输入口8指示", looked up in JianKong34.
            For j As Integer = 1 To 8
                tmp = "输入口" & j & "指示"
                Define.GetActionName(i + CType(System.Enum.Parse(GetType(Mod_ComProtocol.JianKong34), tmp), Integer)) = tmp
            Next
            ' These run after the JianKong34 loop, so indexes 536 to 543 keep these texts.
            Define.GetActionName(i + 8) = "扩展灯板1通信失败"
            Define.GetActionName(i + 9) = "扩展灯板2通信失败"
            Define.GetActionName(i + 10) = "扩展IKD1通信失败"
            Define.GetActionName(i + 11) = "扩展IKD2通信失败"
            Define.GetActionName(i + 12) = "保留"
            Define.GetActionName(i + 13) = "失磁故障"
            Define.GetActionName(i + 14) = "接地故障"
            Define.GetActionName(i + 15) = "电流不平衡"

            ' Block 544, indexes 544 to 559: all sixteen switch inputs take their offsets from
            ' JianKong35.
            i = i + 16
            ' Here i is 544. j = 16 builds the key "扩展开关输入16". When isGSM is False these sixteen
            ' lookups are the only writes to the block.
            For j As Integer = 1 To 16
                tmp = "扩展开关输入" & j
                Define.GetActionName(i + CType([Enum].Parse(GetType(Mod_ComProtocol.JianKong35), tmp), Integer)) = "扩展开关输入" & j
            Next

            ' This runs after the JianKong35 loop. With isGSM True, offsets 0 to 7 of this block
            ' (indexes 544 to 551) end up holding the GSM status texts whatever the loop stored
            ' there. Offsets 8 to 15 keep the loop texts. With isGSM False the loop texts stay.
            If isGSM Then
                ' Index 544 gets the first GSM text. The eight lines cover indexes 544 to 551.
                Define.GetActionName(i + 0) = "市电正常"
                Define.GetActionName(i + 1) = "市电异常"
                Define.GetActionName(i + 2) = "发电机开机"
                Define.GetActionName(i + 3) = "发电机停机"
                Define.GetActionName(i + 4) = "市电带载"
                Define.GetActionName(i + 5) = "发电带载"
                Define.GetActionName(i + 6) = "系统在自动模式"
                Define.GetActionName(i + 7) = "系统不在自动模式"
            End If

            ' Block 560. Offset 0 is fixed, inputs 1 to 7 come from JianKong36, and offsets 8 to
            ' 15 are reserved.
            i = i + 16
            ' Here i is 560. Offset 0 is written before the loop, so a JianKong36 value of 0 would
            ' replace the emergency input text.
            Define.GetActionName(i + 0) = "紧急输入口状态"
            For j As Integer = 1 To 7
                ' For j = 1 the key is "输入口1状态". If JianKong36 gives 1 to 7, the seven inputs and
                ' the emergency input fill offsets 0 to 7.
                tmp = "输入口" & j & "状态"
                Define.GetActionName(i + CType([Enum].Parse(GetType(Mod_ComProtocol.JianKong36), tmp), Integer)) = tmp
            Next
            ' These run after the loop, so indexes 568 to 575 end up reserved whatever the loop
            ' stored there.
            Define.GetActionName(i + 8) = "保留"
            Define.GetActionName(i + 9) = "保留"
            Define.GetActionName(i + 10) = "保留"
            Define.GetActionName(i + 11) = "保留"
            Define.GetActionName(i + 12) = "保留"
            Define.GetActionName(i + 13) = "保留"
            Define.GetActionName(i + 14) = "保留"
            Define.GetActionName(i + 15) = "保留"

            ' Block 576. Every slot this loop reaches gets "保留"; the parsed names only choose the
            ' offsets. All sixteen names must still exist in JianKong37.
            i = i + 16
            ' Here i is 576. j = 16 builds "扩展输入口16状态", a different key form from the "扩展开关输入"
            ' keys of the switch input blocks.
            For j As Integer = 1 To 16
                tmp = "扩展输入口" & j & "状态"
                Define.GetActionName(i + CType([Enum].Parse(GetType(Mod_ComProtocol.JianKong37), tmp), Integer)) = "保留"
            Next

            ' Block 592. Offsets 0 and 1 are fixed; programmable outputs 1 to 6 come from
            ' JianKong38.
            i = i + 16
            ' Here i is 592. Offsets 0 and 1 are written before the loop, so a JianKong38 value of
            ' 0 or 1 would replace the fuel or start relay text.
            Define.GetActionName(i + 0) = "燃油继电器输出状态"
            Define.GetActionName(i + 1) = "起动继电器输出状态"
            For j As Integer = 1 To 6
                ' For j = 6 the key is "可编程输出口6状态". Two relay texts and six outputs can cover
                ' offsets 0 to 7.
                tmp = "可编程输出口" & j & "状态"
                Define.GetActionName(i + CType([Enum].Parse(GetType(Mod_ComProtocol.JianKong38), tmp), Integer)) = tmp
            Next
            ' These run after the loop, so indexes 600 to 607 end up reserved.
            Define.GetActionName(i + 8) = "保留"
            Define.GetActionName(i + 9) = "保留"
            Define.GetActionName(i + 10) = "保留"
            Define.GetActionName(i + 11) = "保留"
            Define.GetActionName(i + 12) = "保留"
            Define.GetActionName(i + 13) = "保留"
            Define.GetActionName(i + 14) = "保留"
            Define.GetActionName(i + 15) = "保留"

            ' Blocks 608 to 672 each cover two output modules of eight outputs. That is 2 × 8 = 16
            ' names per block, one enum per block (JianKong39 to JianKong43), and each slot stores
            ' "保留".
            i = i + 16
            ' adNum and j only build the member name. The stored text is the same for all sixteen,
            ' so only the offsets taken from JianKong39 matter.
            For adNum As Integer = 1 To 2
                ' Here i is 608. For adNum = 2 and j = 3 the key is "扩展输出模块2输出口3状态". If two
                ' members of JianKong39 share a value, that index is written twice and some other
                ' offset of the block stays Nothing.
                For j As Integer = 1 To 8
                    tmp = "扩展输出模块" & adNum & "输出口" & j & "状态"
                    Define.GetActionName(i + CType([Enum].Parse(GetType(Mod_ComProtocol.JianKong39), tmp), Integer)) = "保留"
                Next
            Next

            ' Here i is 624, and adNum continues at 3. Each block takes the next two module
            ' numbers, and JianKong40 supplies these offsets.
            i = i + 16
            For adNum As Integer = 3 To 4
                For j As Integer = 1 To 8
                    tmp = "扩展输出模块" & adNum & "输出口" & j & "状态"
                    Define.GetActionName(i + CType([Enum].Parse(GetType(Mod_ComProtocol.JianKong40), tmp), Integer)) = "保留"
                Next
            Next

            ' Here i is 640. Modules 5 and 6 take their offsets from JianKong41.
            i = i + 16
            For adNum As Integer = 5 To 6
                For j As Integer = 1 To 8
                    tmp = "扩展输出模块" & adNum & "输出口" & j & "状态"
                    Define.GetActionName(i + CType([Enum].Parse(GetType(Mod_ComProtocol.JianKong41), tmp), Integer)) = "保留"
                Next
            Next

            ' Here i is 656. Modules 7 and 8 take their offsets from JianKong42.
            i = i + 16
            For adNum As Integer = 7 To 8
                For j As Integer = 1 To 8
                    tmp = "扩展输出模块" & adNum & "输出口" & j & "状态"
                    Define.GetActionName(i + CType([Enum].Parse(GetType(Mod_ComProtocol.JianKong42), tmp), Integer)) = "保留"
                Next
            Next

            ' Here i is 672. Modules 9 and 10 take their offsets from JianKong43, and this is the
            ' last output module block.
            i = i + 16
            For adNum As Integer = 9 To 10
                For j As Integer = 1 To 8
                    tmp = "扩展输出模块" & adNum & "输出口" & j & "状态"
                    Define.GetActionName(i + CType([Enum].Parse(GetType(Mod_ComProtocol.JianKong43), tmp), Integer)) = "保留"
                Next
            Next

            ' Block 688. Offsets 0 to 7 are fixed, then the reserved names from JianKong44 take
            ' their offsets.
            i = i + 16
            ' Here i is 688. These fixed texts fill indexes 688 to 695 before the JianKong44
            ' reserved loop runs.
            Define.GetActionName(i + 0) = "市电正常"
            Define.GetActionName(i + 1) = "市电合闸"
            Define.GetActionName(i + 2) = "发电正常"
            Define.GetActionName(i + 3) = "发电合闸"
            Define.GetActionName(i + 4) = "可编程LED1状态"
            Define.GetActionName(i + 5) = "可编程LED2状态"
            Define.GetActionName(i + 6) = "可编程LED3状态"
            Define.GetActionName(i + 7) = "可编程LED4状态"

            ' Runs after offsets 0 to 7. A JianKong44 value below 8 would turn one of those texts
            ' into "保留".
            For j As Integer = 1 To 8
                ' For j = 1 to 8 the keys are "保留1" to "保留8". They are looked up in JianKong44, so
                ' their values are independent of the keys of the same form in Jiankong12 or
                ' JianKong45.
                tmp = "保留" & j
                Define.GetActionName(i + CType([Enum].Parse(GetType(Mod_ComProtocol.JianKong44), tmp), Integer)) = "保留"
            Next

            ' Block 704, indexes 704 to 719, the last block written. Offsets 0 to 6 are fixed,
            ' then 保留1 to 保留9 from JianKong45.
            i = i + 16
            ' Here i is 704. Indexes 704 to 710 hold the seven fixed mains texts.
            Define.GetActionName(i + 0) = "市电异常"
            Define.GetActionName(i + 1) = "市电过压"
            Define.GetActionName(i + 2) = "市电欠压"
            Define.GetActionName(i + 3) = "市电过频"
            Define.GetActionName(i + 4) = "市电欠频"
            Define.GetActionName(i + 5) = "市电缺相"
            Define.GetActionName(i + 6) = "市电逆相序"
            For j As Integer = 1 To 9
                ' Nine reserved keys plus seven fixed texts give sixteen writes. If the JianKong45
                ' values run 7 to 15, index 719 is the last slot written.
                tmp = "保留" & j
                Define.GetActionName(i + CType([Enum].Parse(GetType(Mod_ComProtocol.JianKong45), tmp), Integer)) = "保留"
            Next


        ElseIf Define.InitValue(1) = 2 Then '繁体
            ' The Traditional Chinese branch lays out the same 45 blocks at the same start indexes
            ' and offsets as the Simplified branch. A layout change made in one branch alone
            ' shifts indexes in that language only.
            Define.GetActionName(0) = "公共報警"
            ' Each fixed index here holds the Traditional form of the text the Simplified branch
            ' writes at the same index. Index 1, for example, holds the common shutdown alarm in
            ' both.
            Define.GetActionName(1) = "公共停機報警"
            Define.GetActionName(2) = "公共警告報警"
            Define.GetActionName(3) = "公共跳閘停機報警"
            Define.GetActionName(4) = "公共跳閘不停機"
            Define.GetActionName(5) = "公共跳閘停機報警和公共停機報警"
            Define.GetActionName(6) = "保留"
            Define.GetActionName(7) = "保留"
            Define.GetActionName(8) = "系統在手動試機模式"
            Define.GetActionName(9) = "系統在自動模式"
            Define.GetActionName(10) = "系統在手動模式"
            Define.GetActionName(11) = "系統在停機模式"
            Define.GetActionName(12) = "保留"
            Define.GetActionName(13) = "保留"
            Define.GetActionName(14) = "保留"
            Define.GetActionName(15) = "保留"
            ' i restarts at 16 in this branch. It does not continue from another branch, because
            ' only one branch runs per call.
            i = 16
            ' Here i is 16. These lines match Simplified indexes 16 to 31 line for line.
            Define.GetActionName(i + 0) = "緊急停機報警"
            Define.GetActionName(i + 1) = "超速報警停機"
            Define.GetActionName(i + 2) = "欠速報警停機"
            Define.GetActionName(i + 3) = "速度信號丟失報警"
            Define.GetActionName(i + 4) = "發電過頻報警停機"
            Define.GetActionName(i + 5) = "發電欠頻停機"
            Define.GetActionName(i + 6) = "發電過壓停機"
            Define.GetActionName(i + 7) = "發電欠壓停機"
            Define.GetActionName(i + 8) = "起動失敗報警"
            Define.GetActionName(i + 9) = "發電過流停機"
            Define.GetActionName(i + 10) = "維護1時間到"
            Define.GetActionName(i + 11) = "ECU報警停機"
            Define.GetActionName(i + 12) = "逆功率報警停機"
            Define.GetActionName(i + 13) = "過功率報警停機"
            Define.GetActionName(i + 14) = "溫度高輸入報警停機"
            Define.GetActionName(i + 15) = "油壓低輸入報警停機"
            ' i becomes 32. The eight lines that follow write indexes 32 to 39, the same for every
            ' model.
            i = i + 16
            Define.GetActionName(i + 0) = "ECU通信失敗報警停機"
            Define.GetActionName(i + 1) = "MSC ID錯誤報警停機"
            Define.GetActionName(i + 2) = "電壓總線錯誤報警停機"
            Define.GetActionName(i + 3) = "發電相序錯誤報警停機"
            Define.GetActionName(i + 4) = "電壓總線相序錯誤停機"
            Define.GetActionName(i + 5) = "電流不平衡報警停機"
            Define.GetActionName(i + 6) = "接地故障報警停機"
            Define.GetActionName(i + 7) = "失磁故障報警停機"
            ' As in the Simplified branch, both arms advance i to 48 themselves before the shared
            ' lines below.
            If blnInt Then
                ' Index 40 (32 + 8) gets the analog input 2 open text in this arm, as in the
                ' Simplified branch.
                Define.GetActionName(i + 8) = "模擬輸入口2開路"
                Define.GetActionName(i + 9) = "模擬輸入口2高"
                Define.GetActionName(i + 10) = "模擬輸入口2低"
                Define.GetActionName(i + 11) = "MSC 優先級錯誤報警停機"
                Define.GetActionName(i + 12) = "模擬輸入口3開路"
                Define.GetActionName(i + 13) = "模擬輸入口3高"
                Define.GetActionName(i + 14) = "模擬輸入口3低"
                Define.GetActionName(i + 15) = "保留"
                ' i moves to 48 inside the arm, so the three lines below write indexes 48 to 50.
                i = i + 16
                Define.GetActionName(i + 0) = "模擬輸入口1開路"
                Define.GetActionName(i + 1) = "模擬輸入口1高"
                Define.GetActionName(i + 2) = "模擬輸入口1低"
            Else
                ' Index 40 holds the temperature sensor open text in this arm, and index 41 the
                ' high temperature text.
                Define.GetActionName(i + 8) = "溫度感測器開路"
                Define.GetActionName(i + 9) = "溫度高報警停機"
                Define.GetActionName(i + 10) = "溫度低報警停機"
                Define.GetActionName(i + 11) = "MSC 優先級錯誤報警停機"
                Define.GetActionName(i + 12) = "油壓感測器開路"
                Define.GetActionName(i + 13) = "油壓高報警停機"
                Define.GetActionName(i + 14) = "油壓低報警停機"
                Define.GetActionName(i + 15) = "保留"
                i = i + 16
                Define.GetActionName(i + 0) = "液位感測器開路"
                Define.GetActionName(i + 1) = "液位高報警停機"
                Define.GetActionName(i + 2) = "液位低報警停機"
            End If
            ' Here offset 3 of block 48 (index 51) is written after End If for both arms. The
            ' Simplified branch writes it inside each arm instead.
            Define.GetActionName(i + 3) = "保留"
            ' Indexes 52 to 63 follow the same open, high, low, reserved pattern as the Simplified
            ' block 48.
            Define.GetActionName(i + 4) = "模擬輸入口4開路"
            Define.GetActionName(i + 5) = "模擬輸入口4高"
            Define.GetActionName(i + 6) = "模擬輸入口4低"
            Define.GetActionName(i + 7) = "保留"
            Define.GetActionName(i + 8) = "模擬輸入口5開路"
            Define.GetActionName(i + 9) = "模擬輸入口5高"
            Define.GetActionName(i + 10) = "模擬輸入口5低"
            Define.GetActionName(i + 11) = "保留"
            ' Index 60 holds the programmable input 3 open text. Indexes 61 and 62 add the
            ' shutdown wording.
            Define.GetActionName(i + 12) = "可編程3開路"
            Define.GetActionName(i + 13) = "可編程3高停機"
            Define.GetActionName(i + 14) = "可編程3低停機"
            Define.GetActionName(i + 15) = "保留"

            ' Here i is 64. Module 1 follows the 2 + 3 × (n − 15) offset rule, so sensor 16 open
            ' is index 64 + 5 = 69.
            i = i + 16
            Define.GetActionName(i + 0) = "輸入模塊1通信失敗"
            Define.GetActionName(i + 1) = "輸入模塊1排氣溫度高"
            Define.GetActionName(i + 2) = "輸入模塊1傳感器15開路"
            Define.GetActionName(i + 3) = "輸入模塊1傳感器15高"
            Define.GetActionName(i + 4) = "輸入模塊1傳感器15低"
            Define.GetActionName(i + 5) = "輸入模塊1傳感器16開路"
            Define.GetActionName(i + 6) = "輸入模塊1傳感器16高"
            Define.GetActionName(i + 7) = "輸入模塊1傳感器16低"
            Define.GetActionName(i + 8) = "輸入模塊1傳感器17開路"
            Define.GetActionName(i + 9) = "輸入模塊1傳感器17高"
            Define.GetActionName(i + 10) = "輸入模塊1傳感器17低"
            Define.GetActionName(i + 11) = "輸入模塊1傳感器18開路"
            Define.GetActionName(i + 12) = "輸入模塊1傳感器18高"
            Define.GetActionName(i + 13) = "輸入模塊1傳感器18低"
            Define.GetActionName(i + 14) = "輸入模塊1傳感器19開路"
            Define.GetActionName(i + 15) = "輸入模塊1傳感器19高"
            ' Here i is 80. Index 80 completes sensor 19, whose open and high texts sit at indexes
            ' 78 and 79.
            i = i + 16
            Define.GetActionName(i + 0) = "輸入模塊1傳感器19低"
            Define.GetActionName(i + 1) = "輸入模塊1傳感器20開路"
            Define.GetActionName(i + 2) = "輸入模塊1傳感器20高"
            Define.GetActionName(i + 3) = "輸入模塊1傳感器20低"
            Define.GetActionName(i + 4) = "輸入模塊1傳感器21開路"
            Define.GetActionName(i + 5) = "輸入模塊1傳感器21高"
            Define.GetActionName(i + 6) = "輸入模塊1傳感器21低"
            Define.GetActionName(i + 7) = "輸入模塊1傳感器22開路"
            Define.GetActionName(i + 8) = "輸入模塊1傳感器22高"
            Define.GetActionName(i + 9) = "輸入模塊1傳感器22低"
            Define.GetActionName(i + 10) = "輸入模塊1傳感器23開路"
            Define.GetActionName(i + 11) = "輸入模塊1傳感器23高"
            Define.GetActionName(i + 12) = "輸入模塊1傳感器23低"
            Define.GetActionName(i + 13) = "輸入模塊1傳感器24開路"
            Define.GetActionName(i + 14) = "輸入模塊1傳感器24高"
            Define.GetActionName(i + 15) = "輸入模塊1傳感器24低"

            ' Here i is 96. Module 2 sits 32 indexes after module 1.
            i = i + 16
            Define.GetActionName(i + 0) = "輸入模塊2通信失敗"
            Define.GetActionName(i + 1) = "輸入模塊2排氣溫度高"
            Define.GetActionName(i + 2) = "輸入模塊2傳感器15開路"
            Define.GetActionName(i + 3) = "輸入模塊2傳感器15高"
            Define.GetActionName(i + 4) = "輸入模塊2傳感器15低"
            Define.GetActionName(i + 5) = "輸入模塊2傳感器16開路"
            Define.GetActionName(i + 6) = "輸入模塊2傳感器16高"
            Define.GetActionName(i + 7) = "輸入模塊2傳感器16低"
            Define.GetActionName(i + 8) = "輸入模塊2傳感器17開路"
            Define.GetActionName(i + 9) = "輸入模塊2傳感器17高"
            Define.GetActionName(i + 10) = "輸入模塊2傳感器17低"
            Define.GetActionName(i + 11) = "輸入模塊2傳感器18開路"
            Define.GetActionName(i + 12) = "輸入模塊2傳感器18高"
            Define.GetActionName(i + 13) = "輸入模塊2傳感器18低"
            Define.GetActionName(i + 14) = "輸入模塊2傳感器19開路"
            Define.GetActionName(i + 15) = "輸入模塊2傳感器19高"
            ' Here i is 112. Index 127 closes the module 2 area.
            i = i + 16
            Define.GetActionName(i + 0) = "輸入模塊2傳感器19低"
            Define.GetActionName(i + 1) = "輸入模塊2傳感器20開路"
            Define.GetActionName(i + 2) = "輸入模塊2傳感器20高"
            Define.GetActionName(i + 3) = "輸入模塊2傳感器20低"
            Define.GetActionName(i + 4) = "輸入模塊2傳感器21開路"
            Define.GetActionName(i + 5) = "輸入模塊2傳感器21高"
            Define.GetActionName(i + 6) = "輸入模塊2傳感器21低"
            Define.GetActionName(i + 7) = "輸入模塊2傳感器22開路"
            Define.GetActionName(i + 8) = "輸入模塊2傳感器22高"
            Define.GetActionName(i + 9) = "輸入模塊2傳感器22低"
            Define.GetActionName(i + 10) = "輸入模塊2傳感器23開路"
            Define.GetActionName(i + 11) = "輸入模塊2傳感器23高"
            Define.GetActionName(i + 12) = "輸入模塊2傳感器23低"
            Define.GetActionName(i + 13) = "輸入模塊2傳感器24開路"
            Define.GetActionName(i + 14) = "輸入模塊2傳感器24高"
            Define.GetActionName(i + 15) = "輸入模塊2傳感器24低"
            ' Block 128 of the Traditional branch, same offsets as the Simplified block 128.
            i = i + 16
            ' Here i is 128. For j = 5 the Simplified key "输入口5停机" gives the offset, and the
            ' Traditional text for input 5 is stored there.
            For j As Integer = 1 To 8
                ' The lookup key stays in Simplified Chinese because it has to match the JianKong9
                ' member names; only the stored text is Traditional. Building tmp from the
                ' Traditional text would make Enum.Parse throw ArgumentException.
                tmp = "输入口" & j & "停机"
                Define.GetActionName(i + CType(System.Enum.Parse(GetType(Mod_ComProtocol.JianKong9), tmp), Integer)) = "輸入口" & j & "停機"
            Next
            ' These run after the loop, so indexes 136 to 143 keep these texts.
            Define.GetActionName(i + 8) = "擴展燈板1通信失敗"
            Define.GetActionName(i + 9) = "擴展燈板2通信失敗"
            Define.GetActionName(i + 10) = "輸入口11停機"
            Define.GetActionName(i + 11) = "輸入口12停機"
            Define.GetActionName(i + 12) = "PLC功能1"
            Define.GetActionName(i + 13) = "PLC功能2"
            Define.GetActionName(i + 14) = "PLC功能3"
            Define.GetActionName(i + 15) = "PLC功能4"
            ' Here i is 144. PLC functions 5 to 20 follow with the same j + 5 arithmetic as the
            ' Simplified block.
            i = i + 16
            For j As Integer = 0 To 15
                Define.GetActionName(i + 0 + j) = "PLC功能" & j + 5
            Next

            ' Here i is 160. Four fixed texts go first, then twelve switch inputs from Jiankong11.
            i = i + 16
            Define.GetActionName(i + 0) = "維護2時間到"
            Define.GetActionName(i + 1) = "維護3時間到"
            Define.GetActionName(i + 2) = "擴展IKD1通信失敗"
            Define.GetActionName(i + 3) = "擴展IKD2通信失敗"
            For j As Integer = 1 To 12
                ' Key in Simplified Chinese to match the Jiankong11 member names, stored text in
                ' Traditional Chinese.
                tmp = "扩展开关输入" & j
                Define.GetActionName(i + CType(System.Enum.Parse(GetType(Mod_ComProtocol.Jiankong11), tmp), Integer)) = "擴展開關輸入" & j
            Next

            ' Here i is 176. Inputs 13 to 16 use Jiankong12 with Simplified keys.
            i = i + 16
            For j As Integer = 13 To 16
                tmp = "扩展开关输入" & j
                Define.GetActionName(i + CType(System.Enum.Parse(GetType(Mod_ComProtocol.Jiankong12), tmp), Integer)) = "擴展開關輸入" & j
            Next
            ' Seven fixed texts at offsets 4 to 10, indexes 180 to 186.
            Define.GetActionName(i + 4) = "輸入模塊1缸體溫差大"
            Define.GetActionName(i + 5) = "輸入模塊1缸溫高"
            Define.GetActionName(i + 6) = "輸入模塊2缸體溫差大"
            Define.GetActionName(i + 7) = "輸入模塊2缸溫高"
            Define.GetActionName(i + 8) = "水位低報警停機"
            Define.GetActionName(i + 9) = "爆震報警停機"
            Define.GetActionName(i + 10) = "燃氣泄漏報警停機"
            ' The reserved loop again runs after the fixed offsets 4 to 10. The Simplified names
            ' 保留9 to 保留13 stay as keys.
            For j As Integer = 9 To 13
                tmp = "保留" & j
                Define.GetActionName(i + CType(System.Enum.Parse(GetType(Mod_ComProtocol.Jiankong12), tmp), Integer)) = "保留"
            Next

            ' Here i is 192. Offsets 0 to 3 are fixed before the Jiankong13 loop.
            i = i + 16
            Define.GetActionName(i + 0) = "過流跳閘停機"
            Define.GetActionName(i + 1) = "維護1時間到"
            Define.GetActionName(i + 2) = "逆功率跳閘停機"
            Define.GetActionName(i + 3) = "過功率跳閘停機"
            ' For j = 2 the Simplified key is "输入口2跳闸停机". The stored text carries the Traditional
            ' characters for the same input.
            For j As Integer = 1 To 8
                tmp = "输入口" & j & "跳闸停机"
                Define.GetActionName(i + CType(System.Enum.Parse(GetType(Mod_ComProtocol.Jiankong13), tmp), Integer)) = "輸入口" & j & "跳閘停機"
            Next
            ' These run after the loop, so indexes 204 to 207 keep these texts.
            Define.GetActionName(i + 12) = "擴展燈板1通信失敗"
            Define.GetActionName(i + 13) = "擴展燈板2通信失敗"
            Define.GetActionName(i + 14) = "擴展IKD1通信失敗"
            Define.GetActionName(i + 15) = "擴展IKD2通信失敗"

            ' Here i is 208. Indexes 208 to 223 get PLC functions 1 to 16.
            i = i + 16
            For j As Integer = 0 To 15
                Define.GetActionName(i + 0 + j) = "PLC功能" & j + 1
            Next

            ' Here i is 224. Fixed offsets 0 to 5 come first, then ten switch inputs from
            ' JianKong15.
            i = i + 16
            Define.GetActionName(i + 0) = "PLC功能17"
            Define.GetActionName(i + 1) = "PLC功能18"
            Define.GetActionName(i + 2) = "PLC功能19"
            Define.GetActionName(i + 3) = "PLC功能20"
            Define.GetActionName(i + 4) = "維護2時間到"
            Define.GetActionName(i + 5) = "維護3時間到"
            For j As Integer = 1 To 10
                tmp = "扩展开关输入" & j
                Define.GetActionName(i + CType(System.Enum.Parse(GetType(Mod_ComProtocol.JianKong15), tmp), Integer)) = "擴展開關輸入" & j
            Next

            ' Here i is 240. The loop runs first, and the fixed offsets 6 to 15 (indexes 246 to
            ' 255) follow.
            i = i + 16
            For j As Integer = 11 To 16
                tmp = "扩展开关输入" & j
                Define.GetActionName(i + CType(System.Enum.Parse(GetType(Mod_ComProtocol.Jiankong16), tmp), Integer)) = "擴展開關輸入" & j
            Next
            Define.GetActionName(i + 6) = "市電過頻跳閘停機"
            Define.GetActionName(i + 7) = "市電欠頻跳閘停機"
            Define.GetActionName(i + 8) = "市電過壓跳閘停機"
            Define.GetActionName(i + 9) = "市電欠壓跳閘停機"
            Define.GetActionName(i + 10) = "市電頻率變化跳閘停機"
            Define.GetActionName(i + 11) = "市電矢量漂移跳閘停機"
            Define.GetActionName(i + 12) = "同步失敗跳閘停機"
            Define.GetActionName(i + 13) = "失磁故障跳閘停機"
            Define.GetActionName(i + 14) = "接地故障跳閘停機"
            Define.GetActionName(i + 15) = "電流不平衡跳閘停機"

            ' i becomes 256. The four fixed lines below write indexes 257, 258 and 259, then 256.
            i = i + 16
            ' Offsets 1 to 3 are written before offset 0 here. The order does not matter, because
            ' each line writes a different index.
            Define.GetActionName(i + 1) = "維護1時間到"
            Define.GetActionName(i + 2) = "逆功率"
            Define.GetActionName(i + 3) = "過功率"
            Define.GetActionName(i + 0) = "過流跳閘不停機"
            ' Keys end in the Simplified "跳闸不停机" and are looked up in JianKong17.
            For j As Integer = 1 To 8
                tmp = "输入口" & j & "跳闸不停机"
                Define.GetActionName(i + CType(System.Enum.Parse(GetType(Mod_ComProtocol.JianKong17), tmp), Integer)) = "輸入口" & j & "跳閘不停機"
            Next
            ' These run after the loop, so indexes 268 to 271 keep these texts.
            Define.GetActionName(i + 12) = "擴展燈板1通信失敗"
            Define.GetActionName(i + 13) = "擴展燈板2通信失敗"
            Define.GetActionName(i + 14) = "擴展IKD1通信失敗"
            Define.GetActionName(i + 15) = "擴展IKD2通信失敗"

            ' Here i is 272, and PLC functions 1 to 16 repeat at indexes 272 to 287.
            i = i + 16
            For j As Integer = 0 To 15
                Define.GetActionName(i + 0 + j) = "PLC功能" & j + 1
            Next

            ' Here i is 288. The fixed-then-loop order matches block 224, using Jiankong19.
            i = i + 16
            Define.GetActionName(i + 0) = "PLC功能17"
            Define.GetActionName(i + 1) = "PLC功能18"
            Define.GetActionName(i + 2) = "PLC功能19"
            Define.GetActionName(i + 3) = "PLC功能20"
            Define.GetActionName(i + 4) = "維護2時間到"
            Define.GetActionName(i + 5) = "維護3時間到"
            For j As Integer = 1 To 10
                tmp = "扩展开关输入" & j
                Define.GetActionName(i + CType(System.Enum.Parse(GetType(Mod_ComProtocol.Jiankong19), tmp), Integer)) = "擴展開關輸入" & j
            Next

            ' Here i is 304. The loop runs first, and the fixed offsets 6 to 15 (indexes 310 to
            ' 319) follow.
            i = i + 16
            For j As Integer = 11 To 16
                tmp = "扩展开关输入" & j
                Define.GetActionName(i + CType(System.Enum.Parse(GetType(Mod_ComProtocol.JianKong20), tmp), Integer)) = "擴展開關輸入" & j
            Next
            Define.GetActionName(i + 6) = "母排2相序錯誤"
            Define.GetActionName(i + 7) = "市電輸出功率限制"
            Define.GetActionName(i + 8) = "發電容量不足"
            Define.GetActionName(i + 9) = "市電開關失敗"
            Define.GetActionName(i + 10) = "發電開關失敗"
            Define.GetActionName(i + 11) = "MSC模塊少跳閘不停機"
            Define.GetActionName(i + 12) = "失磁故障跳閘不停機"
            Define.GetActionName(i + 13) = "接地故障跳閘不停機"
            Define.GetActionName(i + 14) = "電流不平衡跳閘不停機"
            Define.GetActionName(i + 15) = "同步失敗跳閘不停機"

            ' Block 320, the first warning block of this branch.
            i = i + 16
            Define.GetActionName(i + 0) = "超速警告"
            Define.GetActionName(i + 1) = "欠速警告"
            Define.GetActionName(i + 2) = "速度信號丟失"
            Define.GetActionName(i + 3) = "發電過頻警告"
            Define.GetActionName(i + 4) = "發電欠頻警告"
            Define.GetActionName(i + 5) = "發電過壓警告"
            Define.GetActionName(i + 6) = "發電欠壓警告"
            Define.GetActionName(i + 7) = "發電過流警告"
            Define.GetActionName(i + 8) = "停機失敗警告"
            Define.GetActionName(i + 9) = "充電失敗警告"
            Define.GetActionName(i + 10) = "電池過壓警告"
            Define.GetActionName(i + 11) = "電池欠壓警告"
            Define.GetActionName(i + 12) = "維護1時間到"
            Define.GetActionName(i + 13) = "逆功率警告"
            Define.GetActionName(i + 14) = "過功率警告"
            Define.GetActionName(i + 15) = "ECU警告"

            ' Here i is 336. Offsets 0 to 7 are the same for every model.
            i = i + 16
            Define.GetActionName(i + 0) = "發電缺相警告"
            Define.GetActionName(i + 1) = "發電逆相序警告"
            Define.GetActionName(i + 2) = "同步失敗報警"
            Define.GetActionName(i + 3) = "電流不平衡警告"
            Define.GetActionName(i + 4) = "接地故障警告"
            Define.GetActionName(i + 5) = "失磁故障警告"
            Define.GetActionName(i + 6) = "市電開關失敗警告"
            Define.GetActionName(i + 7) = "發電開關失敗警告"
            ' Both arms leave i at 352, as in block 336 of the Simplified branch.
            If blnInt Then
                ' Index 344 gets the analog input 2 open text in this arm.
                Define.GetActionName(i + 8) = "模擬輸入口2開路"
                Define.GetActionName(i + 9) = "模擬輸入口2高"
                Define.GetActionName(i + 10) = "模擬輸入口2低"
                Define.GetActionName(i + 11) = "GOV達到限制值"
                Define.GetActionName(i + 12) = "模擬輸入口3開路"
                Define.GetActionName(i + 13) = "模擬輸入口3高"
                Define.GetActionName(i + 14) = "模擬輸入口3低"
                Define.GetActionName(i + 15) = "AVR達到限制值"
                ' i moves to 352 inside the arm, so the next three lines write indexes 352 to 354.
                i = i + 16
                Define.GetActionName(i + 0) = "模擬輸入口1開路"
                Define.GetActionName(i + 1) = "模擬輸入口1高"
                Define.GetActionName(i + 2) = "模擬輸入口1低"
            Else
                ' Index 344 gets the temperature sensor text in this arm.
                Define.GetActionName(i + 8) = "溫度傳感器開路"
                Define.GetActionName(i + 9) = "溫度高警告"
                Define.GetActionName(i + 10) = "溫度低警告"
                Define.GetActionName(i + 11) = "GOV達到限制值"
                Define.GetActionName(i + 12) = "油壓傳感器開路"
                Define.GetActionName(i + 13) = "油壓高警告"
                Define.GetActionName(i + 14) = "油壓低警告"
                Define.GetActionName(i + 15) = "AVR達到限制值"
                i = i + 16
                Define.GetActionName(i + 0) = "液位傳感器開路"
                Define.GetActionName(i + 1) = "液位高警告"
                Define.GetActionName(i + 2) = "液位低警告"
            End If
            ' Block 352, offset 3, shared by both arms.
            Define.GetActionName(i + 3) = "母排容量不足"
            ' Indexes 356 to 367 close block 352 with the analog input 4 and 5 texts and the
            ' programmable input 3 texts.
            Define.GetActionName(i + 4) = "模擬輸入口4開路"
            Define.GetActionName(i + 5) = "模擬輸入口4高"
            Define.GetActionName(i + 6) = "模擬輸入口4低"
            Define.GetActionName(i + 7) = "保留"
            Define.GetActionName(i + 8) = "模擬輸入口5開路"
            Define.GetActionName(i + 9) = "模擬輸入口5高"
            Define.GetActionName(i + 10) = "模擬輸入口5低"
            Define.GetActionName(i + 11) = "保留"
            Define.GetActionName(i + 12) = "可編程3開路"
            Define.GetActionName(i + 13) = "可編程3高警告"
            Define.GetActionName(i + 14) = "可編程3低警告"
            Define.GetActionName(i + 15) = "保留"

            ' Here i is 368. Sensor 17 open is 368 + 8 = 376, as in the Simplified branch.
            i = i + 16
            Define.GetActionName(i + 0) = "輸入模塊1通信失敗"
            Define.GetActionName(i + 1) = "輸入模塊1排氣溫度高"
            Define.GetActionName(i + 2) = "輸入模塊1傳感器15開路"
            Define.GetActionName(i + 3) = "輸入模塊1傳感器15高"
            Define.GetActionName(i + 4) = "輸入模塊1傳感器15低"
            Define.GetActionName(i + 5) = "輸入模塊1傳感器16開路"
            Define.GetActionName(i + 6) = "輸入模塊1傳感器16高"
            Define.GetActionName(i + 7) = "輸入模塊1傳感器16低"
            Define.GetActionName(i + 8) = "輸入模塊1傳感器17開路"
            Define.GetActionName(i + 9) = "輸入模塊1傳感器17高"
            Define.GetActionName(i + 10) = "輸入模塊1傳感器17低"
            Define.GetActionName(i + 11) = "輸入模塊1傳感器18開路"
            Define.GetActionName(i + 12) = "輸入模塊1傳感器18高"
            Define.GetActionName(i + 13) = "輸入模塊1傳感器18低"
            Define.GetActionName(i + 14) = "輸入模塊1傳感器19開路"
            Define.GetActionName(i + 15) = "輸入模塊1傳感器19高"
            ' Here i is 384. Index 384 completes sensor 19 of module 1 in the warning group.
            i = i + 16
            Define.GetActionName(i + 0) = "輸入模塊1傳感器19低"
            Define.GetActionName(i + 1) = "輸入模塊1傳感器20開路"
            Define.GetActionName(i + 2) = "輸入模塊1傳感器20高"
            Define.GetActionName(i + 3) = "輸入模塊1傳感器20低"
            Define.GetActionName(i + 4) = "輸入模塊1傳感器21開路"
            Define.GetActionName(i + 5) = "輸入模塊1傳感器21高"
            Define.GetActionName(i + 6) = "輸入模塊1傳感器21低"
            Define.GetActionName(i + 7) = "輸入模塊1傳感器22開路"
            Define.GetActionName(i + 8) = "輸入模塊1傳感器22高"
            Define.GetActionName(i + 9) = "輸入模塊1傳感器22低"
            Define.GetActionName(i + 10) = "輸入模塊1傳感器23開路"
            Define.GetActionName(i + 11) = "輸入模塊1傳感器23高"
            Define.GetActionName(i + 12) = "輸入模塊1傳感器23低"
            Define.GetActionName(i + 13) = "輸入模塊1傳感器24開路"
            Define.GetActionName(i + 14) = "輸入模塊1傳感器24高"
            Define.GetActionName(i + 15) = "輸入模塊1傳感器24低"

            ' Here i is 400, the start of module 2 in the warning group.
            i = i + 16
            Define.GetActionName(i + 0) = "輸入模塊2通信失敗"
            Define.GetActionName(i + 1) = "輸入模塊2排氣溫度高"
            Define.GetActionName(i + 2) = "輸入模塊2傳感器15開路"
            Define.GetActionName(i + 3) = "輸入模塊2傳感器15高"
            Define.GetActionName(i + 4) = "輸入模塊2傳感器15低"
            Define.GetActionName(i + 5) = "輸入模塊2傳感器16開路"
            Define.GetActionName(i + 6) = "輸入模塊2傳感器16高"
            Define.GetActionName(i + 7) = "輸入模塊2傳感器16低"
            Define.GetActionName(i + 8) = "輸入模塊2傳感器17開路"
            Define.GetActionName(i + 9) = "輸入模塊2傳感器17高"
            Define.GetActionName(i + 10) = "輸入模塊2傳感器17低"
            Define.GetActionName(i + 11) = "輸入模塊2傳感器18開路"
            Define.GetActionName(i + 12) = "輸入模塊2傳感器18高"
            Define.GetActionName(i + 13) = "輸入模塊2傳感器18低"
            Define.GetActionName(i + 14) = "輸入模塊2傳感器19開路"
            Define.GetActionName(i + 15) = "輸入模塊2傳感器19高"
            ' Here i is 416. Index 431 ends this area.
            i = i + 16
            Define.GetActionName(i + 0) = "輸入模塊2傳感器19低"
            Define.GetActionName(i + 1) = "輸入模塊2傳感器20開路"
            Define.GetActionName(i + 2) = "輸入模塊2傳感器20高"
            Define.GetActionName(i + 3) = "輸入模塊2傳感器20低"
            Define.GetActionName(i + 4) = "輸入模塊2傳感器21開路"
            Define.GetActionName(i + 5) = "輸入模塊2傳感器21高"
            Define.GetActionName(i + 6) = "輸入模塊2傳感器21低"
            Define.GetActionName(i + 7) = "輸入模塊2傳感器22開路"
            Define.GetActionName(i + 8) = "輸入模塊2傳感器22高"
            Define.GetActionName(i + 9) = "輸入模塊2傳感器22低"
            Define.GetActionName(i + 10) = "輸入模塊2傳感器23開路"
            Define.GetActionName(i + 11) = "輸入模塊2傳感器23高"
            Define.GetActionName(i + 12) = "輸入模塊2傳感器23低"
            Define.GetActionName(i + 13) = "輸入模塊2傳感器24開路"
            Define.GetActionName(i + 14) = "輸入模塊2傳感器24高"
            Define.GetActionName(i + 15) = "輸入模塊2傳感器24低"

            ' Block 432. The switch input offsets come from JianKong28 with Simplified keys.
            i = i + 16
            ' These are written before the JianKong28 loop, so a member value of 0 to 2 would
            ' replace one of them.
            Define.GetActionName(i + 0) = "GSM通信失敗警告"
            Define.GetActionName(i + 1) = "擴展IKD1通信失敗"
            Define.GetActionName(i + 2) = "擴展IKD2通信失敗"
            For j As Integer = 1 To 13
                tmp = "扩展开关输入" & j
                Define.GetActionName(i + CType([Enum].Parse(GetType(Mod_ComProtocol.JianKong28), tmp), Integer)) = "擴展開關輸入" & j
            Next

            ' Here i is 448. Three switch inputs come first, then thirteen fixed texts at offsets
            ' 3 to 15.
            i = i + 16
            For j As Integer = 14 To 16
                tmp = "扩展开关输入" & j
                Define.GetActionName(i + CType([Enum].Parse(GetType(Mod_ComProtocol.JianKong29), tmp), Integer)) = "擴展開關輸入" & j
            Next
            Define.GetActionName(i + 3) = "市電過頻警告"
            Define.GetActionName(i + 4) = "市電欠頻警告"
            Define.GetActionName(i + 5) = "市電過壓警告"
            Define.GetActionName(i + 6) = "市電欠壓警告"
            Define.GetActionName(i + 7) = "市電頻率變化警告"
            Define.GetActionName(i + 8) = "市電矢量漂移警告"
            Define.GetActionName(i + 9) = "頻率誤差大警告"
            Define.GetActionName(i + 10) = "MSC模塊少警告"
            Define.GetActionName(i + 11) = "保留1"
            Define.GetActionName(i + 12) = "維護1時間到"
            Define.GetActionName(i + 13) = "維護2時間到"
            Define.GetActionName(i + 14) = "維護3時間到"
            Define.GetActionName(i + 15) = "保留2"

            ' Here i is 464. Keys such as "输入口1警告" select the JianKong30 offsets.
            i = i + 16
            For j As Integer = 1 To 8
                tmp = "输入口" & j & "警告"
                Define.GetActionName(i + CType(System.Enum.Parse(GetType(Mod_ComProtocol.JianKong30), tmp), Integer)) = "輸入口" & j & "警告"
            Next
            ' These run after the loop and fill indexes 472 to 479.
            Define.GetActionName(i + 8) = "擴展燈板1通信失敗"
            Define.GetActionName(i + 9) = "擴展燈板2通信失敗"
            Define.GetActionName(i + 10) = "輸入口11警告"
            Define.GetActionName(i + 11) = "輸入口12警告"
            Define.GetActionName(i + 12) = "PLC功能1"
            Define.GetActionName(i + 13) = "PLC功能2"
            Define.GetActionName(i + 14) = "PLC功能3"
            Define.GetActionName(i + 15) = "PLC功能4"

            ' Here i is 480. PLC functions 5 to 20 fill indexes 480 to 495.
            i = i + 16
            For j As Integer = 0 To 15
                Define.GetActionName(i + 0 + j) = "PLC功能" & j + 5
            Next

            ' Here i is 496. Four fixed texts come first, then PLC functions 1 to 12 at offsets 4
            ' to 15.
            i = i + 16
            Define.GetActionName(i + 0) = "維護1時間到"
            Define.GetActionName(i + 1) = "維護2時間到"
            Define.GetActionName(i + 2) = "維護3時間到"
            Define.GetActionName(i + 3) = "GSM通信失敗"
            For j As Integer = 0 To 11
                Define.GetActionName(i + 4 + j) = "PLC功能" & j + 1
            Next

            ' Here i is 512. The block holds fixed texts only, starting with PLC functions 13 to
            ' 20.
            i = i + 16
            Define.GetActionName(i + 0) = "PLC功能13"
            Define.GetActionName(i + 1) = "PLC功能14"
            Define.GetActionName(i + 2) = "PLC功能15"
            Define.GetActionName(i + 3) = "PLC功能16"
            Define.GetActionName(i + 4) = "PLC功能17"
            Define.GetActionName(i + 5) = "PLC功能18"
            Define.GetActionName(i + 6) = "PLC功能19"
            Define.GetActionName(i + 7) = "PLC功能20"
            Define.GetActionName(i + 8) = "GSM禁止開機"
            Define.GetActionName(i + 9) = "功率管理模式"
            Define.GetActionName(i + 10) = "選擇性配置1"
            Define.GetActionName(i + 11) = "選擇性配置2"
            Define.GetActionName(i + 12) = "選擇性配置3"
            Define.GetActionName(i + 13) = "過流指示"
            Define.GetActionName(i + 14) = "逆功率指示"
            Define.GetActionName(i + 15) = "過功率指示"

            ' Here i is 528. Keys ending in "指示" pick the JianKong34 offsets.
            i = i + 16
            For j As Integer = 1 To 8
                tmp = "输入口" & j & "指示"
                Define.GetActionName(i + CType([Enum].Parse(GetType(Mod_ComProtocol.JianKong34), tmp), Integer)) = "輸入口" & j & "指示"
            Next
            ' These run after the loop and fill indexes 536 to 543.
            Define.GetActionName(i + 8) = "擴展燈板1通信失敗"
            Define.GetActionName(i + 9) = "擴展燈板2通信失敗"
            Define.GetActionName(i + 10) = "擴展IKD1通信失敗"
            Define.GetActionName(i + 11) = "擴展IKD2通信失敗"
            Define.GetActionName(i + 12) = "保留"
            Define.GetActionName(i + 13) = "失磁故障"
            Define.GetActionName(i + 14) = "接地故障"
            Define.GetActionName(i + 15) = "電流不平衡"

            ' Here i is 544. All sixteen switch input offsets come from JianKong35.
            i = i + 16
            For j As Integer = 1 To 16
                tmp = "扩展开关输入" & j
                Define.GetActionName(i + CType([Enum].Parse(GetType(Mod_ComProtocol.JianKong35), tmp), Integer)) = "擴展開關輸入" & j
            Next
            ' Runs after the JianKong35 loop, so with isGSM True offsets 0 to 7 of block 544 hold
            ' the GSM texts.
            If isGSM Then
                ' The GSM texts take indexes 544 to 551 when isGSM is True.
                Define.GetActionName(i + 0) = "市電正常"
                Define.GetActionName(i + 1) = "市電異常"
                Define.GetActionName(i + 2) = "發電機開機"
                Define.GetActionName(i + 3) = "發電機停機"
                Define.GetActionName(i + 4) = "市電帶載"
                Define.GetActionName(i + 5) = "發電帶載"
                Define.GetActionName(i + 6) = "系統在自動模式"
                Define.GetActionName(i + 7) = "系統不在自動模式"
            End If

            ' Block 560. Keys stay in Simplified Chinese to match JianKong36, while the stored
            ' text is Traditional.
            i = i + 16
            ' Here i is 560. This text is written before the JianKong36 loop, so a member value of
            ' 0 would replace it.
            Define.GetActionName(i + 0) = "緊急輸入口狀態"
            For j As Integer = 1 To 7
                tmp = "输入口" & j & "状态"
                Define.GetActionName(i + CType([Enum].Parse(GetType(Mod_ComProtocol.JianKong36), tmp), Integer)) = "輸入口" & j & "狀態"
            Next
            ' These run after the loop, so indexes 568 to 575 end up reserved.
            Define.GetActionName(i + 8) = "保留"
            Define.GetActionName(i + 9) = "保留"
            Define.GetActionName(i + 10) = "保留"
            Define.GetActionName(i + 11) = "保留"
            Define.GetActionName(i + 12) = "保留"
            Define.GetActionName(i + 13) = "保留"
            Define.GetActionName(i + 14) = "保留"
            Define.GetActionName(i + 15) = "保留"

            ' Here i is 576. For j = 1 the key is "扩展输入口1状态".
            i = i + 16
            For j As Integer = 1 To 16
                tmp = "扩展输入口" & j & "状态"
                ' Every slot this loop reaches stores "保留", whatever offset JianKong37 gives.
                Define.GetActionName(i + CType([Enum].Parse(GetType(Mod_ComProtocol.JianKong37), tmp), Integer)) = "保留"
            Next

            ' Here i is 592. The two relay texts go in before the JianKong38 loop.
            i = i + 16
            Define.GetActionName(i + 0) = "燃油繼電器輸出狀態"
            Define.GetActionName(i + 1) = "起動繼電器輸出狀態"
            For j As Integer = 1 To 6
                ' The key keeps the Simplified characters of "可编程输出口". The stored text uses the
                ' Traditional ones.
                tmp = "可编程输出口" & j & "状态"
                Define.GetActionName(i + CType([Enum].Parse(GetType(Mod_ComProtocol.JianKong38), tmp), Integer)) = "可編程輸出口" & j & "狀態"
            Next
            ' Indexes 600 to 607 end up reserved.
            Define.GetActionName(i + 8) = "保留"
            Define.GetActionName(i + 9) = "保留"
            Define.GetActionName(i + 10) = "保留"
            Define.GetActionName(i + 11) = "保留"
            Define.GetActionName(i + 12) = "保留"
            Define.GetActionName(i + 13) = "保留"
            Define.GetActionName(i + 14) = "保留"
            Define.GetActionName(i + 15) = "保留"

            ' Blocks 608 to 672 store "保留" only. The nested loops just supply the member names for
            ' the offsets.
            i = i + 16
            For adNum As Integer = 1 To 2
                For j As Integer = 1 To 8
                    tmp = "扩展输出模块" & adNum & "输出口" & j & "状态"
                    Define.GetActionName(i + CType([Enum].Parse(GetType(Mod_ComProtocol.JianKong39), tmp), Integer)) = "保留"
                Next
            Next

            ' Here i is 624. Modules 3 and 4 take their offsets from JianKong40.
            i = i + 16
            For adNum As Integer = 3 To 4
                For j As Integer = 1 To 8
                    tmp = "扩展输出模块" & adNum & "输出口" & j & "状态"
                    Define.GetActionName(i + CType([Enum].Parse(GetType(Mod_ComProtocol.JianKong40), tmp), Integer)) = "保留"
                Next
            Next

            ' Here i is 640. Modules 5 and 6 take their offsets from JianKong41.
            i = i + 16
            For adNum As Integer = 5 To 6
                For j As Integer = 1 To 8
                    tmp = "扩展输出模块" & adNum & "输出口" & j & "状态"
                    Define.GetActionName(i + CType([Enum].Parse(GetType(Mod_ComProtocol.JianKong41), tmp), Integer)) = "保留"
                Next
            Next

            ' Here i is 656. Modules 7 and 8 take their offsets from JianKong42.
            i = i + 16
            For adNum As Integer = 7 To 8
                For j As Integer = 1 To 8
                    tmp = "扩展输出模块" & adNum & "输出口" & j & "状态"
                    Define.GetActionName(i + CType([Enum].Parse(GetType(Mod_ComProtocol.JianKong42), tmp), Integer)) = "保留"
                Next
            Next

            ' Here i is 672. Modules 9 and 10 take their offsets from JianKong43.
            i = i + 16
            For adNum As Integer = 9 To 10
                For j As Integer = 1 To 8
                    tmp = "扩展输出模块" & adNum & "输出口" & j & "状态"
                    Define.GetActionName(i + CType([Enum].Parse(GetType(Mod_ComProtocol.JianKong43), tmp), Integer)) = "保留"
                Next
            Next
            ' Here i is 688. Fixed texts fill indexes 688 to 695, then the JianKong44 reserved
            ' loop runs.
            i = i + 16
            Define.GetActionName(i + 0) = "市電正常"
            Define.GetActionName(i + 1) = "市電合閘"
            Define.GetActionName(i + 2) = "發電正常"
            Define.GetActionName(i + 3) = "發電合閘"
            Define.GetActionName(i + 4) = "可編程LED1狀態"
            Define.GetActionName(i + 5) = "可編程LED2狀態"
            Define.GetActionName(i + 6) = "可編程LED3狀態"
            Define.GetActionName(i + 7) = "可編程LED4狀態"
            ' The keys 保留1 to 保留8 are the same as in the Simplified branch.
            For j As Integer = 1 To 8
                tmp = "保留" & j
                Define.GetActionName(i + CType([Enum].Parse(GetType(Mod_ComProtocol.JianKong44), tmp), Integer)) = "保留"
            Next


            ' Block 704, the last block; indexes 720 to 751 stay Nothing in this branch too.
            i = i + 16
            ' Indexes 704 to 710 hold the seven fixed mains texts.
            Define.GetActionName(i + 0) = "市電異常"
            Define.GetActionName(i + 1) = "市電過壓"
            Define.GetActionName(i + 2) = "市電欠壓"
            Define.GetActionName(i + 3) = "市電過頻"
            Define.GetActionName(i + 4) = "市電欠頻"
            Define.GetActionName(i + 5) = "市電缺相"
            Define.GetActionName(i + 6) = "市電逆相序"
            ' Nine reserved keys from JianKong45 complete block 704.
            For j As Integer = 1 To 9
                tmp = "保留" & j
                Define.GetActionName(i + CType([Enum].Parse(GetType(Mod_ComProtocol.JianKong45), tmp), Integer)) = "保留"
            Next
        ElseIf Define.InitValue(1) = 1 Then '英文

            ' The English branch uses the same 45 blocks and offsets as the two Chinese branches.
            Define.GetActionName(0) = "Common alarm"
            Define.GetActionName(1) = "Common shutdown alarm"
            Define.GetActionName(2) = "Common warn alarm"
            Define.GetActionName(3) = "Common trip and stop warn"
            Define.GetActionName(4) = "Common trip"
            Define.GetActionName(5) = "Common trip and  common shutdown  alarm"
            Define.GetActionName(6) = "Reserved"
            Define.GetActionName(7) = "Reserved"
            ' Indexes 8 to 11 name the four operating modes.
            Define.GetActionName(8) = "Test mode"
            Define.GetActionName(9) = "Auto mode"
            Define.GetActionName(10) = "Manual mode"
            Define.GetActionName(11) = "Stop mode"
            Define.GetActionName(12) = "Reserved"
            Define.GetActionName(13) = "Reserved"
            Define.GetActionName(14) = "Reserved"
            Define.GetActionName(15) = "Reserved"

            ' i restarts at 16, block 16 covering indexes 16 to 31.
            i = 16
            Define.GetActionName(i + 0) = "Emergency stop"
            ' Index 17 holds "Overspeed", and index 320 holds the same text in the warning group.
            ' The same English text therefore stands at two indexes, and only the index tells them
            ' apart.
            Define.GetActionName(i + 1) = "Overspeed"
            Define.GetActionName(i + 2) = "Underspeed"
            Define.GetActionName(i + 3) = "Loss of speed signal"
            Define.GetActionName(i + 4) = "Gen.overfrequency"
            Define.GetActionName(i + 5) = "Gen.underfrequency"
            Define.GetActionName(i + 6) = "Gen.overvoltage"
            Define.GetActionName(i + 7) = "Gen.undervoltage"
            Define.GetActionName(i + 8) = "Fail to start"
            Define.GetActionName(i + 9) = "Gen. overcurrent"
            Define.GetActionName(i + 10) = "Maintenance 1 due"
            Define.GetActionName(i + 11) = "Ecu shutdown alarm"
            Define.GetActionName(i + 12) = "Gen. reverse power"
            Define.GetActionName(i + 13) = "Overload shutdown"
            Define.GetActionName(i + 14) = "Aux high Temp shutdown"
            Define.GetActionName(i + 15) = "Aux low OP shutdown"

            ' Here i is 32. Indexes 32 to 39 do not depend on the model.
            i = i + 16
            Define.GetActionName(i + 0) = "Ecu communication fail"
            Define.GetActionName(i + 1) = "Msc id error"
            Define.GetActionName(i + 2) = "Volt bus error"
            Define.GetActionName(i + 3) = "Gen. phase rotation fail"
            Define.GetActionName(i + 4) = "Bus phase rotation fail"
            Define.GetActionName(i + 5) = "Negative seq current"
            Define.GetActionName(i + 6) = "Ground fault"
            Define.GetActionName(i + 7) = "Loss of excitation"
            ' Both arms advance i to 48 before the shared lines for block 48.
            If blnInt Then
                ' Index 40 gets the analog input 2 wire break text in this arm.
                Define.GetActionName(i + 8) = "Analog input 2 wire break"
                Define.GetActionName(i + 9) = "Analog input 2 high limit"
                Define.GetActionName(i + 10) = "Analog input 2 low limit"
                Define.GetActionName(i + 11) = "Msc pri error"
                Define.GetActionName(i + 12) = "Analog input 3 wire break"
                Define.GetActionName(i + 13) = "Analog input 3 high limit"
                Define.GetActionName(i + 14) = "Analog input 3 low limit"
                Define.GetActionName(i + 15) = "Reserved"

                ' i moves to 48 inside the arm, so the three lines below write indexes 48 to 50.
                i = i + 16
                Define.GetActionName(i + 0) = "Analog input 1 wire break"
                Define.GetActionName(i + 1) = "Analog input 1 high limit"
                Define.GetActionName(i + 2) = "Analog input 1 low limit"

            Else
                ' Index 40 gets the temperature sensor wire break text in this arm.
                Define.GetActionName(i + 8) = "Temperature sensor wire break"
                Define.GetActionName(i + 9) = "High temperature"
                Define.GetActionName(i + 10) = "Low temp shutdown"
                Define.GetActionName(i + 11) = "Msc pri error"
                Define.GetActionName(i + 12) = "Oil pressure sensor wire break"
                Define.GetActionName(i + 13) = "High op shutdown"
                Define.GetActionName(i + 14) = "Low oil pressure"
                Define.GetActionName(i + 15) = "Reserved"

                i = i + 16
                Define.GetActionName(i + 0) = "Level sensor wire break"
                Define.GetActionName(i + 1) = "High level shutdown"
                Define.GetActionName(i + 2) = "Low Level shutdown"

            End If
            ' Block 48, offset 3, index 51, shared by both arms.
            Define.GetActionName(i + 3) = "Reserved"
            ' Indexes 52 to 63 use wire break, high limit and low limit for each analog input,
            ' followed by Reserved.
            Define.GetActionName(i + 4) = "Analog input 4 wire break"
            Define.GetActionName(i + 5) = "Analog input 4 high limit"
            Define.GetActionName(i + 6) = "Analog input 4 low limit"
            Define.GetActionName(i + 7) = "Reserved"
            Define.GetActionName(i + 8) = "Analog input 5 wire break"
            Define.GetActionName(i + 9) = "Analog input 5 high limit"
            Define.GetActionName(i + 10) = "Analog input 5 low limit"
            Define.GetActionName(i + 11) = "Reserved"
            ' Indexes 60 to 62 name analog input 6 in this branch. Both Chinese branches name
            ' programmable input 3 at the same indexes.
            Define.GetActionName(i + 12) = "Analog input 6 wire break"
            Define.GetActionName(i + 13) = "Analog input 6 high limit"
            Define.GetActionName(i + 14) = "Analog input 6 low limit"
            Define.GetActionName(i + 15) = "Reserved"

            ' Here i is 64. The "Exp 1" texts run sensor by sensor from offset 2, so sensor 21
            ' open is 64 + 2 + 18 = 84.
            i = i + 16
            Define.GetActionName(i + 0) = "Exp 1 com fail"
            Define.GetActionName(i + 1) = "Exp 1 exhaust temp high"
            Define.GetActionName(i + 2) = "Exp 1 sensor 15 open"
            Define.GetActionName(i + 3) = "Exp 1 sensor 15 high"
            Define.GetActionName(i + 4) = "Exp 1 sensor 15 low"
            Define.GetActionName(i + 5) = "Exp 1 sensor 16 open"
            Define.GetActionName(i + 6) = "Exp 1 sensor 16 high"
            Define.GetActionName(i + 7) = "Exp 1 sensor 16 low"
            Define.GetActionName(i + 8) = "Exp 1 sensor 17 open"
            Define.GetActionName(i + 9) = "Exp 1 sensor 17 high"
            Define.GetActionName(i + 10) = "Exp 1 sensor 17 low"
            Define.GetActionName(i + 11) = "Exp 1 sensor 18 open"
            Define.GetActionName(i + 12) = "Exp 1 sensor 18 high"
            Define.GetActionName(i + 13) = "Exp 1 sensor 18 low"
            Define.GetActionName(i + 14) = "Exp 1 sensor 19 open"
            Define.GetActionName(i + 15) = "Exp 1 sensor 19 high"
            ' Here i is 80. Index 80 completes sensor 19.
            i = i + 16
            Define.GetActionName(i + 0) = "Exp 1 sensor 19 low"
            Define.GetActionName(i + 1) = "Exp 1 sensor 20 open"
            Define.GetActionName(i + 2) = "Exp 1 sensor 20 high"
            Define.GetActionName(i + 3) = "Exp 1 sensor 20 low"
            Define.GetActionName(i + 4) = "Exp 1 sensor 21 open"
            Define.GetActionName(i + 5) = "Exp 1 sensor 21 high"
            Define.GetActionName(i + 6) = "Exp 1 sensor 21 low"
            Define.GetActionName(i + 7) = "Exp 1 sensor 22 open"
            Define.GetActionName(i + 8) = "Exp 1 sensor 22 high"
            Define.GetActionName(i + 9) = "Exp 1 sensor 22 low"
            Define.GetActionName(i + 10) = "Exp 1 sensor 23 open"
            Define.GetActionName(i + 11) = "Exp 1 sensor 23 high"
            Define.GetActionName(i + 12) = "Exp 1 sensor 23 low"
            Define.GetActionName(i + 13) = "Exp 1 sensor 24 open"
            Define.GetActionName(i + 14) = "Exp 1 sensor 24 high"
            Define.GetActionName(i + 15) = "Exp 1 sensor 24 low"

            ' Here i is 96. "Exp 2" repeats the layout 32 indexes higher.
            i = i + 16
            Define.GetActionName(i + 0) = "Exp 2 com fail"
            Define.GetActionName(i + 1) = "Exp 2 exhaust temp high"
            Define.GetActionName(i + 2) = "Exp 2 sensor 15 open"
            Define.GetActionName(i + 3) = "Exp 2 sensor 15 high"
            Define.GetActionName(i + 4) = "Exp 2 sensor 15 low"
            Define.GetActionName(i + 5) = "Exp 2 sensor 16 open"
            Define.GetActionName(i + 6) = "Exp 2 sensor 16 high"
            Define.GetActionName(i + 7) = "Exp 2 sensor 16 low"
            Define.GetActionName(i + 8) = "Exp 2 sensor 17 open"
            Define.GetActionName(i + 9) = "Exp 2 sensor 17 high"
            Define.GetActionName(i + 10) = "Exp 2 sensor 17 low"
            Define.GetActionName(i + 11) = "Exp 2 sensor 18 open"
            Define.GetActionName(i + 12) = "Exp 2 sensor 18 high"
            Define.GetActionName(i + 13) = "Exp 2 sensor 18 low"
            Define.GetActionName(i + 14) = "Exp 2 sensor 19 open"
            Define.GetActionName(i + 15) = "Exp 2 sensor 19 high"
            ' Here i is 112. Index 127 ends the Exp 2 sensor texts.
            i = i + 16
            Define.GetActionName(i + 0) = "Exp 2 sensor 19 low"
            Define.GetActionName(i + 1) = "Exp 2 sensor 20 open"
            Define.GetActionName(i + 2) = "Exp 2 sensor 20 high"
            Define.GetActionName(i + 3) = "Exp 2 sensor 20 low"
            Define.GetActionName(i + 4) = "Exp 2 sensor 21 open"
            Define.GetActionName(i + 5) = "Exp 2 sensor 21 high"
            Define.GetActionName(i + 6) = "Exp 2 sensor 21 low"
            Define.GetActionName(i + 7) = "Exp 2 sensor 22 open"
            Define.GetActionName(i + 8) = "Exp 2 sensor 22 high"
            Define.GetActionName(i + 9) = "Exp 2 sensor 22 low"
            Define.GetActionName(i + 10) = "Exp 2 sensor 23 open"
            Define.GetActionName(i + 11) = "Exp 2 sensor 23 high"
            Define.GetActionName(i + 12) = "Exp 2 sensor 23 low"
            Define.GetActionName(i + 13) = "Exp 2 sensor 24 open"
            Define.GetActionName(i + 14) = "Exp 2 sensor 24 high"
            Define.GetActionName(i + 15) = "Exp 2 sensor 24 low"

            ' Block 128 of the English branch.
            i = i + 16
            ' Here i is 128, the input shutdown block of this branch.
            For j As Integer = 1 To 8
                ' The key stays in Simplified Chinese so that it matches the JianKong9 member
                ' names; only the stored text is English. An English key would make Enum.Parse
                ' throw ArgumentException.
                tmp = "输入口" & j & "停机"
                Define.GetActionName(i + CType(System.Enum.Parse(GetType(Mod_ComProtocol.JianKong9), tmp), Integer)) = "Aux input " & j & " shutdown"
            Next
            ' These run after the loop and fill indexes 136 to 143.
            Define.GetActionName(i + 8) = "Exp 1 LEDs com fail"
            Define.GetActionName(i + 9) = "Exp 2 LEDs com fail"
            Define.GetActionName(i + 10) = "Aux input 11 shutdown"
            Define.GetActionName(i + 11) = "Aux input 12 shutdown"
            Define.GetActionName(i + 12) = "Plc function 1"
            Define.GetActionName(i + 13) = "Plc function 2"
            Define.GetActionName(i + 14) = "Plc function 3"
            Define.GetActionName(i + 15) = "Plc function 4"

            ' Here i is 144. j = 0 writes "Plc function 5" at index 144.
            i = i + 16
            For j As Integer = 0 To 15
                Define.GetActionName(i + 0 + j) = "Plc function " & j + 5
            Next
            ' Here i is 160. The four fixed texts come before the Jiankong11 loop.
            i = i + 16
            Define.GetActionName(i + 0) = "Maintenance 2 due"
            Define.GetActionName(i + 1) = "Maintenance 3 due"
            Define.GetActionName(i + 2) = "Exp IKD 1 com fail"
            Define.GetActionName(i + 3) = "Exp IKD 2 com fail"

            ' For j = 12 the key "扩展开关输入12" picks the offset, and "Exp DI input 12" is stored
            ' there.
            For j As Integer = 1 To 12
                tmp = "扩展开关输入" & j
                Define.GetActionName(i + CType(System.Enum.Parse(GetType(Mod_ComProtocol.Jiankong11), tmp), Integer)) = "Exp DI input " & j
            Next


            ' Here i is 176. Inputs 13 to 16 take their offsets from Jiankong12.
            i = i + 16
            For j As Integer = 13 To 16
                tmp = "扩展开关输入" & j
                Define.GetActionName(i + CType(System.Enum.Parse(GetType(Mod_ComProtocol.Jiankong12), tmp), Integer)) = "Exp DI input " & j
            Next
            ' Indexes 180 to 186 hold these fixed texts before the reserved loop runs.
            Define.GetActionName(i + 4) = "Exp 1 cyl temp diff"
            Define.GetActionName(i + 5) = "Exp 1 cyl temphigh"
            Define.GetActionName(i + 6) = "Exp 2 cyl temp diff"
            Define.GetActionName(i + 7) = "Exp 2 cyl temphigh"
            Define.GetActionName(i + 8) = "Low coolant level"
            Define.GetActionName(i + 9) = "Detonation shutdown"
            Define.GetActionName(i + 10) = "Gas leak shutdown"
            ' The keys 保留9 to 保留13 stay in Simplified Chinese; the loop runs after the fixed
            ' offsets 4 to 10.
            For j As Integer = 9 To 13
                tmp = "保留" & j
                Define.GetActionName(i + CType(System.Enum.Parse(GetType(Mod_ComProtocol.Jiankong12), tmp), Integer)) = "Reserved"
            Next

            ' Here i is 192, the trip-with-shutdown group of this branch.
            i = i + 16
            Define.GetActionName(i + 0) = "Over current"
            Define.GetActionName(i + 1) = "Maintenance 1 due"
            Define.GetActionName(i + 2) = "Reverse power"
            Define.GetActionName(i + 3) = "Over power"

            ' For j = 4 the key "输入口4跳闸停机" picks the offset, and "Input 4 trip and stop" is stored
            ' there.
            For j As Integer = 1 To 8
                tmp = "输入口" & j & "跳闸停机"
                Define.GetActionName(i + CType(System.Enum.Parse(GetType(Mod_ComProtocol.Jiankong13), tmp), Integer)) = "Input " & j & " trip and stop"
            Next
            ' These run after the loop and fill indexes 204 to 207.
            Define.GetActionName(i + 12) = "Exp 1 LEDs com fail"
            Define.GetActionName(i + 13) = "Exp 2 LEDs com fail"
            Define.GetActionName(i + 14) = "Exp IKD 1 com fail"
            Define.GetActionName(i + 15) = "Exp IKD 2 com fail"

            ' Here i is 208. Plc functions 1 to 16 fill indexes 208 to 223.
            i = i + 16
            For j As Integer = 0 To 15
                Define.GetActionName(i + 0 + j) = "Plc function " & j + 1
            Next

            ' Here i is 224. Plc functions 17 to 20 continue at indexes 224 to 227.
            i = i + 16
            Define.GetActionName(i + 0) = "Plc function 17"
            Define.GetActionName(i + 1) = "Plc function 18"
            Define.GetActionName(i + 2) = "Plc function 19"
            Define.GetActionName(i + 3) = "Plc function 20"
            Define.GetActionName(i + 4) = "Maintenance 2 due"
            Define.GetActionName(i + 5) = "Maintenance 3 due"
            For j As Integer = 1 To 10
                tmp = "扩展开关输入" & j
                Define.GetActionName(i + CType(System.Enum.Parse(GetType(Mod_ComProtocol.JianKong15), tmp), Integer)) = "Exp DI input " & j
            Next

            ' Here i is 240. The loop runs first, then the fixed indexes 246 to 255.
            i = i + 16
            For j As Integer = 11 To 16
                tmp = "扩展开关输入" & j
                Define.GetActionName(i + CType(System.Enum.Parse(GetType(Mod_ComProtocol.Jiankong16), tmp), Integer)) = "Exp DI input " & j
            Next
            Define.GetActionName(i + 6) = "Mains over freq"
            Define.GetActionName(i + 7) = "Mains under freq"
            Define.GetActionName(i + 8) = "Mains over voltage"
            Define.GetActionName(i + 9) = "Mains under voltage"
            Define.GetActionName(i + 10) = "Mains rocof"
            Define.GetActionName(i + 11) = "Mains vector shift"
            Define.GetActionName(i + 12) = "Fail to sync"
            Define.GetActionName(i + 13) = "Loss of excitation"
            Define.GetActionName(i + 14) = "Ground fault"
            Define.GetActionName(i + 15) = "Negative seq current"

            ' Here i is 256. Offsets 0 to 3 repeat the block 192 texts word for word in this
            ' branch, so indexes 192 and 256 both read "Over current".
            i = i + 16
            Define.GetActionName(i + 0) = "Over current"
            Define.GetActionName(i + 1) = "Maintenance 1 due"
            Define.GetActionName(i + 2) = "Reverse power"
            Define.GetActionName(i + 3) = "Over power"

            ' For j = 4 the stored text is "Input 4 trip", while block 192 stores "Input 4 trip
            ' and stop" for the same key number.
            For j As Integer = 1 To 8
                tmp = "输入口" & j & "跳闸不停机"
                Define.GetActionName(i + CType(System.Enum.Parse(GetType(Mod_ComProtocol.JianKong17), tmp), Integer)) = "Input " & j & " trip"
            Next
            ' These run after the loop and fill indexes 268 to 271.
            Define.GetActionName(i + 12) = "Exp 1 LEDs com fail"
            Define.GetActionName(i + 13) = "Exp 2 LEDs com fail"
            Define.GetActionName(i + 14) = "Exp IKD 1 com fail"
            Define.GetActionName(i + 15) = "Exp IKD 2 com fail"

            ' Here i is 272. Plc functions 1 to 16 fill indexes 272 to 287.
            i = i + 16
            For j As Integer = 0 To 15
                Define.GetActionName(i + 0 + j) = "Plc function " & j + 1
            Next

            ' Here i is 288. Six fixed texts come first, then the Jiankong19 loop.
            i = i + 16
            Define.GetActionName(i + 0) = "Plc function 17"
            Define.GetActionName(i + 1) = "Plc function 18"
            Define.GetActionName(i + 2) = "Plc function 19"
            Define.GetActionName(i + 3) = "Plc function 20"
            Define.GetActionName(i + 4) = "Maintenance 2 due"
            Define.GetActionName(i + 5) = "Maintenance 3 due"
            For j As Integer = 1 To 10
                tmp = "扩展开关输入" & j
                Define.GetActionName(i + CType(System.Enum.Parse(GetType(Mod_ComProtocol.Jiankong19), tmp), Integer)) = "Exp DI input " & j
            Next

            ' Here i is 304. The JianKong20 loop runs first.
            i = i + 16
            For j As Integer = 11 To 16
                tmp = "扩展开关输入" & j
                Define.GetActionName(i + CType(System.Enum.Parse(GetType(Mod_ComProtocol.JianKong20), tmp), Integer)) = "Exp DI input " & j
            Next
            ' These run after the loop and fill indexes 310 to 319.
            Define.GetActionName(i + 6) = "Bus2 phase seq wrong"
            Define.GetActionName(i + 7) = "Mains export power "
            Define.GetActionName(i + 8) = "Gen capacity insuffice"
            Define.GetActionName(i + 9) = "Mains breaker fail"
            Define.GetActionName(i + 10) = "Gen breaker fail"
            Define.GetActionName(i + 11) = "Msc too few sets"
            Define.GetActionName(i + 12) = "Loss of excitation"
            Define.GetActionName(i + 13) = "Ground fault"
            Define.GetActionName(i + 14) = "Negative seq current"
            Define.GetActionName(i + 15) = "Fail to sync"

            ' Block 320, first warning block of the English branch.
            i = i + 16
            Define.GetActionName(i + 0) = "Overspeed"
            Define.GetActionName(i + 1) = "Underspeed"
            Define.GetActionName(i + 2) = "Loss of speed signal"
            Define.GetActionName(i + 3) = "Gen. overfrequency"
            Define.GetActionName(i + 4) = "Gen. underfrequency"
            Define.GetActionName(i + 5) = "Gen. overvoltage"
            Define.GetActionName(i + 6) = "Gen. undervoltage"
            Define.GetActionName(i + 7) = "Gen. overcurrent"
            Define.GetActionName(i + 8) = "Fail to stop "
            Define.GetActionName(i + 9) = "Charge alternator low voltage"
            Define.GetActionName(i + 10) = "Battery overvoltage"
            Define.GetActionName(i + 11) = "Battery undervoltage"
            Define.GetActionName(i + 12) = "Maintenance 1 due"
            Define.GetActionName(i + 13) = "Gen. reverse power"
            Define.GetActionName(i + 14) = "Overload"
            Define.GetActionName(i + 15) = "Ecu warning alarm"

            ' Here i is 336. Offsets 0 to 7 are the same for every model.
            i = i + 16
            Define.GetActionName(i + 0) = "Gen. voltage asymmetry"
            Define.GetActionName(i + 1) = "Gen. phase rotation fail"
            Define.GetActionName(i + 2) = "Fail to sync"
            Define.GetActionName(i + 3) = "Negative seq current"
            Define.GetActionName(i + 4) = "Ground fault"
            Define.GetActionName(i + 5) = "Loss of excitation"
            Define.GetActionName(i + 6) = "Mains breaker warn"
            Define.GetActionName(i + 7) = "Gen breaker warn"
            ' Both arms leave i at 352, so the shared line writing offset 3 lands on index 355.
            If blnInt Then
                ' Index 344 gets the analog input 2 wire break text in this arm.
                Define.GetActionName(i + 8) = "Analog input 2 wire break"
                Define.GetActionName(i + 9) = "Analog input 2 high limit"
                Define.GetActionName(i + 10) = "Analog input 2 low limit"
                Define.GetActionName(i + 11) = "Gov reach limit"
                Define.GetActionName(i + 12) = "Analog input 3 wire break"
                Define.GetActionName(i + 13) = "Analog input 3 high limit"
                Define.GetActionName(i + 14) = "Analog input 3 low limit"
                Define.GetActionName(i + 15) = "Avr reach limit"

                ' i moves to 352, so the next three lines write indexes 352 to 354.
                i = i + 16
                Define.GetActionName(i + 0) = "Analog input 1 wire break"
                Define.GetActionName(i + 1) = "Analog input 1 high limit"
                Define.GetActionName(i + 2) = "Analog input 1 low limit"

            Else
                ' Index 344 gets the temperature sensor wire break text in this arm.
                Define.GetActionName(i + 8) = "Temperature sensor wire break"
                Define.GetActionName(i + 9) = "High temperature"
                Define.GetActionName(i + 10) = "Low temperature"
                Define.GetActionName(i + 11) = "Gov reach limit"
                Define.GetActionName(i + 12) = "Oil pressure sensor wire break"
                Define.GetActionName(i + 13) = "High OP warn"
                Define.GetActionName(i + 14) = "Low oil pressure"
                Define.GetActionName(i + 15) = "Avr reach limit"
                i = i + 16
                ' Indexes 352 to 354 hold the fuel level texts in this arm.
                Define.GetActionName(i + 0) = "Fuel level sensor wire break"
                Define.GetActionName(i + 1) = "High level warning"
                Define.GetActionName(i + 2) = "Low fuel level"
            End If

            ' Block 352, offset 3, shared by both arms.
            Define.GetActionName(i + 3) = "Bus capacity insuffice"
            ' Indexes 356 to 367 follow the same pattern as block 48 of this branch.
            Define.GetActionName(i + 4) = "Analog input 4 wire break"
            Define.GetActionName(i + 5) = "Analog input 4 high limit"
            Define.GetActionName(i + 6) = "Analog input 4 low limit"
            Define.GetActionName(i + 7) = "Reserved"
            Define.GetActionName(i + 8) = "Analog input 5 wire break"
            Define.GetActionName(i + 9) = "Analog input 5 high limit"
            Define.GetActionName(i + 10) = "Analog input 5 low limit"
            Define.GetActionName(i + 11) = "Reserved"
            Define.GetActionName(i + 12) = "Analog input 6 wire break"
            Define.GetActionName(i + 13) = "Analog input 6 high limit"
            Define.GetActionName(i + 14) = "Analog input 6 low limit"
            Define.GetActionName(i + 15) = "Reserved"

            ' Here i is 368, module 1 of the warning group.
            i = i + 16
            Define.GetActionName(i + 0) = "Exp 1 com fail"
            Define.GetActionName(i + 1) = "Exp 1 exhaust temp high"
            Define.GetActionName(i + 2) = "Exp 1 sensor 15 open"
            Define.GetActionName(i + 3) = "Exp 1 sensor 15 high"
            Define.GetActionName(i + 4) = "Exp 1 sensor 15 low"
            Define.GetActionName(i + 5) = "Exp 1 sensor 16 open"
            Define.GetActionName(i + 6) = "Exp 1 sensor 16 high"
            Define.GetActionName(i + 7) = "Exp 1 sensor 16 low"
            Define.GetActionName(i + 8) = "Exp 1 sensor 17 open"
            Define.GetActionName(i + 9) = "Exp 1 sensor 17 high"
            Define.GetActionName(i + 10) = "Exp 1 sensor 17 low"
            Define.GetActionName(i + 11) = "Exp 1 sensor 18 open"
            Define.GetActionName(i + 12) = "Exp 1 sensor 18 high"
            Define.GetActionName(i + 13) = "Exp 1 sensor 18 low"
            Define.GetActionName(i + 14) = "Exp 1 sensor 19 open"
            Define.GetActionName(i + 15) = "Exp 1 sensor 19 high"
            ' Here i is 384. Index 384 completes sensor 19.
            i = i + 16
            Define.GetActionName(i + 0) = "Exp 1 sensor 19 low"
            Define.GetActionName(i + 1) = "Exp 1 sensor 20 open"
            Define.GetActionName(i + 2) = "Exp 1 sensor 20 high"
            Define.GetActionName(i + 3) = "Exp 1 sensor 20 low"
            Define.GetActionName(i + 4) = "Exp 1 sensor 21 open"
            Define.GetActionName(i + 5) = "Exp 1 sensor 21 high"
            Define.GetActionName(i + 6) = "Exp 1 sensor 21 low"
            Define.GetActionName(i + 7) = "Exp 1 sensor 22 open"
            Define.GetActionName(i + 8) = "Exp 1 sensor 22 high"
            Define.GetActionName(i + 9) = "Exp 1 sensor 22 low"
            Define.GetActionName(i + 10) = "Exp 1 sensor 23 open"
            Define.GetActionName(i + 11) = "Exp 1 sensor 23 high"
            Define.GetActionName(i + 12) = "Exp 1 sensor 23 low"
            Define.GetActionName(i + 13) = "Exp 1 sensor 24 open"
            Define.GetActionName(i + 14) = "Exp 1 sensor 24 high"
            Define.GetActionName(i + 15) = "Exp 1 sensor 24 low"

            ' Here i is 400, module 2 of the warning group.
            i = i + 16
            Define.GetActionName(i + 0) = "Exp 2 com fail"
            Define.GetActionName(i + 1) = "Exp 2 exhaust temp high"
            Define.GetActionName(i + 2) = "Exp 2 sensor 15 open"
            Define.GetActionName(i + 3) = "Exp 2 sensor 15 high"
            Define.GetActionName(i + 4) = "Exp 2 sensor 15 low"
            Define.GetActionName(i + 5) = "Exp 2 sensor 16 open"
            Define.GetActionName(i + 6) = "Exp 2 sensor 16 high"
            Define.GetActionName(i + 7) = "Exp 2 sensor 16 low"
            Define.GetActionName(i + 8) = "Exp 2 sensor 17 open"
            Define.GetActionName(i + 9) = "Exp 2 sensor 17 high"
            Define.GetActionName(i + 10) = "Exp 2 sensor 17 low"
            Define.GetActionName(i + 11) = "Exp 2 sensor 18 open"
            Define.GetActionName(i + 12) = "Exp 2 sensor 18 high"
            Define.GetActionName(i + 13) = "Exp 2 sensor 18 low"
            Define.GetActionName(i + 14) = "Exp 2 sensor 19 open"
            Define.GetActionName(i + 15) = "Exp 2 sensor 19 high"
            ' Here i is 416. Index 431 ends the warning sensor area.
            i = i + 16
            Define.GetActionName(i + 0) = "Exp 2 sensor 19 low"
            Define.GetActionName(i + 1) = "Exp 2 sensor 20 open"
            Define.GetActionName(i + 2) = "Exp 2 sensor 20 high"
            Define.GetActionName(i + 3) = "Exp 2 sensor 20 low"
            Define.GetActionName(i + 4) = "Exp 2 sensor 21 open"
            Define.GetActionName(i + 5) = "Exp 2 sensor 21 high"
            Define.GetActionName(i + 6) = "Exp 2 sensor 21 low"
            Define.GetActionName(i + 7) = "Exp 2 sensor 22 open"
            Define.GetActionName(i + 8) = "Exp 2 sensor 22 high"
            Define.GetActionName(i + 9) = "Exp 2 sensor 22 low"
            Define.GetActionName(i + 10) = "Exp 2 sensor 23 open"
            Define.GetActionName(i + 11) = "Exp 2 sensor 23 high"
            Define.GetActionName(i + 12) = "Exp 2 sensor 23 low"
            Define.GetActionName(i + 13) = "Exp 2 sensor 24 open"
            Define.GetActionName(i + 14) = "Exp 2 sensor 24 high"
            Define.GetActionName(i + 15) = "Exp 2 sensor 24 low"

            ' Block 432. The switch input offsets come from JianKong28.
            i = i + 16
            ' These are written before the JianKong28 loop, so a member value of 0 to 2 would
            ' replace one of them.
            Define.GetActionName(i + 0) = "Gsm com failure warning"
            Define.GetActionName(i + 1) = "Exp IKD 1 com fail"
            Define.GetActionName(i + 2) = "Exp IKD 2 com fail"
            For j As Integer = 1 To 13
                tmp = "扩展开关输入" & j
                Define.GetActionName(i + CType([Enum].Parse(GetType(Mod_ComProtocol.JianKong28), tmp), Integer)) = "Exp DI input " & j
            Next

            ' Here i is 448. Three switch inputs come first, then fixed texts at indexes 451 to
            ' 463.
            i = i + 16
            For j As Integer = 14 To 16
                tmp = "扩展开关输入" & j
                Define.GetActionName(i + CType([Enum].Parse(GetType(Mod_ComProtocol.JianKong29), tmp), Integer)) = "Exp DI input " & j
            Next
            Define.GetActionName(i + 3) = "Mains over freq"
            Define.GetActionName(i + 4) = "Mains under freq"
            Define.GetActionName(i + 5) = "Mains over voltage"
            Define.GetActionName(i + 6) = "Mains under voltage"
            Define.GetActionName(i + 7) = "Mains rocof"
            Define.GetActionName(i + 8) = "Mains vector shift"
            Define.GetActionName(i + 9) = "Freq error too high"
            Define.GetActionName(i + 10) = "Msc too few sets"
            Define.GetActionName(i + 11) = "Reserved1"
            Define.GetActionName(i + 12) = "Maintenance 1 due"
            Define.GetActionName(i + 13) = "Maintenance 2 due"
            Define.GetActionName(i + 14) = "Maintenance 3 due"
            Define.GetActionName(i + 15) = "Reserved2"

            ' Here i is 464. For j = 3 the stored text is "Aux input 3 warn".
            i = i + 16
            For j As Integer = 1 To 8
                tmp = "输入口" & j & "警告"
                Define.GetActionName(i + CType(System.Enum.Parse(GetType(Mod_ComProtocol.JianKong30), tmp), Integer)) = "Aux input " & j & " warn"
            Next
            Define.GetActionName(i + 8) = "Exp 1 LEDs com fail"
            Define.GetActionName(i + 9) = "Exp 2 LEDs com fail"
            Define.GetActionName(i + 10) = "Aux input 11 warn"
            Define.GetActionName(i + 11) = "Aux input 12 warn"
            Define.GetActionName(i + 12) = "Plc function 1"
            Define.GetActionName(i + 13) = "Plc function 2"
            Define.GetActionName(i + 14) = "Plc function 3"
            Define.GetActionName(i + 15) = "Plc function 4"

            ' Here i is 480. Plc functions 5 to 20 fill indexes 480 to 495.
            i = i + 16
            For j As Integer = 0 To 15
                Define.GetActionName(i + 0 + j) = "Plc function " & j + 5
            Next

            ' Here i is 496. Four fixed texts come first, then Plc functions 1 to 12.
            i = i + 16
            Define.GetActionName(i + 0) = "Maintenance 1 due"
            Define.GetActionName(i + 1) = "Maintenance 2 due"
            Define.GetActionName(i + 2) = "Maintenance 3 due"
            Define.GetActionName(i + 3) = "Gsm com fail"
            For j As Integer = 0 To 11
                Define.GetActionName(i + 4 + j) = "Plc function " & j + 1
            Next

            ' Here i is 512. The block holds fixed texts only.
            i = i + 16
            Define.GetActionName(i + 0) = "Plc function 13"
            Define.GetActionName(i + 1) = "Plc function 14"
            Define.GetActionName(i + 2) = "Plc function 15"
            Define.GetActionName(i + 3) = "Plc function 16"
            Define.GetActionName(i + 4) = "Plc function 17"
            Define.GetActionName(i + 5) = "Plc function 18"
            Define.GetActionName(i + 6) = "Plc function 19"
            Define.GetActionName(i + 7) = "Plc function 20"
            Define.GetActionName(i + 8) = "Gsm start inhibit"
            Define.GetActionName(i + 9) = "Power management mode"
            Define.GetActionName(i + 10) = "Alternative configuration 1"
            Define.GetActionName(i + 11) = "Alternative configuration 2"
            Define.GetActionName(i + 12) = "Alternative configuration 3"
            Define.GetActionName(i + 13) = "Over current"
            Define.GetActionName(i + 14) = "Reverse power"
            Define.GetActionName(i + 15) = "Over power"

            ' Here i is 528. For j = 2 the stored text is "Aux input 2 active".
            i = i + 16
            For j As Integer = 1 To 8
                tmp = "输入口" & j & "指示"
                Define.GetActionName(i + CType(System.Enum.Parse(GetType(Mod_ComProtocol.JianKong34), tmp), Integer)) = "Aux input " & j & " active"
            Next
            Define.GetActionName(i + 8) = "Exp 1 LEDs com fail"
            Define.GetActionName(i + 9) = "Exp 2 LEDs com fail"
            Define.GetActionName(i + 10) = "Exp IKD 1 com fail"
            Define.GetActionName(i + 11) = "Exp IKD 2 com fail"
            Define.GetActionName(i + 12) = "Reserved"
            Define.GetActionName(i + 13) = "Loss of excitation"
            Define.GetActionName(i + 14) = "Ground fault"
            Define.GetActionName(i + 15) = "Negative seq current"

            ' Here i is 544. JianKong35 supplies all sixteen offsets.
            i = i + 16
            For j As Integer = 1 To 16
                tmp = "扩展开关输入" & j
                ' The key stays in Simplified Chinese to match JianKong35; the English text is
                ' stored at the offset that key yields.
                Define.GetActionName(i + CType([Enum].Parse(GetType(Mod_ComProtocol.JianKong35), tmp), Integer)) = "Exp DI input " & j
            Next
            ' Runs after the loop, so with isGSM True offsets 0 to 7 of block 544 hold the GSM
            ' texts.
            If isGSM Then
                ' With isGSM True, indexes 544 to 551 hold these texts.
                Define.GetActionName(i + 0) = "Mains OK"
                Define.GetActionName(i + 1) = "Mains abnormal"
                Define.GetActionName(i + 2) = "Gen. running"
                Define.GetActionName(i + 3) = "Gen. stop"
                Define.GetActionName(i + 4) = "Mains breaker closed"
                Define.GetActionName(i + 5) = "Gen. breaker closed"
                Define.GetActionName(i + 6) = "At Auto Mode"
                Define.GetActionName(i + 7) = "Not at Auto Mode"
            End If
            ' Here i is 560. Offset 0 is written before the JianKong36 loop.
            i = i + 16
            Define.GetActionName(i + 0) = "Emerge stop input state"
            For j As Integer = 1 To 7
                tmp = "输入口" & j & "状态"
                Define.GetActionName(i + CType([Enum].Parse(GetType(Mod_ComProtocol.JianKong36), tmp), Integer)) = "Input " & j & "state"
            Next
            ' These run after the loop, so indexes 568 to 575 end up Reserved.
            Define.GetActionName(i + 8) = "Reserved"
            Define.GetActionName(i + 9) = "Reserved"
            Define.GetActionName(i + 10) = "Reserved"
            Define.GetActionName(i + 11) = "Reserved"
            Define.GetActionName(i + 12) = "Reserved"
            Define.GetActionName(i + 13) = "Reserved"
            Define.GetActionName(i + 14) = "Reserved"
            Define.GetActionName(i + 15) = "Reserved"

            ' Here i is 576, sixteen lookups in JianKong37.
            i = i + 16
            For j As Integer = 1 To 16
                ' Every slot this loop reaches stores "Reserved"; the keys only pick offsets from
                ' JianKong37.
                tmp = "扩展输入口" & j & "状态"
                Define.GetActionName(i + CType([Enum].Parse(GetType(Mod_ComProtocol.JianKong37), tmp), Integer)) = "Reserved"
            Next

            ' Here i is 592. The two relay texts go in before the JianKong38 loop.
            i = i + 16
            Define.GetActionName(i + 0) = "Fuel relay output state"
            Define.GetActionName(i + 1) = "Start relay output state"
            For j As Integer = 1 To 6
                tmp = "可编程输出口" & j & "状态"
                Define.GetActionName(i + CType([Enum].Parse(GetType(Mod_ComProtocol.JianKong38), tmp), Integer)) = "Programmable output" & j & "state"
            Next
            ' Indexes 600 to 607 end up Reserved.
            Define.GetActionName(i + 8) = "Reserved"
            Define.GetActionName(i + 9) = "Reserved"
            Define.GetActionName(i + 10) = "Reserved"
            Define.GetActionName(i + 11) = "Reserved"
            Define.GetActionName(i + 12) = "Reserved"
            Define.GetActionName(i + 13) = "Reserved"
            Define.GetActionName(i + 14) = "Reserved"
            Define.GetActionName(i + 15) = "Reserved"

            ' Blocks 608 to 672 store "Reserved" at the offsets from JianKong39 to JianKong43,
            ' sixteen names per block.
            i = i + 16
            For adNum As Integer = 1 To 2
                For j As Integer = 1 To 8
                    tmp = "扩展输出模块" & adNum & "输出口" & j & "状态"
                    Define.GetActionName(i + CType([Enum].Parse(GetType(Mod_ComProtocol.JianKong39), tmp), Integer)) = "Reserved"
                Next
            Next

            ' Here i is 624. Modules 3 and 4 take their offsets from JianKong40.
            i = i + 16
            For adNum As Integer = 3 To 4
                For j As Integer = 1 To 8
                    tmp = "扩展输出模块" & adNum & "输出口" & j & "状态"
                    Define.GetActionName(i + CType([Enum].Parse(GetType(Mod_ComProtocol.JianKong40), tmp), Integer)) = "Reserved"
                Next
            Next

            ' Here i is 640. Modules 5 and 6 take their offsets from JianKong41.
            i = i + 16
            For adNum As Integer = 5 To 6
                For j As Integer = 1 To 8
                    tmp = "扩展输出模块" & adNum & "输出口" & j & "状态"
                    Define.GetActionName(i + CType([Enum].Parse(GetType(Mod_ComProtocol.JianKong41), tmp), Integer)) = "Reserved"
                Next
            Next

            ' Here i is 656. Modules 7 and 8 take their offsets from JianKong42.
            i = i + 16
            For adNum As Integer = 7 To 8
                For j As Integer = 1 To 8
                    tmp = "扩展输出模块" & adNum & "输出口" & j & "状态"
                    Define.GetActionName(i + CType([Enum].Parse(GetType(Mod_ComProtocol.JianKong42), tmp), Integer)) = "Reserved"
                Next
            Next

            ' Here i is 672. Modules 9 and 10 take their offsets from JianKong43.
            i = i + 16
            For adNum As Integer = 9 To 10
                For j As Integer = 1 To 8
                    tmp = "扩展输出模块" & adNum & "输出口" & j & "状态"
                    Define.GetActionName(i + CType([Enum].Parse(GetType(Mod_ComProtocol.JianKong43), tmp), Integer)) = "Reserved"
                Next
            Next

            ' Here i is 688. Fixed texts fill indexes 688 to 695 before the JianKong44 loop.
            i = i + 16
            Define.GetActionName(i + 0) = "Mains ok"
            Define.GetActionName(i + 1) = "Mains breaker closed"
            Define.GetActionName(i + 2) = "Gen normal"
            Define.GetActionName(i + 3) = "Gen breaker closed"
            Define.GetActionName(i + 4) = "Programmable led 1 state"
            Define.GetActionName(i + 5) = "Programmable led 2 state"
            Define.GetActionName(i + 6) = "Programmable led 3 state"
            Define.GetActionName(i + 7) = "Programmable led 4 state"

            ' The loop runs after offsets 0 to 7, so it decides which slots of block 688 end up
            ' Reserved.
            For j As Integer = 1 To 8
                tmp = "保留" & j
                Define.GetActionName(i + CType([Enum].Parse(GetType(Mod_ComProtocol.JianKong44), tmp), Integer)) = "Reserved"
            Next

            ' Block 704, the last block written; indexes 720 to 751 stay Nothing.
            i = i + 16
            ' Here i is 704. Indexes 704 to 710 hold the seven fixed mains texts.
            Define.GetActionName(i + 0) = "Mains abnormal"
            Define.GetActionName(i + 1) = "Mains over voltage"
            Define.GetActionName(i + 2) = "Mains under voltage"
            Define.GetActionName(i + 3) = "Mains over frequency"
            Define.GetActionName(i + 4) = "Mains under frequency"
            Define.GetActionName(i + 5) = "Mains voltage asymmetry"
            Define.GetActionName(i + 6) = "Mains reserve phase"
            ' Nine JianKong45 lookups complete block 704, the last block this branch writes.
            For j As Integer = 1 To 9
                tmp = "保留" & j
                Define.GetActionName(i + CType([Enum].Parse(GetType(Mod_ComProtocol.JianKong45), tmp), Integer)) = "Reserved"
            Next

        End If
    End Sub

End Module
