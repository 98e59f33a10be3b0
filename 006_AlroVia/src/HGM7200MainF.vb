' Moves a controller's configuration, label strings, font data, picture data and event records
' between this program and the device through the helpers ReadWriteData, ReadWriteZiKu and
' Read_SD_Card. Configuration lives in two parallel word arrays: IndataConfig holds the values to
' send and ModConfig the reference copy, and WriteConfig sends only the indices where they differ,
' mapping each index to a register address by the model code in RealTimeData(170). Label strings
' are packed into and unpacked from 10-word slots at fixed indices by string_Conversion_A and
' string_Conversion_B. Characters found in the combined StrWord, OtherStrWord and LabelStrWord
' tables use a two-byte code whose lead byte is 250 or more, and WriteFlashZK sends font data in
' that same table order. Works has to run first, because it sizes and seeds the shared arrays and
' only then enables FrmMain.TmrMain.
Imports CommonPrj.SharedFun
Module HGM7200MainF
    ''' <summary>
    ''' Register address that both SD-card readers query for two words holding the record total, low
    ''' word first.
    ''' </summary>
    Public Const SDCard_Addr As Integer = 9996


    ''' <summary>
    ''' Sizes the shared buffers before anything fills them; each ReDim bound is the last index, so
    ''' IndataConfig, ModConfig and InitConfig hold 2705 words, which is the length WriteConfig
    ''' walks.
    ''' </summary>
    Sub Works()
        ReDim IndataConfig(2704)
        ReDim ModConfig(2704)
        ReDim BitData(46)
        ReDim RealTimeData(265)
        ReDim JZSJData(56)
        ReDim GetName(869)
        ReDim InitConfig(2704)
        ' Runs after the ReDims, because ReDim without Preserve allocates new zeroed arrays and
        ' anything placed in them earlier would be lost.
        IndataConfig_Init()
        AlarmName(False)
        InitPLCAlarmStr()

        ' Copying the same InitConfig into both arrays makes them equal, so WriteConfig, which
        ' writes only indices where ModConfig and IndataConfig differ, starts with nothing to
        ' send.
        InitConfig.CopyTo(IndataConfig, 0)
        InitConfig.CopyTo(ModConfig, 0)

        ' Fills entries 0 to 87 of LCD_Buffer, 88 in all, with the space code 32.
        For n As Integer = 0 To 87 Step 1
            LCD_Buffer(n) = Asc(" ")
        Next

        ' Frame settings are applied to Com before ReadWords is called.
        Com.DataBits = 8
        Com.StopBits = 1
        ReadWords()
        ' Enabled only as the last step, after every buffer above has been sized and seeded.
        FrmMain.TmrMain.Enabled = True
    End Sub

    ''' <summary>
    ''' Encodes tempStr as bytes into PLC_Function_Data starting at Index and pads to 20 byte slots
    ''' with spaces. A character counts as a table character when AscW is 250 or more or Asc is
    ''' negative. A table character found at 1-based position N in StrWord &amp; OtherStrWord &amp;
    ''' LabelStrWord becomes two bytes, &amp;HFA00 + N - 1 split high then low; one not found
    ''' becomes a single space byte. Every other character becomes its one-byte Asc code.
    ''' Position_Conversion_String_PLC reads the same layout back.
    ''' </summary>
    Public Sub String_Conversion_Postion_PLC(ByVal tempStr As String, ByVal Index As UInt16)
        Dim X, N As Integer
        Dim TestWord As String = ""
        N = 0
        ' The concatenation order must match Position_Conversion_String_PLC and
        ' string_Conversion_A, since table positions are offsets into this combined string.
        Dim StrTemp As String = StrWord + OtherStrWord + LabelStrWord
        Dim BufStr As String = ""
        If Len(tempStr) > 0 Then
            For X = 1 To Len(tempStr)
                TestWord = Mid(tempStr, X, 1)
                ' The same table-character test is used by string_Conversion_A, so both encoders
                ' agree on which characters take two bytes.
                If AscW(TestWord) >= 250 Or Asc(TestWord) < 0 Then
                    N = InStr(StrTemp, TestWord)
                    If N = 0 Then
                        BufStr = BufStr & "20"
                    Else
                        ' Example: N = 300 gives &HFA00 + 299 = &HFB2B, appended as "FB2B" and
                        ' stored as bytes 251 and 43; N = 1 gives bytes 250 and 0.
                        BufStr = BufStr & Microsoft.VisualBasic.Right("00" & Hex(Val("&HFA00") + N - 1#), 4)
                    End If
                Else
                    ' Right("00" & Hex(...), 2) zero-pads to two hex digits, so "A" (65) adds "41"
                    ' and a tab (9) adds "09".
                    BufStr = BufStr & Microsoft.VisualBasic.Right("00" & Hex(Asc(TestWord)), 2)
                End If
            Next X
            ' BufStr always has an even length, so Len / 2 is the byte count; each pair of hex
            ' digits is parsed back with Val("&H..") and stored one byte per slot.
            For X = 0 To (Len(BufStr) / 2) - 1
                PLC_Function_Data(Index + X) = Val("&H" & Mid(BufStr, X * 2 + 1, 2))
            Next

            ' Pads the remaining slots up to index 19 with spaces; when 20 or more bytes were
            ' produced, this loop runs zero times.
            For X = (Len(BufStr) / 2) To 19
                PLC_Function_Data(Index + X) = Asc(" ")
            Next
        Else
            ' An empty string yields 20 space bytes.
            For X = 0 To 19
                PLC_Function_Data(Index + X) = Asc(" ")
            Next
        End If


    End Sub


    ''' <summary>
    ''' Packs inString into the 10 words IndataConfig(N) to IndataConfig(N + 9), two bytes per word,
    ''' with the earlier byte in the low half. An ASCII character takes one byte. A table character
    ''' takes two: a lead byte 250 + index \ 256, then index Mod 256. The index is the 0-based
    ''' position in StrWord, then in OtherStrWord offset by Len(StrWord), then in LabelStrWord
    ''' offset by both lengths. A table character missing from all three tables becomes two spaces,
    ''' and string_Conversion_B decodes this layout.
    ''' </summary>
    Public Sub string_Conversion_A(ByVal inString As String, ByVal N As UInt16)
        '将字符串转为汉字ASC码
        Dim X As Short
        ' IX counts table characters; it shifts both the range and the parity of the padding loop
        ' below.
        Dim IX As Short = 0

        Dim TestWord As String
        Dim Cww As UInt16 = 0
        ' 511 cannot be a byte value, so CwwN, CwwN1 and CwwN2 use it to mean no byte here. CwwN
        ' holds the byte waiting to become the low half of the next word; CwwN1 and CwwN2 hold the
        ' current character's one or two bytes.
        Dim CwwN As UInt16 = 511
        Dim CwwN1 As UInt16 = 511
        Dim CwwN2 As UInt16 = 511
        Dim Y As Short
        If Len(inString) > 0 Then
            For X = 1 To CType(Len(inString), Int16)
                TestWord = Mid(inString, X, 1)
                ' A character passing this test is looked up in the three tables in order;
                ' everything else is stored as its single Asc byte.
                If AscW(TestWord) >= 250 Or Asc(TestWord) < 0 Then
                    IX += 1
                    CwwN1 = InStr(StrWord, TestWord)
                    If CwwN1 = 0 Then
                        ' InStr returns 0 when the character is absent, so a miss in OtherStrWord
                        ' leaves exactly Len(StrWord); that equality is the not-found test, and
                        ' the same trick is repeated for LabelStrWord.
                        CwwN1 = InStr(OtherStrWord, TestWord) + Len(StrWord)
                        If CwwN1 = Len(StrWord) Then
                            CwwN1 = InStr(LabelStrWord, TestWord) + Len(StrWord) + Len(OtherStrWord)
                            If CwwN1 = Len(StrWord) + Len(OtherStrWord) Then CwwN1 = 0
                        End If
                    End If
                    If CwwN1 = 0 Then
                        CwwN1 = Asc(" ")
                        CwwN2 = Asc(" ")
                    Else
                        ' Example: position 300 in the combined tables gives index 299, low byte
                        ' 299 Mod 256 = 43 and lead byte 250 + 299 \ 256 = 251.
                        CwwN1 -= 1
                        CwwN2 = CwwN1 Mod 256
                        CwwN1 = 250 + CwwN1 \ 256
                    End If
                Else
                    CwwN1 = Asc(TestWord)
                    ' An ASCII character has only one byte, so the second slot is marked empty.
                    CwwN2 = 511
                End If
                ' With no byte pending, the character's first byte becomes the pending low half,
                ' and its second byte, if any, moves up to be the high half.
                If CwwN = 511 Then
                    CwwN = CwwN1
                    CwwN1 = CwwN2
                    CwwN2 = 511
                End If
                ' A word is emitted only when a high-half byte is available; otherwise the byte
                ' stays pending for the next character.
                If CwwN1 <> 511 Then
                    ' In the last word (Cww = 9), a lead byte would lose its second byte because
                    ' no word is left, so a space is stored instead.
                    If CwwN1 >= 250 And Cww = 9 Then
                        CwwN1 = Asc(" ")
                    End If
                    ' Example: "AB" stores (66 << 8) + 65 = &H4241 in IndataConfig(N).
                    IndataConfig(N + Cww) = (CwwN1 << 8) + CwwN
                    ' Stops after the tenth word, so text beyond 10 words is dropped and the
                    ' padding loop is skipped.
                    If Cww >= 9 Then
                        Exit Sub
                    End If
                    ' When a table character's lead byte went into the high half, its second byte
                    ' stays pending as the next word's low half.
                    CwwN = CwwN2
                    CwwN1 = 511
                    CwwN2 = 511
                    Cww += 1
                End If
            Next X
            ' After the loop X is Len(inString) + 1; a still-pending byte is kept and closed with
            ' a space in the high half.
            If CwwN = 511 Then CwwN = Asc(" ")
            CwwN1 = Asc(" ")
            CwwN2 = Asc(" ")
            ' Writes space-filled words on every second Y so the total reaches 10 words. For "AB":
            ' X = 3 and IX = 0, so Y runs 3 to 20 and writes at even Y (4 to 20), nine words
            ' filling words 1 to 9. For one table character at index 0: word 0 = &H00FA, X = 2 and
            ' IX = 1, so Y runs 3 to 20 and writes at odd Y (3 to 19), again nine words.
            For Y = X + IX To 20
                If (Y + IX - 1) Mod 2 = 1 Then
                    IndataConfig(N + Cww) = (CwwN1 << 8) + CwwN
                    Cww += 1
                    CwwN = Asc(" ")
                End If
            Next

        Else
            ' An empty string fills all 10 words with &H2020, two spaces each.
            For X = 0 To 9
                IndataConfig(N + X) = &H2020
            Next
        End If

    End Sub


    '-------------------------将设置字符串转为数据-----------------------------------------------------
    Public Sub Config_string_Conversion_A()
        ' ByteNum is cleared before the WriteZiKu calls; the check at the end reacts when it is no
        ' longer empty after them. Each field goes first to WriteZiKu and is then packed by
        ' string_Conversion_A at its IndataConfig index. These indices must match the ones
        ' Config_string_Conversion_B reads, and WriteConfig maps them to registers, for example
        ' 310 to 2000 + 310 - 277 = 2033.
        ByteNum = ""
        WriteZiKu(Config_string.传感器1字符串, True)
        string_Conversion_A(Config_string.传感器1字符串, 310)
        WriteZiKu(Config_string.传感器2字符串, True)
        string_Conversion_A(Config_string.传感器2字符串, 361)
        WriteZiKu(Config_string.传感器3字符串, True)
        string_Conversion_A(Config_string.传感器3字符串, 404)
        WriteZiKu(Config_string.传感器4字符串, True)
        string_Conversion_A(Config_string.传感器4字符串, 451)
        WriteZiKu(Config_string.传感器5字符串, True)
        string_Conversion_A(Config_string.传感器5字符串, 494)

        ' These twelve labels sit 15 words apart from 509, each filling the first 10 words of its
        ' stride; WriteConfig maps 509 to register 2500 + 5 = 2505.
        WriteZiKu(Config_string.开关量输入口1显示字符串, True)
        string_Conversion_A(Config_string.开关量输入口1显示字符串, 509)
        WriteZiKu(Config_string.开关量输入口2显示字符串, True)
        string_Conversion_A(Config_string.开关量输入口2显示字符串, 524)
        WriteZiKu(Config_string.开关量输入口3显示字符串, True)
        string_Conversion_A(Config_string.开关量输入口3显示字符串, 539)
        WriteZiKu(Config_string.开关量输入口4显示字符串, True)
        string_Conversion_A(Config_string.开关量输入口4显示字符串, 554)
        WriteZiKu(Config_string.开关量输入口5显示字符串, True)
        string_Conversion_A(Config_string.开关量输入口5显示字符串, 569)
        WriteZiKu(Config_string.开关量输入口6显示字符串, True)
        string_Conversion_A(Config_string.开关量输入口6显示字符串, 584)
        WriteZiKu(Config_string.开关量输入口7显示字符串, True)
        string_Conversion_A(Config_string.开关量输入口7显示字符串, 599)
        WriteZiKu(Config_string.开关量输入口8显示字符串, True)
        string_Conversion_A(Config_string.开关量输入口8显示字符串, 614)
        WriteZiKu(Config_string.开关量输入口9显示字符串, True)
        string_Conversion_A(Config_string.开关量输入口9显示字符串, 629)
        WriteZiKu(Config_string.开关量输入口10显示字符串, True)
        string_Conversion_A(Config_string.开关量输入口10显示字符串, 644)
        WriteZiKu(Config_string.开关量输入口11显示字符串, True)
        string_Conversion_A(Config_string.开关量输入口11显示字符串, 659)
        WriteZiKu(Config_string.开关量输入口12显示字符串, True)
        string_Conversion_A(Config_string.开关量输入口12显示字符串, 674)

        ' Indices 1265, 1285 and 1305 fall in WriteConfig's 1255 to 1314 range, which is written
        ' only for codes 800, 1800, 700 and 1700; for example, 1265 maps to register 4600 + 10 =
        ' 4610.
        If (InitValue(0) = "easYgen-800") Or (InitValue(0) = "easYgen-1800") Or (InitValue(0) = "easYgen-700") Or (InitValue(0) = "easYgen-1700") Then
            WriteZiKu(Config_string.维护1报警显示字符串, True)
            string_Conversion_A(Config_string.维护1报警显示字符串, 1265)
            WriteZiKu(Config_string.维护2报警显示字符串, True)
            string_Conversion_A(Config_string.维护2报警显示字符串, 1285)
            WriteZiKu(Config_string.维护3报警显示字符串, True)
            string_Conversion_A(Config_string.维护3报警显示字符串, 1305)
        End If

        ' Sixteen labels 15 words apart from 1322. WriteConfig maps 1315 to 1556 to 5000 + I -
        ' 1315, so 1322 goes to register 5007.
        If (InitValue(0) = "HGM9520") Or (InitValue(0) = "HGM9510") Or (InitValue(0) = "HGM9530") Or (InitValue(0) = "HGM9540") Or (InitValue(0) = "easYgen-800") Or (InitValue(0) = "easYgen-1800") Or (InitValue(0) = "easYgen-700") Or (InitValue(0) = "easYgen-1700") Then
            WriteZiKu(Config_string.扩展输入口1显示字符串, True)
            string_Conversion_A(Config_string.扩展输入口1显示字符串, 1322)
            WriteZiKu(Config_string.扩展输入口2显示字符串, True)
            string_Conversion_A(Config_string.扩展输入口2显示字符串, 1337)
            WriteZiKu(Config_string.扩展输入口3显示字符串, True)
            string_Conversion_A(Config_string.扩展输入口3显示字符串, 1352)
            WriteZiKu(Config_string.扩展输入口4显示字符串, True)
            string_Conversion_A(Config_string.扩展输入口4显示字符串, 1367)
            WriteZiKu(Config_string.扩展输入口5显示字符串, True)
            string_Conversion_A(Config_string.扩展输入口5显示字符串, 1382)
            WriteZiKu(Config_string.扩展输入口6显示字符串, True)
            string_Conversion_A(Config_string.扩展输入口6显示字符串, 1397)
            WriteZiKu(Config_string.扩展输入口7显示字符串, True)
            string_Conversion_A(Config_string.扩展输入口7显示字符串, 1412)
            WriteZiKu(Config_string.扩展输入口8显示字符串, True)
            string_Conversion_A(Config_string.扩展输入口8显示字符串, 1427)
            WriteZiKu(Config_string.扩展输入口9显示字符串, True)
            string_Conversion_A(Config_string.扩展输入口9显示字符串, 1442)
            WriteZiKu(Config_string.扩展输入口10显示字符串, True)
            string_Conversion_A(Config_string.扩展输入口10显示字符串, 1457)
            WriteZiKu(Config_string.扩展输入口11显示字符串, True)
            string_Conversion_A(Config_string.扩展输入口11显示字符串, 1472)
            WriteZiKu(Config_string.扩展输入口12显示字符串, True)
            string_Conversion_A(Config_string.扩展输入口12显示字符串, 1487)
            WriteZiKu(Config_string.扩展输入口13显示字符串, True)
            string_Conversion_A(Config_string.扩展输入口13显示字符串, 1502)
            WriteZiKu(Config_string.扩展输入口14显示字符串, True)
            string_Conversion_A(Config_string.扩展输入口14显示字符串, 1517)
            WriteZiKu(Config_string.扩展输入口15显示字符串, True)
            string_Conversion_A(Config_string.扩展输入口15显示字符串, 1532)
            WriteZiKu(Config_string.扩展输入口16显示字符串, True)
            string_Conversion_A(Config_string.扩展输入口16显示字符串, 1547)
        End If
        ' Twenty labels at 43-word strides, ten from 1632 and ten from 2070. WriteConfig maps 1591
        ' to 2466 to one contiguous register run from 7000, so 1632 goes to 7041 and 2070 to 7479.
        If (InitValue(0) = "HGM9530") Or (InitValue(0) = "HGM9540") Or (InitValue(0) = "easYgen-800") Or (InitValue(0) = "easYgen-1800") Or (InitValue(0) = "easYgen-700") Or (InitValue(0) = "easYgen-1700") Then

            WriteZiKu(Config_string.扩展AIN24模块1可编程传感器15显示字符串, True)
            string_Conversion_A(Config_string.扩展AIN24模块1可编程传感器15显示字符串, 1632)

            WriteZiKu(Config_string.扩展AIN24模块1可编程传感器16显示字符串, True)
            string_Conversion_A(Config_string.扩展AIN24模块1可编程传感器16显示字符串, 1675)

            WriteZiKu(Config_string.扩展AIN24模块1可编程传感器17显示字符串, True)
            string_Conversion_A(Config_string.扩展AIN24模块1可编程传感器17显示字符串, 1718)

            WriteZiKu(Config_string.扩展AIN24模块1可编程传感器18显示字符串, True)
            string_Conversion_A(Config_string.扩展AIN24模块1可编程传感器18显示字符串, 1761)

            WriteZiKu(Config_string.扩展AIN24模块1可编程传感器19显示字符串, True)
            string_Conversion_A(Config_string.扩展AIN24模块1可编程传感器19显示字符串, 1804)

            WriteZiKu(Config_string.扩展AIN24模块1可编程传感器20显示字符串, True)
            string_Conversion_A(Config_string.扩展AIN24模块1可编程传感器20显示字符串, 1847)

            WriteZiKu(Config_string.扩展AIN24模块1可编程传感器21显示字符串, True)
            string_Conversion_A(Config_string.扩展AIN24模块1可编程传感器21显示字符串, 1890)

            WriteZiKu(Config_string.扩展AIN24模块1可编程传感器22显示字符串, True)
            string_Conversion_A(Config_string.扩展AIN24模块1可编程传感器22显示字符串, 1933)

            WriteZiKu(Config_string.扩展AIN24模块1可编程传感器23显示字符串, True)
            string_Conversion_A(Config_string.扩展AIN24模块1可编程传感器23显示字符串, 1976)

            WriteZiKu(Config_string.扩展AIN24模块1可编程传感器24显示字符串, True)
            string_Conversion_A(Config_string.扩展AIN24模块1可编程传感器24显示字符串, 2019)

            WriteZiKu(Config_string.扩展AIN24模块2可编程传感器15显示字符串, True)
            string_Conversion_A(Config_string.扩展AIN24模块2可编程传感器15显示字符串, 2070)

            WriteZiKu(Config_string.扩展AIN24模块2可编程传感器16显示字符串, True)
            string_Conversion_A(Config_string.扩展AIN24模块2可编程传感器16显示字符串, 2113)

            WriteZiKu(Config_string.扩展AIN24模块2可编程传感器17显示字符串, True)
            string_Conversion_A(Config_string.扩展AIN24模块2可编程传感器17显示字符串, 2156)

            WriteZiKu(Config_string.扩展AIN24模块2可编程传感器18显示字符串, True)
            string_Conversion_A(Config_string.扩展AIN24模块2可编程传感器18显示字符串, 2199)

            WriteZiKu(Config_string.扩展AIN24模块2可编程传感器19显示字符串, True)
            string_Conversion_A(Config_string.扩展AIN24模块2可编程传感器19显示字符串, 2242)

            WriteZiKu(Config_string.扩展AIN24模块2可编程传感器20显示字符串, True)
            string_Conversion_A(Config_string.扩展AIN24模块2可编程传感器20显示字符串, 2285)

            WriteZiKu(Config_string.扩展AIN24模块2可编程传感器21显示字符串, True)
            string_Conversion_A(Config_string.扩展AIN24模块2可编程传感器21显示字符串, 2328)

            WriteZiKu(Config_string.扩展AIN24模块2可编程传感器22显示字符串, True)
            string_Conversion_A(Config_string.扩展AIN24模块2可编程传感器22显示字符串, 2371)

            WriteZiKu(Config_string.扩展AIN24模块2可编程传感器23显示字符串, True)
            string_Conversion_A(Config_string.扩展AIN24模块2可编程传感器23显示字符串, 2414)

            WriteZiKu(Config_string.扩展AIN24模块2可编程传感器24显示字符串, True)
            string_Conversion_A(Config_string.扩展AIN24模块2可编程传感器24显示字符串, 2457)

        End If
        '功能函数
        If ComCmd.WritePLC Then
            ' Function labels go to PLC_Function_Data, not IndataConfig, 30 slots apart starting
            ' at 10, each encoded into 20 byte slots; they are converted only when ComCmd.WritePLC
            ' is set.
            WriteZiKu(Config_string.函数1显示字符串, True)
            String_Conversion_Postion_PLC(Config_string.函数1显示字符串, 10)
            WriteZiKu(Config_string.函数2显示字符串, True)
            String_Conversion_Postion_PLC(Config_string.函数2显示字符串, 40)
            WriteZiKu(Config_string.函数3显示字符串, True)
            String_Conversion_Postion_PLC(Config_string.函数3显示字符串, 70)
            WriteZiKu(Config_string.函数4显示字符串, True)
            String_Conversion_Postion_PLC(Config_string.函数4显示字符串, 100)
            WriteZiKu(Config_string.函数5显示字符串, True)
            String_Conversion_Postion_PLC(Config_string.函数5显示字符串, 130)
            WriteZiKu(Config_string.函数6显示字符串, True)
            String_Conversion_Postion_PLC(Config_string.函数6显示字符串, 160)
            WriteZiKu(Config_string.函数7显示字符串, True)
            String_Conversion_Postion_PLC(Config_string.函数7显示字符串, 190)
            WriteZiKu(Config_string.函数8显示字符串, True)
            String_Conversion_Postion_PLC(Config_string.函数8显示字符串, 220)
            WriteZiKu(Config_string.函数9显示字符串, True)
            String_Conversion_Postion_PLC(Config_string.函数9显示字符串, 250)
            WriteZiKu(Config_string.函数10显示字符串, True)
            String_Conversion_Postion_PLC(Config_string.函数10显示字符串, 280)
            WriteZiKu(Config_string.函数11显示字符串, True)
            String_Conversion_Postion_PLC(Config_string.函数11显示字符串, 310)
            WriteZiKu(Config_string.函数12显示字符串, True)
            String_Conversion_Postion_PLC(Config_string.函数12显示字符串, 340)
            WriteZiKu(Config_string.函数13显示字符串, True)
            String_Conversion_Postion_PLC(Config_string.函数13显示字符串, 370)
            WriteZiKu(Config_string.函数14显示字符串, True)
            String_Conversion_Postion_PLC(Config_string.函数14显示字符串, 400)
            WriteZiKu(Config_string.函数15显示字符串, True)
            String_Conversion_Postion_PLC(Config_string.函数15显示字符串, 430)
            WriteZiKu(Config_string.函数16显示字符串, True)
            String_Conversion_Postion_PLC(Config_string.函数16显示字符串, 460)
            WriteZiKu(Config_string.函数17显示字符串, True)
            String_Conversion_Postion_PLC(Config_string.函数17显示字符串, 490)
            WriteZiKu(Config_string.函数18显示字符串, True)
            String_Conversion_Postion_PLC(Config_string.函数18显示字符串, 520)
            WriteZiKu(Config_string.函数19显示字符串, True)
            String_Conversion_Postion_PLC(Config_string.函数19显示字符串, 550)
            WriteZiKu(Config_string.函数20显示字符串, True)
            String_Conversion_Postion_PLC(Config_string.函数20显示字符串, 580)
        End If
        ' With USB_Com False, a non-empty ByteNum hides the progress bar and Button1 and shows a
        ' critical message. The method still returns normally, so the data packed above stays in
        ' place.
        If USB_Com = False Then
            If Len(ByteNum) > 0 Then
                FrmMain.ToolStripProgressBar1.Visible = False
                FrmMain.Button1.Visible = False
                MsgBox(Info(ParaSet.info_Text.用户自定标签中存在以下新的字符_您可以通过USB连接后写入_或者您选择其它字符代替), MsgBoxStyle.Critical, Nothing)
            End If
        End If
    End Sub
    '将数据转为设置字符串
    Public Function Position_Conversion_String_PLC(ByVal N As Integer) As String
        ' Decodes 20 byte slots from PLC_Function_Data(N) back to text, the reverse of
        ' String_Conversion_Postion_PLC. A byte of 250 or more is a lead byte: together with the
        ' next byte it gives the 1-based position (lead - 250) * 256 + next + 1 in the same
        ' combined table, and the loop skips that next byte. Any other byte is taken as a
        ' character code.
        Dim X As Integer
        Dim StrTemp As String = StrWord + OtherStrWord + LabelStrWord
        Dim BufStr As String = ""
        For X = 0 To 19
            If PLC_Function_Data(N + X) >= 250 Then
                ' Example: bytes 251 and 43 give 256 + 43 + 1 = 300, the 300th character of
                ' StrTemp.
                BufStr = BufStr & Mid(StrTemp, (PLC_Function_Data(N + X) - 250) * 256 + PLC_Function_Data(N + X + 1) + 1, 1)
                ' Changing the For variable inside the body makes the next iteration skip the
                ' trail byte already consumed.
                X = X + 1
            Else
                BufStr = BufStr & ChrW(PLC_Function_Data(N + X))
            End If
        Next


        ' Trim removes the space padding added on encode.
        Return Microsoft.VisualBasic.Trim(BufStr)
    End Function
    '将数据转为设置字符串
    Public Function string_Conversion_B(ByVal N As Short) As String
        ' Decodes the 10 words InData(N) to InData(N + 9) written in string_Conversion_A's layout.
        ' Each word is byte-swapped into Cww so that the earlier byte is in the high half. A high
        ' byte of &HFA or more starts a two-byte table character, whose index is mapped back to
        ' StrWord, OtherStrWord or LabelStrWord by subtracting table lengths. CwwN carries a lead
        ' byte that ended a word, to be joined with the first byte of the next word.
        Dim X As Byte = 0
        Dim Cww As UInt16 = 0
        Dim CwwN As UInt16 = 0
        Dim Y As UInt16 = 0
        Dim BufStr As String = ""
        For X = 0 To 9
            Y = InData(N + X)
            ' Example: stored &H4241 becomes Cww = &H4142, giving "A" then "B"; stored &H00FA
            ' becomes &HFA00, index 0, the first character of StrWord.
            Cww = ((Y And &HFF) << 8) + (Y >> 8)
            If CwwN = 0 Then
                If Cww >= &HFA00 Then
                    Y = ((Cww >> 8) - 250) * 256 + (Cww And &HFF)
                    ' An index past all three tables yields two spaces, which Trim drops when they
                    ' fall at either end of the string.
                    If Y >= (Len(StrWord) + Len(OtherStrWord) + Len(LabelStrWord)) Then
                        BufStr = BufStr & "  "
                    ElseIf Y >= (Len(StrWord) + Len(OtherStrWord)) Then
                        Y -= (Len(StrWord) + Len(OtherStrWord))
                        BufStr = BufStr & Mid(LabelStrWord, Y + 1, 1)
                    ElseIf Y >= Len(StrWord) Then
                        Y -= Len(StrWord)
                        BufStr = BufStr & Mid(OtherStrWord, Y + 1, 1)
                    Else
                        BufStr = BufStr & Mid(StrWord, Y + 1, 1)
                    End If
                Else
                    BufStr = BufStr & Chr(Cww >> 8)
                    ' A lead byte in the low half cannot be decoded yet; it is saved in CwwN and
                    ' decoding continues with the next word.
                    If (Cww And &HFF) >= &HFA Then
                        CwwN = Cww And &HFF
                    Else
                        BufStr = BufStr & Chr(Cww And &HFF)
                        CwwN = 0
                    End If
                End If
            Else
                ' Joins the saved lead byte with this word's first byte; the remaining low byte is
                ' then handled like the second byte of an ordinary word.
                Y = ((CwwN - 250) * 256 + (Cww >> 8))
                If Y >= (Len(StrWord) + Len(OtherStrWord)) Then
                    Y -= (Len(StrWord) + Len(OtherStrWord))
                    BufStr = BufStr & Mid(LabelStrWord, Y + 1, 1)
                ElseIf Y >= Len(StrWord) Then
                    Y -= Len(StrWord)
                    BufStr = BufStr & Mid(OtherStrWord, Y + 1, 1)
                Else
                    BufStr = BufStr & Mid(StrWord, Y + 1, 1)
                End If
                If (Cww And &HFF) >= &HFA Then
                    CwwN = Cww And &HFF
                Else
                    BufStr = BufStr & Chr(Cww And &HFF)
                    CwwN = 0
                End If
            End If
        Next
        ' Trim removes padding spaces; a lead byte still held in CwwN after the tenth word
        ' contributes nothing.
        string_Conversion_B = Microsoft.VisualBasic.Trim(BufStr)
    End Function


    ''' <summary>
    ''' Fills part of Monitor_string from InData at the same indices Config_string_Conversion_B
    ''' uses: the 传感器1 to 5, 开关量输入口1 to 9 and 维护1 to 3 fields, without any model check.
    ''' </summary>
    Public Sub Monitor_string_Conversion_B()
        Monitor_string.传感器1字符串 = string_Conversion_B(310)
        Monitor_string.传感器2字符串 = string_Conversion_B(361)
        Monitor_string.传感器3字符串 = string_Conversion_B(404)
        Monitor_string.传感器4字符串 = string_Conversion_B(451)
        Monitor_string.传感器5字符串 = string_Conversion_B(494)

        Monitor_string.开关量输入口1显示字符串 = string_Conversion_B(509)
        Monitor_string.开关量输入口2显示字符串 = string_Conversion_B(524)
        Monitor_string.开关量输入口3显示字符串 = string_Conversion_B(539)
        Monitor_string.开关量输入口4显示字符串 = string_Conversion_B(554)
        Monitor_string.开关量输入口5显示字符串 = string_Conversion_B(569)
        Monitor_string.开关量输入口6显示字符串 = string_Conversion_B(584)
        Monitor_string.开关量输入口7显示字符串 = string_Conversion_B(599)
        Monitor_string.开关量输入口8显示字符串 = string_Conversion_B(614)
        Monitor_string.开关量输入口9显示字符串 = string_Conversion_B(629)
        Monitor_string.维护1报警显示字符串 = string_Conversion_B(1265)
        Monitor_string.维护2报警显示字符串 = string_Conversion_B(1285)
        Monitor_string.维护3报警显示字符串 = string_Conversion_B(1305)


    End Sub
    '-------------------将数据转为设置字符串用-----------------------------------
    Public Sub Config_string_Conversion_B()
        ' Reverse of Config_string_Conversion_A: reads each label from InData at the same index it
        ' was packed to in IndataConfig, under the same model-name conditions, so a field packed
        ' only for some models is read back only for them. Function labels are not read here.
        Config_string.传感器1字符串 = string_Conversion_B(310)
        Config_string.传感器2字符串 = string_Conversion_B(361)
        Config_string.传感器3字符串 = string_Conversion_B(404)
        Config_string.传感器4字符串 = string_Conversion_B(451)
        Config_string.传感器5字符串 = string_Conversion_B(494)

        Config_string.开关量输入口1显示字符串 = string_Conversion_B(509)
        Config_string.开关量输入口2显示字符串 = string_Conversion_B(524)
        Config_string.开关量输入口3显示字符串 = string_Conversion_B(539)
        Config_string.开关量输入口4显示字符串 = string_Conversion_B(554)
        Config_string.开关量输入口5显示字符串 = string_Conversion_B(569)
        Config_string.开关量输入口6显示字符串 = string_Conversion_B(584)
        Config_string.开关量输入口7显示字符串 = string_Conversion_B(599)
        Config_string.开关量输入口8显示字符串 = string_Conversion_B(614)
        Config_string.开关量输入口9显示字符串 = string_Conversion_B(629)


        Config_string.开关量输入口10显示字符串 = string_Conversion_B(644)
        Config_string.开关量输入口11显示字符串 = string_Conversion_B(659)
        Config_string.开关量输入口12显示字符串 = string_Conversion_B(674)
        ' Same four model names as the packing side.
        If (InitValue(0) = "easYgen-800") Or (InitValue(0) = "easYgen-1800") Or (InitValue(0) = "easYgen-700") Or (InitValue(0) = "easYgen-1700") Then
            Config_string.维护1报警显示字符串 = string_Conversion_B(1265)
            Config_string.维护2报警显示字符串 = string_Conversion_B(1285)
            Config_string.维护3报警显示字符串 = string_Conversion_B(1305)
        End If
        ' Same eight model names as the packing side, tested in a different order.
        If (InitValue(0) = "HGM9510") Or (InitValue(0) = "HGM9520") Or (InitValue(0) = "HGM9530") Or (InitValue(0) = "HGM9540") Or (InitValue(0) = "easYgen-800") Or (InitValue(0) = "easYgen-1800") Or (InitValue(0) = "easYgen-700") Or (InitValue(0) = "easYgen-1700") Then
            Config_string.扩展输入口1显示字符串 = string_Conversion_B(1322)
            Config_string.扩展输入口2显示字符串 = string_Conversion_B(1337)
            Config_string.扩展输入口3显示字符串 = string_Conversion_B(1352)
            Config_string.扩展输入口4显示字符串 = string_Conversion_B(1367)
            Config_string.扩展输入口5显示字符串 = string_Conversion_B(1382)
            Config_string.扩展输入口6显示字符串 = string_Conversion_B(1397)
            Config_string.扩展输入口7显示字符串 = string_Conversion_B(1412)
            Config_string.扩展输入口8显示字符串 = string_Conversion_B(1427)
            Config_string.扩展输入口9显示字符串 = string_Conversion_B(1442)
            Config_string.扩展输入口10显示字符串 = string_Conversion_B(1457)
            Config_string.扩展输入口11显示字符串 = string_Conversion_B(1472)
            Config_string.扩展输入口12显示字符串 = string_Conversion_B(1487)
            Config_string.扩展输入口13显示字符串 = string_Conversion_B(1502)
            Config_string.扩展输入口14显示字符串 = string_Conversion_B(1517)
            Config_string.扩展输入口15显示字符串 = string_Conversion_B(1532)
            Config_string.扩展输入口16显示字符串 = string_Conversion_B(1547)
        End If
        ' Same six model names and the same 43-word strides as the packing side.
        If (InitValue(0) = "HGM9530") Or (InitValue(0) = "HGM9540") Or (InitValue(0) = "easYgen-800") Or (InitValue(0) = "easYgen-1800") Or (InitValue(0) = "easYgen-700") Or (InitValue(0) = "easYgen-1700") Then

            Config_string.扩展AIN24模块1可编程传感器15显示字符串 = string_Conversion_B(1632)

            Config_string.扩展AIN24模块1可编程传感器16显示字符串 = string_Conversion_B(1675)

            Config_string.扩展AIN24模块1可编程传感器17显示字符串 = string_Conversion_B(1718)

            Config_string.扩展AIN24模块1可编程传感器18显示字符串 = string_Conversion_B(1761)

            Config_string.扩展AIN24模块1可编程传感器19显示字符串 = string_Conversion_B(1804)

            Config_string.扩展AIN24模块1可编程传感器20显示字符串 = string_Conversion_B(1847)

            Config_string.扩展AIN24模块1可编程传感器21显示字符串 = string_Conversion_B(1890)

            Config_string.扩展AIN24模块1可编程传感器22显示字符串 = string_Conversion_B(1933)

            Config_string.扩展AIN24模块1可编程传感器23显示字符串 = string_Conversion_B(1976)

            Config_string.扩展AIN24模块1可编程传感器24显示字符串 = string_Conversion_B(2019)


            Config_string.扩展AIN24模块2可编程传感器15显示字符串 = string_Conversion_B(2070)

            Config_string.扩展AIN24模块2可编程传感器16显示字符串 = string_Conversion_B(2113)

            Config_string.扩展AIN24模块2可编程传感器17显示字符串 = string_Conversion_B(2156)

            Config_string.扩展AIN24模块2可编程传感器18显示字符串 = string_Conversion_B(2199)

            Config_string.扩展AIN24模块2可编程传感器19显示字符串 = string_Conversion_B(2242)

            Config_string.扩展AIN24模块2可编程传感器20显示字符串 = string_Conversion_B(2285)

            Config_string.扩展AIN24模块2可编程传感器21显示字符串 = string_Conversion_B(2328)

            Config_string.扩展AIN24模块2可编程传感器22显示字符串 = string_Conversion_B(2371)

            Config_string.扩展AIN24模块2可编程传感器23显示字符串 = string_Conversion_B(2414)

            Config_string.扩展AIN24模块2可编程传感器24显示字符串 = string_Conversion_B(2457)
        End If
    End Sub

    ''' <summary>
    ''' Returns False without touching the device while Com_Hold is set, because Exit Function
    ''' leaves the Boolean default. Otherwise it clears ReadWriteFlag and calls ReadModConfig, and
    ''' only when that returns True does it decode the label strings from InData into Config_string.
    ''' </summary>
    Public Function ReadConfig() As Boolean
        If Com_Hold Then Exit Function

        ReadWriteFlag = False
        If ReadModConfig() = False Then
            Return False
        End If
        Config_string_Conversion_B()
        Return True


    End Function

    ''' <summary>
    ''' Sends every IndataConfig word that differs from ModConfig, one register at a time with
    ''' ReadWriteData code 6, and reports success through the progress bar. writeFlag True means
    ''' skip this index; each index range below assigns a register address ct and clears the flag.
    ''' The ranges depend on the model code in RealTimeData(170), the model name in InitValue(0) and
    ''' the value in RealTimeData(171). An index that matches no range for the current model stays
    ''' skipped even when it differs, and nothing is written while Com_Hold is set.
    ''' </summary>
    Public Function WriteConfig() As Boolean
        If Com_Hold Then Exit Function

        Dim I As Integer
        Dim ct As UInt16 = 0
        Dim writeFlag As Boolean = True
        WriteConfig = False
        For I = 0 To IndataConfig.GetLongLength(0) - 1
            ' A CancelFlag of 0 stops the whole write through the ElseIf below, whether or not
            ' this index differs.
            If (ModConfig(I) <> IndataConfig(I)) And CancelFlag <> 0 Then
                ' Reset for each index so that a range matched for an earlier index cannot make
                ' this one write.
                writeFlag = True
                ' Index 145 is written only when IFWriteContrPassword is True and
                ' TempContrPassword is not empty.
                If (I = 145) AndAlso (IFWriteContrPassword = False Or TempContrPassword = "") Then Continue For

                ' Ranges below 504 map block by block as base + I - block start, for example I =
                ' 30 gives 1100 + 4 = 1104 and I = 160 gives 1700 + 8 = 1708.
                If I < 26 Then
                    ct = 1000 + I
                    writeFlag = False
                End If
                If (I >= 26) And (I < 39) Then
                    ct = 1100 + I - 26
                    writeFlag = False
                End If
                If (I >= 39) And (I < 77) Then
                    ct = 1200 + I - 39
                    writeFlag = False
                End If
                If (I >= 77) And (I < 116) Then
                    ct = 1300 + I - 77
                    writeFlag = False
                End If

                If (I >= 116) And (I < 135) Then
                    ct = 1400 + I - 116
                    writeFlag = False
                End If

                If (I >= 135) And (I < 142) Then
                    ct = 1500 + I - 135
                    writeFlag = False
                End If

                If (I >= 142) And (I < 152) Then
                    ct = 1600 + I - 142
                    writeFlag = False
                End If
                If (I >= 152) And (I < 259) Then
                    ct = 1700 + I - 152
                    writeFlag = False
                End If

                If (I >= 259) And (I < 277) Then
                    ct = 1900 + I - 259
                    writeFlag = False
                End If

                If (I >= 277) And (I < 504) Then
                    ct = 2000 + I - 277
                    writeFlag = False
                End If
                Dim P1 As Int16 = 0
                ' P1 is 60 for the listed codes and 75 for the rest, 9580 included; it sets where
                ' the 2500 block stops and where the skipped gap before 684 begins.
                If (RealTimeData(170) = 9510) Or (RealTimeData(170) = 9520) Or (RealTimeData(170) = 9610) Or (RealTimeData(170) = 9620) Or (RealTimeData(170) = 9560) Or (RealTimeData(170) = 800) Or (RealTimeData(170) = 1800) Or (RealTimeData(170) = 700) Or (RealTimeData(170) = 1700) Or (RealTimeData(170) = 9530) Or (RealTimeData(170) = 9540) Then
                    P1 = 60
                Else
                    P1 = 75
                End If
                If (I >= 504) And (I < (684 - P1)) Then
                    ct = 2500 + I - 504
                    writeFlag = False
                End If
                ' With P1 = 60, indices 624 to 683 are never written; with P1 = 75, indices 609 to
                ' 683.
                If (I >= (684 - P1)) And (I < 684) Then
                    Continue For
                End If
                If (I >= 684) And (I < 870) Then

                    ' For code 9120 the 3000 block stops at index 769, register 3085.
                    If RealTimeData(170) = 9120 AndAlso I >= (770) Then
                        Continue For
                    End If

                    ct = 3000 + I - 684
                    writeFlag = False
                End If
                ' Indices 870 to 899 map to three ten-register blocks at 4000, 4100 and 4200.
                If (I >= 870) And (I < (880)) Then
                    ct = 4000 + I - 870
                    writeFlag = False
                End If
                If (I >= 880) And (I < (890)) Then
                    ct = 4100 + I - 880
                    writeFlag = False
                End If
                If (I >= 890) And (I < (900)) Then
                    ct = 4200 + I - 890
                    writeFlag = False
                End If

                ' Indices from 900 up are model-specific. This branch covers the listed codes,
                ' 9120 has its own branch, and any other code skips everything from 900 up.
                If (RealTimeData(170) = "9510") Or (RealTimeData(170) = "9520") Or (RealTimeData(170) = "9610") Or (RealTimeData(170) = "9620") Or (RealTimeData(170) = "9560") Or (RealTimeData(170) = "9580") Or (RealTimeData(170) = 800) Or (RealTimeData(170) = 1800) Or (RealTimeData(170) = 700) Or (RealTimeData(170) = 1700) Or (RealTimeData(170) = 9530) Or (RealTimeData(170) = 9540) Then
                    If (I >= 900) And (I < (919)) Then
                        ct = 1026 + I - 900
                        writeFlag = False
                    End If

                    If (I >= 919) And (I < (934)) Then
                        ct = 1419 + I - 919
                        writeFlag = False
                    End If
                    If (I >= 934) And (I < (958)) Then
                        ct = 1610 + I - 934
                        writeFlag = False
                    End If

                    ' Indices 958 to 1061 map to registers 4300 to 4403.
                    If (I >= 958) And (I < (1062)) Then
                        ct = 4300 + I - 958
                        writeFlag = False
                    End If
                    ' Indices 1315 to 1590 map to 5000+ and 6000+ for codes 9510 to 9540 here, and
                    ' for 800, 1800, 700 and 1700 in the next If; the other codes in this branch
                    ' skip them.
                    If (RealTimeData(170) = 9510) Or (RealTimeData(170) = 9520) Or (RealTimeData(170) = 9530) Or (RealTimeData(170) = 9540) Then
                        If (I >= 1315) And (I < (1557)) Then
                            ct = 5000 + I - 1315
                            writeFlag = False
                        End If
                        If (I >= 1557) And (I < (1591)) Then
                            ct = 6000 + I - 1557
                            writeFlag = False
                        End If
                    End If
                    If (RealTimeData(170) = 800) Or (RealTimeData(170) = 1800) Or (RealTimeData(170) = 700) Or (RealTimeData(170) = 1700) Then
                        If (I >= 1315) And (I < (1557)) Then
                            ct = 5000 + I - 1315
                            writeFlag = False
                        End If
                        If (I >= 1557) And (I < (1591)) Then
                            ct = 6000 + I - 1557
                            writeFlag = False
                        End If
                    End If
                    ' When WriteSync is False, these offsets from 958 are skipped even though ct
                    ' was set above: registers 4305, 4307 to 4308, 4310 to 4313, 4315 to 4316,
                    ' 4318 to 4337, 4340, 4351 to 4354, 4359 and 4360.
                    If WriteSync = False Then
                        If (I >= 958) And (I < (1062)) Then
                            Select Case I - 958

                                Case 5
                                    writeFlag = True
                                Case 7 To 8
                                    writeFlag = True
                                Case 10 To 13
                                    writeFlag = True

                                Case 15 To 16
                                    writeFlag = True
                                Case 18 To 37
                                    writeFlag = True
                                Case 40
                                    writeFlag = True
                                Case 51 To 54
                                    writeFlag = True
                                Case 59, 60
                                    writeFlag = True
                            End Select

                        End If
                    End If

                    ' Indices 1158 to 1314 are written only for 800, 1800, 700 and 1700: 1158 to
                    ' 1190 go to 1634+, 1191 to 1254 to 1918+, and 1255 to 1314 to 4600+.
                    If (RealTimeData(170) = 800) Or (RealTimeData(170) = 1800) Or (RealTimeData(170) = 700) Or (RealTimeData(170) = 1700) Then
                        If (I >= 1158) And (I < (1191)) Then
                            ct = 1634 + I - 1158
                            writeFlag = False
                        End If

                        If (I >= 1191) And (I < (1255)) Then
                            ct = 1918 + I - 1191
                            writeFlag = False
                        End If

                        If (I >= 1255) And (I < (1315)) Then
                            ct = 4600 + I - 1255
                            writeFlag = False
                        End If
                    End If
                    ' Indices 1591 to 2466 form one run: index 2028 gives 7000 + 437 = 7437 and
                    ' index 2029 gives 7438, so registers 7000 to 7875 are contiguous.
                    If (RealTimeData(170) = 9530) Or (RealTimeData(170) = 9540) Then
                        If (I >= 1591) And (I < (2029)) Then
                            ct = 7000 + I - 1591
                            writeFlag = False
                        End If
                        If (I >= 2029) And (I < (2467)) Then
                            ct = 7438 + I - 2029
                            writeFlag = False
                        End If
                    End If
                    If (RealTimeData(170) = 800) Or (RealTimeData(170) = 1800) Or (RealTimeData(170) = 700) Or (RealTimeData(170) = 1700) Then
                        If (I >= 1591) And (I < (2029)) Then
                            ct = 7000 + I - 1591
                            writeFlag = False
                        End If
                        If (I >= 2029) And (I < (2467)) Then
                            ct = 7438 + I - 2029
                            writeFlag = False
                        End If
                    End If
                    ' Indices 2467 to 2470 go to registers 1113 to 1116; for the first four names
                    ' only when RealTimeData(171) is at least 34, for the next four names always.
                    If (InitValue(0) = "HGM9510") Or (InitValue(0) = "HGM9520") Or (InitValue(0) = "HGM9530") Or (InitValue(0) = "HGM9540") Then
                        If (RealTimeData(171) >= 34) Then
                            If (I >= 2467) And (I < 2471) Then
                                ct = 1113 + I - 2467
                                writeFlag = False
                            End If
                        End If

                    End If

                    If (InitValue(0) = "easYgen-800") Or (InitValue(0) = "easYgen-1800") Or (InitValue(0) = "easYgen-700") Or (InitValue(0) = "easYgen-1700") Then
                        If (I >= 2467) And (I < 2471) Then
                            ct = 1113 + I - 2467
                            writeFlag = False
                        End If
                    End If
                    ' Indices 2471 to 2704 map to three blocks at 6500+, 6700+ and 6300+. The
                    ' RealTimeData(171) threshold is 30 for these two names and 20 for the two in
                    ' the next block.
                    If (InitValue(0) = "easYgen-800") Or (InitValue(0) = "easYgen-1800") Then
                        If (RealTimeData(171) >= 30) Then
                            If (I >= 2471) And (I < 2538) Then
                                ct = 6500 + I - 2471
                                writeFlag = False
                            End If
                            If (I >= 2538) And (I < 2605) Then
                                ct = 6700 + I - 2538
                                writeFlag = False
                            End If
                            If (I >= 2605) And (I < 2705) Then
                                ct = 6300 + I - 2605
                                writeFlag = False
                            End If
                        End If
                    End If
                    If (InitValue(0) = "easYgen-700") Or (InitValue(0) = "easYgen-1700") Then
                        If (RealTimeData(171) >= 20) Then
                            If (I >= 2471) And (I < 2538) Then
                                ct = 6500 + I - 2471
                                writeFlag = False
                            End If
                            If (I >= 2538) And (I < 2605) Then
                                ct = 6700 + I - 2538
                                writeFlag = False
                            End If
                            If (I >= 2605) And (I < 2705) Then
                                ct = 6300 + I - 2605
                                writeFlag = False
                            End If
                        End If
                    End If
                ElseIf (RealTimeData(170) = 9120) Then
                    ' For code 9120, only indices 1062 to 1067 (to 1419+) and 1068 to 1157 (to
                    ' 2227+) are written from 900 upward.
                    If (I >= 900) And (I < (1062)) Then
                        writeFlag = True
                    End If
                    If (I >= 1062) And (I < (1068)) Then
                        ct = 1419 + I - 1062
                        writeFlag = False
                    End If
                    If (I >= 1068) And (I < (1158)) Then
                        ct = 2227 + I - 1068
                        writeFlag = False
                    End If
                    If I >= 1158 Then
                        writeFlag = True
                    End If
                Else
                    ' Codes not named above write nothing from index 900 up.
                    If I >= 900 Then
                        writeFlag = True
                    End If
                End If
                If writeFlag = False Then
                    If ReadWriteData(0, 6, ct, IndataConfig(I), 0) = False Then
                        If MyMsgBox(Info(ParaSet.info_Text.提示), Info(ParaSet.info_Text.写入数据失败), vbExclamation, 300, Info(ParaSet.info_Text.重试)) <> DialogResult.OK Then
                            Exit For
                        Else
                            I -= 1
                        End If
                    End If
                End If
            ElseIf (CancelFlag = 0) Then
                ' The cancel path hides the progress UI and returns False at once; words already
                ' written stay written.
                WriteConfig = False
                FrmMain.ToolStripProgressBar1.Visible = False
                FrmMain.Button1.Visible = False
                Exit Function
            End If
            ' Progress runs from 15 to 100: with 2705 entries, I = 1352 gives 15 + 114920 \ 2704 =
            ' 15 + 42 = 57, and I = 2704 gives exactly 100.
            FrmMain.ToolStripProgressBar1.Value = 15 + (I * 85) \ (IndataConfig.GetLongLength(0) - 1)
        Next
        ' The picture upload runs after the register loop only when ComCmd.WritePicture is set,
        ' and codes 800/1800 or 700/1700 pick the writer. Other codes send no picture, but the
        ' flag is still cleared.
        If ComCmd.WritePicture Then
            FrmMain.Button1.Visible = False
            If (RealTimeData(170) = 800) Or (RealTimeData(170) = 1800) Then
                WritePicture_X800()
            ElseIf (RealTimeData(170) = 700) Or (RealTimeData(170) = 1700) Then
                WritePicture_X700()
            End If

            ComCmd.WritePicture = False
        End If
        ' Success is read from the bar, which reaches 100 only when the loop finished or a picture
        ' writer completed.
        If FrmMain.ToolStripProgressBar1.Value = 100 Then WriteConfig = True
        FrmMain.ToolStripProgressBar1.Visible = False
        FrmMain.Button1.Visible = False

    End Function

    ''' <summary>
    ''' Sends the character-table sizes and codes to the area at ChineseUcode_Addr. ByteNum first
    ''' holds a 12-hex-digit header made of the lengths of OtherStrWord, OtherStrAsc and
    ''' LabelStrWord, four digits each. When WStrWordUcodeFlag is set, the length of StrWord is also
    ''' written as one register at the base address. Any failure shows a message, re-enables
    ''' Frm_Translate.Button2, zeroes WorkNum and stops.
    ''' </summary>
    Sub WriteUcode()
        ' Adding &H10000 and dropping the leading "1" zero-pads each length to four hex digits: a
        ' length of 300 gives Hex(&H1012C) = "1012C", hence "012C". The field holds lengths below
        ' 65536.
        ByteNum = Mid(Hex(Len(OtherStrWord) + &H10000), 2, 4) & Mid(Hex(Len(OtherStrAsc) + &H10000), 2, 4) & Mid(Hex(Len(LabelStrWord) + &H10000), 2, 4)

        Dim ct As UInt16
        If WStrWordUcodeFlag Then
            ct = 2
            If ReadWriteData(0, 6, ChineseUcode_Addr, Len(StrWord), 0) = False Then
                MsgBox(Info(ParaSet.info_Text.写入数据失败), MsgBoxStyle.OkOnly, Nothing)
                Frm_Translate.Button2.Enabled = True
                WorkNum = 0
                Exit Sub
            End If
        Else
            ' ct is 2 in both cases, so the header always lands at ChineseUcode_Addr + 2.
            ct = 2
        End If
        If ReadWriteZiKu(0, 10, ChineseUcode_Addr + ct, Len(ByteNum), ByteNum) = False Then
            MsgBox(Info(ParaSet.info_Text.写入数据失败), MsgBoxStyle.OkOnly, Nothing)
            Frm_Translate.Button2.Enabled = True
            WorkNum = 0
            Exit Sub
        End If
        If WStrWordUcodeFlag Then
            ByteNum = StrWordUcode & OtherStrWordUcode & LabelStrWordUcode
            ' With StrWord included, the codes of all three tables start at offset 8.
            ct = 8
        Else
            ByteNum = OtherStrWordUcode & LabelStrWordUcode
            ' Without StrWord, the codes start past StrWord's space, two per character: 40
            ' characters put them at ChineseUcode_Addr + 88, and StrWord's slots are left
            ' untouched.
            ct = Len(StrWord) * 2 + 8
        End If
        ' Skipped when the tables to send are empty, so no zero-length write is issued.
        If Len(ByteNum) > 0 Then
            If ReadWriteZiKu(0, 10, ChineseUcode_Addr + ct, Len(ByteNum), ByteNum) = False Then
                MsgBox(Info(ParaSet.info_Text.写入数据失败), MsgBoxStyle.OkOnly, Nothing)
                Frm_Translate.Button2.Enabled = True
                WorkNum = 0
                Exit Sub
            End If
        End If

        ' The flag is cleared only after every write succeeds, so a failed attempt sends StrWord
        ' again next time.
        WStrWordUcodeFlag = False
        '转换成功后   读取码表。
        ComCmd.ReadUcode = True
    End Sub
    '写入中文
    Sub WriteFlashString()
        ' Writes MenuString to the area at mainotherString_Addr in chunks of 4096 characters, each
        ' chunk advancing the address by 2048. It first issues the code-9 pair (arguments 0 then
        ' 1) for every block it will use, then writes the chunks with code 10. Any failure resets
        ' WorkNum, re-enables Frm_Translate.Button2 and stops; only write failures also show a
        ' message.
        Dim I As Integer
        Dim J As Integer
        Dim K As Integer
        Dim L As Integer
        ByteNum = MenuString
        ' BB counts full chunks. 10000 characters give BB = 2 plus a 1808-character tail written
        ' as block 2 (string offset 8192, address + 4096); 8192 characters give BB = 2 and no
        ' tail. An empty MenuString gives BB = 0 with remainder 0, so nothing is sent.
        Dim BB As Integer = Len(ByteNum) \ 4096

        ' The progress points depend on ComCmd.WConfig: 30, 40 and 70 when it is set, and 50, 70
        ' and 100 otherwise.
        If ComCmd.WConfig Then
            FrmMain.ToolStripProgressBar1.Value = 30
        Else
            FrmMain.ToolStripProgressBar1.Value = 50
        End If

        If Len(ByteNum) Mod 4096 = 0 Then
            For I = 0 To BB - 1
                If ReadWriteZiKu(0, 9, (mainotherString_Addr + I * 2048), 0, "0") = False Then
                    WorkNum = 0
                    Frm_Translate.Button2.Enabled = True
                    Exit Sub
                End If
                ' Scaled against IndataConfig's length, so this value stays small here.
                FrmMain.ToolStripProgressBar1.Value = (I * 100) \ (IndataConfig.GetLongLength(0) - 1)
                If ReadWriteZiKu(0, 9, (mainotherString_Addr + I * 2048), 1, "0") = False Then
                    WorkNum = 0
                    Frm_Translate.Button2.Enabled = True
                    Exit Sub
                End If
            Next
        Else
            For J = 0 To BB - 1
                If ReadWriteZiKu(0, 9, (mainotherString_Addr + J * 2048), 0, "0") = False Then
                    WorkNum = 0
                    Frm_Translate.Button2.Enabled = True
                    Exit Sub
                End If
                If ReadWriteZiKu(0, 9, (mainotherString_Addr + J * 2048), 1, "0") = False Then
                    WorkNum = 0
                    Frm_Translate.Button2.Enabled = True
                    Exit Sub
                End If
            Next

            ' BB - 0 is the index of the partial block that follows the full ones.
            If ReadWriteZiKu(0, 9, (mainotherString_Addr + (BB - 0) * 2048), 0, "0") = False Then
                WorkNum = 0
                Frm_Translate.Button2.Enabled = True
                Exit Sub
            End If
            If ReadWriteZiKu(0, 9, (mainotherString_Addr + (BB - 0) * 2048), 1, "0") = False Then
                WorkNum = 0
                Frm_Translate.Button2.Enabled = True
                Exit Sub
            End If
        End If

        If ComCmd.WConfig Then
            FrmMain.ToolStripProgressBar1.Value = 40
        Else
            FrmMain.ToolStripProgressBar1.Value = 70
        End If

        If Len(ByteNum) Mod 4096 = 0 Then
            For K = 0 To BB - 1
                If ReadWriteZiKu(0, 10, (mainotherString_Addr + K * 2048), 4096, ByteNum.Substring(K * 4096, 4096)) = False Then
                    MsgBox(Info(ParaSet.info_Text.写入数据失败), MsgBoxStyle.OkOnly, Nothing)
                    Frm_Translate.Button2.Enabled = True
                    WorkNum = 0
                    Exit Sub
                End If
            Next
        Else
            For L = 0 To BB - 1
                If ReadWriteZiKu(0, 10, (mainotherString_Addr + L * 2048), 4096, ByteNum.Substring(L * 4096, 4096)) = False Then
                    MsgBox(Info(ParaSet.info_Text.写入数据失败), MsgBoxStyle.OkOnly, Nothing)
                    Frm_Translate.Button2.Enabled = True
                    WorkNum = 0

                    Exit Sub
                End If
            Next
            ' The tail length is Len Mod 4096, taken from string offset BB * 4096.
            If ReadWriteZiKu(0, 10, (mainotherString_Addr + (BB - 0) * 2048), Len(ByteNum) Mod 4096, ByteNum.Substring((BB - 0) * 4096, Len(ByteNum) - (BB - 0) * 4096)) = False Then
                MsgBox(Info(ParaSet.info_Text.写入数据失败), MsgBoxStyle.OkOnly, Nothing)
                Frm_Translate.Button2.Enabled = True
                WorkNum = 0
                Exit Sub
            End If

        End If

        If ComCmd.WConfig Then
            FrmMain.ToolStripProgressBar1.Value = 70
        Else
            FrmMain.ToolStripProgressBar1.Value = 100
            FrmMain.ToolStripProgressBar1.Visible = False
        End If
        ' ReturnFlag asks for the completion message; clearing it here makes the message appear
        ' only once per request.
        If ReturnFlag Then
            MsgBox(Info(ParaSet.info_Text.模块配置写入完成), MsgBoxStyle.OkOnly)
            If ComCmd.WConfig = False Then FrmMain.ToolStripProgressBar1.Visible = False
            ReturnFlag = False
            Frm_Translate.Button2.Enabled = True
        End If
        ' ByteNum is shared with other routines, so it is emptied after use.
        ByteNum = ""
    End Sub
    ''' <summary>
    ''' Single-block variant: the code-9 calls with 0 and 1 come first, then the whole MenuString in
    ''' one code-10 write at HGM9500_mainotherString_Addr, then a code-9 call with 2. NowWriteZK is
    ''' True from just before the write until the normal end.
    ''' </summary>
    Sub HGM9500_WriteFlashString()
        ByteNum = MenuString
        If ComCmd.WConfig Then
            FrmMain.ToolStripProgressBar1.Value = 30
        Else
            FrmMain.ToolStripProgressBar1.Value = 50
        End If

        If ReadWriteZiKu(0, 9, HGM9500_mainotherString_Addr, 0, "0") = False Then
            WorkNum = 0
            Frm_Translate.Button2.Enabled = True
            Exit Sub
        End If

        ' IndataConfig has 2705 entries, so this sets the bar to 300 \ 2704 = 0.
        FrmMain.ToolStripProgressBar1.Value = (300) \ (IndataConfig.GetLongLength(0) - 1)

        If ReadWriteZiKu(0, 9, HGM9500_mainotherString_Addr, 1, "0") = False Then
            WorkNum = 0
            Frm_Translate.Button2.Enabled = True
            Exit Sub
        End If
        If ComCmd.WConfig Then
            FrmMain.ToolStripProgressBar1.Value = 40
        Else
            FrmMain.ToolStripProgressBar1.Value = 70
        End If
        NowWriteZK = True
        If ReadWriteZiKu(0, 10, HGM9500_mainotherString_Addr, Len(ByteNum), ByteNum) = False Then
            MsgBox(Info(ParaSet.info_Text.写入数据失败), MsgBoxStyle.OkOnly, Nothing)
            Frm_Translate.Button2.Enabled = True
            WorkNum = 0
            Exit Sub
        End If
        ' On failure, this last step only zeroes WorkNum; it shows no message and leaves Button2
        ' as it is.
        If ReadWriteZiKu(0, 9, HGM9500_mainotherString_Addr, 2, "0") = False Then
            WorkNum = 0
            Exit Sub
        End If

        If ComCmd.WConfig Then
            FrmMain.ToolStripProgressBar1.Value = 70
        Else
            FrmMain.ToolStripProgressBar1.Value = 100
            FrmMain.ToolStripProgressBar1.Visible = False
        End If

        If ReturnFlag Then
            MsgBox(Info(ParaSet.info_Text.模块配置写入完成), MsgBoxStyle.OkOnly)
            If ComCmd.WConfig = False Then FrmMain.ToolStripProgressBar1.Visible = False
            ReturnFlag = False
            Frm_Translate.Button2.Enabled = True
        End If
        ByteNum = ""
        NowWriteZK = False
    End Sub

    ''' <summary>
    ''' Writes font data for the table characters. Model codes above 9500 and the easYgen codes use
    ''' HGM9500_Chinese_Addr and HGM9500_Other_Addr; the others use Chinese_Addr + &amp;H1800 and
    ''' Other_Addr.
    ''' </summary>
    Sub WriteFlashZK()
        ' NowWriteZK is True while the font write runs and is cleared only at the normal end of
        ' the method.
        NowWriteZK = True
        If (RealTimeData(170) > 9500) Or (RealTimeData(170) = 800) Or (RealTimeData(170) = 1800) Or (RealTimeData(170) = 700) Or (RealTimeData(170) = 1700) Then
            ' Font data is built in table order, StrWord then OtherStrWord then LabelStrWord, one
            ' GetZiku result per character, so the glyph at position k lines up with the table
            ' index string_Conversion_A encodes.
            If WriteChinese = True Then
                ByteNum = ""
                Dim N As UInt16
                For N = 1 To Len(StrWord)
                    ByteNum &= GetZiku(AscW(Mid(StrWord, N, 1)))
                Next
                For N = 1 To Len(OtherStrWord)
                    ByteNum &= GetZiku(AscW(Mid(OtherStrWord, N, 1)))
                Next

                For N = 1 To Len(LabelStrWord)
                    ByteNum &= GetZiku(AscW(Mid(LabelStrWord, N, 1)))
                Next

                ' The whole font string is sent in one call, followed by a code-9 call with
                ' argument 2 at the same address.
                If ReadWriteZiKu(0, 10, HGM9500_Chinese_Addr, Len(ByteNum), ByteNum) = False Then
                    WorkNum = 0
                    Exit Sub
                End If
                If ReadWriteZiKu(0, 9, HGM9500_Chinese_Addr, 2, "0") = False Then
                    WorkNum = 0
                    Exit Sub
                End If
            ElseIf WriteOther = True Then
                ' WriteOther sends ByteNum as it stands on entry; this method does not build it.
                If ReadWriteZiKu(0, 10, HGM9500_Other_Addr, Len(ByteNum), ByteNum) = False Then
                    WorkNum = 0

                    Exit Sub
                End If
                If ReadWriteZiKu(0, 9, HGM9500_Other_Addr, 2, "0") = False Then
                    WorkNum = 0

                    Exit Sub
                End If
            End If

        Else
            ' For the other codes, StrWord starts at character 257 (1 + &H100), so its first 256
            ' characters get no font data here, and a StrWord of 256 characters or fewer adds
            ' nothing.
            If WriteChinese = True Then
                ByteNum = ""
                Dim N As UInt16
                For N = 1 + &H100 To Len(StrWord)
                    ByteNum &= GetZiku(AscW(Mid(StrWord, N, 1)))
                Next
                For N = 1 To Len(OtherStrWord)
                    ByteNum &= GetZiku(AscW(Mid(OtherStrWord, N, 1)))
                Next

                For N = 1 To Len(LabelStrWord)
                    ByteNum &= GetZiku(AscW(Mid(LabelStrWord, N, 1)))
                Next

                ' The result goes to Chinese_Addr + &H1800, the same base ClrFlashZK prepares for
                ' these models.
                If ReadWriteZiKu(0, 10, Chinese_Addr + &H1800, Len(ByteNum), ByteNum) = False Then
                    WorkNum = 0

                    Exit Sub
                End If
                If ReadWriteZiKu(0, 9, Chinese_Addr + &H1800, 2, "0") = False Then
                    WorkNum = 0

                    Exit Sub
                End If
            ElseIf WriteOther = True Then

                If ReadWriteZiKu(0, 10, Other_Addr, Len(ByteNum), ByteNum) = False Then
                    WorkNum = 0

                    Exit Sub
                End If
                If ReadWriteZiKu(0, 9, Other_Addr, 2, "0") = False Then
                    WorkNum = 0

                    Exit Sub
                End If

            End If
        End If
        ' Reached when every step succeeded, or when neither WriteChinese nor WriteOther is set.
        ByteNum = ""
        NowWriteZK = False
    End Sub
    ''' <summary>
    ''' Issues the code-9 pair (0 then 1) on the areas WriteFlashZK writes, chosen by the same model
    ''' test and flags, with WriteChinese taking priority over WriteOther. For codes above 9500 and
    ''' for 800, 1800, 700 and 1700, each flag touches one area.
    ''' </summary>
    Sub ClrFlashZK()
        If ComCmd.WConfig Then
            FrmMain.ToolStripProgressBar1.Value = 10
        Else
            FrmMain.ToolStripProgressBar1.Value = 35
        End If

        If (RealTimeData(170) > 9500) Or (RealTimeData(170) = 800) Or (RealTimeData(170) = 1800) Or (RealTimeData(170) = 700) Or (RealTimeData(170) = 1700) Then
            If WriteChinese = True Then
                If ReadWriteZiKu(0, 9, HGM9500_Chinese_Addr, 0, "0") = False Then
                    WorkNum = 0

                    Exit Sub
                End If

                If ReadWriteZiKu(0, 9, HGM9500_Chinese_Addr, 1, "0") = False Then
                    WorkNum = 0

                    Exit Sub
                End If
            ElseIf WriteOther = True Then
                If ReadWriteZiKu(0, 9, HGM9500_Other_Addr, 0, "0") = False Then
                    WorkNum = 0

                    Exit Sub
                End If

                If ReadWriteZiKu(0, 9, HGM9500_Other_Addr, 1, "0") = False Then
                    WorkNum = 0

                    Exit Sub
                End If
            End If
        Else
            If WriteChinese = True Then
                Dim I As UInt16

                ' Older models use four blocks 2048 apart from Chinese_Addr + &H1800 (offsets
                ' &H1800, &H2000, &H2800 and &H3000), and then the Other_Addr area as well, so
                ' WriteChinese also covers Other_Addr here.
                For I = 0 To 3
                    If ReadWriteZiKu(0, 9, Chinese_Addr + &H1800 + 2 * 1024 * I, 0, "0") = False Then
                        WorkNum = 0

                        Exit Sub
                    End If

                    If ReadWriteZiKu(0, 9, Chinese_Addr + &H1800 + 2 * 1024 * I, 1, "0") = False Then
                        WorkNum = 0

                        Exit Sub
                    End If
                Next
                If ReadWriteZiKu(0, 9, Other_Addr, 0, "0") = False Then
                    WorkNum = 0

                    Exit Sub
                End If

                If ReadWriteZiKu(0, 9, Other_Addr, 1, "0") = False Then
                    WorkNum = 0

                    Exit Sub
                End If

            ElseIf WriteOther = True Then
                If ReadWriteZiKu(0, 9, Other_Addr, 0, "0") = False Then
                    WorkNum = 0

                    Exit Sub
                End If

                If ReadWriteZiKu(0, 9, Other_Addr, 1, "0") = False Then
                    WorkNum = 0

                    Exit Sub
                End If

            End If
        End If
    End Sub

    ''' <summary>
    ''' Reads the file at LanguagePath line by line and appends to ByteNum two characters from each
    ''' of the first 22 comma-separated fields, taken from 0-based position 2, so a field "0x4A"
    ''' adds "4A". A line with fewer than 22 fields, or a field shorter than four characters, raises
    ''' an exception; the Catch shows it and closes the file, and ByteNum keeps the lines read so
    ''' far.
    ''' </summary>
    Private Sub GetOtherLine()
        Dim N, X As Integer
        Dim str As String = ""
        Dim Cut(25) As String
        Dim filename As String
        Dim FileNumber As Integer = 0
        ByteNum = ""

        filename = LanguagePath
        Try

            ' FreeFile supplies an unused file number for the FileOpen API; FileClose runs on both
            ' the normal and the exception path.
            FileNumber = FreeFile()
            FileOpen(FileNumber, filename, OpenMode.Input, OpenAccess.Default, OpenShare.[Default])
            Dim m As Integer
            While Not EOF(FileNumber)
                str = LineInput(FileNumber)
                ' Split replaces the Cut array declared above with a new one sized to the line.
                Cut = Split(str, ",")

                For N = 0 To 21
                    ByteNum &= Cut(N).Substring(2, 2)

                Next
                m = m + 1
            End While
            FileClose(FileNumber)
        Catch exp As Exception
            MsgBox(exp.ToString())
            FileClose(FileNumber)
        End Try


    End Sub

    ''' <summary>
    ''' Reads the event count and a position from two registers at 10000, then reads each 4-register
    ''' record at 10000 + 4 * k + 2 into EventLog's four columns: type text, name from EventLogName,
    ''' date and time. Slots are read from Temp - 1 down to 0. Once the count is 99 or more and the
    ''' position is not 0, the order is log_per_xh - 1 down to 0, then Temp - 1 down to log_per_xh.
    ''' Frm_Event.ReadLog runs only after a non-empty read.
    ''' </summary>
    Public Function ReadEventlog() As Boolean
        If ReadWriteData(ModAddr, 3, 10000, 2, 0) = False Then
            Return False
        End If

        FrmMain.ToolStripProgressBar1.Value = 2
        FrmMain.ToolStripProgressBar1.Visible = True
        Dim ID, I, Temp, log_per_xh As Byte
        Dim Name As String
        ' CType to Byte converts the whole register value, so values above 255 raise an
        ' OverflowException.
        Temp = CType(InData(0), Byte)
        log_per_xh = CType(InData(1), Byte)

        ' An empty log leaves a 1 by 1 EventLog, returns True and skips Frm_Event.ReadLog.
        If Temp = 0 Then
            ReDim EventLog(0, 0)
            Return True
        Else
            ReDim EventLog(Temp - 1, 3)
        End If
        I = 0
        Dim Count As Byte
        If Temp < 99 Then

            For ID = 1 To Temp
                ' 4 * (x + 1) - 2 equals 4 * x + 2, the same address the next branch uses; with
                ' Temp = 3 the reads are at 10010, 10006 and 10002.
                If ReadWriteData(ModAddr, 3, 10000 + 4 * (CType(Temp - ID, Byte) + 1) - 2, 4, 0) = False Then
                    Return False
                End If
                FrmMain.ToolStripProgressBar1.Value = (ID * 100) \ Temp
                ' The high byte of the first record register is the event type; the low byte is
                ' the code passed with it to EventLogName.
                Count = InData(0) >> 8
                Select Case Count
                    Case 0
                        ' Only in this branch does the type-0 text depend on one model name in
                        ' InitValue(0).
                        If (InitValue(0) = "HGM9580") Then
                            EventLog(I, 0) = Info(ParaSet.info_Text.模块状态事件)
                        Else
                            EventLog(I, 0) = Info(ParaSet.info_Text.开停机事件)
                        End If

                    Case 1
                        EventLog(I, 0) = Info(ParaSet.info_Text.停机报警事件)
                    Case 2
                        EventLog(I, 0) = Info(ParaSet.info_Text.跳闸停机报警)
                    Case 3
                        EventLog(I, 0) = Info(ParaSet.info_Text.跳闸报警2)
                    Case Else
                        EventLog(I, 0) = " "
                End Select
                Name = EventLogName(Count, InData(0) Mod 256)
                ' An empty name ends the list, and the remaining rows stay empty.
                If Len(Name) = 0 Then Exit For
                EventLog(I, 1) = Name
                ' The date is "20" plus the high and low bytes of the second register and the high
                ' byte of the third, each as two digits, and Right(..., 2) keeps only the last two
                ' digits of a value above 99. The time is the low byte of the third register and
                ' both bytes of the fourth.
                EventLog(I, 2) = "20" & Microsoft.VisualBasic.Right(Format(InData(1) >> 8, "00"), 2) & "-" & Microsoft.VisualBasic.Right(Format(InData(1) Mod 256, "00"), 2) & "-" & Format(InData(2) >> 8, "00")
                EventLog(I, 3) = Format(InData(2) Mod 256, "00") & ":" & Format(InData(3) >> 8, "00") & ":" & Format(InData(3) Mod 256, "00")
                I += 1
            Next

        ElseIf log_per_xh = 0 Then
            For ID = 1 To Temp
                ' Same slot order as the branch above, used once the count is 99 or more while the
                ' position is 0.
                If ReadWriteData(ModAddr, 3, 10000 + 4 * CType(Temp - ID, Byte) + 2, 4, 0) = False Then
                    Return False
                End If
                FrmMain.ToolStripProgressBar1.Value = (ID * 100) \ Temp
                Count = InData(0) >> 8
                Select Case Count
                    Case 0
                        EventLog(I, 0) = Info(ParaSet.info_Text.开停机事件)
                    Case 1
                        EventLog(I, 0) = Info(ParaSet.info_Text.停机报警事件)
                    Case 2
                        EventLog(I, 0) = Info(ParaSet.info_Text.跳闸停机报警)
                    Case 3
                        EventLog(I, 0) = Info(ParaSet.info_Text.跳闸报警2)
                    Case Else
                        EventLog(I, 0) = " "
                End Select
                Name = EventLogName(Count, InData(0) Mod 256)
                If Len(Name) = 0 Then Exit For
                EventLog(I, 1) = Name
                EventLog(I, 2) = "20" & Microsoft.VisualBasic.Right(Format(InData(1) >> 8, "00"), 2) & "-" & Microsoft.VisualBasic.Right(Format(InData(1) Mod 256, "00"), 2) & "-" & Format(InData(2) >> 8, "00")
                EventLog(I, 3) = Format(InData(2) Mod 256, "00") & ":" & Format(InData(3) >> 8, "00") & ":" & Format(InData(3) Mod 256, "00")
                I += 1
            Next
        Else
            ' Wrapped log: with Temp = 100 and log_per_xh = 5, this loop reads slots 4 to 0 and
            ' the next one slots 99 down to 5, giving 100 rows.
            For ID = 1 To log_per_xh

                If ReadWriteData(ModAddr, 3, 10000 + 4 * (CType(log_per_xh - ID, Byte) + 1) - 2, 4, 0) = False Then
                    Return False
                End If
                ' Progress is scaled by Temp in both loops, so it climbs to log_per_xh * 100 \
                ' Temp here and reaches 100 in the second loop.
                FrmMain.ToolStripProgressBar1.Value = (ID * 100) \ Temp
                Count = InData(0) >> 8
                Select Case Count
                    Case 0

                        EventLog(I, 0) = Info(ParaSet.info_Text.开停机事件)

                    Case 1
                        EventLog(I, 0) = Info(ParaSet.info_Text.停机报警事件)
                    Case 2
                        EventLog(I, 0) = Info(ParaSet.info_Text.跳闸停机报警)
                    Case 3
                        EventLog(I, 0) = Info(ParaSet.info_Text.跳闸报警2)
                    Case Else
                        EventLog(I, 0) = " "
                End Select

                Name = EventLogName(Count, InData(0) Mod 256)
                If Len(Name) = 0 Then Exit For
                EventLog(I, 1) = Name
                EventLog(I, 2) = "20" & Microsoft.VisualBasic.Right(Format(InData(1) >> 8, "00"), 2) & "-" & Microsoft.VisualBasic.Right(Format(InData(1) Mod 256, "00"), 2) & "-" & Format(InData(2) >> 8, "00")
                EventLog(I, 3) = Format(InData(2) Mod 256, "00") & ":" & Format(InData(3) >> 8, "00") & ":" & Format(InData(3) Mod 256, "00")
                I += 1
            Next

            For ID = log_per_xh + 1 To Temp
                ' The slot is Temp - ID + log_per_xh: ID = log_per_xh + 1 gives Temp - 1, and ID =
                ' Temp gives log_per_xh.
                If ReadWriteData(ModAddr, 3, 10000 + 4 * (CType(CType((Temp - ID), Byte) + CType(log_per_xh, Byte), Byte) + 1) - 2, 4, 0) = False Then
                    Return False
                End If
                FrmMain.ToolStripProgressBar1.Value = (ID * 100) \ Temp
                Count = InData(0) >> 8
                Select Case Count
                    Case 0

                        EventLog(I, 0) = Info(ParaSet.info_Text.开停机事件)
                    Case 1
                        EventLog(I, 0) = Info(ParaSet.info_Text.停机报警事件)
                    Case 2
                        EventLog(I, 0) = Info(ParaSet.info_Text.跳闸停机报警)
                    Case 3
                        EventLog(I, 0) = Info(ParaSet.info_Text.跳闸报警2)
                    Case Else
                        EventLog(I, 0) = " "
                End Select
                Name = EventLogName(Count, InData(0) Mod 256)
                If Len(Name) = 0 Then Exit For
                EventLog(I, 1) = Name
                EventLog(I, 2) = "20" & Microsoft.VisualBasic.Right(Format(InData(1) >> 8, "00"), 2) & "-" & Microsoft.VisualBasic.Right(Format(InData(1) Mod 256, "00"), 2) & "-" & Format(InData(2) >> 8, "00")
                EventLog(I, 3) = Format(InData(2) Mod 256, "00") & ":" & Format(InData(3) >> 8, "00") & ":" & Format(InData(3) Mod 256, "00")
                I += 1
            Next
        End If
        ' The form reads EventLog only after all rows have been filled.
        Frm_Event.ReadLog()

        Return True
    End Function

    ''' <summary>
    ''' Uses the same count, position and slot order as ReadEventlog, but each record is 30
    ''' registers at 10000 + 30 * k + 2 and EventLog gets 30 columns, of which 0 to 25 are filled.
    ''' Columns 4 to 25 come from record registers 4 to 26, some divided by 10 and some shown as
    ''' sentinel text. The result goes to FrmWW_Event_More.ReadLog.
    ''' </summary>
    Public Function ReadEventlog_More() As Boolean
        If ReadWriteData(ModAddr, 3, 10000, 2, 0) = False Then
            Return False
        End If

        Dim ID, I, Temp, log_per_xh As Byte
        Dim Name As String
        Temp = CType(InData(0), Byte)
        log_per_xh = CType(InData(1), Byte)

        If Temp = 0 Then
            ReDim EventLog(0, 0)
            Return True
        Else
            ' Columns 26 to 29 are allocated but left unset here.
            ReDim EventLog(Temp - 1, 29)
        End If
        I = 0
        Dim Count As Byte
        If Temp < 99 Then

            For ID = 1 To Temp
                ' With Temp = 3, this reads 30 registers each from 10062, 10032 and 10002.
                If ReadWriteData(ModAddr, 3, 10000 + 30 * CType(Temp - ID, Byte) + 2, 30, 0) = False Then
                    Return False
                End If
                FrmMain.ToolStripProgressBar1.Value = (ID * 100) \ Temp
                Count = InData(0) >> 8
                Select Case Count
                    Case 0
                        EventLog(I, 0) = Info(ParaSet.info_Text.开停机事件)
                    Case 1
                        EventLog(I, 0) = Info(ParaSet.info_Text.停机报警事件)
                    Case 2
                        EventLog(I, 0) = Info(ParaSet.info_Text.跳闸停机报警)
                    Case 3
                        EventLog(I, 0) = Info(ParaSet.info_Text.跳闸报警1)
                    Case Else
                        EventLog(I, 0) = " "
                End Select
                Name = EventLogName(Count, InData(0) Mod 256)
                If Len(Name) = 0 Then Exit For
                EventLog(I, 1) = Name
                ' Unlike ReadEventlog, the parts are not cut with Right, so a value above 99
                ' prints in full.
                EventLog(I, 2) = "20" & Format(InData(1) >> 8, "00") & "-" & Format(InData(1) Mod 256, "00") & "-" & Format(InData(2) >> 8, "00")
                EventLog(I, 3) = Format(InData(2) Mod 256, "00") & ":" & Format(InData(3) >> 8, "00") & ":" & Format(InData(3) Mod 256, "00")

                EventLog(I, 4) = InData(4)
                EventLog(I, 5) = InData(5)
                EventLog(I, 6) = InData(6)
                EventLog(I, 7) = InData(7)
                EventLog(I, 8) = InData(8)
                EventLog(I, 9) = InData(9)
                ' Formatted to one decimal place: a register value of 235 shows as "23.5".
                EventLog(I, 10) = Format(InData(10) / 10, "0.0")
                EventLog(I, 11) = InData(11)
                EventLog(I, 12) = InData(12)
                EventLog(I, 13) = InData(13)
                EventLog(I, 14) = InData(14)
                EventLog(I, 15) = InData(15)
                EventLog(I, 16) = InData(16)
                EventLog(I, 17) = Format(InData(17) / 10, "0.0")
                ' Divided by 10 without formatting, so 230 gives 23 and 235 gives 23.5.
                EventLog(I, 18) = InData(18) / 10
                EventLog(I, 19) = InData(19) / 10
                EventLog(I, 20) = InData(20) / 10
                ' Column 21 combines two registers, with register 22 as the high word: InData(21)
                ' = 34464 and InData(22) = 1 give 65536 + 34464 = 100000, which passes through
                ' Cint32 and is then divided by 10.
                EventLog(I, 21) = Format(Cint32((CUInt(InData(22)) << 16) + InData(21)) / 10, "0.0")
                ' 32767 and 32766 are sentinel values shown as "++++" and "####"; the same test
                ' guards columns 22 to 25.
                If InData(23) = 32767 Then
                    EventLog(I, 22) = "++++"
                ElseIf InData(23) = 32766 Then
                    EventLog(I, 22) = "####"
                Else
                    EventLog(I, 22) = InData(23)
                End If
                If InData(24) = 32767 Then
                    EventLog(I, 23) = "++++"
                ElseIf InData(24) = 32766 Then
                    EventLog(I, 23) = "####"
                Else
                    ' Only this column passes through Cint16 before display; the other
                    ' sentinel-checked columns keep the register value as read.
                    EventLog(I, 23) = Cint16(InData(24)).ToString
                End If
                If InData(25) = 32767 Then
                    EventLog(I, 24) = "++++"
                ElseIf InData(25) = 32766 Then
                    EventLog(I, 24) = "####"
                Else
                    EventLog(I, 24) = InData(25)
                End If
                If InData(26) = 32767 Then
                    EventLog(I, 25) = "++++"
                ElseIf InData(26) = 32766 Then
                    EventLog(I, 25) = "####"
                Else
                    EventLog(I, 25) = InData(26) / 10
                End If


                I += 1
            Next

        ElseIf log_per_xh = 0 Then
            For ID = 1 To Temp
                ' Same addresses as the first branch; this is the case where the count is 99 or
                ' more and the position is 0.
                If ReadWriteData(ModAddr, 3, 10000 + 30 * CType(Temp - ID, Byte) + 2, 30, 0) = False Then
                    Return False
                End If
                FrmMain.ToolStripProgressBar1.Value = (ID * 100) \ Temp
                Count = InData(0) >> 8
                Select Case Count
                    Case 0
                        EventLog(I, 0) = Info(ParaSet.info_Text.开停机事件)
                    Case 1
                        EventLog(I, 0) = Info(ParaSet.info_Text.停机报警事件)
                    Case 2
                        EventLog(I, 0) = Info(ParaSet.info_Text.跳闸停机报警)
                    Case 3
                        EventLog(I, 0) = Info(ParaSet.info_Text.跳闸报警1)
                    Case Else
                        EventLog(I, 0) = " "
                End Select

                Name = EventLogName(Count, InData(0) Mod 256)
                If Len(Name) = 0 Then Exit For
                EventLog(I, 1) = Name
                EventLog(I, 2) = "20" & Format(InData(1) >> 8, "00") & "-" & Format(InData(1) Mod 256, "00") & "-" & Format(InData(2) >> 8, "00")
                EventLog(I, 3) = Format(InData(2) Mod 256, "00") & ":" & Format(InData(3) >> 8, "00") & ":" & Format(InData(3) Mod 256, "00")
                EventLog(I, 4) = InData(4)
                EventLog(I, 5) = InData(5)
                EventLog(I, 6) = InData(6)
                EventLog(I, 7) = InData(7)
                EventLog(I, 8) = InData(8)
                EventLog(I, 9) = InData(9)
                EventLog(I, 10) = Format(InData(10) / 10, "0.0")
                EventLog(I, 11) = InData(11)
                EventLog(I, 12) = InData(12)
                EventLog(I, 13) = InData(13)
                EventLog(I, 14) = InData(14)
                EventLog(I, 15) = InData(15)
                EventLog(I, 16) = InData(16)
                EventLog(I, 17) = Format(InData(17) / 10, "0.0")
                EventLog(I, 18) = InData(18) / 10
                EventLog(I, 19) = InData(19) / 10
                EventLog(I, 20) = InData(20) / 10
                EventLog(I, 21) = Format(Cint32((CUInt(InData(22)) << 16) + InData(21)) / 10, "0.0")
                If InData(23) = 32767 Then
                    EventLog(I, 22) = "++++"
                ElseIf InData(23) = 32766 Then
                    EventLog(I, 22) = "####"
                Else
                    EventLog(I, 22) = InData(23)
                End If
                If InData(24) = 32767 Then
                    EventLog(I, 23) = "++++"
                ElseIf InData(24) = 32766 Then
                    EventLog(I, 23) = "####"
                Else
                    EventLog(I, 23) = Cint16(InData(24)).ToString
                End If
                If InData(25) = 32767 Then
                    EventLog(I, 24) = "++++"
                ElseIf InData(25) = 32766 Then
                    EventLog(I, 24) = "####"
                Else
                    EventLog(I, 24) = InData(25)
                End If
                If InData(26) = 32767 Then
                    EventLog(I, 25) = "++++"
                ElseIf InData(26) = 32766 Then
                    EventLog(I, 25) = "####"
                Else
                    EventLog(I, 25) = InData(26) / 10
                End If

                I += 1
            Next

        Else
            For ID = 1 To log_per_xh

                ' Wrapped case, as in ReadEventlog: slots log_per_xh - 1 down to 0 here, then Temp
                ' - 1 down to log_per_xh in the next loop.
                If ReadWriteData(ModAddr, 3, 10000 + 30 * CType(log_per_xh - ID, Byte) + 2, 30, 0) = False Then
                    Return False
                End If
                FrmMain.ToolStripProgressBar1.Value = (ID * 100) \ Temp
                Count = InData(0) >> 8
                Select Case Count
                    Case 0
                        EventLog(I, 0) = Info(ParaSet.info_Text.开停机事件)
                    Case 1
                        EventLog(I, 0) = Info(ParaSet.info_Text.停机报警事件)
                    Case 2
                        EventLog(I, 0) = Info(ParaSet.info_Text.跳闸停机报警)
                    Case 3
                        EventLog(I, 0) = Info(ParaSet.info_Text.跳闸报警1)
                    Case Else
                        EventLog(I, 0) = " "
                End Select

                Name = EventLogName(Count, InData(0) Mod 256)
                If Len(Name) = 0 Then Exit For
                EventLog(I, 1) = Name
                EventLog(I, 2) = "20" & Format(InData(1) >> 8, "00") & "-" & Format(InData(1) Mod 256, "00") & "-" & Format(InData(2) >> 8, "00")
                EventLog(I, 3) = Format(InData(2) Mod 256, "00") & ":" & Format(InData(3) >> 8, "00") & ":" & Format(InData(3) Mod 256, "00")
                EventLog(I, 4) = InData(4)
                EventLog(I, 5) = InData(5)
                EventLog(I, 6) = InData(6)
                EventLog(I, 7) = InData(7)
                EventLog(I, 8) = InData(8)
                EventLog(I, 9) = InData(9)
                EventLog(I, 10) = Format(InData(10) / 10, "0.0")
                EventLog(I, 11) = InData(11)
                EventLog(I, 12) = InData(12)
                EventLog(I, 13) = InData(13)
                EventLog(I, 14) = InData(14)
                EventLog(I, 15) = InData(15)
                EventLog(I, 16) = InData(16)
                EventLog(I, 17) = Format(InData(17) / 10, "0.0")
                EventLog(I, 18) = InData(18) / 10
                EventLog(I, 19) = InData(19) / 10
                EventLog(I, 20) = InData(20) / 10
                EventLog(I, 21) = Format(Cint32((CUInt(InData(22)) << 16) + InData(21)) / 10, "0.0")
                If InData(23) = 32767 Then
                    EventLog(I, 22) = "++++"
                ElseIf InData(23) = 32766 Then
                    EventLog(I, 22) = "####"
                Else
                    EventLog(I, 22) = InData(23)
                End If
                If InData(24) = 32767 Then
                    EventLog(I, 23) = "++++"
                ElseIf InData(24) = 32766 Then
                    EventLog(I, 23) = "####"
                Else
                    EventLog(I, 23) = Cint16(InData(24)).ToString
                End If
                If InData(25) = 32767 Then
                    EventLog(I, 24) = "++++"
                ElseIf InData(25) = 32766 Then
                    EventLog(I, 24) = "####"
                Else
                    EventLog(I, 24) = InData(25)
                End If
                If InData(26) = 32767 Then
                    EventLog(I, 25) = "++++"
                ElseIf InData(26) = 32766 Then
                    EventLog(I, 25) = "####"
                Else
                    EventLog(I, 25) = InData(26) / 10
                End If

                I += 1
            Next

            For ID = log_per_xh + 1 To Temp
                ' The slot is Temp - ID + log_per_xh, so with Temp = 100 and log_per_xh = 5 the
                ' reads go from slot 99 at 10000 + 2970 + 2 down to slot 5.
                If ReadWriteData(ModAddr, 3, 10000 + 30 * CType(CType((Temp - ID), Byte) + CType(log_per_xh, Byte), Byte) + 2, 30, 0) = False Then
                    Return False
                End If
                FrmMain.ToolStripProgressBar1.Value = (ID * 100) \ Temp
                Count = InData(0) >> 8
                Select Case Count
                    Case 0
                        EventLog(I, 0) = Info(ParaSet.info_Text.开停机事件)
                    Case 1
                        EventLog(I, 0) = Info(ParaSet.info_Text.停机报警事件)
                    Case 2
                        EventLog(I, 0) = Info(ParaSet.info_Text.跳闸停机报警)
                    Case 3
                        EventLog(I, 0) = Info(ParaSet.info_Text.跳闸报警1)
                    Case Else
                        EventLog(I, 0) = " "
                End Select
                Name = EventLogName(Count, InData(0) Mod 256)
                If Len(Name) = 0 Then Exit For
                EventLog(I, 1) = Name
                EventLog(I, 2) = "20" & Format(InData(1) >> 8, "00") & "-" & Format(InData(1) Mod 256, "00") & "-" & Format(InData(2) >> 8, "00")
                EventLog(I, 3) = Format(InData(2) Mod 256, "00") & ":" & Format(InData(3) >> 8, "00") & ":" & Format(InData(3) Mod 256, "00")
                EventLog(I, 4) = InData(4)
                EventLog(I, 5) = InData(5)
                EventLog(I, 6) = InData(6)
                EventLog(I, 7) = InData(7)
                EventLog(I, 8) = InData(8)
                EventLog(I, 9) = InData(9)
                EventLog(I, 10) = Format(InData(10) / 10, "0.0")
                EventLog(I, 11) = InData(11)
                EventLog(I, 12) = InData(12)
                EventLog(I, 13) = InData(13)
                EventLog(I, 14) = InData(14)
                EventLog(I, 15) = InData(15)
                EventLog(I, 16) = InData(16)
                EventLog(I, 17) = Format(InData(17) / 10, "0.0")
                EventLog(I, 18) = InData(18) / 10
                EventLog(I, 19) = InData(19) / 10
                EventLog(I, 20) = InData(20) / 10
                EventLog(I, 21) = Format(Cint32((CUInt(InData(22)) << 16) + InData(21)) / 10, "0.0")
                If InData(23) = 32767 Then
                    EventLog(I, 22) = "++++"
                ElseIf InData(23) = 32766 Then
                    EventLog(I, 22) = "####"
                Else
                    EventLog(I, 22) = InData(23)
                End If
                If InData(24) = 32767 Then
                    EventLog(I, 23) = "++++"
                ElseIf InData(24) = 32766 Then
                    EventLog(I, 23) = "####"
                Else
                    EventLog(I, 23) = Cint16(InData(24)).ToString
                End If
                If InData(25) = 32767 Then
                    EventLog(I, 24) = "++++"
                ElseIf InData(25) = 32766 Then
                    EventLog(I, 24) = "####"
                Else
                    EventLog(I, 24) = InData(25)
                End If
                If InData(26) = 32767 Then
                    EventLog(I, 25) = "++++"
                ElseIf InData(26) = 32766 Then
                    EventLog(I, 25) = "####"
                Else
                    EventLog(I, 25) = InData(26) / 10
                End If

                I += 1
            Next
        End If
        ' The form receives EventLog only after a non-empty read finishes.
        FrmWW_Event_More.ReadLog()
        Return True
    End Function

#Region "写图片 X800"

    ''' <summary>
    ''' Sends the PicData_X800 bytes to WritePic_Addr: the code-9 pair with 0 and 1, one code-10
    ''' write of the whole image as hex text, then code 9 with 2. The progress bar goes 0, 2, 90,
    ''' 100, and reaching 100 is what lets WriteConfig report success after a picture write.
    ''' </summary>
    Sub WritePicture_X800()
        FrmMain.ToolStripProgressBar1.Value = 0
        If ReadWriteZiKu(0, 9, WritePic_Addr, 0, "0") = False Then
            WorkNum = 0
            Exit Sub
        End If
        If ReadWriteZiKu(0, 9, WritePic_Addr, 1, "0") = False Then
            WorkNum = 0
            Exit Sub
        End If


        FrmMain.ToolStripProgressBar1.Value = 2

        Dim I, J As Integer
        Dim BufStr As String = ""
        ' Row-major, two hex digits per entry: 5 gives "05" and 200 gives "C8"; Right keeps only
        ' the last two digits, so entries must fit in a byte.
        For I = 0 To PicData_X800.GetLength(0) - 1
            For J = 0 To PicData_X800.GetLength(1) - 1
                BufStr &= Microsoft.VisualBasic.Right("0" & Hex(PicData_X800(I, J)), 2)
            Next
        Next

        ' The length passed is the hex text length, twice the number of image entries.
        If ReadWriteZiKu(0, 10, WritePic_Addr, Len(BufStr), BufStr) = False Then
            WorkNum = 0
            Exit Sub
        End If
        FrmMain.ToolStripProgressBar1.Value = 90
        If ReadWriteZiKu(0, 9, WritePic_Addr, 2, "0") = False Then
            WorkNum = 0
            Exit Sub
        End If
        FrmMain.ToolStripProgressBar1.Value = 100

    End Sub

#End Region

#Region "写图片 X700"

    ''' <summary>
    ''' Same sequence as WritePicture_X800, using PicData_X700 and the same WritePic_Addr.
    ''' </summary>
    Sub WritePicture_X700()
        FrmMain.ToolStripProgressBar1.Value = 0
        If ReadWriteZiKu(0, 9, WritePic_Addr, 0, "0") = False Then
            WorkNum = 0
            Exit Sub
        End If
        If ReadWriteZiKu(0, 9, WritePic_Addr, 1, "0") = False Then
            WorkNum = 0
            Exit Sub
        End If


        FrmMain.ToolStripProgressBar1.Value = 2

        Dim I, J As Integer
        Dim BufStr As String = ""
        ' Built the same way, so the text length is twice the element count of PicData_X700.
        For I = 0 To PicData_X700.GetLength(0) - 1
            For J = 0 To PicData_X700.GetLength(1) - 1
                BufStr &= Microsoft.VisualBasic.Right("0" & Hex(PicData_X700(I, J)), 2)
            Next
        Next

        If ReadWriteZiKu(0, 10, WritePic_Addr, Len(BufStr), BufStr) = False Then
            WorkNum = 0
            Exit Sub
        End If
        FrmMain.ToolStripProgressBar1.Value = 90
        If ReadWriteZiKu(0, 9, WritePic_Addr, 2, "0") = False Then
            WorkNum = 0
            Exit Sub
        End If
        FrmMain.ToolStripProgressBar1.Value = 100

    End Sub

#End Region

#Region "SD卡"

    ''' <summary>
    ''' 读SD卡历史数据的总条数
    ''' </summary>
    Public Function ReadSDCard_Count() As Boolean
        ' Reports only whether the two-register read at SDCard_Addr succeeded; ReadSDCard_Data
        ' builds the total from the same read as InData(1) << 16 + InData(0).
        If ReadWriteData(ModAddr, 3, SDCard_Addr, 2, 0) = False Then
            Return False
        End If

        Return True
    End Function
    ''' <summary>
    ''' 读历史数据
    ''' </summary>
    ''' <param name="startID">起始ID： 起始值从1开始</param>
    ''' <param name="endID">结束ID</param>
    ''' <remarks></remarks>
    Public Function ReadSDCard_Data(Optional ByVal startID As Integer = -1, Optional ByVal endID As Integer = -1) As Boolean
        ' Reads SD-card history records into EventLog with the same 30-register field layout as
        ' ReadEventlog_More, fetched in one Read_SD_Card call and not passed to any form. IDs run
        ' from 1 to the total, and the offset passed is total - endID: with a total of 100, IDs 91
        ' to 100 use offset 0 and IDs 1 to 10 use offset 90. Any exception returns False,
        ' including one from an endID below startID - 1.
        Try
            If ReadWriteData(ModAddr, 3, SDCard_Addr, 2, 0) = False Then
                Return False
            End If

            ' InData(1) is the high word: InData(0) = 5 and InData(1) = 1 give 65536 + 5 = 65541
            ' records.
            Dim total_count As Integer = CInt((CUInt(InData(1)) << 16) + InData(0))
            If total_count = 0 Then
                ReDim EventLog(0, 0)
                Return True
            End If


            ' Only startID is tested: when it is -1 both bounds are replaced, but a supplied
            ' startID uses endID exactly as passed.
            If startID = -1 Then
                startID = 1
                endID = total_count
            End If
            Dim count As Integer = endID - startID + 1
            ReDim EventLog(count - 1, 29)
            ' CUInt of a negative offset, which an endID above the total produces, throws and
            ' lands in the Catch.
            If Not Read_SD_Card(ModAddr, 12, CUInt(total_count - endID), CUInt(count), 0) Then
                Return False
            End If

            Dim log_type As Byte
            Dim Name As String
            ' Record i starts at InData(i * 30), and its fields are decoded as in
            ' ReadEventlog_More with that base added to every index.
            For i As Integer = 0 To count - 1
                '解析数值
                log_type = CByte(InData(i * 30) >> 8)
                Select Case log_type
                    Case 0
                        EventLog(i, 0) = Info(ParaSet.info_Text.开停机事件)
                    Case 1
                        EventLog(i, 0) = Info(ParaSet.info_Text.停机报警事件)
                    Case 2
                        EventLog(i, 0) = Info(ParaSet.info_Text.跳闸停机报警)
                    Case 3
                        EventLog(i, 0) = Info(ParaSet.info_Text.跳闸报警1)
                    Case Else
                        EventLog(i, 0) = " "
                End Select
                Name = EventLogName(log_type, InData(i * 30) Mod 256)
                ' An empty name stops decoding; later rows stay empty and the method still returns
                ' True.
                If Len(Name) = 0 Then Exit For
                EventLog(i, 1) = Name
                EventLog(i, 2) = "20" & Format(InData(i * 30 + 1) >> 8, "00") & "-" & Format(InData(i * 30 + 1) Mod 256, "00") & "-" & Format(InData(i * 30 + 2) >> 8, "00")
                EventLog(i, 3) = Format(InData(i * 30 + 2) Mod 256, "00") & ":" & Format(InData(i * 30 + 3) >> 8, "00") & ":" & Format(InData(i * 30 + 3) Mod 256, "00")
                EventLog(i, 4) = InData(i * 30 + 4)
                EventLog(i, 5) = InData(i * 30 + 5)
                EventLog(i, 6) = InData(i * 30 + 6)
                EventLog(i, 7) = InData(i * 30 + 7)
                EventLog(i, 8) = InData(i * 30 + 8)
                EventLog(i, 9) = InData(i * 30 + 9)
                EventLog(i, 10) = Format(InData(i * 30 + 10) / 10, "0.0")
                EventLog(i, 11) = InData(i * 30 + 11)
                EventLog(i, 12) = InData(i * 30 + 12)
                EventLog(i, 13) = InData(i * 30 + 13)
                EventLog(i, 14) = InData(i * 30 + 14)
                EventLog(i, 15) = InData(i * 30 + 15)
                EventLog(i, 16) = InData(i * 30 + 16)
                EventLog(i, 17) = Format(InData(i * 30 + 17) / 10, "0.0")
                EventLog(i, 18) = InData(i * 30 + 18) / 10
                EventLog(i, 19) = InData(i * 30 + 19) / 10
                EventLog(i, 20) = InData(i * 30 + 20) / 10
                ' The two-register value is built as in ReadEventlog_More, with register 22 of the
                ' record as the high word.
                EventLog(i, 21) = Format(Cint32((CUInt(InData(i * 30 + 22)) << 16) + InData(i * 30 + 21)) / 10, "0.0")
                If InData(i * 30 + 23) = 32767 Then
                    EventLog(i, 22) = "++++"
                ElseIf InData(i * 30 + 23) = 32766 Then
                    EventLog(i, 22) = "####"
                Else
                    EventLog(i, 22) = InData(i * 30 + 23)
                End If
                If InData(i * 30 + 24) = 32767 Then
                    EventLog(i, 23) = "++++"
                ElseIf InData(i * 30 + 24) = 32766 Then
                    EventLog(i, 23) = "####"
                Else
                    EventLog(i, 23) = Cint16(InData(i * 30 + 24)).ToString
                End If
                If InData(i * 30 + 25) = 32767 Then
                    EventLog(i, 24) = "++++"
                ElseIf InData(i * 30 + 25) = 32766 Then
                    EventLog(i, 24) = "####"
                Else
                    EventLog(i, 24) = InData(i * 30 + 25)
                End If
                If InData(i * 30 + 26) = 32767 Then
                    EventLog(i, 25) = "++++"
                ElseIf InData(i * 30 + 26) = 32766 Then
                    EventLog(i, 25) = "####"
                Else
                    EventLog(i, 25) = InData(i * 30 + 26) / 10
                End If

            Next

            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

#End Region

End Module
