' Builds a text listing of the controller's configuration and then opens a print preview of it.
' PrintConfig reads the IndataConfig array section by section, pairs each index with its display
' name from GetName and a formatted value, and stores the resulting lines in a local buffer.
' InitValue(1) picks one of three label sets for headings and enumerated values. The buffer is
' written to PrintConfigHGM7XXXTemp.hgm in the startup folder and the file is closed. Only after
' that is a PrintDocument with begin, end and page handlers attached to PrintPreviewDialog1 and
' shown.
Imports System.IO.Ports
Partial Public Class easYgenX800
    Inherits Controller

    ''' <summary>
    ''' Every row is written the same way: i is incremented first, then PrintGj(i) is assigned, so i
    ''' always points at the last slot used. A slot that is skipped over, or whose Select Case
    ''' matches nothing, stays Nothing and is dropped when the file is written. Any exception while
    ''' building or writing the listing shows the error message and returns before the preview is
    ''' shown.
    ''' </summary>
    Public Shared Sub PrintConfig()
        Dim FileNumber As Integer
        Dim n, i As Integer
        Dim tl As String = ""
        ' The buffer holds 501 slots, indices 0 to 500. A row placed above index 500 throws
        ' IndexOutOfRangeException, which the Catch below reports as a print error, and no preview
        ' appears. Any new rows must keep the final i within that bound, and the slots left
        ' Nothing by the digital input and output sections count against it too.
        Dim PrintGj(500) As String
        Dim JuShowModuleBak As String
        Dim igs As String
        n = 0

        JuShowModuleBak = ""
        Try
            ' FreeFile returns a file number that is not in use. OpenMode.Output creates the
            ' fixed-name file or truncates it, so each call replaces the previous listing instead
            ' of appending to it.
            FileNumber = FreeFile()
            FileOpen(FileNumber, Application.StartupPath & "\PrintConfigHGM7XXXTemp.hgm", OpenMode.Output)
            ReadWriteFlag = False

            fr.Enabled = False
            fr.Enabled = True
            ' Only the mains block below writes slot 0. When InitValue(0) is a different model,
            ' slot 0 stays Nothing and the status delay heading becomes the first row, at index 1.
            i = 0
            ' This is an exact string comparison. Only when InitValue(0) equals "easYgen-1800"
            ' does the listing include the mains heading and indices 0 to 25. For any other value
            ' those indices are left out.
            If InitValue(0) = "easYgen-1800" Then
                ' The same three-way test is used for every heading and enumerated label in the
                ' method. Code 0 selects the first text, code 2 the second, and any other code
                ' falls through to the English text. A new heading needs all three branches, or
                ' some settings of InitValue(1) will print nothing.
                If InitValue(1) = 0 Then
                    PrintGj(i) = "------------市电设置------------"
                ElseIf InitValue(1) = 2 Then
                    PrintGj(i) = "------------市電設置------------"
                Else
                    PrintGj(i) = "------------Mains------------"
                End If
                i = i + 1
                ' The raw code from IndataConfig(0) is passed to CH_EN_TW together with three
                ' parallel MainsType tables, which supply the label text. The same tables are
                ' reused later for indices 77, 871, 872, 881, 882, 891 and 892.
                PrintGj(i) = GetName(0) & " =  " & CH_EN_TW(IndataConfig(0), MainsType_C, MainsType_E, MainsType_TW)
                i = i + 1
                PrintGj(i) = GetName(1) & " = " & CStr(IndataConfig(1))
                i = i + 1
                ' Dividing by 10 gives a Double, so the stored integer carries one implied decimal
                ' place. For example, raw 505 prints as 50.5 and raw 500 prints as 50. CStr uses
                ' the current culture's decimal separator. This row also has no spaces around "=",
                ' unlike most of its neighbours.
                PrintGj(i) = GetName(2) & "=" & CStr(IndataConfig(2) / 10)
                i = i + 1
                PrintGj(i) = GetName(3) & " = " & CStr(IndataConfig(3))
                i = i + 1
                PrintGj(i) = GetName(4) & " = " & CStr(IndataConfig(4))
                i = i + 1
                ' Rows whose value goes through EnableLanguage rather than CStr are printed in
                ' whatever form that helper returns. They appear throughout the listing, usually
                ' as the first row of a group of numeric limits.
                PrintGj(i) = GetName(5) & " = " & EnableLanguage(IndataConfig(5))
                i = i + 1
                PrintGj(i) = GetName(6) & " = " & CStr(IndataConfig(6))
                i = i + 1
                PrintGj(i) = GetName(7) & " = " & CStr(IndataConfig(7))
                i = i + 1
                PrintGj(i) = GetName(8) & " = " & EnableLanguage(IndataConfig(8))
                i = i + 1
                PrintGj(i) = GetName(9) & " = " & CStr(IndataConfig(9))
                i = i + 1
                PrintGj(i) = GetName(10) & " = " & CStr(IndataConfig(10))
                i = i + 1
                PrintGj(i) = GetName(11) & " = " & CStr(IndataConfig(11))
                i = i + 1
                PrintGj(i) = GetName(12) & " = " & EnableLanguage(IndataConfig(12))

                i = i + 1
                PrintGj(i) = GetName(13) & " = " & CStr(IndataConfig(13))
                i = i + 1
                PrintGj(i) = GetName(14) & " = " & CStr(IndataConfig(14))
                i = i + 1
                PrintGj(i) = GetName(15) & " = " & CStr(IndataConfig(15))
                i = i + 1
                PrintGj(i) = GetName(16) & " = " & EnableLanguage(IndataConfig(16))
                i = i + 1
                PrintGj(i) = GetName(17) & " = " & CStr(IndataConfig(17))
                i = i + 1
                PrintGj(i) = GetName(18) & " = " & CStr(IndataConfig(18))
                i = i + 1
                PrintGj(i) = GetName(19) & " = " & CStr(IndataConfig(19))
                i = i + 1
                PrintGj(i) = GetName(20) & " = " & EnableLanguage(IndataConfig(20))
                i = i + 1
                PrintGj(i) = GetName(21) & " = " & CStr(IndataConfig(21))
                i = i + 1
                PrintGj(i) = GetName(22) & " = " & CStr(IndataConfig(22))
                i = i + 1
                PrintGj(i) = GetName(23) & " = " & CStr(IndataConfig(23))
                i = i + 1
                PrintGj(i) = GetName(24) & " = " & EnableLanguage(IndataConfig(24))
                i = i + 1
                PrintGj(i) = GetName(25) & " = " & EnableLanguage(IndataConfig(25))

            End If

            'state
            i = i + 1
            ' Codes 0 and 2 write identical text for this heading, so only the English branch
            ' differs.
            If InitValue(1) = 0 Then
                PrintGj(i) = "------------状态延时------------"
            ElseIf InitValue(1) = 2 Then
                PrintGj(i) = "------------状态延时------------"
            Else
                PrintGj(i) = "------------Staus Delay------------"
            End If

            ' The loop prints the 13 indices 26 to 38 as plain numbers. It joins name and value
            ' with "=" and no spaces, so the file's separator is not uniform across sections.
            For n = 26 To 38
                i = i + 1
                PrintGj(i) = GetName(n) & "=" & CStr(IndataConfig(n))
            Next

            'Engine
            i = i + 1
            If InitValue(1) = 0 Then
                PrintGj(i) = "------------发动机设置------------"
            ElseIf InitValue(1) = 2 Then
                PrintGj(i) = "------------發動機設置------------"
            Else
                PrintGj(i) = "------------Engine ------------"
            End If
            i = i + 1
            ' The engine type code is labelled through the EngineType tables. The rest of the
            ' engine block is plain numbers and EnableLanguage rows, apart from index 59 and the
            ' monitoring selector at index 73.
            PrintGj(i) = GetName(39) & " = " & CH_EN_TW(IndataConfig(39), EngineType_C, EngineType_E, EngineType_TW)
            i = i + 1
            PrintGj(i) = GetName(40) & " = " & CStr(IndataConfig(40))
            i = i + 1
            PrintGj(i) = GetName(41) & " = " & CStr(IndataConfig(41))
            i = i + 1
            PrintGj(i) = GetName(42) & " = " & CStr(IndataConfig(42))
            i = i + 1
            PrintGj(i) = GetName(43) & " = " & CStr(IndataConfig(43))
            i = i + 1
            PrintGj(i) = GetName(44) & " = " & CStr(IndataConfig(44))
            i = i + 1
            PrintGj(i) = GetName(45) & " = " & EnableLanguage(IndataConfig(45))
            i = i + 1
            PrintGj(i) = GetName(46) & " = " & CStr(IndataConfig(46))
            i = i + 1
            PrintGj(i) = GetName(47) & " = " & CStr(IndataConfig(47))
            i = i + 1
            PrintGj(i) = GetName(48) & " = " & EnableLanguage(IndataConfig(48))
            i = i + 1
            PrintGj(i) = GetName(49) & " = " & CStr(IndataConfig(49))
            i = i + 1
            PrintGj(i) = GetName(50) & " = " & CStr(IndataConfig(50))
            i = i + 1
            PrintGj(i) = GetName(51) & " = " & EnableLanguage(IndataConfig(51))
            i = i + 1
            PrintGj(i) = GetName(52) & " = " & CStr(IndataConfig(52))
            i = i + 1
            PrintGj(i) = GetName(53) & " = " & CStr(IndataConfig(53))
            i = i + 1
            PrintGj(i) = GetName(54) & " = " & CStr(IndataConfig(54))
            i = i + 1
            PrintGj(i) = GetName(55) & " = " & EnableLanguage(IndataConfig(55))
            i = i + 1
            PrintGj(i) = GetName(56) & " = " & CStr(IndataConfig(56))
            i = i + 1
            PrintGj(i) = GetName(57) & " = " & CStr(IndataConfig(57))
            i = i + 1
            PrintGj(i) = GetName(58) & " = " & CStr(IndataConfig(58))

            i = i + 1
            ' Index 59 uses the same one-decimal scaling as index 2. For example, raw 15 prints as
            ' 1.5.
            PrintGj(i) = GetName(59) & " = " & CStr(IndataConfig(59) / 10)
            i = i + 1
            PrintGj(i) = GetName(60) & " = " & EnableLanguage(IndataConfig(60))
            i = i + 1
            PrintGj(i) = GetName(61) & " = " & CStr(IndataConfig(61))
            i = i + 1
            PrintGj(i) = GetName(62) & " = " & CStr(IndataConfig(62))
            i = i + 1
            PrintGj(i) = GetName(63) & " = " & CStr(IndataConfig(63))
            i = i + 1
            PrintGj(i) = GetName(64) & " = " & EnableLanguage(IndataConfig(64))
            i = i + 1
            PrintGj(i) = GetName(65) & " = " & CStr(IndataConfig(65))
            i = i + 1
            PrintGj(i) = GetName(66) & " = " & CStr(IndataConfig(66))
            i = i + 1
            PrintGj(i) = GetName(67) & " = " & CStr(IndataConfig(67))
            i = i + 1
            PrintGj(i) = GetName(68) & " = " & EnableLanguage(IndataConfig(68))
            i = i + 1
            PrintGj(i) = GetName(69) & " = " & CStr(IndataConfig(69))
            i = i + 1
            PrintGj(i) = GetName(70) & " = " & CStr(IndataConfig(70))
            i = i + 1
            PrintGj(i) = GetName(71) & " = " & CStr(IndataConfig(71))

            i = i + 1
            PrintGj(i) = GetName(72) & " = " & CStr(IndataConfig(72))
            ' Each language branch increments i before its Select, so a code outside 0 to 6 leaves
            ' that slot Nothing and the row is silently omitted rather than printed blank. For
            ' example, raw code 4 in the English branch gives the name followed by "=Generator
            ' Frequency+Oil Pressure". Code 6 lists all three sources.
            If InitValue(1) = 0 Then
                i = i + 1
                Select Case (IndataConfig(73))
                    Case 0
                        PrintGj(i) = GetName(73) & "=发电频率"
                    Case 1
                        PrintGj(i) = GetName(73) & "=转速"
                    Case 2
                        PrintGj(i) = GetName(73) & "=发电频率+转速"
                    Case 3
                        PrintGj(i) = GetName(73) & "=机油压力"
                    Case 4
                        PrintGj(i) = GetName(73) & "=发电频率+机油压力"
                    Case 5
                        PrintGj(i) = GetName(73) & "=转速+机油压力"
                    Case 6
                        PrintGj(i) = GetName(73) & "=发电频率+转速+机油压力"


                End Select
            ElseIf InitValue(1) = 2 Then
                i = i + 1
                Select Case (IndataConfig(73))
                    Case 0
                        PrintGj(i) = GetName(73) & "=發電頻率"
                    Case 1
                        PrintGj(i) = GetName(73) & "=轉速"
                    Case 2
                        PrintGj(i) = GetName(73) & "=發電頻率+轉速"
                    Case 3
                        PrintGj(i) = GetName(73) & "=機油壓力"
                    Case 4
                        PrintGj(i) = GetName(73) & "=發電頻率+機油壓力"
                    Case 5
                        PrintGj(i) = GetName(73) & "=轉速+機油壓力"
                    Case 6
                        PrintGj(i) = GetName(73) & "=發電頻率+轉速+機油壓力"
                End Select
            Else
                i = i + 1
                Select Case (IndataConfig(73))
                    Case 0
                        PrintGj(i) = GetName(73) & "=Generator Frequency"
                    Case 1
                        PrintGj(i) = GetName(73) & "=Engine Speed"
                    Case 2
                        PrintGj(i) = GetName(73) & "=Generator Frequency+Engine Speed"
                    Case 3
                        PrintGj(i) = GetName(73) & "=Oil Pressure"
                    Case 4
                        PrintGj(i) = GetName(73) & "=Generator Frequency+Oil Pressure"
                    Case 5
                        PrintGj(i) = GetName(73) & "=Engine Speed+Oil Pressure"
                    Case 6
                        PrintGj(i) = GetName(73) & "=Generator Frequency+Engine Speed+Oil Pressure"
                End Select
            End If
            ' The engine section ends with plain values for indices 74 to 76. The generator
            ' heading follows directly in the next slot.
            i = i + 1
            PrintGj(i) = GetName(74) & " = " & CStr(IndataConfig(74))
            i = i + 1
            PrintGj(i) = GetName(75) & " = " & CStr(IndataConfig(75))
            i = i + 1
            PrintGj(i) = GetName(76) & " = " & CStr(IndataConfig(76))
            i = i + 1
            If InitValue(1) = 0 Then
                PrintGj(i) = "------------发电机设置------------"
            ElseIf InitValue(1) = 2 Then
                PrintGj(i) = "------------發電機設置------------"
            Else
                PrintGj(i) = "------------Generator ------------"
            End If
            i = i + 1
            ' The generator type reuses the mains type tables, so both rows print their codes with
            ' the same labels.
            PrintGj(i) = GetName(77) & " = " & CH_EN_TW(IndataConfig(77), MainsType_C, MainsType_E, MainsType_TW)
            i = i + 1
            PrintGj(i) = GetName(78) & " = " & CStr(IndataConfig(78))
            i = i + 1
            PrintGj(i) = GetName(79) & " = " & CStr(IndataConfig(79))
            i = i + 1
            PrintGj(i) = GetName(80) & " = " & CStr(IndataConfig(80))
            i = i + 1
            PrintGj(i) = GetName(81) & " = " & CStr(IndataConfig(81))
            i = i + 1
            PrintGj(i) = GetName(82) & " = " & CStr(IndataConfig(82))
            i = i + 1
            PrintGj(i) = GetName(83) & " = " & EnableLanguage(IndataConfig(83))
            i = i + 1
            PrintGj(i) = GetName(84) & " = " & CStr(IndataConfig(84))

            i = i + 1
            PrintGj(i) = GetName(85) & " = " & CStr(IndataConfig(85))
            i = i + 1
            PrintGj(i) = GetName(86) & " = " & EnableLanguage(IndataConfig(86))
            i = i + 1
            PrintGj(i) = GetName(87) & " = " & CStr(IndataConfig(87))
            i = i + 1
            PrintGj(i) = GetName(88) & " = " & CStr(IndataConfig(88))
            i = i + 1
            PrintGj(i) = GetName(89) & " = " & EnableLanguage(IndataConfig(89))
            i = i + 1
            PrintGj(i) = GetName(90) & " = " & CStr(IndataConfig(90))
            i = i + 1
            ' The sequence jumps from 90 to 92, so index 91 never appears in the listing.
            PrintGj(i) = GetName(92) & " = " & EnableLanguage(IndataConfig(92))
            i = i + 1
            PrintGj(i) = GetName(93) & " = " & CStr(IndataConfig(93))

            i = i + 1
            PrintGj(i) = GetName(94) & " = " & CStr(IndataConfig(94))
            i = i + 1
            PrintGj(i) = GetName(95) & " = " & EnableLanguage(IndataConfig(95))
            i = i + 1
            PrintGj(i) = GetName(96) & " = " & CStr(IndataConfig(96))
            i = i + 1
            PrintGj(i) = GetName(97) & " = " & CStr(IndataConfig(97))
            i = i + 1
            PrintGj(i) = GetName(98) & " = " & EnableLanguage(IndataConfig(98))
            i = i + 1
            PrintGj(i) = GetName(99) & " = " & CStr(IndataConfig(99))
            i = i + 1
            PrintGj(i) = GetName(100) & " = " & CStr(IndataConfig(100))
            i = i + 1
            PrintGj(i) = GetName(101) & " = " & CStr(IndataConfig(101))

            i = i + 1
            PrintGj(i) = GetName(102) & " = " & EnableLanguage(IndataConfig(102))
            i = i + 1
            PrintGj(i) = GetName(103) & " = " & CStr(IndataConfig(103))
            i = i + 1
            PrintGj(i) = GetName(104) & " = " & CStr(IndataConfig(104))
            i = i + 1
            PrintGj(i) = GetName(105) & " = " & CStr(IndataConfig(105))
            i = i + 1
            PrintGj(i) = GetName(106) & " = " & EnableLanguage(IndataConfig(106))
            i = i + 1
            PrintGj(i) = GetName(107) & " = " & CStr(IndataConfig(107))
            i = i + 1
            PrintGj(i) = GetName(108) & " = " & CStr(IndataConfig(108))
            i = i + 1
            PrintGj(i) = GetName(109) & " = " & CStr(IndataConfig(109))

            i = i + 1
            PrintGj(i) = GetName(110) & " = " & EnableLanguage(IndataConfig(110))
            i = i + 1
            PrintGj(i) = GetName(111) & " = " & CStr(IndataConfig(111))
            i = i + 1
            PrintGj(i) = GetName(112) & " = " & CStr(IndataConfig(112))
            i = i + 1
            PrintGj(i) = GetName(113) & " = " & CStr(IndataConfig(113))
            i = i + 1
            PrintGj(i) = GetName(114) & " = " & EnableLanguage(IndataConfig(114))
            i = i + 1
            PrintGj(i) = GetName(115) & " = " & EnableLanguage(IndataConfig(115))
            'load
            i = i + 1
            If InitValue(1) = 0 Then
                PrintGj(i) = "------------负载设置------------"
            ElseIf InitValue(1) = 2 Then
                PrintGj(i) = "------------負載設置------------"
            Else
                PrintGj(i) = "------------Load ------------"
            End If
            ' The loop writes indices 116 to 119 as plain numbers. After it ends, i still points
            ' at the row for 119.
            For n = 116 To 119
                i = i + 1
                PrintGj(i) = GetName(n) & "=" & CStr(IndataConfig(n))
            Next
            ' There is no increment before this assignment, so it overwrites the loop's last slot.
            ' Indices 116 to 118 remain plain numbers, while 119 appears once, in its
            ' EnableLanguage form.
            PrintGj(i) = GetName(119) & " = " & EnableLanguage(IndataConfig(119))
            i = i + 1
            PrintGj(i) = GetName(120) & " = " & CStr(IndataConfig(120))
            i = i + 1
            ' Indices 121, 129 and 134 share the Action tables and use "=" without spaces. The
            ' digital input rows later use the same tables for their action entries.
            PrintGj(i) = GetName(121) & "=" & CH_EN_TW(IndataConfig(121), Action_C, Action_E, Action_TW)
            i = i + 1
            PrintGj(i) = GetName(122) & " = " & CStr(IndataConfig(122))
            i = i + 1
            PrintGj(i) = GetName(123) & " = " & CStr(IndataConfig(123))
            i = i + 1
            PrintGj(i) = GetName(124) & " = " & CStr(IndataConfig(124))
            i = i + 1
            PrintGj(i) = GetName(125) & " = " & EnableLanguage(IndataConfig(125))
            i = i + 1
            PrintGj(i) = GetName(126) & " = " & CStr(IndataConfig(126))
            i = i + 1
            PrintGj(i) = GetName(127) & " = " & CStr(IndataConfig(127))
            i = i + 1
            PrintGj(i) = GetName(128) & " = " & CStr(IndataConfig(128))

            i = i + 1
            PrintGj(i) = GetName(129) & "=" & CH_EN_TW(IndataConfig(129), Action_C, Action_E, Action_TW)
            i = i + 1
            PrintGj(i) = GetName(130) & " = " & EnableLanguage(IndataConfig(130))
            i = i + 1
            PrintGj(i) = GetName(131) & " = " & CStr(IndataConfig(131))
            i = i + 1
            PrintGj(i) = GetName(132) & " = " & CStr(IndataConfig(132))
            i = i + 1
            PrintGj(i) = GetName(133) & " = " & CStr(IndataConfig(133))
            i = i + 1
            PrintGj(i) = GetName(134) & "=" & CH_EN_TW(IndataConfig(134), Action_C, Action_E, Action_TW)
            'ATS
            i = i + 1
            If InitValue(1) = 0 Then
                PrintGj(i) = "------------开关设置------------"
            ElseIf InitValue(1) = 2 Then
                PrintGj(i) = "------------開關設置------------"
            Else
                PrintGj(i) = "------------ATS ------------"
            End If

            ' The switching section prints 135 to 138 as numbers and 139 to 141 through
            ' EnableLanguage.
            i = i + 1
            PrintGj(i) = GetName(135) & " = " & CStr(IndataConfig(135))
            i = i + 1
            PrintGj(i) = GetName(136) & " = " & CStr(IndataConfig(136))
            i = i + 1
            PrintGj(i) = GetName(137) & " = " & CStr(IndataConfig(137))
            i = i + 1
            PrintGj(i) = GetName(138) & " = " & CStr(IndataConfig(138))
            i = i + 1
            PrintGj(i) = GetName(139) & " = " & EnableLanguage(IndataConfig(139))
            i = i + 1
            PrintGj(i) = GetName(140) & " = " & EnableLanguage(IndataConfig(140))
            i = i + 1
            PrintGj(i) = GetName(141) & " = " & EnableLanguage(IndataConfig(141))
            'Module
            i = i + 1
            If InitValue(1) = 0 Then
                PrintGj(i) = "------------模块设置------------"
            ElseIf InitValue(1) = 2 Then
                PrintGj(i) = "------------模塊設置------------"
            Else
                PrintGj(i) = "------------Module ------------"
            End If
            i = i + 1
            ' Index 142 takes its label from the ShangDianModule tables and index 144 from the
            ' Language tables. Indices 143 and 145 are printed as raw numbers.
            PrintGj(i) = GetName(142) & " = " & CH_EN_TW(IndataConfig(142), ShangDianModule_C, ShangDianModule_E, ShangDianModule_TW)
            i = i + 1
            PrintGj(i) = GetName(143) & " = " & CStr(IndataConfig(143))
            i = i + 1
            PrintGj(i) = GetName(144) & " = " & CH_EN_TW(IndataConfig(144), Language_C, Language_E, Language_TW)
            i = i + 1
            PrintGj(i) = GetName(145) & " = " & CStr(IndataConfig(145))

            ' Index 151 is a two-way code. Code 0 prints the label containing 2 and code 1 the
            ' label containing 1; in English these are "2 Bit" and "1 Bit". Any other code leaves
            ' the incremented slot Nothing and the row is dropped. Indices 146 to 150 are not
            ' printed.
            If InitValue(1) = 0 Then
                i = i + 1
                Select Case (IndataConfig(151))
                    Case 0

                        PrintGj(i) = GetName(151) & "=2位"


                    Case 1

                        PrintGj(i) = GetName(151) & "=1位"


                End Select
            ElseIf InitValue(1) = 2 Then
                i = i + 1
                Select Case (IndataConfig(151))
                    Case 0
                        PrintGj(i) = GetName(151) & "=2位"

                    Case 1
                        PrintGj(i) = GetName(151) & "=1位"

                End Select
            Else
                i = i + 1
                Select Case (IndataConfig(151))
                    Case 0
                        PrintGj(i) = GetName(151) & "=2 Bit"


                    Case 1
                        PrintGj(i) = GetName(151) & "=1 Bit"


                End Select
            End If


            i = i + 1
            ' Indices 1158 to 1162 lie well outside the module range, but their rows are placed at
            ' the end of the module section, after index 151.
            PrintGj(i) = GetName(1158) & " = " & EnableLanguage(IndataConfig(1158))
            i = i + 1
            ' i is incremented before the Select, so only codes 0 (°C) and 1 (°F) produce a row.
            ' Any other code leaves a Nothing slot that is skipped on output. These unit symbols
            ' are the same for every InitValue(1) setting.
            Select Case (IndataConfig(1159))
                Case 0
                    PrintGj(i) = GetName(1159) & "=" & "°C"
                Case 1
                    PrintGj(i) = GetName(1159) & "=" & "°F"
            End Select
            i = i + 1
            ' Codes 0, 1 and 2 map to kPa, psi and bar. As with the temperature unit, any other
            ' code omits the row, and the text does not depend on the language code.
            Select Case (IndataConfig(1160))
                Case 0
                    PrintGj(i) = GetName(1160) & "=" & "kPa"
                Case 1
                    PrintGj(i) = GetName(1160) & "=" & "psi"
                Case 2
                    PrintGj(i) = GetName(1160) & "=" & "bar"
            End Select
            i = i + 1
            PrintGj(i) = GetName(1161) & " = " & EnableLanguage(IndataConfig(1161))
            i = i + 1
            PrintGj(i) = GetName(1162) & " = " & CStr(IndataConfig(1162))

            'GSM
            i = i + 1
            If InitValue(1) = 0 Then
                PrintGj(i) = "------------GSM设置------------"
            ElseIf InitValue(1) = 2 Then
                PrintGj(i) = "------------GSM設置------------"
            Else
                PrintGj(i) = "------------GSM ------------"
            End If

            ' Index 152 has three codes. The first two language branches print identical text, and
            ' the English branch spells out GSM Disable, GSM Enable and RS232 Enable.
            If InitValue(1) = 0 Then
                i = i + 1
                Select Case (IndataConfig(152))
                    Case 0
                        PrintGj(i) = GetName(152) & "=" & "GSM不使能"
                    Case 1
                        PrintGj(i) = GetName(152) & "=" & "GSM使能"
                    Case 2
                        PrintGj(i) = GetName(152) & "=" & "RS232使能"
                End Select
            ElseIf InitValue(1) = 2 Then
                i = i + 1
                Select Case (IndataConfig(152))
                    Case 0
                        PrintGj(i) = GetName(152) & "=" & "GSM不使能"
                    Case 1
                        PrintGj(i) = GetName(152) & "=" & "GSM使能"
                    Case 2
                        PrintGj(i) = GetName(152) & "=" & "RS232使能"
                End Select
            Else
                i = i + 1
                Select Case (IndataConfig(152))
                    Case 0
                        PrintGj(i) = GetName(152) & "=GSM Disable"

                    Case 1
                        PrintGj(i) = GetName(152) & "=GSM Enable"
                    Case 2
                        PrintGj(i) = GetName(152) & "=RS232 Enable"
                End Select
            End If

            i = i + 1
            PrintGj(i) = GetName(153) & " = " & EnableLanguage(IndataConfig(153))
            i = i + 1
            ' igs is cleared before each block and then built from ten consecutive words. Each
            ' word adds its low byte and then its high byte as characters, giving 20 characters in
            ' all. For example, a word whose low byte is 65 and high byte is 66 adds "A" then "B".
            ' Zero bytes become Chr(0) and stay in the string. The row takes the name of the
            ' block's first index only.
            igs = ""
            For n = 154 To 163
                igs = igs & Chr(IndataConfig(n) And &HFF) & Chr(IndataConfig(n) >> 8)
            Next
            PrintGj(i) = GetName(154) & " = " & igs
            ' This block has the same layout as the first: a flag at 164 printed through
            ' EnableLanguage, then ten words from 165 to 174 unpacked into 20 characters. The
            ' pattern repeats for 175/176–185, 186/187–196 and 197/198–207, so five flag-and-text
            ' pairs cover indices 153 to 207.
            i = i + 1
            PrintGj(i) = GetName(164) & " = " & EnableLanguage(IndataConfig(164))
            i = i + 1
            igs = ""
            For n = 165 To 174
                igs = igs & Chr(IndataConfig(n) And &HFF) & Chr(IndataConfig(n) >> 8)
            Next
            PrintGj(i) = GetName(165) & " = " & igs
            i = i + 1
            PrintGj(i) = GetName(175) & " = " & EnableLanguage(IndataConfig(175))
            i = i + 1
            igs = ""
            For n = 176 To 185
                igs = igs & Chr(IndataConfig(n) And &HFF) & Chr(IndataConfig(n) >> 8)
            Next
            PrintGj(i) = GetName(176) & " = " & igs
            i = i + 1
            PrintGj(i) = GetName(186) & " = " & EnableLanguage(IndataConfig(186))
            i = i + 1
            igs = ""
            For n = 187 To 196
                igs = igs & Chr(IndataConfig(n) And &HFF) & Chr(IndataConfig(n) >> 8)
            Next
            PrintGj(i) = GetName(187) & " = " & igs

            i = i + 1
            PrintGj(i) = GetName(197) & " = " & EnableLanguage(IndataConfig(197))
            i = i + 1
            igs = ""
            For n = 198 To 207
                igs = igs & Chr(IndataConfig(n) And &HFF) & Chr(IndataConfig(n) >> 8)
            Next
            PrintGj(i) = GetName(198) & " = " & igs
            i = i + 1
            ' Index 258 follows the text blocks directly, so indices 208 to 257 are not printed.
            ' Its code is labelled through the Action_9560 tables, which the sensor blocks also
            ' use.
            PrintGj(i) = GetName(258) & " = " & CH_EN_TW(IndataConfig(258), Action_9560_C, Action_9560_E, Action_9560_TW)
            i = i + 1
            If InitValue(1) = 0 Then
                PrintGj(i) = "------------定时开机及维护设置------------"
            ElseIf InitValue(1) = 2 Then
                PrintGj(i) = "------------定時開機及維護設置------------"
            Else
                PrintGj(i) = "------------OnTimeStart ------------"
            End If
            ' The scheduled start group prints 259 to 266, and the next group starts at 270, so
            ' indices 267 to 269 are left out.
            i = i + 1
            PrintGj(i) = GetName(259) & " = " & EnableLanguage(IndataConfig(259))
            i = i + 1
            PrintGj(i) = GetName(260) & " = " & CH_EN_TW(IndataConfig(260), DaiZai_C, DaiZai_E, DaiZai_TW)
            i = i + 1
            ' Index 261 uses the Cycle_9300MPU tables, while the similar row at index 271 uses the
            ' Cycle tables. The same code can therefore print different labels in the two groups.
            PrintGj(i) = GetName(261) & " = " & CH_EN_TW(IndataConfig(261), Cycle_9300MPU_C, Cycle_9300MPU_E, Cycle_9300MPU_Tw)
            i = i + 1
            PrintGj(i) = GetName(262) & " = " & CStr(IndataConfig(262))
            i = i + 1
            PrintGj(i) = GetName(263) & " = " & CStr(IndataConfig(263))
            i = i + 1
            PrintGj(i) = GetName(264) & " = " & CStr(IndataConfig(264))

            i = i + 1
            PrintGj(i) = GetName(265) & " = " & CStr(IndataConfig(265))
            i = i + 1
            PrintGj(i) = GetName(266) & " = " & CStr(IndataConfig(266))

            i = i + 1
            PrintGj(i) = GetName(270) & " = " & EnableLanguage(IndataConfig(270))
            i = i + 1
            PrintGj(i) = GetName(271) & " = " & CH_EN_TW(IndataConfig(271), Cycle_C, Cycle_E, Cycle_TW)
            i = i + 1
            PrintGj(i) = GetName(272) & " = " & CStr(IndataConfig(272))
            i = i + 1
            PrintGj(i) = GetName(273) & " = " & CStr(IndataConfig(273))

            i = i + 1
            PrintGj(i) = GetName(274) & " = " & CStr(IndataConfig(274))
            i = i + 1
            PrintGj(i) = GetName(275) & " = " & CStr(IndataConfig(275))
            i = i + 1
            PrintGj(i) = GetName(276) & " = " & CStr(IndataConfig(276))

            i = i + 1
            If InitValue(1) = 0 Then
                PrintGj(i) = "------------传感器设置------------"
            ElseIf InitValue(1) = 2 Then
                PrintGj(i) = "------------传感器設置------------"
            Else
                PrintGj(i) = "------------Sensor ------------"
            End If
            'temperature
            i = i + 1
            ' Each sensor block starts with a type row from the SensorType tables, a unit row from
            ' a ConfigControl table, and an action row from the Action_9560 tables. After these
            ' come groups that each begin with an EnableLanguage flag followed by plain limit
            ' values. This first block covers 277 to 293, skips 294 to 319, and continues at 320
            ' to 327.
            PrintGj(i) = GetName(277) & " = " & CH_EN_TW(IndataConfig(277), SensorType_C, SensorType_E, SensorType_TW)
            i = i + 1
            PrintGj(i) = GetName(278) & " = " & CH_EN_TW(IndataConfig(278), ConfigControl.Temperature_C, ConfigControl.Temperature_E, ConfigControl.Temperature_TW)
            i = i + 1
            PrintGj(i) = GetName(279) & " = " & CH_EN_TW(IndataConfig(279), Action_9560_C, Action_9560_E, Action_9560_TW)
            i = i + 1
            PrintGj(i) = GetName(280) & " = " & EnableLanguage(IndataConfig(280))
            i = i + 1
            PrintGj(i) = GetName(281) & " = " & CStr(IndataConfig(281))
            i = i + 1
            PrintGj(i) = GetName(282) & " = " & CStr(IndataConfig(282))

            i = i + 1
            PrintGj(i) = GetName(283) & " = " & EnableLanguage(IndataConfig(283))
            i = i + 1
            PrintGj(i) = GetName(284) & " = " & CStr(IndataConfig(284))
            i = i + 1
            PrintGj(i) = GetName(285) & " = " & CStr(IndataConfig(285))

            i = i + 1
            PrintGj(i) = GetName(286) & " = " & EnableLanguage(IndataConfig(286))
            i = i + 1
            PrintGj(i) = GetName(287) & " = " & CStr(IndataConfig(287))
            i = i + 1
            PrintGj(i) = GetName(288) & " = " & CStr(IndataConfig(288))
            i = i + 1
            PrintGj(i) = GetName(289) & " = " & CStr(IndataConfig(289))

            i = i + 1
            PrintGj(i) = GetName(290) & " = " & EnableLanguage(IndataConfig(290))
            i = i + 1
            PrintGj(i) = GetName(291) & " = " & CStr(IndataConfig(291))
            i = i + 1
            PrintGj(i) = GetName(292) & " = " & CStr(IndataConfig(292))
            i = i + 1
            PrintGj(i) = GetName(293) & " = " & CStr(IndataConfig(293))

            i = i + 1
            PrintGj(i) = GetName(320) & " = " & EnableLanguage(IndataConfig(320))
            i = i + 1
            PrintGj(i) = GetName(321) & " = " & CStr(IndataConfig(321))
            i = i + 1
            PrintGj(i) = GetName(322) & " = " & CStr(IndataConfig(322))
            i = i + 1
            PrintGj(i) = GetName(323) & " = " & CStr(IndataConfig(323))

            i = i + 1
            PrintGj(i) = GetName(324) & " = " & EnableLanguage(IndataConfig(324))
            i = i + 1
            PrintGj(i) = GetName(325) & " = " & CStr(IndataConfig(325))
            i = i + 1
            PrintGj(i) = GetName(326) & " = " & CStr(IndataConfig(326))
            i = i + 1
            PrintGj(i) = GetName(327) & " = " & CStr(IndataConfig(327))

            ''pressure
            i = i + 1
            ' The second sensor block starts at 328 and takes its unit row from the ConfigControl
            ' Pressure tables. It has four flag-led groups ending at 344, and indices 345 to 370
            ' are not printed.
            PrintGj(i) = GetName(328) & " = " & CH_EN_TW(IndataConfig(328), SensorType_C, SensorType_E, SensorType_TW)
            i = i + 1
            PrintGj(i) = GetName(329) & " = " & CH_EN_TW(IndataConfig(329), ConfigControl.Pressure_C, ConfigControl.Pressure_E, ConfigControl.Pressure_TW)
            i = i + 1
            PrintGj(i) = GetName(330) & " = " & CH_EN_TW(IndataConfig(330), Action_9560_C, Action_9560_E, Action_9560_TW)
            i = i + 1
            PrintGj(i) = GetName(331) & " = " & EnableLanguage(IndataConfig(331))
            i = i + 1
            PrintGj(i) = GetName(332) & " = " & CStr(IndataConfig(332))
            i = i + 1
            PrintGj(i) = GetName(333) & " = " & CStr(IndataConfig(333))

            i = i + 1
            PrintGj(i) = GetName(334) & " = " & EnableLanguage(IndataConfig(334))
            i = i + 1
            PrintGj(i) = GetName(335) & " = " & CStr(IndataConfig(335))
            i = i + 1
            PrintGj(i) = GetName(336) & " = " & CStr(IndataConfig(336))
            i = i + 1
            PrintGj(i) = GetName(337) & " = " & EnableLanguage(IndataConfig(337))
            i = i + 1
            PrintGj(i) = GetName(338) & " = " & CStr(IndataConfig(338))
            i = i + 1
            PrintGj(i) = GetName(339) & " = " & CStr(IndataConfig(339))
            i = i + 1
            PrintGj(i) = GetName(340) & " = " & CStr(IndataConfig(340))

            i = i + 1
            PrintGj(i) = GetName(341) & " = " & EnableLanguage(IndataConfig(341))
            i = i + 1
            PrintGj(i) = GetName(342) & " = " & CStr(IndataConfig(342))
            i = i + 1
            PrintGj(i) = GetName(343) & " = " & CStr(IndataConfig(343))
            i = i + 1
            PrintGj(i) = GetName(344) & " = " & CStr(IndataConfig(344))

            i = i + 1
            ' The block at 371 takes its unit row from the Percentage tables instead of a
            ' ConfigControl table. Otherwise it has the same layout, ending at 387, followed by a
            ' separate flag-led group at 414 to 417.
            PrintGj(i) = GetName(371) & " = " & CH_EN_TW(IndataConfig(371), SensorType_C, SensorType_E, SensorType_TW)
            i = i + 1
            PrintGj(i) = GetName(372) & " = " & CH_EN_TW(IndataConfig(372), Percentage_C, Percentage_E, Percentage_TW)
            i = i + 1
            PrintGj(i) = GetName(373) & " = " & CH_EN_TW(IndataConfig(373), Action_9560_C, Action_9560_E, Action_9560_TW)
            i = i + 1
            PrintGj(i) = GetName(374) & " = " & EnableLanguage(IndataConfig(374))
            i = i + 1
            PrintGj(i) = GetName(375) & " = " & CStr(IndataConfig(375))
            i = i + 1
            PrintGj(i) = GetName(376) & " = " & CStr(IndataConfig(376))

            i = i + 1
            PrintGj(i) = GetName(377) & " = " & EnableLanguage(IndataConfig(377))
            i = i + 1
            PrintGj(i) = GetName(378) & " = " & CStr(IndataConfig(378))
            i = i + 1
            PrintGj(i) = GetName(379) & " = " & CStr(IndataConfig(379))
            i = i + 1
            PrintGj(i) = GetName(380) & " = " & EnableLanguage(IndataConfig(380))
            i = i + 1
            PrintGj(i) = GetName(381) & " = " & CStr(IndataConfig(381))
            i = i + 1
            PrintGj(i) = GetName(382) & " = " & CStr(IndataConfig(382))
            i = i + 1
            PrintGj(i) = GetName(383) & " = " & CStr(IndataConfig(383))

            i = i + 1
            PrintGj(i) = GetName(384) & " = " & EnableLanguage(IndataConfig(384))
            i = i + 1
            PrintGj(i) = GetName(385) & " = " & CStr(IndataConfig(385))
            i = i + 1
            PrintGj(i) = GetName(386) & " = " & CStr(IndataConfig(386))
            i = i + 1
            PrintGj(i) = GetName(387) & " = " & CStr(IndataConfig(387))


            i = i + 1
            PrintGj(i) = GetName(414) & " = " & EnableLanguage(IndataConfig(414))
            i = i + 1
            PrintGj(i) = GetName(415) & " = " & CStr(IndataConfig(415))
            i = i + 1
            PrintGj(i) = GetName(416) & " = " & CStr(IndataConfig(416))
            i = i + 1
            PrintGj(i) = GetName(417) & " = " & CStr(IndataConfig(417))

            i = i + 1
            ' The blocks at 418 and 461 both take their unit rows from the ConfigControl
            ' Temperature tables, as the first block does. Each ends with a four-row group, at 431
            ' to 434 and 474 to 477.
            PrintGj(i) = GetName(418) & " = " & CH_EN_TW(IndataConfig(418), SensorType_C, SensorType_E, SensorType_TW)
            i = i + 1
            PrintGj(i) = GetName(419) & " = " & CH_EN_TW(IndataConfig(419), ConfigControl.Temperature_C, ConfigControl.Temperature_E, ConfigControl.Temperature_TW)
            i = i + 1
            PrintGj(i) = GetName(420) & " = " & CH_EN_TW(IndataConfig(420), Action_9560_C, Action_9560_E, Action_9560_TW)
            i = i + 1
            PrintGj(i) = GetName(421) & " = " & EnableLanguage(IndataConfig(421))
            i = i + 1
            PrintGj(i) = GetName(422) & " = " & CStr(IndataConfig(422))
            i = i + 1
            PrintGj(i) = GetName(423) & " = " & CStr(IndataConfig(423))

            i = i + 1
            PrintGj(i) = GetName(424) & " = " & EnableLanguage(IndataConfig(424))
            i = i + 1
            PrintGj(i) = GetName(425) & " = " & CStr(IndataConfig(425))
            i = i + 1
            PrintGj(i) = GetName(426) & " = " & CStr(IndataConfig(426))
            i = i + 1
            PrintGj(i) = GetName(427) & " = " & EnableLanguage(IndataConfig(427))
            i = i + 1
            PrintGj(i) = GetName(428) & " = " & CStr(IndataConfig(428))
            i = i + 1
            PrintGj(i) = GetName(429) & " = " & CStr(IndataConfig(429))
            i = i + 1
            PrintGj(i) = GetName(430) & " = " & CStr(IndataConfig(430))

            i = i + 1
            PrintGj(i) = GetName(431) & " = " & EnableLanguage(IndataConfig(431))
            i = i + 1
            PrintGj(i) = GetName(432) & " = " & CStr(IndataConfig(432))
            i = i + 1
            PrintGj(i) = GetName(433) & " = " & CStr(IndataConfig(433))
            i = i + 1
            PrintGj(i) = GetName(434) & " = " & CStr(IndataConfig(434))


            i = i + 1
            PrintGj(i) = GetName(461) & " = " & CH_EN_TW(IndataConfig(461), SensorType_C, SensorType_E, SensorType_TW)
            i = i + 1
            PrintGj(i) = GetName(462) & " = " & CH_EN_TW(IndataConfig(462), ConfigControl.Temperature_C, ConfigControl.Temperature_E, ConfigControl.Temperature_TW)
            i = i + 1
            PrintGj(i) = GetName(463) & " = " & CH_EN_TW(IndataConfig(463), Action_9560_C, Action_9560_E, Action_9560_TW)
            i = i + 1
            PrintGj(i) = GetName(464) & " = " & EnableLanguage(IndataConfig(464))
            i = i + 1
            PrintGj(i) = GetName(465) & " = " & CStr(IndataConfig(465))
            i = i + 1
            PrintGj(i) = GetName(466) & " = " & CStr(IndataConfig(466))


            i = i + 1
            PrintGj(i) = GetName(467) & " = " & EnableLanguage(IndataConfig(467))
            i = i + 1
            PrintGj(i) = GetName(468) & " = " & CStr(IndataConfig(468))
            i = i + 1
            PrintGj(i) = GetName(469) & " = " & CStr(IndataConfig(469))
            i = i + 1
            PrintGj(i) = GetName(470) & " = " & EnableLanguage(IndataConfig(470))
            i = i + 1
            PrintGj(i) = GetName(471) & " = " & CStr(IndataConfig(471))
            i = i + 1
            PrintGj(i) = GetName(472) & " = " & CStr(IndataConfig(472))
            i = i + 1
            PrintGj(i) = GetName(473) & " = " & CStr(IndataConfig(473))


            i = i + 1
            PrintGj(i) = GetName(474) & " = " & EnableLanguage(IndataConfig(474))
            i = i + 1
            PrintGj(i) = GetName(475) & " = " & CStr(IndataConfig(475))
            i = i + 1
            PrintGj(i) = GetName(476) & " = " & CStr(IndataConfig(476))
            i = i + 1
            PrintGj(i) = GetName(477) & " = " & CStr(IndataConfig(477))

            'digital input
            i = i + 1
            If InitValue(1) = 0 Then
                PrintGj(i) = "------------开关量输入口设置------------"
            ElseIf InitValue(1) = 2 Then
                PrintGj(i) = "------------開關量輸入口設置------------"
            Else
                PrintGj(i) = "------------Digital Inputs------------"
            End If

            ' Indices 504 to 623 are scanned, but only the listed cases produce rows. Case Else
            ' moves to the next index without using a slot. The cases form groups every 15
            ' indices, starting at 504, 519, 534, 549, 564, 579 and 594. Each group prints
            ' function, InputAv, InputRanage and Action rows at offsets 0 to 3, except the group
            ' at 594, which stops after its InputAv row.
            For n = 504 To 623
                Select Case (n)
                    ' In this case and the next two, i is incremented inside the Case and again
                    ' after End Select. Each such row therefore takes two slots, and the first is
                    ' left Nothing and dropped on output. For example, a full group of four rows
                    ' uses 7 slots, and the seven groups use 44 slots for 26 rows, which matters
                    ' for the 500-slot limit.
                    Case 504, 519, 534, 549, 564, 579, 594
                        If InitValue(1) = 0 Then
                            ' Unlike the other enumerated rows, this one picks its language inline
                            ' from InitValue(1), with the same 0, 2 and other rule. It looks up
                            ' ConfigControl.Input_C, Input_TW or Input_E directly with the raw
                            ' code instead of going through CH_EN_TW.
                            tl = GetName(n) & "=" & ConfigControl.Input_C(IndataConfig(n))
                        ElseIf InitValue(1) = 2 Then
                            tl = GetName(n) & "=" & ConfigControl.Input_TW(IndataConfig(n))
                        Else
                            tl = GetName(n) & "=" & ConfigControl.Input_E(IndataConfig(n))
                        End If
                        i = i + 1
                    Case 505, 520, 535, 550, 565, 580, 595
                        tl = GetName(n) & " = " & CH_EN_TW(IndataConfig(n), InputAv_C, InputAv_E, InputAv_TW)
                        i = i + 1
                    Case 506, 521, 536, 551, 566, 581
                        tl = GetName(n) & " = " & CH_EN_TW(IndataConfig(n), InputRanage_C, InputRanage_E, InputRanage_TW)
                        i = i + 1
                    ' The Action case does not increment i itself. It relies only on the shared
                    ' increment after End Select, so action rows take a single slot.
                    Case 507, 522, 537, 552, 567, 582
                        tl = GetName(n) & " = " & CH_EN_TW(IndataConfig(n), Action_C, Action_E, Action_TW)
                    Case Else
                        Continue For
                End Select
                i = i + 1
                PrintGj(i) = tl
            Next

            i = i + 1
            If InitValue(1) = 0 Then
                PrintGj(i) = "------------开关量输出口设置------------"
            ElseIf InitValue(1) = 2 Then
                PrintGj(i) = "------------開關量輸出口設置------------"
            Else
                PrintGj(i) = "------------Config_Output------------"
            End If

            ' This increment before the loop leaves the slot after the heading as Nothing, and it
            ' is skipped on output. Within the loop, only indices 684 to 695 match a case. Even
            ' indices print the OutputAv label and odd indices the output function, so six outputs
            ' produce twelve rows.
            i = i + 1
            For n = 684 To 769
                Select Case (n)
                    Case 684, 686, 688, 690, 692, 694
                        tl = GetName(n) & " = " & CH_EN_TW(IndataConfig(n), OutputAv_C, OutputAv_E, OutputAv_TW)
                    Case 685, 687, 689, 691, 693, 695
                        ' The output function label is chosen inline by InitValue(1) and looked up
                        ' in the ConfigControl Output tables with the raw code, in the same way as
                        ' the input function rows.
                        If InitValue(1) = 0 Then
                            tl = GetName(n) & "=" & ConfigControl.Output_C(IndataConfig(n))
                        ElseIf InitValue(1) = 2 Then
                            tl = GetName(n) & "=" & ConfigControl.Output_TW(IndataConfig(n))
                        Else
                            tl = GetName(n) & "=" & ConfigControl.Output_E(IndataConfig(n))

                        End If
                    Case Else
                        Continue For
                End Select
                i = i + 1
                PrintGj(i) = tl
            Next
            i = i + 1
            ' An empty string is not Nothing, so this slot is written as a blank line in the file.
            ' Unassigned slots leave no trace. The same applies to every "" row below.
            PrintGj(i) = ""
            'alter config
            i = i + 1
            If InitValue(1) = 0 Then
                PrintGj(i) = "------------选择性配置设置------------"
            ElseIf InitValue(1) = 2 Then
                PrintGj(i) = "------------選擇性配置設置------------"
            Else
                PrintGj(i) = "------------ Alternative Configuration------------"
            End If
            i = i + 1
            ' The alternative configuration has three sets starting at 870, 880 and 890. Each set
            ' has an EnableLanguage flag, two MainsType-labelled rows and seven plain values, and
            ' the sets are separated by blank lines.
            PrintGj(i) = GetName(870) & " = " & EnableLanguage(IndataConfig(870))
            i = i + 1
            PrintGj(i) = GetName(871) & " = " & CH_EN_TW(IndataConfig(871), MainsType_C, MainsType_E, MainsType_TW)
            i = i + 1
            PrintGj(i) = GetName(872) & " = " & CH_EN_TW(IndataConfig(872), MainsType_C, MainsType_E, MainsType_TW)

            i = i + 1
            PrintGj(i) = GetName(873) & " = " & CStr(IndataConfig(873))

            i = i + 1
            PrintGj(i) = GetName(874) & " = " & CStr(IndataConfig(874))

            i = i + 1
            PrintGj(i) = GetName(875) & " = " & CStr(IndataConfig(875))
            i = i + 1
            PrintGj(i) = GetName(876) & " = " & CStr(IndataConfig(876))
            i = i + 1
            PrintGj(i) = GetName(877) & " = " & CStr(IndataConfig(877))
            i = i + 1
            PrintGj(i) = GetName(878) & " = " & CStr(IndataConfig(878))
            i = i + 1
            PrintGj(i) = GetName(879) & " = " & CStr(IndataConfig(879))

            i = i + 1
            PrintGj(i) = ""

            i = i + 1
            PrintGj(i) = GetName(880) & " = " & EnableLanguage(IndataConfig(880))
            i = i + 1
            PrintGj(i) = GetName(881) & " = " & CH_EN_TW(IndataConfig(881), MainsType_C, MainsType_E, MainsType_TW)
            i = i + 1
            PrintGj(i) = GetName(882) & " = " & CH_EN_TW(IndataConfig(882), MainsType_C, MainsType_E, MainsType_TW)
            i = i + 1
            PrintGj(i) = GetName(883) & " = " & CStr(IndataConfig(883))
            i = i + 1
            PrintGj(i) = GetName(884) & " = " & CStr(IndataConfig(884))
            i = i + 1
            PrintGj(i) = GetName(885) & " = " & CStr(IndataConfig(885))
            i = i + 1
            PrintGj(i) = GetName(886) & " = " & CStr(IndataConfig(886))
            i = i + 1
            PrintGj(i) = GetName(887) & " = " & CStr(IndataConfig(887))

            i = i + 1
            PrintGj(i) = GetName(888) & " = " & CStr(IndataConfig(888))
            i = i + 1
            PrintGj(i) = GetName(889) & " = " & CStr(IndataConfig(889))

            i = i + 1
            PrintGj(i) = ""

            i = i + 1
            PrintGj(i) = GetName(890) & " = " & EnableLanguage(IndataConfig(890))
            i = i + 1
            PrintGj(i) = GetName(891) & " = " & CH_EN_TW(IndataConfig(891), MainsType_C, MainsType_E, MainsType_TW)
            i = i + 1
            PrintGj(i) = GetName(892) & " = " & CH_EN_TW(IndataConfig(892), MainsType_C, MainsType_E, MainsType_TW)
            i = i + 1
            PrintGj(i) = GetName(893) & " = " & CStr(IndataConfig(893))
            i = i + 1
            PrintGj(i) = GetName(894) & " = " & CStr(IndataConfig(894))
            i = i + 1
            PrintGj(i) = GetName(895) & " = " & CStr(IndataConfig(895))
            i = i + 1
            PrintGj(i) = GetName(896) & " = " & CStr(IndataConfig(896))
            i = i + 1
            PrintGj(i) = GetName(897) & " = " & CStr(IndataConfig(897))
            i = i + 1
            PrintGj(i) = GetName(898) & " = " & CStr(IndataConfig(898))

            i = i + 1
            PrintGj(i) = GetName(899) & " = " & CStr(IndataConfig(899))

            i = i + 1
            PrintGj(i) = ""
            'Baoyang
            i = i + 1
            If InitValue(1) = 0 Then
                PrintGj(i) = "------------维护设置------------"
            ElseIf InitValue(1) = 2 Then
                PrintGj(i) = "------------維護設置------------"
            Else
                PrintGj(i) = "------------ Maintenance------------"
            End If

            i = i + 1
            ' The maintenance section has three sets starting at 1255, 1275 and 1295. Each set
            ' prints offsets 0, 1, 3, 4, 5, 6 and 8: a flag, two values, two Action_WH-labelled
            ' actions each after its value, and a closing flag. Offsets 2 and 7 are never printed.
            PrintGj(i) = GetName(1255) & " = " & EnableLanguage(IndataConfig(1255))

            i = i + 1
            PrintGj(i) = GetName(1256) & " = " & CStr(IndataConfig(1256))
            i = i + 1
            PrintGj(i) = GetName(1258) & " = " & CStr(IndataConfig(1258))
            i = i + 1
            PrintGj(i) = GetName(1259) & " = " & CH_EN_TW(IndataConfig(1259), Action_WH_C, Action_WH_E, Action_WH_TW)

            i = i + 1
            PrintGj(i) = GetName(1260) & " = " & CStr(IndataConfig(1260))
            i = i + 1
            PrintGj(i) = GetName(1261) & " = " & CH_EN_TW(IndataConfig(1261), Action_WH_C, Action_WH_E, Action_WH_TW)

            i = i + 1
            PrintGj(i) = GetName(1263) & " = " & EnableLanguage(IndataConfig(1263))
            i = i + 1
            PrintGj(i) = ""
            i = i + 1
            PrintGj(i) = GetName(1275) & " = " & EnableLanguage(IndataConfig(1275))

            i = i + 1
            PrintGj(i) = GetName(1276) & " = " & CStr(IndataConfig(1276))
            i = i + 1
            PrintGj(i) = GetName(1278) & " = " & CStr(IndataConfig(1278))
            i = i + 1
            PrintGj(i) = GetName(1279) & " = " & CH_EN_TW(IndataConfig(1279), Action_WH_C, Action_WH_E, Action_WH_TW)

            i = i + 1
            PrintGj(i) = GetName(1280) & " = " & CStr(IndataConfig(1280))
            i = i + 1
            PrintGj(i) = GetName(1281) & " = " & CH_EN_TW(IndataConfig(1281), Action_WH_C, Action_WH_E, Action_WH_TW)

            i = i + 1
            PrintGj(i) = GetName(1283) & " = " & EnableLanguage(IndataConfig(1283))

            i = i + 1
            PrintGj(i) = ""
            i = i + 1
            PrintGj(i) = GetName(1295) & " = " & EnableLanguage(IndataConfig(1295))

            i = i + 1
            PrintGj(i) = GetName(1296) & " = " & CStr(IndataConfig(1296))
            i = i + 1
            PrintGj(i) = GetName(1298) & " = " & CStr(IndataConfig(1298))
            i = i + 1
            PrintGj(i) = GetName(1299) & " = " & CH_EN_TW(IndataConfig(1299), Action_WH_C, Action_WH_E, Action_WH_TW)

            i = i + 1
            PrintGj(i) = GetName(1300) & " = " & CStr(IndataConfig(1300))
            i = i + 1
            PrintGj(i) = GetName(1301) & " = " & CH_EN_TW(IndataConfig(1301), Action_WH_C, Action_WH_E, Action_WH_TW)

            i = i + 1
            PrintGj(i) = GetName(1303) & " = " & EnableLanguage(IndataConfig(1303))

            'print
            For n = 0 To PrintGj.GetUpperBound(0)
                If PrintGj(n) IsNot Nothing Then
                    If n = PrintGj.GetUpperBound(0) Then
                        Print(FileNumber, PrintGj(n))
                    Else
                        Print(FileNumber, PrintGj(n) & vbNewLine)

                    End If
                End If

            Next

        Catch ex As Exception
            ' This Catch handles any exception from building or writing the listing, such as a
            ' slot index above 500 or a failure opening the file. It shows the print error text
            ' and exits, so the preview Try below never runs.
            MsgBox(Info(info_Text.打印发生错误))
            Exit Sub
        Finally
            ' Finally runs even after the Exit Sub in the Catch, so the file number is released on
            ' both paths. Closing the file here also means it is complete and closed before the
            ' print document is created.
            FileClose(FileNumber)
        End Try
        Try

            ' A new PrintDocument is created on each call, and the three handlers are attached to
            ' that instance only. printFont is replaced on every call with 10-point Arial before
            ' the preview starts.
            Dim pd As New System.Drawing.Printing.PrintDocument
            printFont = New Drawing.Font("Arial", 10)
            AddHandler pd.BeginPrint, AddressOf pd_BeginPrint
            AddHandler pd.EndPrint, AddressOf pd_EndPrint
            AddHandler pd.PrintPage, AddressOf pd_PrintPage
            ' Assigning the document makes the preview dialog render pages through the attached
            ' PrintPage handler. Zoom 1 shows them at 100 percent in a maximized window, and
            ' ShowDialog does not return until the dialog is closed.
            PrintPreviewDialog1.Document = pd
            PrintPreviewDialog1.PrintPreviewControl.Zoom = 1
            PrintPreviewDialog1.WindowState = FormWindowState.Maximized
            PrintPreviewDialog1.ShowDialog()

        Catch pex As Exception
            ' If setting up or showing the preview throws, the streamToPrint field is closed
            ' before the same print error message is shown.
            streamToPrint.Close()
            MsgBox(Info(info_Text.打印发生错误))
        End Try

    End Sub

End Class
