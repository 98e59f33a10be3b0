' GetZiku turns a UInt16 character code into a 48-character uppercase hex string of 24 bytes. When
' RealTimeData(170) is above 9500 or equals 800 or 1800, the work is handed to
' Controller.GetZiku24_24. Otherwise two codes return fixed strings, codes below &H3000 return all
' zeros, and other codes read a 24-byte record from hzk12f.dat in the startup folder. A missing
' file shows a message, and it and any exception return the all-zero string.
Imports CommonPrj.Common

Module WriteWordAndStr
    Dim ZiKuStr As String
    Public Function GetZiku(ByVal StrUcode As UInt16) As String
        If RealTimeData(170) > 9500 Or RealTimeData(170) = 800 _
        Or RealTimeData(170) = 1800 Then
            Return Controller.GetZiku24_24(StrUcode)
        End If
        Dim nAryStr() As String
        Dim HexAryStr() As String
        Dim RegionCode As Byte
        Dim FonACode As Byte
        Dim Address As UInteger
        Dim Font12Data() As Byte
        Dim tmpAry() As Byte
        Dim str1 As String
        Dim n As Integer
        Dim u As Byte
        Dim tmpsb As New System.Text.StringBuilder
        ReDim nAryStr(47)
        ReDim HexAryStr(47)
        ReDim Font12Data(23)
        n = 0
        Try
            If StrUcode = &H20D3 Then
                str1 = "020502F804020202040E8000000000000102020202010000"
                Return str1
            ElseIf StrUcode = &H20D9 Then
                str1 = "0609090601FF212173070000000000000407040000000000"
                Return str1
            ElseIf StrUcode < &H3000 Then
                str1 = "000000000000000000000000000000000000000000000000"
                Return str1
            End If
            '---------其他汉字
            RegionCode = CByte(((StrUcode And &HFF00) / 256) And (&HFF))
            FonACode = CByte((StrUcode And &HFF))
            ' Records are 24 bytes each and start at code &H3000, so code &H3001 starts at byte
            ' 24. The 24L keeps the multiply in Long before CUInt.
            Address = CUInt((StrUcode - &H3000) * 24L)

            If IO.File.Exists(Application.StartupPath + "\hzk12f.dat") Then
                ' The whole file is read into memory on every call.
                Dim MyStream As New System.IO.FileStream(Application.StartupPath + "\hzk12f.dat", System.IO.FileMode.Open, System.IO.FileAccess.Read)
                Dim MyLength As Long = MyStream.Length
                Dim MyArr(MyLength - 1) As Byte
                MyStream.Read(MyArr, 0, MyArr.Length)
                MyStream.Close()
                ' Only the start offset is checked here. If the record runs past the end of the
                ' file, MyArr throws, and the Catch returns zeros.
                If Address < MyArr.Length Then
                    ReDim tmpAry(23)
                    n = 0
                    Do While n <= 23
                        Font12Data(n) = MyArr(Address + n)
                        tmpAry(n) = MyArr(Address + n)
                        n = n + 1
                    Loop
                    u = 0
                    Do While u <= 23
                        ' Hex drops leading zeros, so a byte of 5 gives "5" and is padded to "05".
                        ' Every byte then adds exactly two characters.
                        If Len(Hex(tmpAry(u))) = 1 Then
                            tmpsb.Append("0" + Hex(tmpAry(u)))
                        ElseIf Len(Hex(tmpAry(u))) = 2 Then
                            tmpsb.Append(Hex(tmpAry(u)))
                        End If
                        u = u + 1
                    Loop
                    Return tmpsb.ToString()
                Else
                    str1 = "000000000000000000000000000000000000000000000000"
                    Return str1
                End If
            Else
                MsgBox(Common.Info(ParaSet.info_Text.缺少字库文件_请与厂家联系))
                str1 = "000000000000000000000000000000000000000000000000"
                Return str1
            End If
        Catch ex As Exception
            str1 = "000000000000000000000000000000000000000000000000"
            Return str1
        End Try
    End Function
End Module
