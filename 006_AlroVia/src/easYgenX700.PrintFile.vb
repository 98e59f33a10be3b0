Imports CommonPrj.CLS.Config
Imports CommonPrj.CLS.MVAR
Imports CommonPrj.CLS.Date_Time
Imports System.Data.OleDb
Imports System.Drawing.Printing
Partial Public Class easYgenX700
    Inherits Controller
    ''' <summary>
    ''' Builds the configuration report line by line in Str, writes it to a temporary file, then
    ''' opens a print preview. Most parameter lines pair the label GetName(n) with the value
    ''' IndataConfig(n) at the same index n. The value is printed raw with CStr, looked up through
    ''' CH_EN_TW in the three language tables, or passed through EnableLanguage. Section headers
    ''' change with InitValue(1) in the same 0 / 2 / other pattern.
    ''' </summary>
    Public Shared Sub PrintConfig()
        ' fileNo is declared outside the Try so the Finally block can close the same file number
        ' that FreeFile handed out.
        Dim fileNo As Integer
        ' count is the only cursor into Str. Every section reads its current value and advances
        ' it, so adding or removing a line shifts the slot of every later line. The writer at the
        ' end skips unset slots, so the printed order is unaffected.
        Dim count As Integer
        ' Str holds the whole report before any of it is written. Dim Str(500) gives 501 slots,
        ' indices 0 to 500, and every added line uses one index. count must never pass 500: an
        ' out-of-range index throws, the Catch below shows the print error, and no preview opens.
        Dim Str(500) As String
        ' i is shared by the Do While loops, the For loops over packed text fields, the input and
        ' output loops, and the final write loop. Each loop sets it before use, so no value
        ' carries over from one loop to the next.
        Dim i As Integer
        ' TempStr carries the line built inside the Select Case of the input and output loops to
        ' the shared assignment after End Select. Iterations that hit Continue For never reach
        ' that assignment, so a value left from an earlier index is not written again for them.
        Dim TempStr As String = ""
        ' These four buffers each collect one byte-packed text field. stringGSM is used for two
        ' fields and is reset to "" before the second one, otherwise the second text would be
        ' appended to the first.
        Dim string7USB As String
        Dim stringUSB As String
        Dim stringGSM As String
        Dim stringRS485 As String
        ' The first Try covers building Str and writing it to the file. The second Try covers only
        ' the preview, so a preview error never reopens or rewrites the report file.
        Try
            ' FreeFile returns a file number that is not in use, so this routine does not collide
            ' with other files opened through the Visual Basic file functions.
            fileNo = FreeFile()
            ' OpenMode.Output creates the file or truncates an existing one, so each call replaces
            ' the previous report in the application's startup folder.
            FileOpen(fileNo, Application.StartupPath + "\PrintConfigHGM7XXXTemp.hgm", OpenMode.Output)
            ' The report file is open from here on, but nothing reaches it until the final loop
            ' over Str. An exception anywhere while the lines are being built therefore leaves the
            ' file truncated and empty.
            ReadWriteFlag = False
            fr.Enabled = False
            fr.Enabled = True
            ' count is the index of the slot written last. Each step advances it before assigning,
            ' except the first header, which takes index 0 directly.
            count = 0
            ' The mains section is printed only when InitValue(0) is exactly "easYgen-1800". For
            ' any other model slot 0 is never written. The count += 1 below then puts the
            ' status-delay header at index 1, and slot 0 stays Nothing for the writer to skip.
            If InitValue(0) = "easYgen-1800" Then
                ' The mains header is written at count 0 itself, and the first count + 1 comes
                ' only after it, so the mains parameter lines start at slot 1.
                If InitValue(1) = 0 Then
                    Str(count) = "------------市电设置------------"
                ElseIf InitValue(1) = 2 Then
                    Str(count) = "------------市電設置------------"
                Else
                    Str(count) = "------------Mains------------"
                End If
                count = count + 1
                Str(count) = GetName(0) + " =  " + CH_EN_TW(IndataConfig(0), ParaSet.MainsType_C, ParaSet.MainsType_E, ParaSet.MainsType_TW)
                count = count + 1
                ' Each mains line advances count once, so within this block GetName(n) always
                ' lands in slot n + 1. For example, GetName(10) goes to slot 11.
                Str(count) = GetName(1) + " = " + CStr(IndataConfig(1))
                count = count + 1
                ' The stored value is in tenths. / is floating division in Visual Basic, so a
                ' stored 505 prints as 50.5, not 50.
                Str(count) = GetName(2) + "=" + CStr(IndataConfig(2) / 10)
                ' Indices 3 and 4 use " = " with spaces, unlike index 2 just above, whose line
                ' joins label and value with a bare "=".
                count = count + 1
                Str(count) = GetName(3) + " = " + CStr(IndataConfig(3))
                count = count + 1
                Str(count) = GetName(4) + " = " + CStr(IndataConfig(4))
                count = count + 1
                ' Indices 5, 8, 12, 16, 20, 24 and 25 go through EnableLanguage instead of CStr,
                ' so their printed text comes from that function rather than from the raw number.
                Str(count) = GetName(5) + " = " + EnableLanguage(IndataConfig(5))
                count = count + 1
                Str(count) = GetName(6) + " = " + CStr(IndataConfig(6))
                count = count + 1
                Str(count) = GetName(7) + " = " + CStr(IndataConfig(7))
                count = count + 1
                Str(count) = GetName(8) + " = " + EnableLanguage(IndataConfig(8))
                count = count + 1
                Str(count) = GetName(9) + " = " + CStr(IndataConfig(9))
                count = count + 1
                Str(count) = GetName(10) + " = " + CStr(IndataConfig(10))
                count = count + 1
                Str(count) = GetName(11) + " = " + CStr(IndataConfig(11))
                count = count + 1
                Str(count) = GetName(12) + " = " + EnableLanguage(IndataConfig(12))
                count = count + 1
                Str(count) = GetName(13) + " = " + CStr(IndataConfig(13))
                count = count + 1
                Str(count) = GetName(14) + " = " + CStr(IndataConfig(14))
                count = count + 1
                Str(count) = GetName(15) + " = " + CStr(IndataConfig(15))
                count = count + 1
                Str(count) = GetName(16) + " = " + EnableLanguage(IndataConfig(16))
                count = count + 1
                Str(count) = GetName(17) + " = " + CStr(IndataConfig(17))
                count = count + 1
                Str(count) = GetName(18) + " = " + CStr(IndataConfig(18))
                count = count + 1
                Str(count) = GetName(19) + " = " + CStr(IndataConfig(19))
                count = count + 1
                Str(count) = GetName(20) + " = " + EnableLanguage(IndataConfig(20))
                count = count + 1
                Str(count) = GetName(21) + " = " + CStr(IndataConfig(21))
                count = count + 1
                Str(count) = GetName(22) + " = " + CStr(IndataConfig(22))
                count = count + 1
                Str(count) = GetName(23) + " = " + CStr(IndataConfig(23))
                count = count + 1
                Str(count) = GetName(24) + " = " + EnableLanguage(IndataConfig(24))
                count = count + 1
                ' Index 25 is the last mains entry and index 26 opens the status-delay loop, so
                ' the two blocks together cover indices 0 to 38 with no gap.
                Str(count) = GetName(25) + " = " + EnableLanguage(IndataConfig(25))
            End If
            ' This increment serves both paths. After the mains block it moves past the last mains
            ' line, index 26, since the header sits at 0 and GetName(0) to GetName(25) fill 1 to
            ' 26. Without the mains block it moves from 0 to 1.
            count += 1
            '============================================
            If InitValue(1) = 0 Then
                ' For InitValue(1) = 2 this header uses the same characters as the Simplified
                ' branch, unlike the other section headers, which each have a separate Traditional
                ' form.
                Str(count) = "------------状态延时------------"
            ElseIf InitValue(1) = 2 Then
                Str(count) = "------------状态延时------------"
            Else
                Str(count) = "------------Staus Delay------------"
            End If
            ' i starts at 26 because the mains block ends at index 25. The loop runs even when the
            ' mains block was skipped, so indices 26 to 38 are printed for every model.
            i = 26
            ' Indices 26 to 38 inclusive give 13 lines. They are written with "=" and no
            ' surrounding spaces, unlike most lines below.
            Do While (i <= 38)
                ' count is advanced before each assignment, so the first delay line lands one slot
                ' after the header. With the mains block present the header sits at slot 27, index
                ' 26 at slot 28 and index 38 at slot 40. Without it the header is at 1 and index
                ' 38 at 14.
                count = count + 1
                Str(count) = GetName(i) + "=" + CStr(IndataConfig(i))
                i = i + 1
            Loop
            ' When the loop exits, i is 39 and count points at the slot holding index 38, so the
            ' engine header takes the next slot.
            count = count + 1
            If InitValue(1) = 0 Then
                Str(count) = "------------发动机设置------------"
            ElseIf InitValue(1) = 2 Then
                Str(count) = "------------發動機設置------------"
            Else
                Str(count) = "------------Engine ------------"
            End If
            count = count + 1
            ' Index 39 is resolved through the EngineType tables. The engine entries after it are
            ' printed raw or through EnableLanguage, except the scaled index 59 and index 73,
            ' whose text is chosen in place below.
            Str(count) = GetName(39) + " = " + CH_EN_TW(IndataConfig(39), ParaSet.EngineType_C, ParaSet.EngineType_E, ParaSet.EngineType_TW)
            '============================================
            count = count + 1
            Str(count) = GetName(40) + " = " + CStr(IndataConfig(40))
            count = count + 1
            Str(count) = GetName(41) + " = " + CStr(IndataConfig(41))
            count = count + 1
            Str(count) = GetName(42) + " = " + CStr(IndataConfig(42))
            count = count + 1
            Str(count) = GetName(43) + " = " + CStr(IndataConfig(43))
            count = count + 1
            Str(count) = GetName(44) + " = " + CStr(IndataConfig(44))
            count = count + 1
            ' Index 45 is the first engine value passed through EnableLanguage. In this section
            ' the EnableLanguage entries are 45, 48, 51, 55, 60, 64 and 68, and the rest from 40
            ' to 72 are raw apart from 59.
            Str(count) = GetName(45) + " = " + EnableLanguage(IndataConfig(45))
            count = count + 1
            Str(count) = GetName(46) + " = " + CStr(IndataConfig(46))
            count = count + 1
            Str(count) = GetName(47) + " = " + CStr(IndataConfig(47))
            count = count + 1
            Str(count) = GetName(48) + " = " + EnableLanguage(IndataConfig(48))
            count = count + 1
            Str(count) = GetName(49) + " = " + CStr(IndataConfig(49))
            count = count + 1
            Str(count) = GetName(50) + " = " + CStr(IndataConfig(50))
            count = count + 1
            Str(count) = GetName(51) + " = " + EnableLanguage(IndataConfig(51))
            count = count + 1
            Str(count) = GetName(52) + " = " + CStr(IndataConfig(52))
            count = count + 1
            Str(count) = GetName(53) + " = " + CStr(IndataConfig(53))
            count = count + 1
            Str(count) = GetName(54) + " = " + CStr(IndataConfig(54))
            count = count + 1
            Str(count) = GetName(55) + " = " + EnableLanguage(IndataConfig(55))
            count = count + 1
            Str(count) = GetName(56) + " = " + CStr(IndataConfig(56))
            count = count + 1
            Str(count) = GetName(57) + " = " + CStr(IndataConfig(57))
            count = count + 1
            Str(count) = GetName(58) + " = " + CStr(IndataConfig(58))
            count = count + 1
            ' Same tenths scaling as index 2: a stored 15 prints as 1.5.
            Str(count) = GetName(59) + " = " + CStr(IndataConfig(59) / 10)
            count = count + 1
            Str(count) = GetName(60) + " = " + EnableLanguage(IndataConfig(60))
            count = count + 1
            Str(count) = GetName(61) + " = " + CStr(IndataConfig(61))
            count = count + 1
            Str(count) = GetName(62) + " = " + CStr(IndataConfig(62))
            count = count + 1
            Str(count) = GetName(63) + " = " + CStr(IndataConfig(63))
            count = count + 1
            Str(count) = GetName(64) + " = " + EnableLanguage(IndataConfig(64))
            count = count + 1
            Str(count) = GetName(65) + " = " + CStr(IndataConfig(65))
            count = count + 1
            Str(count) = GetName(66) + " = " + CStr(IndataConfig(66))
            count = count + 1
            Str(count) = GetName(67) + " = " + CStr(IndataConfig(67))
            count = count + 1
            Str(count) = GetName(68) + " = " + EnableLanguage(IndataConfig(68))
            count = count + 1
            Str(count) = GetName(69) + " = " + CStr(IndataConfig(69))
            count = count + 1
            Str(count) = GetName(70) + " = " + CStr(IndataConfig(70))
            count = count + 1
            Str(count) = GetName(71) + " = " + CStr(IndataConfig(71))
            count = count + 1
            Str(count) = GetName(72) + " = " + CStr(IndataConfig(72))
            ' Language is selected by InitValue(1): 0 for Simplified Chinese, 2 for Traditional
            ' Chinese, anything else English. The three branches list the same seven cases in the
            ' same order, so a given IndataConfig(73) value prints the same meaning in every
            ' language.
            If InitValue(1) = 0 Then
                ' Each language branch advances count before its Select Case, so the slot for
                ' index 73 is reserved whether or not the stored value matches a case.
                count = count + 1
                ' Only values 0 to 6 are mapped. Any other value writes nothing, and since count
                ' was already advanced, that slot stays Nothing and the line for index 73 is left
                ' out of the report.
                Select Case IndataConfig(73)
                    Case 0
                        ' Worked example: with InitValue(1) = 0 and IndataConfig(73) = 4, the line
                        ' is GetName(73) followed by the generator-frequency plus oil-pressure
                        ' text. Values 2, 4, 5 and 6 read as combinations of the single sources 0,
                        ' 1 and 3.
                        Str(count) = GetName(73) + "=发电频率"
                    Case 1
                        Str(count) = GetName(73) + "=转速"
                    Case 2
                        Str(count) = GetName(73) + "=发电频率+转速"
                    Case 3
                        Str(count) = GetName(73) + "=机油压力"
                    Case 4
                        Str(count) = GetName(73) + "=发电频率+机油压力"
                    Case 5
                        Str(count) = GetName(73) + "=转速+机油压力"
                    Case 6
                        Str(count) = GetName(73) + "=发电频率+转速+机油压力"
                End Select
            ElseIf InitValue(1) = 2 Then
                count = count + 1
                Select Case IndataConfig(73)
                    Case 0
                        Str(count) = GetName(73) + "=發電頻率"
                    Case 1
                        Str(count) = GetName(73) + "=轉速"
                    Case 2
                        Str(count) = GetName(73) + "=發電頻率+轉速"
                    Case 3
                        Str(count) = GetName(73) + "=機油壓力"
                    Case 4
                        Str(count) = GetName(73) + "=發電頻率+機油壓力"
                    Case 5
                        Str(count) = GetName(73) + "=轉速+機油壓力"
                    Case 6
                        Str(count) = GetName(73) + "=發電頻率+轉速+機油壓力"
                End Select
            Else
                count = count + 1
                Select Case IndataConfig(73)
                    Case 0
                        Str(count) = GetName(73) + "=Generator Frequency"
                    Case 1
                        Str(count) = GetName(73) + "=Engine Speed"
                    Case 2
                        Str(count) = GetName(73) + "=Generator Frequency+Engine Speed"
                    Case 3
                        Str(count) = GetName(73) + "=Oil Pressure"
                    Case 4
                        Str(count) = GetName(73) + "=Generator Frequency+Oil Pressure"
                    Case 5
                        Str(count) = GetName(73) + "=Engine Speed+Oil Pressure"
                    Case 6
                        Str(count) = GetName(73) + "=Generator Frequency+Engine Speed+Oil Pressure"
                End Select
            End If
            count = count + 1
            ' Indices 74 to 76 close the engine section with raw values and the usual " = "
            ' separator.
            Str(count) = GetName(74) + " = " + CStr(IndataConfig(74))
            count = count + 1
            Str(count) = GetName(75) + " = " + CStr(IndataConfig(75))
            count = count + 1
            Str(count) = GetName(76) + " = " + CStr(IndataConfig(76))


            ' count is advanced once before every section header, so each header directly follows
            ' the previous section's last line. The only blank lines in the report come from the
            ' explicit "" slots near the end.
            count = count + 1
            If InitValue(1) = 0 Then
                Str(count) = "------------发电机设置------------"
            ElseIf InitValue(1) = 2 Then
                Str(count) = "------------發電機設置------------"
            Else
                Str(count) = "------------Generator ------------"
            End If
            count = count + 1
            ' The generator section resolves its first entry through the MainsType tables, the
            ' same tables as index 0, so indices 77 and 0 print a given stored value with the same
            ' wording.
            Str(count) = GetName(77) + " = " + CH_EN_TW(IndataConfig(77), ParaSet.MainsType_C, ParaSet.MainsType_E, ParaSet.MainsType_TW)
            count = count + 1
            Str(count) = GetName(78) + " = " + CStr(IndataConfig(78))
            count = count + 1
            Str(count) = GetName(79) + " = " + CStr(IndataConfig(79))
            count = count + 1
            Str(count) = GetName(80) + " = " + CStr(IndataConfig(80))
            count = count + 1
            Str(count) = GetName(81) + " = " + CStr(IndataConfig(81))
            count = count + 1
            Str(count) = GetName(82) + " = " + CStr(IndataConfig(82))
            count = count + 1
            Str(count) = GetName(83) + " = " + EnableLanguage(IndataConfig(83))
            count = count + 1
            Str(count) = GetName(84) + " = " + CStr(IndataConfig(84))
            count = count + 1
            Str(count) = GetName(85) + " = " + CStr(IndataConfig(85))
            count = count + 1
            ' In the generator section the EnableLanguage entries are 83, 86, 89, 92, 95, 98, 102,
            ' 106, 110, 114 and 115. Every other entry from 78 to 113 is printed raw.
            Str(count) = GetName(86) + " = " + EnableLanguage(IndataConfig(86))
            count = count + 1
            Str(count) = GetName(87) + " = " + CStr(IndataConfig(87))
            count = count + 1
            Str(count) = GetName(88) + " = " + CStr(IndataConfig(88))
            count = count + 1
            Str(count) = GetName(89) + " = " + EnableLanguage(IndataConfig(89))
            count = count + 1
            Str(count) = GetName(90) + " = " + CStr(IndataConfig(90))
            count = count + 1
            ' Index 91 is not printed: the line after GetName(90) uses GetName(92). count still
            ' advances by only one, so the report goes straight from 90 to 92 with no empty slot.
            Str(count) = GetName(92) + " = " + EnableLanguage(IndataConfig(92))
            count = count + 1
            Str(count) = GetName(93) + " = " + CStr(IndataConfig(93))
            count = count + 1
            Str(count) = GetName(94) + " = " + CStr(IndataConfig(94))
            count = count + 1
            Str(count) = GetName(95) + " = " + EnableLanguage(IndataConfig(95))
            count = count + 1
            Str(count) = GetName(96) + " = " + CStr(IndataConfig(96))
            count = count + 1
            Str(count) = GetName(97) + " = " + CStr(IndataConfig(97))
            count = count + 1
            Str(count) = GetName(98) + " = " + EnableLanguage(IndataConfig(98))
            count = count + 1
            Str(count) = GetName(99) + " = " + CStr(IndataConfig(99))
            count = count + 1
            Str(count) = GetName(100) + " = " + CStr(IndataConfig(100))
            count = count + 1
            Str(count) = GetName(101) + " = " + CStr(IndataConfig(101))
            count = count + 1
            Str(count) = GetName(102) + " = " + EnableLanguage(IndataConfig(102))
            count = count + 1
            Str(count) = GetName(103) + " = " + CStr(IndataConfig(103))
            count = count + 1
            Str(count) = GetName(104) + " = " + CStr(IndataConfig(104))
            count = count + 1
            Str(count) = GetName(105) + " = " + CStr(IndataConfig(105))
            count = count + 1
            Str(count) = GetName(106) + " = " + EnableLanguage(IndataConfig(106))
            count = count + 1
            Str(count) = GetName(107) + " = " + CStr(IndataConfig(107))
            count = count + 1
            Str(count) = GetName(108) + " = " + CStr(IndataConfig(108))
            count = count + 1
            Str(count) = GetName(109) + " = " + CStr(IndataConfig(109))
            count = count + 1
            Str(count) = GetName(110) + " = " + EnableLanguage(IndataConfig(110))
            count = count + 1
            Str(count) = GetName(111) + " = " + CStr(IndataConfig(111))
            count = count + 1
            Str(count) = GetName(112) + " = " + CStr(IndataConfig(112))
            count = count + 1
            Str(count) = GetName(113) + " = " + CStr(IndataConfig(113))
            count = count + 1
            Str(count) = GetName(114) + " = " + EnableLanguage(IndataConfig(114))
            count = count + 1
            ' Indices 114 and 115 both go through EnableLanguage and end the generator section.
            ' The load header takes the next slot.
            Str(count) = GetName(115) + " = " + EnableLanguage(IndataConfig(115))


            count = count + 1
            If InitValue(1) = 0 Then
                Str(count) = "------------负载设置------------"
            ElseIf InitValue(1) = 2 Then
                Str(count) = "------------負載設置------------"
            Else
                Str(count) = "------------Load ------------"
            End If
            ' The load loop prints indices 116 to 119 with "=" and raw values, one slot each. On
            ' exit count points at the slot that holds index 119.
            i = 116
            Do While (i <= 119)
                count = count + 1
                Str(count) = GetName(i) + "=" + CStr(IndataConfig(i))
                i = i + 1
            Loop
            ' This assignment reuses the slot the loop just filled for index 119 without advancing
            ' count. The raw line for 119 is replaced, so index 119 appears once, through
            ' EnableLanguage, while 116 to 118 keep their raw loop lines.
            Str(count) = GetName(119) + " = " + EnableLanguage(IndataConfig(119))
            count = count + 1
            Str(count) = GetName(120) + " = " + CStr(IndataConfig(120))
            count = count + 1
            ' Indices 121, 129 and 134 resolve through the Action tables and, unlike their
            ' neighbours, are joined to the label with "=" and no spaces.
            Str(count) = GetName(121) + "=" + CH_EN_TW(IndataConfig(121), ParaSet.Action_C, ParaSet.Action_E, ParaSet.Action_TW)
            count = count + 1
            Str(count) = GetName(122) + " = " + CStr(IndataConfig(122))
            count = count + 1
            Str(count) = GetName(123) + " = " + CStr(IndataConfig(123))
            count = count + 1
            Str(count) = GetName(124) + " = " + CStr(IndataConfig(124))
            count = count + 1
            Str(count) = GetName(125) + " = " + EnableLanguage(IndataConfig(125))
            count = count + 1
            Str(count) = GetName(126) + " = " + CStr(IndataConfig(126))
            count = count + 1
            Str(count) = GetName(127) + " = " + CStr(IndataConfig(127))
            count = count + 1
            Str(count) = GetName(128) + " = " + CStr(IndataConfig(128))
            count = count + 1
            Str(count) = GetName(129) + "=" + CH_EN_TW(IndataConfig(129), ParaSet.Action_C, ParaSet.Action_E, ParaSet.Action_TW)
            count = count + 1
            Str(count) = GetName(130) + " = " + EnableLanguage(IndataConfig(130))
            count = count + 1
            Str(count) = GetName(131) + " = " + CStr(IndataConfig(131))
            count = count + 1
            Str(count) = GetName(132) + " = " + CStr(IndataConfig(132))
            count = count + 1
            Str(count) = GetName(133) + " = " + CStr(IndataConfig(133))
            count = count + 1
            Str(count) = GetName(134) + "=" + CH_EN_TW(IndataConfig(134), ParaSet.Action_C, ParaSet.Action_E, ParaSet.Action_TW)


            count = count + 1
            If InitValue(1) = 0 Then
                Str(count) = "------------开关设置------------"
            ElseIf InitValue(1) = 2 Then
                Str(count) = "------------開關設置------------"
            Else
                Str(count) = "------------ATS ------------"
            End If
            ' The ATS section holds indices 135 to 141: four raw values, then three EnableLanguage
            ' lines.
            count = count + 1
            '============================================
            Str(count) = GetName(135) + " = " + CStr(IndataConfig(135))
            count = count + 1
            Str(count) = GetName(136) + " = " + CStr(IndataConfig(136))
            count = count + 1
            Str(count) = GetName(137) + " = " + CStr(IndataConfig(137))
            count = count + 1
            Str(count) = GetName(138) + " = " + CStr(IndataConfig(138))
            count = count + 1
            Str(count) = GetName(139) + " = " + EnableLanguage(IndataConfig(139))
            count = count + 1
            Str(count) = GetName(140) + " = " + EnableLanguage(IndataConfig(140))
            count = count + 1
            Str(count) = GetName(141) + " = " + EnableLanguage(IndataConfig(141))
            count = count + 1
            If InitValue(1) = 0 Then
                Str(count) = "------------模块设置------------"
            ElseIf InitValue(1) = 2 Then
                Str(count) = "------------模塊設置------------"
            Else
                Str(count) = "------------Module ------------"
            End If


            count = count + 1
            '============================================
            Str(count) = GetName(142) + " = " + CH_EN_TW(IndataConfig(142), ParaSet.ShangDianModule_C, ParaSet.ShangDianModule_E, ParaSet.ShangDianModule_TW)
            count = count + 1
            Str(count) = GetName(143) + " = " + CStr(IndataConfig(143))
            count = count + 1
            Str(count) = GetName(144) + " = " + CH_EN_TW(IndataConfig(144), ParaSet.Language_C, ParaSet.Language_E, ParaSet.Language_TW)
            count = count + 1
            Str(count) = GetName(145) + " = " + CStr(IndataConfig(145))
            If InitValue(1) = 0 Then
                count = count + 1
                ' Only 0 and 1 are mapped. Any other value leaves this slot Nothing and the line
                ' is dropped. In the report, index 151 comes directly after 145.
                Select Case IndataConfig(151)
                    Case 0
                        ' Worked example: a stored 0 prints 2 and a stored 1 prints 1 in all three
                        ' languages, so the stored value runs opposite to the printed digit count.
                        ' The English branch shows this as "2 Bit" and "1 Bit".
                        Str(count) = GetName(151) + "=2位"
                    Case 1
                        Str(count) = GetName(151) + "=1位"
                End Select
            ElseIf InitValue(1) = 2 Then
                count = count + 1
                Select Case IndataConfig(151)
                    Case 0
                        Str(count) = GetName(151) + "=2位"
                    Case 1
                        Str(count) = GetName(151) + "=1位"
                End Select
            Else
                count = count + 1
                Select Case IndataConfig(151)
                    Case 0
                        Str(count) = GetName(151) + "=2 Bit"
                    Case 1
                        Str(count) = GetName(151) + "=1 Bit"
                End Select
            End If

            count = count + 1
            ' Indices 1158 to 1162 are printed under the module header, directly after index 151,
            ' so the report order does not follow index order here.
            Str(count) = GetName(1158) + " = " + EnableLanguage(IndataConfig(1158))
            ' Unlike indices 73, 151 and 152, this unit line and the pressure-unit line below do
            ' not depend on InitValue(1). The same symbols are written whatever the language.
            count = count + 1
            ' 0 prints °C and 1 prints °F. Any other value leaves the slot Nothing and the unit
            ' line is left out.
            Select Case IndataConfig(1159)
                Case 0
                    Str(count) = GetName(1159) + "=°C"
                Case 1
                    Str(count) = GetName(1159) + "=°F"
            End Select
            count = count + 1
            ' 0 prints kPa, 1 psi and 2 bar. Other values leave the slot Nothing and no
            ' pressure-unit line appears.
            Select Case IndataConfig(1160)
                Case 0
                    Str(count) = GetName(1160) + "=kPa"
                Case 1
                    Str(count) = GetName(1160) + "=psi"
                Case 2
                    Str(count) = GetName(1160) + "=bar"
            End Select
            count = count + 1
            ' Index 1161 goes through EnableLanguage and 1162 is raw. With these two lines the
            ' module section ends and the GSM header follows.
            Str(count) = GetName(1161) + " = " + EnableLanguage(IndataConfig(1161))
            count = count + 1
            Str(count) = GetName(1162) + " = " + CStr(IndataConfig(1162))

            ' The GSM header goes into this slot before any branch runs, and each branch then
            ' advances count once for the index 152 line.
            count = count + 1

            If InitValue(1) = 0 Then
                Str(count) = "------------GSM设置------------"
            ElseIf InitValue(1) = 2 Then
                Str(count) = "------------GSM設置------------"
            Else
                Str(count) = "------------GSM ------------"
            End If
            ' The 0 and 2 branches write identical Chinese text for index 152, so only the English
            ' branch differs.
            If InitValue(1) = 0 Then
                count = count + 1
                ' Only 0, 1 and 2 are mapped in each language branch. Other values leave the slot
                ' Nothing and the line is dropped.
                Select Case IndataConfig(152)
                    Case 0
                        Str(count) = GetName(152) + "=GSM不使能"
                    Case 1
                        Str(count) = GetName(152) + "=GSM使能"
                    Case 2
                        Str(count) = GetName(152) + "=RS232使能"
                End Select
            ElseIf InitValue(1) = 2 Then
                count = count + 1
                Select Case IndataConfig(152)
                    Case 0
                        Str(count) = GetName(152) + "=GSM不使能"
                    Case 1
                        Str(count) = GetName(152) + "=GSM使能"
                    Case 2
                        Str(count) = GetName(152) + "=RS232使能"
                End Select
            Else
                count = count + 1
                Select Case IndataConfig(152)
                    Case 0
                        Str(count) = GetName(152) + "=GSM Disable"
                    Case 1
                        Str(count) = GetName(152) + "=GSM Enable"
                    Case 2
                        Str(count) = GetName(152) + "=RS232 Enable"
                End Select
            End If

            count = count + 1
            ' Index 153 is the enable flag for the first packed text field. The field itself
            ' occupies the next ten words, starting at 154.
            Str(count) = GetName(153) + " = " + EnableLanguage(IndataConfig(153))
            count = count + 1
            stringGSM = ""
            For i = 154 To 163
                ' Each configuration word carries two characters, low byte first, then high byte.
                ' The ten words 154 to 163 give a 20-character string; for example a word of
                ' &H4241 adds "A" then "B". Zero bytes are kept as Chr(0) characters in the line,
                ' because nothing here trims them.
                stringGSM = stringGSM + Chr(IndataConfig(i) And &HFF) + Chr(IndataConfig(i) >> 8)
            Next
            ' The label comes from the first word of the field, so this single line stands for all
            ' ten words from 154 to 163.
            Str(count) = GetName(154) + " = " + stringGSM
            ' Index 164 is the flag of the second packed field. stringGSM is cleared just after
            ' this line, so the text from words 165 to 174 starts from an empty buffer.
            count = count + 1
            Str(count) = GetName(164) + " = " + EnableLanguage(IndataConfig(164))
            count = count + 1
            stringGSM = ""
            ' Each text field is the ten words that follow its enable flag: 153 then 154-163, 164
            ' then 165-174, 175 then 176-185, 186 then 187-196, and 197 then 198-207. Each loop
            ' starts one index after the flag printed just before it.
            For i = 165 To 174
                stringGSM = stringGSM + Chr(IndataConfig(i) And &HFF) + Chr(IndataConfig(i) >> 8)
            Next
            Str(count) = GetName(165) + " = " + stringGSM
            count = count + 1
            Str(count) = GetName(175) + " = " + EnableLanguage(IndataConfig(175))
            count = count + 1
            stringRS485 = ""
            For i = 176 To 185
                stringRS485 = stringRS485 + Chr(IndataConfig(i) And &HFF) + Chr(IndataConfig(i) >> 8)
            Next
            Str(count) = GetName(176) + " = " + stringRS485
            count = count + 1
            Str(count) = GetName(186) + " = " + EnableLanguage(IndataConfig(186))
            count = count + 1
            stringUSB = ""
            ' Fourth packed field: words 187 to 196 are collected in stringUSB, after its flag at
            ' 186.
            For i = 187 To 196
                stringUSB = stringUSB + Chr(IndataConfig(i) And &HFF) + Chr(IndataConfig(i) >> 8)
            Next
            Str(count) = GetName(187) + " = " + stringUSB
            count = count + 1
            Str(count) = GetName(197) + " = " + EnableLanguage(IndataConfig(197))
            count = count + 1
            string7USB = ""
            ' Fifth and last packed field: words 198 to 207 are collected in string7USB, after its
            ' flag at 197.
            For i = 198 To 207
                string7USB = string7USB + Chr(IndataConfig(i) And &HFF) + Chr(IndataConfig(i) >> 8)
            Next
            Str(count) = GetName(198) + " = " + string7USB
            count = count + 1
            ' Index 258 is resolved through the Action_9560 tables. It is written before the
            ' timed-start header, so in the report it sits at the end of the GSM section.
            Str(count) = GetName(258) + " = " + CH_EN_TW(IndataConfig(258), ParaSet.Action_9560_C, ParaSet.Action_9560_E, ParaSet.Action_9560_TW)
            count = count + 1
            If InitValue(1) = 0 Then
                ' This section prints two groups: indices 259 to 266, then 270 to 276.
                Str(count) = "------------定时开机及维护设置------------"
            ElseIf InitValue(1) = 2 Then
                Str(count) = "------------定時開機及維護設置------------"
            Else
                Str(count) = "------------OnTimeStart ------------"
            End If
            count = count + 1
            ' The timed-start group begins with the EnableLanguage flag at 259, then two lookups:
            ' 260 through the DaiZai tables and 261 through the Cycle_9300MPU tables. Indices 262
            ' to 266 are raw.
            Str(count) = GetName(259) + " = " + EnableLanguage(IndataConfig(259))
            count = count + 1
            Str(count) = GetName(260) + " = " + CH_EN_TW(IndataConfig(260), ParaSet.DaiZai_C, ParaSet.DaiZai_E, ParaSet.DaiZai_TW)
            count = count + 1
            Str(count) = GetName(261) + " = " + CH_EN_TW(IndataConfig(261), ParaSet.Cycle_9300MPU_C, ParaSet.Cycle_9300MPU_E, ParaSet.Cycle_9300MPU_Tw)
            count = count + 1
            Str(count) = GetName(262) + " = " + CStr(IndataConfig(262))
            count = count + 1
            Str(count) = GetName(263) + " = " + CStr(IndataConfig(263))
            count = count + 1
            Str(count) = GetName(264) + " = " + CStr(IndataConfig(264))
            count = count + 1
            Str(count) = GetName(265) + " = " + CStr(IndataConfig(265))
            count = count + 1
            Str(count) = GetName(266) + " = " + CStr(IndataConfig(266))
            count = count + 1
            ' Indices 267 to 269 are not printed. The second group starts at 270 with its own
            ' flag, and 271 uses the Cycle tables rather than the Cycle_9300MPU tables used for
            ' 261.
            Str(count) = GetName(270) + " = " + EnableLanguage(IndataConfig(270))
            count = count + 1
            Str(count) = GetName(271) + " = " + CH_EN_TW(IndataConfig(271), ParaSet.Cycle_C, ParaSet.Cycle_E, ParaSet.Cycle_TW)
            count = count + 1
            Str(count) = GetName(272) + " = " + CStr(IndataConfig(272))
            count = count + 1
            Str(count) = GetName(273) + " = " + CStr(IndataConfig(273))
            count = count + 1
            Str(count) = GetName(274) + " = " + CStr(IndataConfig(274))
            count = count + 1
            Str(count) = GetName(275) + " = " + CStr(IndataConfig(275))
            count = count + 1
            Str(count) = GetName(276) + " = " + CStr(IndataConfig(276))
            count = count + 1
            If InitValue(1) = 0 Then
                Str(count) = "------------传感器设置------------"
            ElseIf InitValue(1) = 2 Then
                Str(count) = "------------传感器設置------------"
            Else
                Str(count) = "------------Sensor ------------"
            End If
            ' Each sensor block follows one shape: a sensor-type lookup, a unit or percentage
            ' lookup and an Action_9560 lookup. Runs of one EnableLanguage flag followed by two or
            ' three raw values come after these.
            count = count + 1
            '============================================
            Str(count) = GetName(277) + " = " + CH_EN_TW(IndataConfig(277), ParaSet.SensorType_C, ParaSet.SensorType_E, ParaSet.SensorType_TW)
            count = count + 1
            ' The sensor unit tables come from Define.ConfigControl, as do the Input and Output
            ' arrays used later. Every other lookup table in this method comes from ParaSet.
            Str(count) = GetName(278) + " = " + CH_EN_TW(IndataConfig(278), Define.ConfigControl.Temperature_C, Define.ConfigControl.Temperature_E, Define.ConfigControl.Temperature_TW)
            count = count + 1
            Str(count) = GetName(279) + " = " + CH_EN_TW(IndataConfig(279), ParaSet.Action_9560_C, ParaSet.Action_9560_E, ParaSet.Action_9560_TW)
            count = count + 1
            Str(count) = GetName(280) + " = " + EnableLanguage(IndataConfig(280))
            count = count + 1
            Str(count) = GetName(281) + " = " + CStr(IndataConfig(281))
            count = count + 1
            Str(count) = GetName(282) + " = " + CStr(IndataConfig(282))
            count = count + 1
            Str(count) = GetName(283) + " = " + EnableLanguage(IndataConfig(283))
            count = count + 1
            Str(count) = GetName(284) + " = " + CStr(IndataConfig(284))
            count = count + 1
            Str(count) = GetName(285) + " = " + CStr(IndataConfig(285))
            count = count + 1
            Str(count) = GetName(286) + " = " + EnableLanguage(IndataConfig(286))
            count = count + 1
            Str(count) = GetName(287) + " = " + CStr(IndataConfig(287))
            count = count + 1
            Str(count) = GetName(288) + " = " + CStr(IndataConfig(288))
            count = count + 1
            Str(count) = GetName(289) + " = " + CStr(IndataConfig(289))
            count = count + 1
            Str(count) = GetName(290) + " = " + EnableLanguage(IndataConfig(290))
            count = count + 1
            Str(count) = GetName(291) + " = " + CStr(IndataConfig(291))
            count = count + 1
            Str(count) = GetName(292) + " = " + CStr(IndataConfig(292))
            count = count + 1
            Str(count) = GetName(293) + " = " + CStr(IndataConfig(293))
            count = count + 1
            ' Indices 294 to 319 are skipped. The first sensor block continues with two more flag
            ' groups, at 320 and 324, before the second block begins at 328.
            Str(count) = GetName(320) + " = " + EnableLanguage(IndataConfig(320))
            count = count + 1
            Str(count) = GetName(321) + " = " + CStr(IndataConfig(321))
            count = count + 1
            Str(count) = GetName(322) + " = " + CStr(IndataConfig(322))
            count = count + 1
            Str(count) = GetName(323) + " = " + CStr(IndataConfig(323))
            count = count + 1
            Str(count) = GetName(324) + " = " + EnableLanguage(IndataConfig(324))
            count = count + 1
            Str(count) = GetName(325) + " = " + CStr(IndataConfig(325))
            count = count + 1
            Str(count) = GetName(326) + " = " + CStr(IndataConfig(326))
            count = count + 1
            Str(count) = GetName(327) + " = " + CStr(IndataConfig(327))


            count = count + 1
            '============================================
            Str(count) = GetName(328) + " = " + CH_EN_TW(IndataConfig(328), ParaSet.SensorType_C, ParaSet.SensorType_E, ParaSet.SensorType_TW)
            count = count + 1
            ' The second block resolves its unit through the Pressure tables. The first, fourth
            ' and fifth blocks use the Temperature tables, and the third uses the Percentage
            ' tables.
            Str(count) = GetName(329) + " = " + CH_EN_TW(IndataConfig(329), Define.ConfigControl.Pressure_C, Define.ConfigControl.Pressure_E, Define.ConfigControl.Pressure_TW)
            count = count + 1
            Str(count) = GetName(330) + " = " + CH_EN_TW(IndataConfig(330), ParaSet.Action_9560_C, ParaSet.Action_9560_E, ParaSet.Action_9560_TW)
            count = count + 1
            Str(count) = GetName(331) + " = " + EnableLanguage(IndataConfig(331))
            count = count + 1
            Str(count) = GetName(332) + " = " + CStr(IndataConfig(332))
            count = count + 1
            Str(count) = GetName(333) + " = " + CStr(IndataConfig(333))
            count = count + 1
            Str(count) = GetName(334) + " = " + EnableLanguage(IndataConfig(334))
            count = count + 1
            Str(count) = GetName(335) + " = " + CStr(IndataConfig(335))
            count = count + 1
            Str(count) = GetName(336) + " = " + CStr(IndataConfig(336))
            count = count + 1
            Str(count) = GetName(337) + " = " + EnableLanguage(IndataConfig(337))
            count = count + 1
            Str(count) = GetName(338) + " = " + CStr(IndataConfig(338))
            count = count + 1
            Str(count) = GetName(339) + " = " + CStr(IndataConfig(339))
            count = count + 1
            Str(count) = GetName(340) + " = " + CStr(IndataConfig(340))
            count = count + 1
            Str(count) = GetName(341) + " = " + EnableLanguage(IndataConfig(341))
            count = count + 1
            Str(count) = GetName(342) + " = " + CStr(IndataConfig(342))
            count = count + 1
            Str(count) = GetName(343) + " = " + CStr(IndataConfig(343))
            count = count + 1
            Str(count) = GetName(344) + " = " + CStr(IndataConfig(344))
            count = count + 1
            '============================================
            Str(count) = GetName(371) + " = " + CH_EN_TW(IndataConfig(371), ParaSet.SensorType_C, ParaSet.SensorType_E, ParaSet.SensorType_TW)
            count = count + 1
            Str(count) = GetName(372) + " = " + CH_EN_TW(IndataConfig(372), ParaSet.Percentage_C, ParaSet.Percentage_E, ParaSet.Percentage_TW)
            count = count + 1
            Str(count) = GetName(373) + " = " + CH_EN_TW(IndataConfig(373), ParaSet.Action_9560_C, ParaSet.Action_9560_E, ParaSet.Action_9560_TW)
            count = count + 1
            Str(count) = GetName(374) + " = " + EnableLanguage(IndataConfig(374))
            count = count + 1
            Str(count) = GetName(375) + " = " + CStr(IndataConfig(375))
            count = count + 1
            Str(count) = GetName(376) + " = " + CStr(IndataConfig(376))
            count = count + 1
            Str(count) = GetName(377) + " = " + EnableLanguage(IndataConfig(377))
            count = count + 1
            Str(count) = GetName(378) + " = " + CStr(IndataConfig(378))
            count = count + 1
            Str(count) = GetName(379) + " = " + CStr(IndataConfig(379))
            count = count + 1
            Str(count) = GetName(380) + " = " + EnableLanguage(IndataConfig(380))
            count = count + 1
            Str(count) = GetName(381) + " = " + CStr(IndataConfig(381))
            count = count + 1
            Str(count) = GetName(382) + " = " + CStr(IndataConfig(382))
            count = count + 1
            Str(count) = GetName(383) + " = " + CStr(IndataConfig(383))
            count = count + 1
            Str(count) = GetName(384) + " = " + EnableLanguage(IndataConfig(384))
            count = count + 1
            Str(count) = GetName(385) + " = " + CStr(IndataConfig(385))
            count = count + 1
            Str(count) = GetName(386) + " = " + CStr(IndataConfig(386))
            count = count + 1
            Str(count) = GetName(387) + " = " + CStr(IndataConfig(387))
            count = count + 1
            '============================================
            Str(count) = GetName(414) + " = " + EnableLanguage(IndataConfig(414))
            count = count + 1
            Str(count) = GetName(415) + " = " + CStr(IndataConfig(415))
            count = count + 1
            Str(count) = GetName(416) + " = " + CStr(IndataConfig(416))
            count = count + 1
            Str(count) = GetName(417) + " = " + CStr(IndataConfig(417))
            count = count + 1
            Str(count) = GetName(418) + " = " + CH_EN_TW(IndataConfig(418), ParaSet.SensorType_C, ParaSet.SensorType_E, ParaSet.SensorType_TW)
            count = count + 1
            Str(count) = GetName(419) + " = " + CH_EN_TW(IndataConfig(419), Define.ConfigControl.Temperature_C, Define.ConfigControl.Temperature_E, Define.ConfigControl.Temperature_TW)
            count = count + 1
            Str(count) = GetName(420) + " = " + CH_EN_TW(IndataConfig(420), ParaSet.Action_9560_C, ParaSet.Action_9560_E, ParaSet.Action_9560_TW)
            count = count + 1
            Str(count) = GetName(421) + " = " + EnableLanguage(IndataConfig(421))
            count = count + 1
            Str(count) = GetName(422) + " = " + CStr(IndataConfig(422))
            count = count + 1
            Str(count) = GetName(423) + " = " + CStr(IndataConfig(423))
            count = count + 1
            Str(count) = GetName(424) + " = " + EnableLanguage(IndataConfig(424))
            count = count + 1
            Str(count) = GetName(425) + " = " + CStr(IndataConfig(425))
            count = count + 1
            Str(count) = GetName(426) + " = " + CStr(IndataConfig(426))
            count = count + 1
            Str(count) = GetName(427) + " = " + EnableLanguage(IndataConfig(427))
            count = count + 1
            Str(count) = GetName(428) + " = " + CStr(IndataConfig(428))
            count = count + 1
            Str(count) = GetName(429) + " = " + CStr(IndataConfig(429))
            count = count + 1
            Str(count) = GetName(430) + " = " + CStr(IndataConfig(430))
            count = count + 1
            Str(count) = GetName(431) + " = " + EnableLanguage(IndataConfig(431))
            count = count + 1
            Str(count) = GetName(432) + " = " + CStr(IndataConfig(432))
            count = count + 1
            Str(count) = GetName(433) + " = " + CStr(IndataConfig(433))
            count = count + 1
            Str(count) = GetName(434) + " = " + CStr(IndataConfig(434))
            count = count + 1
            '============================================
            Str(count) = GetName(461) + " = " + CH_EN_TW(IndataConfig(461), ParaSet.SensorType_C, ParaSet.SensorType_E, ParaSet.SensorType_TW)
            count = count + 1
            Str(count) = GetName(462) + " = " + CH_EN_TW(IndataConfig(462), Define.ConfigControl.Temperature_C, Define.ConfigControl.Temperature_E, Define.ConfigControl.Temperature_TW)
            count = count + 1
            Str(count) = GetName(463) + " = " + CH_EN_TW(IndataConfig(463), ParaSet.Action_9560_C, ParaSet.Action_9560_E, ParaSet.Action_9560_TW)
            count = count + 1
            Str(count) = GetName(464) + " = " + EnableLanguage(IndataConfig(464))
            count = count + 1
            Str(count) = GetName(465) + " = " + CStr(IndataConfig(465))
            count = count + 1
            Str(count) = GetName(466) + " = " + CStr(IndataConfig(466))
            count = count + 1
            Str(count) = GetName(467) + " = " + EnableLanguage(IndataConfig(467))
            count = count + 1
            Str(count) = GetName(468) + " = " + CStr(IndataConfig(468))
            count = count + 1
            Str(count) = GetName(469) + " = " + CStr(IndataConfig(469))
            count = count + 1
            Str(count) = GetName(470) + " = " + EnableLanguage(IndataConfig(470))
            count = count + 1
            Str(count) = GetName(471) + " = " + CStr(IndataConfig(471))
            count = count + 1
            Str(count) = GetName(472) + " = " + CStr(IndataConfig(472))
            count = count + 1
            Str(count) = GetName(473) + " = " + CStr(IndataConfig(473))
            count = count + 1
            Str(count) = GetName(474) + " = " + EnableLanguage(IndataConfig(474))
            count = count + 1
            Str(count) = GetName(475) + " = " + CStr(IndataConfig(475))
            count = count + 1
            Str(count) = GetName(476) + " = " + CStr(IndataConfig(476))
            count = count + 1
            Str(count) = GetName(477) + " = " + CStr(IndataConfig(477))
            count = count + 1
            ' This header takes the slot reserved by the last count + 1 of the sensor section. The
            ' input loop below then adds its own slots.
            If InitValue(1) = 0 Then
                Str(count) = "------------开关量输入口设置------------"
            ElseIf InitValue(1) = 2 Then
                Str(count) = "------------開關量輸入口設置------------"
            Else
                Str(count) = "------------Digital Inputs------------"
            End If
            '============================================
            For i = 504 To 623
                Select Case i
                    Case 504, 519, 534, 549, 564, 579, 594
                        If InitValue(1) = 0 Then
                            ' The stored value is used directly as an index into Input_C, Input_TW
                            ' or Input_E. A value outside the array bounds throws, control goes to
                            ' the Catch, and neither the file contents nor the preview are
                            ' produced.
                            TempStr = GetName(i) + "=" + Define.ConfigControl.Input_C(CInt(IndataConfig(i)))
                        ElseIf InitValue(1) = 2 Then
                            TempStr = GetName(i) + "=" + Define.ConfigControl.Input_TW(CInt(IndataConfig(i)))
                        Else
                            TempStr = GetName(i) + "=" + Define.ConfigControl.Input_E(CInt(IndataConfig(i)))
                        End If
                        ' The extra count += 1 in the first three cases leaves one Nothing slot
                        ' before the line, which the writer skips. With count at c, index 504
                        ' leaves slot c + 1 empty and writes slot c + 2. The case 507 group takes
                        ' only one slot, so a full block uses seven slots for four lines.
                        count += 1
                    Case 505, 520, 535, 550, 565, 580, 595
                        TempStr = GetName(i) + " = " + CH_EN_TW(IndataConfig(i), ParaSet.InputAv_C, ParaSet.InputAv_E, ParaSet.InputAv_TW)
                        count += 1
                    Case 506, 521, 536, 551, 566, 581
                        TempStr = GetName(i) + " = " + CH_EN_TW(IndataConfig(i), ParaSet.InputRanage_C, ParaSet.InputRanage_E, ParaSet.InputRanage_TW)
                        count += 1
                    Case 507, 522, 537, 552, 567, 582
                        TempStr = GetName(i) + " = " + CH_EN_TW(IndataConfig(i), ParaSet.Action_C, ParaSet.Action_E, ParaSet.Action_TW)
                    Case 508, 509, 510, 511, 512, 513, 514, 515, 516, 517, 518 _
                        , 523, 524, 525, 526, 527, 528, 529, 530, 531, 532, 533 _
                        , 538, 539, 540, 541, 542, 543, 544, 545, 546, 547, 548 _
                        , 553, 554, 555, 556, 557, 558, 559, 560, 561, 562, 563 _
                        , 568, 569, 570, 571, 572, 573, 574, 575, 576, 577, 578 _
                        , 583, 584, 585, 586, 587, 588, 589, 590, 591, 592, 593
                        ' The listed indices and Case Else both move to the next i without
                        ' touching count or TempStr, so the two branches have the same effect.
                        Continue For
                    Case Else
                        Continue For
                End Select
                ' Each printed input advances count once here. With the extra advances above, the
                ' whole loop takes 46 slots of Str: seven for each of the six full blocks and four
                ' for the block at 594.
                count = count + 1
                Str(count) = TempStr
            Next
            '============================================
            count += 1
            If InitValue(1) = 0 Then
                Str(count) = "------------开关量输出口设置------------"
            ElseIf InitValue(1) = 2 Then
                Str(count) = "------------開關量輸出口設置------------"
            Else
                Str(count) = "------------Config_Output------------"
            End If
            ' This advance happens before the loop, which advances again before each write. The
            ' slot right after the output header therefore stays Nothing and is dropped by the
            ' writer.
            count = count + 1
            '==============================================
            For i = 684 To 769
                Select Case i
                    Case 684, 686, 688, 690, 692, 694
                        TempStr = GetName(i) + " = " + CH_EN_TW(IndataConfig(i), ParaSet.OutputAv_C, ParaSet.OutputAv_E, ParaSet.OutputAv_TW)
                    Case 685, 687, 689, 691, 693, 695
                        If InitValue(1) = 0 Then
                            ' As with the inputs, the stored value is an array index. A value
                            ' outside the bounds of Output_C, Output_TW or Output_E throws and
                            ' ends in the Catch.
                            TempStr = GetName(i) + "=" + Define.ConfigControl.Output_C(CInt(IndataConfig(i)))
                        ElseIf InitValue(1) = 2 Then
                            TempStr = GetName(i) + "=" + Define.ConfigControl.Output_TW(CInt(IndataConfig(i)))
                        Else
                            TempStr = GetName(i) + "=" + Define.ConfigControl.Output_E(CInt(IndataConfig(i)))
                        End If
                    Case Else
                        Continue For
                End Select
                ' Twelve output lines are written here, one slot each, with no empty slots between
                ' them.
                count += 1
                Str(count) = TempStr
            Next
            '================================

            count = count + 1
            ' This is "" rather than Nothing, so the writer keeps it as a blank line before the
            ' next header.
            Str(count) = ""

            count = count + 1
            If InitValue(1) = 0 Then
                Str(count) = "------------选择性配置设置------------"
            ElseIf InitValue(1) = 2 Then
                Str(count) = "------------選擇性配置設置------------"
            Else
                Str(count) = "------------ Alternative Configuration------------"
            End If

            ' Alternative configuration has three blocks of ten indices: 870 to 879, 880 to 889
            ' and 890 to 899. Each opens with an EnableLanguage flag and two MainsType lookups,
            ' then seven raw values, and ends with a "" separator line.
            count = count + 1
            '============================================
            Str(count) = GetName(870) + " = " + EnableLanguage(IndataConfig(870))
            count = count + 1
            Str(count) = GetName(871) + " = " + CH_EN_TW(IndataConfig(871), ParaSet.MainsType_C, ParaSet.MainsType_E, ParaSet.MainsType_TW)
            count = count + 1
            Str(count) = GetName(872) + " = " + CH_EN_TW(IndataConfig(872), ParaSet.MainsType_C, ParaSet.MainsType_E, ParaSet.MainsType_TW)
            count = count + 1
            Str(count) = GetName(873) + " = " + CStr(IndataConfig(873))
            count = count + 1
            Str(count) = GetName(874) + " = " + CStr(IndataConfig(874))
            count = count + 1
            Str(count) = GetName(875) + " = " + CStr(IndataConfig(875))
            count = count + 1
            Str(count) = GetName(876) + " = " + CStr(IndataConfig(876))
            count = count + 1
            Str(count) = GetName(877) + " = " + CStr(IndataConfig(877))
            count = count + 1
            Str(count) = GetName(878) + " = " + CStr(IndataConfig(878))
            count = count + 1
            Str(count) = GetName(879) + " = " + CStr(IndataConfig(879))
            count = count + 1
            ' This blank line separates the first alternative block from the second. The third
            ' block ends with its own blank line before the maintenance header.
            Str(count) = ""
            '=======================================================
            count = count + 1
            '============================================
            Str(count) = GetName(880) + " = " + EnableLanguage(IndataConfig(880))
            count = count + 1
            Str(count) = GetName(881) + " = " + CH_EN_TW(IndataConfig(881), ParaSet.MainsType_C, ParaSet.MainsType_E, ParaSet.MainsType_TW)
            count = count + 1
            Str(count) = GetName(882) + " = " + CH_EN_TW(IndataConfig(882), ParaSet.MainsType_C, ParaSet.MainsType_E, ParaSet.MainsType_TW)
            count = count + 1
            Str(count) = GetName(883) + " = " + CStr(IndataConfig(883))
            count = count + 1
            Str(count) = GetName(884) + " = " + CStr(IndataConfig(884))
            count = count + 1
            Str(count) = GetName(885) + " = " + CStr(IndataConfig(885))
            count = count + 1
            Str(count) = GetName(886) + " = " + CStr(IndataConfig(886))
            count = count + 1
            Str(count) = GetName(887) + " = " + CStr(IndataConfig(887))
            count = count + 1
            Str(count) = GetName(888) + " = " + CStr(IndataConfig(888))
            count = count + 1
            Str(count) = GetName(889) + " = " + CStr(IndataConfig(889))
            count = count + 1
            Str(count) = ""
            '=======================================================
            count = count + 1
            Str(count) = GetName(890) + " = " + EnableLanguage(IndataConfig(890))
            count = count + 1
            Str(count) = GetName(891) + " = " + CH_EN_TW(IndataConfig(891), ParaSet.MainsType_C, ParaSet.MainsType_E, ParaSet.MainsType_TW)
            count = count + 1
            Str(count) = GetName(892) + " = " + CH_EN_TW(IndataConfig(892), ParaSet.MainsType_C, ParaSet.MainsType_E, ParaSet.MainsType_TW)
            count = count + 1
            Str(count) = GetName(893) + " = " + CStr(IndataConfig(893))
            count = count + 1
            Str(count) = GetName(894) + " = " + CStr(IndataConfig(894))
            count = count + 1
            Str(count) = GetName(895) + " = " + CStr(IndataConfig(895))
            count = count + 1
            Str(count) = GetName(896) + " = " + CStr(IndataConfig(896))
            count = count + 1
            Str(count) = GetName(897) + " = " + CStr(IndataConfig(897))
            count = count + 1
            Str(count) = GetName(898) + " = " + CStr(IndataConfig(898))
            count = count + 1
            Str(count) = GetName(899) + " = " + CStr(IndataConfig(899))
            count = count + 1
            Str(count) = ""

            count = count + 1
            If InitValue(1) = 0 Then
                Str(count) = "------------维护设置------------"
            ElseIf InitValue(1) = 2 Then
                Str(count) = "------------維護設置------------"
            Else
                Str(count) = "------------ Maintenance------------"
            End If
            ' Maintenance has three blocks starting at 1255, 1275 and 1295, twenty indices apart.
            ' Each prints offsets 0, 1, 3, 4, 5, 6 and 8 and skips offsets 2 and 7. Offsets 0 and
            ' 8 go through EnableLanguage, and offsets 4 and 6 through the Action_WH tables.
            count = count + 1
            '============================================
            Str(count) = GetName(1255) + " = " + EnableLanguage(IndataConfig(1255))
            count = count + 1
            Str(count) = GetName(1256) + " = " + CStr(IndataConfig(1256))
            count = count + 1
            Str(count) = GetName(1258) + " = " + CStr(IndataConfig(1258))
            count = count + 1
            Str(count) = GetName(1259) + " = " + CH_EN_TW(IndataConfig(1259), ParaSet.Action_WH_C, ParaSet.Action_WH_E, ParaSet.Action_WH_TW)
            count = count + 1
            Str(count) = GetName(1260) + " = " + CStr(IndataConfig(1260))
            count = count + 1
            Str(count) = GetName(1261) + " = " + CH_EN_TW(IndataConfig(1261), ParaSet.Action_WH_C, ParaSet.Action_WH_E, ParaSet.Action_WH_TW)
            count = count + 1
            Str(count) = GetName(1263) + " = " + EnableLanguage(IndataConfig(1263))
            count = count + 1
            ' Blank separator between the first and second maintenance blocks.
            Str(count) = ""
            count = count + 1
            '============================================
            Str(count) = GetName(1275) + " = " + EnableLanguage(IndataConfig(1275))
            count = count + 1
            Str(count) = GetName(1276) + " = " + CStr(IndataConfig(1276))
            count = count + 1
            Str(count) = GetName(1278) + " = " + CStr(IndataConfig(1278))
            count = count + 1
            Str(count) = GetName(1279) + " = " + CH_EN_TW(IndataConfig(1279), ParaSet.Action_WH_C, ParaSet.Action_WH_E, ParaSet.Action_WH_TW)
            count = count + 1
            Str(count) = GetName(1280) + " = " + CStr(IndataConfig(1280))
            count = count + 1
            Str(count) = GetName(1281) + " = " + CH_EN_TW(IndataConfig(1281), ParaSet.Action_WH_C, ParaSet.Action_WH_E, ParaSet.Action_WH_TW)
            count = count + 1
            Str(count) = GetName(1283) + " = " + EnableLanguage(IndataConfig(1283))
            count = count + 1
            ' The same separator follows the second block. The third block supplies the last lines
            ' of the report and has no blank line after it.
            Str(count) = ""
            count = count + 1
            '============================================
            Str(count) = GetName(1295) + " = " + EnableLanguage(IndataConfig(1295))
            count = count + 1
            Str(count) = GetName(1296) + " = " + CStr(IndataConfig(1296))
            count = count + 1
            Str(count) = GetName(1298) + " = " + CStr(IndataConfig(1298))
            count = count + 1
            Str(count) = GetName(1299) + " = " + CH_EN_TW(IndataConfig(1299), ParaSet.Action_WH_C, ParaSet.Action_WH_E, ParaSet.Action_WH_TW)
            count = count + 1
            Str(count) = GetName(1300) + " = " + CStr(IndataConfig(1300))
            count = count + 1
            Str(count) = GetName(1301) + " = " + CH_EN_TW(IndataConfig(1301), ParaSet.Action_WH_C, ParaSet.Action_WH_E, ParaSet.Action_WH_TW)
            count = count + 1
            ' This is the last assignment. count now marks the highest slot used, and every slot
            ' above it stays Nothing and is skipped by the writer.
            Str(count) = GetName(1303) + " = " + EnableLanguage(IndataConfig(1303))

            ' Slots that were never assigned stay Nothing and are dropped here. Slots set to ""
            ' are kept and print as blank separator lines. So an unmatched Select Case value or a
            ' skipped section leaves no gap in the file, while the explicit "" lines do.
            For i = 0 To Str.GetUpperBound(0)
                If Str(i) Is Nothing Then Continue For
                ' Print adds no line terminator of its own, so vbCrLf is appended after every kept
                ' line except slot 500. With fewer than 501 lines the file therefore ends with a
                ' trailing CRLF.
                If i = Str.GetUpperBound(0) Then
                    Print(fileNo, Str(i))
                Else
                    Print(fileNo, Str(i) + vbCrLf)
                End If
            Next
            '=====
        Catch ex As Exception
            ' Any failure while building or writing the report lands here. Exit Sub still runs the
            ' Finally block, so the file is closed, and the preview section below is never
            ' reached.
            MsgBox(Info(info_Text.打印发生错误))
            Exit Sub
        Finally
            ' This runs on success, on failure and on the Exit Sub above, so the file is always
            ' closed before the preview code runs.
            FileClose(fileNo) ' 关闭文件。
        End Try

        ' The preview has its own Try, so a failure while showing it is reported separately. The
        ' report file has already been closed by the Finally above.
        Try
            ' A new PrintDocument is created on every call. The three handlers are therefore
            ' attached to a fresh object each time and are never registered twice on the same
            ' document.
            Dim printDoc As New PrintDocument()
            ' printFont is replaced with a new 10-point Arial on every call, before the handlers
            ' are attached.
            printFont = New Font("Arial", 10)
            ' Str is local to this method, so the page handlers attached here cannot read it
            ' directly.
            AddHandler printDoc.BeginPrint, AddressOf pd_BeginPrint
            AddHandler printDoc.EndPrint, AddressOf pd_EndPrint
            AddHandler printDoc.PrintPage, AddressOf pd_PrintPage
            ' The document must be assigned before ShowDialog. The dialog raises BeginPrint,
            ' PrintPage and EndPrint on this document when it renders the preview.
            PrintPreviewDialog1.Document = printDoc
            ' 1.0R is 100 % zoom. Together with the maximized window, the page is shown at actual
            ' size.
            PrintPreviewDialog1.PrintPreviewControl.Zoom = 1.0R
            PrintPreviewDialog1.WindowState = FormWindowState.Maximized
            ' ShowDialog is modal, so PrintConfig does not return until the preview window is
            ' closed.
            PrintPreviewDialog1.ShowDialog()
        Catch ex As Exception
            ' When the preview fails, the shared streamToPrint is closed first. The same
            ' print-error message is then shown as for a failure while building the report.
            streamToPrint.Close()
            MsgBox(Info(info_Text.打印发生错误))
        End Try
    End Sub
End Class
