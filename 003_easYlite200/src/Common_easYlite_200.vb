' Runs request/reply exchanges with the easYlite-200 over a serial port (COM) or a USB HID link,
' chosen by USB_Com. It also has small display helpers. ReadWriteData builds an 8-byte
' Modbus-style request and derives the reply length from the function code. It waits up to 2 s for
' the reply, checks its CRC and unpacks big-endian words into the shared InData array, splitting
' long register reads into chunks. ReadWritePic does the same for function codes 9 and 10 in
' 52-unit chunks and reads every reply over USB_HID. Both use the same module-level timer, timeout
' flag and CRCH/CRCL registers, hold Com_Hold while busy, and set ComData_Err from the outcome.
Imports CommonPrj.Common

Public Module Common_easYlite_200

    Public Event ReadOverEvent()
    Public Event Clear_Event()
    '===============================================================
    Public WithEvents Tmr_Rxd As New System.Timers.Timer

    ''' <summary>
    ''' Returns True only when the last attempt of the last chunk passed its CRC check. Three failed
    ''' attempts are allowed for the whole call, not per chunk, because RevErr is set before the
    ''' ReadRepeat label and never reset. A set Com_Err aborts before sending, and any runtime error
    ''' also lands at errQ through On Error.
    ''' </summary>
    Public Function ReadWriteData(ByVal Addr As Byte, ByVal FunNum As Byte, ByVal StartAddr As UInt16, _
                           ByVal DataLeng As UInt16, Optional ByVal ByteNum As UInt16 = 0) As Boolean
        '-----------------------功能:-----------------------------------------
        'Addr――设备地址
        'FunNum――功能码
        'StartAddr－－起始地址DataLeng－－数据长度
        'ByteNum－－数据字节数
        '--------------------------------------------------------------------
        ReadWriteData = False
        Dim UseByteNum As UInt16 = 0
        Dim BAddr As UInt16 = 0
        Dim RevErr As Int16 = 3
        Dim DataOffset As Byte = 3
        On Error GoTo errQ
        Com_Hold = True
        ReadRepeat:
        Dim FastRxChar, OnceLeng As UInt16
        '新格式
        If USB_Com Then
            FastRxChar = 93
            ' Over USB the address byte is replaced by a rolling number from 1 to 255 kept in
            ' YzCode: 254 becomes 255, and 255 wraps to 0 and then 1. It changes once per chunk,
            ' so retries of a chunk reuse it.
            If YzCode = 255 Then YzCode = 0
            YzCode += 1
            Addr = YzCode
        Else
            FastRxChar = 93
        End If
        ' Only functions 3 and 4 cap a request at 93 registers. The rest is fetched by jumping back
        ' to ReadRepeat.
        If DataLeng > FastRxChar And (FunNum = 3 Or FunNum = 4) Then
            OnceLeng = FastRxChar
        Else
            OnceLeng = DataLeng
        End If
        While 1
            ReadWriteData = False
            If Com_Err = True Then GoTo errQ

            If ByteNum = 0 Then
                If FunNum = 1 Then
                    ' A function 1 reply is the address, the function, a count byte, the bit bytes
                    ' and two CRC bytes. Up to 8 bits give 6 bytes and up to 16 give 7. For 20
                    ' bits: 20\8 = 2, plus 1 for the remainder, plus 5 = 8 bytes.
                    If OnceLeng <= 8 Then
                        ByteNum = 6
                    ElseIf OnceLeng > 8 And OnceLeng <= 16 Then
                        ByteNum = 7
                    Else
                        ByteNum = OnceLeng \ 8 + IIf(OnceLeng Mod 8 <> 0, 1, 0) + 5
                    End If
                    UseByteNum = ByteNum - 5 '对应的数据字节长度
                    DataOffset = 3
                ElseIf FunNum = 3 Or FunNum = 4 Then  '将数据放在指定的数组变量
                    ' Each register costs two bytes: 93 registers give 93*2+5 = 191 bytes, 186 of
                    ' them data starting at offset 3.
                    ByteNum = OnceLeng * 2 + 5
                    UseByteNum = ByteNum - 5 '对应的数据字节长度
                    DataOffset = 3
                ElseIf FunNum = 5 Then   '单个线圈
                    ' Functions 5 and 6 expect an 8-byte reply whose bytes 4-5 go into InData. The
                    ' value sent in the request is DataLeng itself, because OnceLeng fills bytes
                    ' 4-5.
                    ByteNum = 8
                    UseByteNum = ByteNum - 6 '对应的数据字节长度
                    DataOffset = 4
                ElseIf FunNum = 6 Then   '单保持寄存器
                    ByteNum = 8
                    UseByteNum = ByteNum - 6 '对应的数据字节长度
                    DataOffset = 4
                End If
            Else
                ' When the caller supplies ByteNum, function 12 replies have data from offset 2
                ' and four framing bytes; all others assume a three-byte header plus two CRC
                ' bytes.
                If FunNum = 12 Then
                    UseByteNum = ByteNum - 4 '对应的数据字节长度
                    DataOffset = 2
                Else
                    UseByteNum = ByteNum - 5 '对应的数据字节长度
                    DataOffset = 3
                End If
            End If
            Dim SendArray(7) As Byte
            SendArray(0) = Addr 'addr
            SendArray(1) = FunNum 'Fun Num
            ' In VB, + binds tighter than >>, so this is the high byte of the chunk start
            ' StartAddr+BAddr.
            SendArray(2) = StartAddr + BAddr >> 8
            SendArray(3) = (StartAddr + BAddr) And &HFF
            SendArray(4) = OnceLeng >> 8
            SendArray(5) = OnceLeng And &HFF

            ' The CRC registers are preset to 255 and fed bytes 0-5 through Calc_CRC; CRCL is
            ' placed before CRCH.
            CRCH = 255
            CRCL = 255
            Calc_CRC(SendArray(0))
            Calc_CRC(SendArray(1))
            Calc_CRC(SendArray(2))
            Calc_CRC(SendArray(3))
            Calc_CRC(SendArray(4))
            Calc_CRC(SendArray(5))
            SendArray(6) = CRCL
            SendArray(7) = CRCH

            If USB_Com Then
                Dim usbret As Integer
                ' A failed HID write is retried once after 10 ms; a second failure ends the call
                ' as a communication error.
                usbret = USB_HID.WriteReport(SendArray)
                If usbret = 0 Then  '0失败 1成功
                    System.Threading.Thread.Sleep(10)
                    usbret = USB_HID.WriteReport(SendArray)
                    If usbret = 0 Then
                        GoTo errQ
                    End If
                End If
            Else
                COM.WriteTimeout = 1000
                COM.ReadTimeout = 2000
                ' Both buffers are emptied first because completion is detected by BytesToRead
                ' equalling ByteNum exactly, and leftover bytes would prevent that match.
                COM.DiscardOutBuffer()
                COM.DiscardInBuffer()
                COM.Write(SendArray, 0, 8)
            End If
            ' For function codes with no known reply length, the call ends after sending and
            ' returns False. It returns before errQ, so ComData_Err is left as it was; Com_Hold
            ' is released.
            If ByteNum = 0 Then Com_Hold = False : Return ReadWriteData

            ' ReDim without Preserve gives a zeroed buffer of exactly the reply length. An attempt
            ' that reads nothing is still judged by the CRC comparison below and counts as a retry
            ' if it fails.
            ReDim SendArray(ByteNum - 1)
            Tmr_Rxd_Flag = False
            ' Arms the 2-second reply window; Tmr_Rxd_Tick sets Tmr_Rxd_Flag when it elapses, and
            ' DoEvents keeps the UI running while polling.
            Tmr_Rxd.Interval = 2000
            Tmr_Rxd.Enabled = True
            If USB_Com Then
                While Tmr_Rxd_Flag = False
                    If USB_HID.ReadReport(SendArray) = True Then
                        Exit While
                    End If
                    Application.DoEvents()
                End While
                Tmr_Rxd.Enabled = False
                GoTo Label_ReadEnd
            End If
            While Tmr_Rxd_Flag = False
                ' The serial wait ends only on an exact byte count; with more or fewer bytes the
                ' timer ends the wait and nothing is read.
                If COM.BytesToRead = ByteNum Then Exit While
                Application.DoEvents()
            End While
            Tmr_Rxd.Enabled = False
            If COM.BytesToRead = ByteNum Then
                COM.Read(SendArray, 0, ByteNum)

            End If
            Label_ReadEnd:
            CRCH = 255
            CRCL = 255
            ' The CRC is recomputed over all but the last two bytes and compared with them, low
            ' byte first.
            For i As UInt16 = 0 To ByteNum - 3
                Calc_CRC(SendArray(i))
                Application.DoEvents()
            Next
            ' InData grows to cover this chunk while keeping earlier ones: reading 200 registers
            ' gives upper bounds 92, 185 and 199 after chunks of 93, 93 and 14.
            ReDim Preserve InData(UseByteNum / 2 - 1 + BAddr)


            If (SendArray(ByteNum - 2) = CRCL And SendArray(ByteNum - 1) = CRCH) Then
                For AddrTmp As UInt16 = 0 To UseByteNum - 1 Step 2
                    ' Words are big-endian: data bytes &H01 and &H2C become 1*256+44 = 300 at
                    ' index AddrTmp/2+BAddr.
                    InData(AddrTmp / 2 + BAddr) = SendArray(AddrTmp + DataOffset)
                    InData(AddrTmp / 2 + BAddr) = (InData(AddrTmp / 2 + BAddr) << 8) + SendArray(AddrTmp + DataOffset + 1)
                Next
                ReadWriteData = True
            End If
            If ReadWriteData Then
                Exit While
            Else
                RevErr -= 1
                If RevErr <= 0 Then GoTo errQ
            End If
        End While
        ' The remainder is fetched by advancing BAddr and restarting at ReadRepeat with ByteNum
        ' cleared, so the reply length is recomputed for the smaller tail.
        If DataLeng > FastRxChar And FunNum <> 1 And FunNum <> 5 And FunNum <> 6 Then
            BAddr = BAddr + FastRxChar
            DataLeng = DataLeng - FastRxChar
            ByteNum = 0
            GoTo ReadRepeat
        End If
errQ:
        If ReadWriteData <> True Then ComData_Err = True Else ComData_Err = False '数据通信出错
        Com_Hold = False
        Return ReadWriteData
    End Function
    ''' <summary>
    ''' Stores nothing from the replies; it only reports whether every chunk passed its CRC, within
    ''' three failed attempts shared by the whole call. Chunks hold at most 52 units, tracked by
    ''' pickiD: DataLeng 120 goes out as 52 at offset 0, 52 at 52 and 16 at 104.
    ''' </summary>
    Public Function ReadWritePic(ByVal Addr As Byte, ByVal FunNum As Byte, ByVal StartAddr As UInt64, ByVal DataLeng As Int32, Optional ByVal ByteNum As String = "0") As Boolean

        Dim ModBusArray() As Byte = New Byte(0) {}
        Dim I As UInt16 = 0
        Dim RegLeng, NowDataLeng, pickiD As UInt16
        Dim RevErr As Byte = 3
        Dim DataOffset As Byte = 3
        NowDataLeng = 0
        pickiD = 0
        Dim DLen As Integer = DataLeng
        On Error GoTo Abort
        Com_Hold = True
        While 1
            ' While a picture is written, the bar steps by 4 per chunk and restarts at 2 once it
            ' reaches 97, e.g. 94, 98, then 2.
            If ComCmd.WritePicture Then
                If ProgressBar.Value < 97 Then
                    ProgressBar.Value = ProgressBar.Value + 4
                Else
                    ProgressBar.Value = 2
                End If

            End If
            '新格式
            If YzCode = 255 Then YzCode = 0
            ' A new rolling number is taken for each chunk and sent as the address byte; retries
            ' reuse it.
            YzCode += 1
            Addr = YzCode
            Dim FastRxChar As UInt16 = 52
            If DataLeng > FastRxChar Then
                RegLeng = FastRxChar
            Else
                RegLeng = DataLeng
            End If
            While 1
                ReadWritePic = False

                If Com_Err = True Then GoTo Abort

                If FunNum = 9 Then
                    ReDim ModBusArray(7)
                    ModBusArray(0) = Addr
                    ModBusArray(1) = FunNum
                    ' As above, + is evaluated before >>, giving the high byte of
                    ' StartAddr+pickiD.
                    ModBusArray(2) = (StartAddr + pickiD >> 8)
                    ModBusArray(3) = (StartAddr + pickiD) And &HFF
                    ModBusArray(4) = RegLeng >> 8
                    ModBusArray(5) = RegLeng And &HFF


                    CRCH = 255
                    CRCL = 255
                    For I = 0 To 5
                        Calc_CRC(ModBusArray(I))
                    Next
                    ModBusArray(6) = CRCL
                    ModBusArray(7) = CRCH
                ElseIf FunNum = 10 Then
                    ' A function 10 frame is RegLeng+7 bytes: address, function, the chunk offset
                    ' pickiD (StartAddr is not sent), a count byte, RegLeng data bytes and two CRC
                    ' bytes.
                    ReDim ModBusArray(2 + 4 + RegLeng)

                    ModBusArray(0) = Addr
                    ModBusArray(1) = FunNum
                    ModBusArray(2) = pickiD >> 8
                    ModBusArray(3) = pickiD And &HFF
                    ModBusArray(4) = RegLeng
                    If RegLeng = 0 Then
                        ModBusArray(5) = "&h" & ByteNum.Substring(2 * pickiD, 2)
                    ElseIf RegLeng >= 1 Then
                        For I = 0 To RegLeng - 1
                            ModBusArray(5 + I) = "&h" & ByteNum.Substring((2 * I) + (pickiD * 2), 2)
                        Next
                    End If
                    CRCH = 255
                    CRCL = 255
                    ' Covers indices 0 to RegLeng+4, leaving the CRC slots RegLeng+5 and
                    ' RegLeng+6.
                    For I = 0 To 2 + 4 + RegLeng - 2
                        Calc_CRC(ModBusArray(I))
                    Next
                    ModBusArray(1 + 4 + RegLeng) = CRCL
                    ModBusArray(2 + 4 + RegLeng) = CRCH
                End If

                If USB_Com Then
                    Dim usbret As Integer
                    usbret = USB_HID.WriteReport(ModBusArray)
                    If usbret = 0 Then
                        System.Threading.Thread.Sleep(5)
                        usbret = USB_HID.WriteReport(ModBusArray)
                        If usbret = 0 Then
                            GoTo Abort
                        End If
                    End If
                End If
                If FunNum = 9 Then
                    ' The reply goes into a zeroed buffer the same length as the request, so the
                    ' CRC check only lines up when the device answers with a frame of that size.
                    ReDim ModBusArray(7)
                ElseIf FunNum = 10 Then
                    ReDim ModBusArray(2 + 4 + RegLeng)
                End If
                Tmr_Rxd_Flag = False
                Tmr_Rxd.Interval = 2000
                Tmr_Rxd.Enabled = True
                While Tmr_Rxd_Flag = False
                    If USB_HID.ReadReport(ModBusArray) = True Then Exit While
                    If Tmr_Rxd_Flag = True Then Exit While
                    Application.DoEvents()
                End While
                Tmr_Rxd.Enabled = False
                CRCH = 255
                CRCL = 255
                For I = 0 To ModBusArray.Length - 3
                    Calc_CRC(ModBusArray(I))
                    Application.DoEvents()
                Next
                If ((ModBusArray(ModBusArray.Length - 2) = CRCL And ModBusArray(ModBusArray.Length - 1) = CRCH)) Then
                    ReadWritePic = True
                End If
                If ReadWritePic Then Exit While
                RevErr -= 1
                If RevErr <= 0 Then GoTo Abort
            End While

            If DataLeng > FastRxChar Then
                pickiD = pickiD + FastRxChar
                DataLeng = DataLeng - FastRxChar
            Else
                Exit While
            End If
        End While
Abort:
        If ReadWritePic <> True Then ComData_Err = True : ComData_Err = True Else ComData_Err = False : ComData_Err = False '数据通信出错
        Com_Hold = False
        Return ReadWritePic

    End Function
    ''' <summary>
    ''' Elapsed runs on a thread-pool thread; the handler raises the flag the polling loops read and
    ''' disables the timer, so each arming times out once.
    ''' </summary>
    Public Sub Tmr_Rxd_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tmr_Rxd.Elapsed
        Tmr_Rxd_Flag = True
        Tmr_Rxd.Enabled = False
    End Sub
    ''' <summary>
    ''' The info_Text value indexes the chosen table, so every table must follow the enum's order.
    ''' Any language other than the two Chinese ones gets English.
    ''' </summary>
    Public Function Info(ByVal inftxt As info_Text) As String
        If Language = _Language.中文 Then
            Return info_Text_C(inftxt)
        ElseIf Language = _Language.中文繁体 Then
            Return info_Text_TW(inftxt)
        Else
            Return info_Text_E(inftxt)
        End If
    End Function
    ''' <summary>
    ''' Scales Sec by multiple, then splits the result into units, leaving out zero seconds or
    ''' minutes below one day: 45 gives "45s", 125 gives "2min 5s", 120 gives "2min " and 3605 gives
    ''' "1h 5s".
    ''' </summary>
    Public Function DisTime(ByVal Sec As UInt32, Optional ByVal multiple As Decimal = 1) As String
        ''将时间的秒数转换成‘时分秒’表示给客户参考
        Dim X As Decimal = multiple * Sec '进行新旧时间的换算
        If X < 60 Then  '小于分钟
            Return X & "s"
        ElseIf X < 3600 Then  '小于小时
            If X Mod 60 = 0 Then
                Return Int(X) \ 60 & "min "
            Else
                Return Int(X) \ 60 & "min " & (X Mod 60) & "s"
            End If
        ElseIf X < 86400 Then 'x<3600*24 小于1天
            If Int(X Mod 3600) \ 60 = 0 Then   '小于1分钟
                If (X Mod 3600) Mod 60 = 0 Then
                    Return Int(X) \ 3600 & "h "
                Else
                    Return Int(X) \ 3600 & "h " & ((X Mod 3600) Mod 60) & "s"
                End If
            Else
                If (X Mod 3600) Mod 60 = 0 Then
                    Return Int(X) \ 3600 & "h " & Int(X Mod 3600) \ 60 & "min "
                Else
                    Return Int(X) \ 3600 & "h " & Int(X Mod 3600) \ 60 & "min " & ((X Mod 3600) Mod 60) & "s"
                End If
            End If
        Else
            ' From one day up every unit is printed: 90061 gives "1d 1h 1min 1s" and 86400 gives
            ' "1d 0h 0min 0s".
            Return Int(X) \ 86400 & "d " & Int(X Mod 86400) \ 3600 & "h " & Int((X Mod 86400) Mod 3600) \ 60 & "min " & ((X Mod 86400) Mod 3600) Mod 60 & "s"
        End If


    End Function
    ''' <summary>
    ''' The easYlite-200 keeps no controller password (its configuration block has no password
    ''' entry), so the check has nothing to ask and lets the write go on.
    ''' </summary>
    Public Function ReadModulePassword() As ReadPWResult
        Dim REsult As ReadPWResult = ReadPWResult.Suc


        Return REsult

    End Function
    Public Sub SetLed(ByVal N As UInt16, ByVal N1 As UInt16, ByRef Pic As PictureBox, Optional ByVal IsShow As Boolean = False)
        '指示灯设置
        If BitState(N, N1) Then '指示
            Pic.Visible = True
            Pic.Image = My.Resources.LED亮
        ElseIf IsShow Then '非指示
            Pic.Image = My.Resources.ULight
        Else
            Pic.Visible = False
        End If
    End Sub
    Public Sub SetInput(ByVal N As UInt16, ByVal N1 As UInt16, ByRef Pic As PictureBox)
        ''开关状态设置
        If BitState(N, N1) Then
            Pic.Image = My.Resources.开关_合
        Else
            Pic.Image = My.Resources.开关_断
        End If
    End Sub


End Module
