''' <summary>
''' Converts the GSM site text between a String and the configuration registers, beside a fixed
''' table of number pairs. The layout follows Define.IndataConfig(144): when it is 1, characters are
''' single bytes packed two per register; otherwise each register holds one UTF-16 code unit.
''' WriteValueDes stores the length in IndataConfig(208) and the characters from 209 up, and
''' ReadValueDes rebuilds the text from 38 bytes fetched with ByteData or ByteDataG from the row
''' after HGM7200_Config_GSM.Reserved5.
''' </summary>
Module GSM

    ''' <summary>
    ''' 71 pairs; the first column takes only 20, 21, 22, 27, 28, 29 and 34, the second stays within
    ''' 0 to 15, and for each first value the pairs run in ascending order of the second.
    ''' </summary>
    Public GSMAction(,) As Short = {{20, 0}, {20, 1},
                                     {20, 2}, {20, 3},
                                     {20, 4}, {20, 5},
                                     {20, 6}, {20, 7},
                                     {20, 8}, {20, 9},
                                     {20, 10}, {20, 11},
                                     {20, 12}, {20, 13},
                                     {20, 14}, {20, 15},
                                     {21, 0}, {21, 1},
                                     {21, 4}, {21, 6},
                                     {21, 7}, {21, 8},
                                     {21, 9}, {21, 10},
                                     {21, 12}, {21, 14},
                                     {22, 0}, {22, 2},
                                     {22, 4}, {22, 5},
                                     {22, 6}, {22, 8},
                                     {22, 9}, {22, 10},
                                     {27, 0}, {27, 1},
                                     {27, 2}, {27, 3},
                                     {27, 4}, {27, 5},
                                     {27, 6}, {27, 7},
                                     {27, 8}, {27, 9},
                                     {27, 10}, {27, 11},
                                     {27, 12}, {27, 13},
                                     {27, 14}, {27, 15},
                                     {28, 0}, {28, 1},
                                     {28, 2}, {28, 13},
                                     {28, 14},
                                     {29, 0}, {29, 1},
                                     {29, 2}, {29, 3},
                                     {29, 4}, {29, 5},
                                     {29, 6}, {29, 7},
                                     {34, 0}, {34, 1},
                                     {34, 2}, {34, 3},
                                     {34, 4}, {34, 5},
                                     {34, 6}, {34, 7}}

    Public Function ReadValueDes(ByVal bitint As Integer) As String
        Dim Value, Value1 As Byte
        Dim valuechinese1 As UInt16
        Dim valueStr As String = ""
        Dim i As Byte = 0
        Dim k As Byte = 0
        Dim n As Byte = 0
        ' Uvalue and Uvalue1 each hold 19 bytes, one per output pair; slots never filled stay 0
        ' and still go into the result as Chr(0).
        Dim Uvalue(18) As Byte
        Dim Uvalue1(18) As Byte

        Try
            ' Mode 1: the 38 bytes are read one at a time; a byte of &H80 or more takes the next
            ' byte with it and the pair becomes two spaces, one in each buffer, and a zero byte is
            ' skipped.
            If Define.IndataConfig(144) = 1 Then
                While (i < 38)
                    Value = ByteData(Mod_ComProtocol.HGM7200_Config_GSM.Reserved5 + 1, i)
                    i += 1
                    If Value >= &H80 Then
                        Value1 = ByteData(Mod_ComProtocol.HGM7200_Config_GSM.Reserved5 + 1, i)
                        i += 1
                        valuechinese1 = Value
                        Uvalue(k) = &H20
                        k += 1
                        valuechinese1 = (valuechinese1 << 8) + Cint16(Value1)
                        Uvalue1(n) = &H20
                        n += 1
                    ElseIf Value <> 0 Then
                        ' i has already been incremented, so an even i means the byte came from an
                        ' odd index and goes to Uvalue, which is output first: bytes 'B' at index
                        ' 0 and 'A' at index 1 come out as "AB".
                        If i Mod 2 = 0 Then
                            Uvalue(k) = Value
                            k += 1
                        Else
                            Uvalue1(n) = Value
                            n += 1
                        End If
                    End If
                End While
                i = 0
                While i < 19
                    valueStr = valueStr & Chr(Uvalue(i)) & Chr(Uvalue1(i))
                    i += 1
                End While
            Else
                ' Otherwise each pair of bytes is one character with the second byte as the high
                ' byte: 0x41 then 0x00 gives 0x0041, "A", so 38 bytes yield 19 characters.
                While (i < 38)
                    Value = ByteDataG(Mod_ComProtocol.HGM7200_Config_GSM.Reserved5 + 1, i)
                    i += 1
                    Value1 = ByteDataG(Mod_ComProtocol.HGM7200_Config_GSM.Reserved5 + 1, i)
                    i += 1
                    valuechinese1 = Value
                    valuechinese1 = Value1 * 256 + Cint16(valuechinese1)
                    valueStr = valueStr & ChrW(valuechinese1)
                End While
            End If
            Return Trim(valueStr)
        Catch ex As Exception
            Return Trim(valueStr)
        End Try
    End Function

    Public Sub WriteValueDes(ByVal GSMString As String, ByVal bitint As Integer)
        Dim i As Byte = 1
        Dim BytePos As Byte = 1 '计算写的位置
        Dim tempValue As UInt16 = 0
        Dim tempValue1 As UInt16 = 0
        ' Nothing is treated as empty, and null characters are removed before trimming, so they
        ' never count in the stored length.
        If GSMString Is Nothing Then
            GSMString = ""
        End If
        GSMString = Trim(GSMString.Replace(vbNullChar, ""))
        If Define.IndataConfig(144) = 1 Then
            ' Empty text, or text equal to item 48 of any of the three ParaSet.info_Text_ arrays,
            ' takes the clearing branch instead of being stored.
            If (GSMString <> ParaSet.info_Text_C(48)) And (GSMString <> ParaSet.info_Text_E(48)) And (GSMString <> ParaSet.info_Text_TW(48)) And (GSMString <> "") Then
                ' Characters with a code above 128 become spaces and the text is trimmed again, so
                ' a replaced character at either end shortens the stored length.
                For Each theValue As Char In GSMString
                    If AscW(theValue) > 128 Then
                        GSMString = GSMString.Replace(theValue, " ")
                    End If
                Next
                GSMString = Trim(GSMString)
                Define.IndataConfig(208) = Len(GSMString)
                ' Packs two characters per register, the first in the low byte and the second in
                ' the high byte, at index 208 + BytePos \ 2; with bitint = 40 this fills 209 to
                ' 227, and "AB" gives 0x41 + (0x42 << 8) = 0x4241 at 209 with zeros after it.
                While BytePos < (bitint - 2)
                    If i <= Len(GSMString) Then
                        If tempValue1 > 128 Then
                            tempValue = tempValue1 And &HFF
                        Else
                            tempValue = Cuint16(CShort(Asc(Mid(GSMString, i, 1))))               '取第i个字符
                            i += 1
                            tempValue1 = 0
                        End If
                        If i <= Len(GSMString) Then
                            BytePos += 1                                        '每次加1
                            tempValue1 = Cuint16(CShort(Asc(Mid(GSMString, i, 1))))
                            i += 1
                            If tempValue1 > 128 Then
                                tempValue = (tempValue1 << 8) + (tempValue >> 8)
                                BytePos += 1     '每次加2
                            Else
                                tempValue += tempValue1 << 8
                                BytePos += 1     '每次加2
                            End If
                        Else
                            ' Odd length: the last character sits alone in the low byte and
                            ' BytePos advances by 1 to an even value; later passes add 2, so each
                            ' pass still lands on the next register.
                            tempValue += &H0                                    '最后一次时赋0
                            BytePos += 1                                        '最后一次时加1
                        End If
                        Define.IndataConfig(210 - 2 + (BytePos \ 2)) = tempValue
                    Else
                        ' Once the text runs out, each pass writes 0 unless tempValue1 is &H100 or
                        ' more, in which case its low byte goes into the high byte of the next
                        ' register.
                        If tempValue1 >= &H100 Then
                            tempValue = tempValue1 And &HFF
                            tempValue1 = 0
                        Else
                            tempValue = 0
                        End If
                        BytePos += 2
                        tempValue = &H0 + (tempValue << 8)
                        Define.IndataConfig(210 - 2 + (BytePos \ 2)) = tempValue
                    End If
                End While
            Else
                ' Clearing zeroes the length and indices 209 to 227, 19 registers whatever bitint
                ' is.
                Define.IndataConfig(208) = 0
                For i = 1 To 19
                    Define.IndataConfig(208 + i) = 0
                Next
            End If
        Else
            If (GSMString <> ParaSet.info_Text_C(48)) And (GSMString <> ParaSet.info_Text_E(48)) And (GSMString <> ParaSet.info_Text_TW(48)) And (GSMString <> "") Then
                Define.IndataConfig(208) = Len(GSMString)
                While BytePos < (bitint - 2)          '表示要写的字节数，写的值的个数
                    ' BytePos grows by 2 before each write, so with bitint = 40 it fills 209 to
                    ' 227 as in mode 1; characters after the 19th are dropped but still counted in
                    ' IndataConfig(208).
                    BytePos += 2                                                '每次加2
                    If i <= Len(GSMString) Then
                        ' Format pads the code to five digits, and the implicit conversion back to
                        ' UInt16 restores the number: 'A' gives "00065" and then 65.
                        tempValue = Format(CUShort(AscW(Mid(GSMString, i, 1))), "00000")            '取第i个字符
                        i += 1
                        Define.IndataConfig(210 - 2 + (BytePos \ 2)) = tempValue
                    Else
                        ' The string "00000" converts to 0 on assignment, so registers past the
                        ' text are zeroed.
                        Define.IndataConfig(210 - 2 + (BytePos \ 2)) = "00000"
                    End If
                End While
            Else
                Define.IndataConfig(208) = 0
                For i = 1 To 19
                    Define.IndataConfig(208 + i) = "00000"
                Next
            End If
        End If
    End Sub
End Module
