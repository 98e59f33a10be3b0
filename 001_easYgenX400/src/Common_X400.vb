' Handles request and reply exchanges with a controller over either a USB HID link or a serial
' port, along with helpers that decode its event log, upload a picture, check its password and
' format values for the UI. ReadWriteData and ReadWritePic both build frames by feeding bytes
' through Calc_CRC into the shared CRCH/CRCL pair. Both wait for a reply by polling with DoEvents
' until Tmr_Rxd sets Tmr_Rxd_Flag, and both split long transfers into several frames.
' ReadWriteData leaves register values in the shared InData array, or bit bytes in
' RealTimeByte1/RealTimeByteData, and the event-log and password readers use them right after the
' call. Both transfer functions set Com_Hold while busy and leave ComData_Err showing whether the
' last exchange got a reply with a matching CRC.
Option Strict Off
Option Explicit On

Imports CommonPrj
Imports CommonPrj.Common
Imports CommonPrj.SharedFun

Module Common_X400
    ''' <summary>
    ''' Raised from the Finally blocks of ReadEventlog and ReadMoreEventlog, so listeners hear about
    ''' every attempt, including failed and empty reads.
    ''' </summary>
    Public Event ReadOverEvent()
    Public Event Clear_Event()
    ''' <summary>
    ''' Sends one 8-byte request per frame: address, function, start address and count big-endian,
    ''' then the CRC low and high bytes. It checks the reply's CRC before decoding it. StartAddr and
    ''' DataLeng count registers or bits. ByteNum, if given, is the expected reply length; otherwise
    ''' it is worked out from the function code. Returns True only if the last frame was accepted.
    ''' </summary>
    Public Function ReadWriteData(ByVal Addr As Byte, ByVal FunNum As Byte, ByVal StartAddr As UInt16, ByVal DataLeng As UInt16, Optional ByVal ByteNum As UInt16 = 0) As Boolean
        Dim bytSendBuf() As Byte
        Dim uintDataNum As UInt16 = 0
        Dim uintDataByteNum As UInt16
        Dim uintFrameDataLen As UInt16
        Dim i As Short
        Dim bytDelyTime As Byte
        Dim uintGoonReadByteNum As UInt16
        Dim blnEchoData As Boolean
        Dim GetDelyTimes As Short
        ' Shared by every frame of the call and never reset, so the third failed exchange in total
        ' ends the whole transfer.
        GetDelyTimes = 3
        bytDelyTime = 3

        On Error GoTo Err_ReadData

        Com_Hold = True
        Do
            If USB_Com Then
                uintGoonReadByteNum = 93
                ' On USB the Addr argument is replaced by a rolling counter that runs 1 to 255 and
                ' wraps back to 1. It changes once per frame, not once per retry.
                If YzCode = 255 Then YzCode = 0
                YzCode = YzCode + 1
                Addr = YzCode
            Else
                uintGoonReadByteNum = 93
            End If
            ' Only register reads (3 and 4) are capped, e.g. DataLeng 200 gives a first frame of
            ' 93 registers. Every other code sends DataLeng whole.
            If DataLeng > uintGoonReadByteNum And (FunNum = 3 Or FunNum = 4) Then
                uintFrameDataLen = uintGoonReadByteNum
            Else
                uintFrameDataLen = DataLeng
            End If
            Do
                '准备发送数据
                blnEchoData = False
                If Com_Err Then GoTo Err_ReadData

                ' Expected reply length is the payload plus 5 framing bytes. bytDelyTime holds the
                ' index of the first payload byte in the reply, 3 for reads.
                If ByteNum = 0 Then
                    If FunNum = 1 Then
                        If uintFrameDataLen <= 8 Then
                            ByteNum = 6
                        ElseIf uintFrameDataLen > 8 And uintFrameDataLen <= 16 Then
                            ByteNum = 7
                        Else
                            ' Coil reads pack 8 bits per byte, rounded up: 20 coils give 2 + 1 + 5
                            ' = 8 bytes, 1 to 8 coils give 6, and 9 to 16 give 7.
                            ByteNum = CUInt(uintFrameDataLen \ 8) + IIf(uintFrameDataLen Mod 8 <> 0, 1, 0) + 5
                        End If
                        uintDataByteNum = ByteNum - 5
                        bytDelyTime = 3
                    ElseIf FunNum = 3 Or FunNum = 4 Then
                        ' Two bytes per register, e.g. 10 registers expect 25 bytes.
                        ByteNum = uintFrameDataLen * 2 + 5
                        uintDataByteNum = ByteNum - 5
                        bytDelyTime = 3
                    ElseIf FunNum = 5 Then
                        ' Single writes expect an 8-byte answer whose two-byte value starts at
                        ' index 4.
                        ByteNum = 8
                        uintDataByteNum = ByteNum - 6
                        bytDelyTime = 4
                    ElseIf FunNum = 6 Then
                        ByteNum = 8
                        uintDataByteNum = ByteNum - 6
                        bytDelyTime = 4
                    End If
                Else
                    ' With a caller-supplied length, function 12 replies are read with two header
                    ' bytes and four framing bytes in total. Every other code gets three header
                    ' bytes.
                    If FunNum = 12 Then
                        uintDataByteNum = ByteNum - 4
                        bytDelyTime = 2
                    Else
                        uintDataByteNum = ByteNum - 5
                        bytDelyTime = 3
                    End If
                End If

                ReDim bytSendBuf(7)
                bytSendBuf(0) = Addr
                bytSendBuf(1) = FunNum
                bytSendBuf(2) = CByte((StartAddr + uintDataNum) >> 8) '取高字节
                bytSendBuf(3) = CByte((StartAddr + uintDataNum) And &HFF) '取低字节
                bytSendBuf(4) = CByte(uintFrameDataLen >> 8) '数据的高字节
                bytSendBuf(5) = CByte(uintFrameDataLen And &HFF) '数据的低字节
                '发送校验码低字节,这用于5个字节以后校验
                CRCH = &HFF
                CRCL = &HFF
                Calc_CRC(bytSendBuf(0))
                Calc_CRC(bytSendBuf(1))
                Calc_CRC(bytSendBuf(2))
                Calc_CRC(bytSendBuf(3))
                Calc_CRC(bytSendBuf(4))
                Calc_CRC(bytSendBuf(5))
                bytSendBuf(6) = CRCL
                bytSendBuf(7) = CRCH

                If USB_Com Then
                    ' A zero return from WriteReport is retried once after 5 ms before the call is
                    ' abandoned.
                    If USB_HID.WriteReport(bytSendBuf) = 0 Then
                        System.Threading.Thread.Sleep(5)
                        If USB_HID.WriteReport(bytSendBuf) = 0 Then GoTo Err_ReadData
                    End If
                Else
                    COM.WriteTimeout = 1000 '超时
                    COM.ReadTimeout = 2000
                    ' Clearing both buffers keeps leftover bytes from an earlier exchange from
                    ' counting toward this reply's length.
                    COM.DiscardOutBuffer()
                    COM.DiscardInBuffer()
                    COM.Write(bytSendBuf, 0, 8)
                End If

                ' Reached only when the function code is none of 1, 3, 4, 5 or 6 and no ByteNum
                ' was passed. The request is sent without waiting for a reply, False is returned,
                ' and ComData_Err is left as it was.
                If ByteNum = 0 Then Com_Hold = False : Return blnEchoData

                ReDim bytSendBuf(ByteNum - 1)
                '接收数据

                Tmr_Rxd_Flag = False
                ' Tmr_Rxd gives a 2-second ceiling. The loops below keep the UI responsive with
                ' DoEvents while polling.
                Tmr_Rxd.Interval = 2000
                Tmr_Rxd.Enabled = True
                If USB_Com Then
                    Do
                        If USB_HID.ReadReport(bytSendBuf) = True Then Exit Do
                        System.Windows.Forms.Application.DoEvents()
                        If Tmr_Rxd_Flag Then Exit Do
                    Loop
                    Tmr_Rxd.Enabled = False
                Else
                    ' Waits for exactly ByteNum bytes. If the timer fires first, nothing is read,
                    ' and the CRC check below decides whether the frame is sent again.
                    Do While COM.BytesToRead <> ByteNum
                        System.Windows.Forms.Application.DoEvents()
                        If Tmr_Rxd_Flag Then Exit Do
                    Loop
                    Tmr_Rxd.Enabled = False
                    If COM.BytesToRead = ByteNum Then
                        COM.Read(bytSendBuf, 0, ByteNum)
                    End If
                End If

                CRCH = &HFF
                CRCL = &HFF
                ' The CRC covers everything but the last two bytes, which must equal CRCL and then
                ' CRCH.
                For i = 0 To ByteNum - 3
                    Calc_CRC(bytSendBuf(i))
                    System.Windows.Forms.Application.DoEvents()
                Next
                ' Grows InData, keeping earlier frames, so it ends at this frame's last word.
                ' uintDataNum is the number of registers already read by earlier frames.
                ReDim Preserve InData(CInt((uintDataByteNum / 2) - 1 + uintDataNum))

                If bytSendBuf(ByteNum - 2) = CRCL And bytSendBuf(ByteNum - 1) = CRCH Then
                    If FunNum = 1 Then
                        ' Coil data is copied byte for byte: reads at address 88 fill
                        ' RealTimeByte1, and all others fill RealTimeByteData.
                        If StartAddr = 88 Then '实时更新
                            For i = 0 To uintDataByteNum - 1
                                RealTimeByte1(i) = bytSendBuf(i + bytDelyTime)
                            Next
                        Else
                            For i = 0 To uintDataByteNum - 1
                                RealTimeByteData(i) = bytSendBuf(i + bytDelyTime)
                            Next
                        End If
                    Else
                        ' Each pair of payload bytes becomes one big-endian word: bytes &H12 and
                        ' &H34 give &H1234 in InData(uintDataNum + i / 2).
                        For i = 0 To uintDataByteNum - 1 Step 2
                            InData(i / 2 + uintDataNum) = bytSendBuf(i + bytDelyTime)
                            InData(i / 2 + uintDataNum) = (InData(i / 2 + uintDataNum) << 8) + bytSendBuf(i + bytDelyTime + 1)
                        Next
                    End If
                    blnEchoData = True
                End If
                If blnEchoData Then Exit Do

                ' The same request, with the same start address, is sent again on the next pass.
                GetDelyTimes -= 1 '数据有误,重传
                If GetDelyTimes <= 0 Then GoTo Err_ReadData
            Loop

            ' Only functions 3 and 4 are capped at 93 registers per frame; e.g. 200 registers are
            ' read as frames of 93, 93 and 14 at offsets 0, 93 and 186, and InData grows to hold
            ' all of them.
            If DataLeng > uintGoonReadByteNum And (FunNum <> 1) And FunNum <> 5 And FunNum <> 6 Then
                '数据包长度超出限制,分帧接收
                uintDataNum = uintDataNum + uintGoonReadByteNum
                DataLeng -= uintGoonReadByteNum
                ' Resetting ByteNum makes the next frame work out its reply length from its own
                ' size instead of reusing this one.
                ByteNum = 0
            Else
                Exit Do '数据包长度未超出限制
            End If
        Loop

' Also the target of On Error, so a runtime error from the port or USB calls ends here with
' ComData_Err set. Com_Hold is cleared on every path that reaches this label.
Err_ReadData:
        If blnEchoData = False Then
            ComData_Err = True
        Else
            ComData_Err = False
        End If
        Com_Hold = False
        Return blnEchoData
    End Function
    ''' <summary>
    ''' Uploads data over USB HID in frames of at most 52 bytes. Function 9 sends a short command.
    ''' Function 10 sends payload frames whose bytes are parsed from ByteNum, a string of two hex
    ''' digits per byte. Each reply is read into a buffer the size of the request and must carry a
    ''' valid CRC. As in ReadWriteData, the third failed exchange in the whole call ends it.
    ''' </summary>
    Public Function ReadWritePic(ByVal Addr As Byte, ByVal FunNum As Byte, ByVal StartAddr As UInt64, ByVal DataLeng As Int32, Optional ByVal ByteNum As String = "0") As Boolean
        Dim bytSendBuf(0) As Byte
        Dim uintFrameDataLen As UInt16 = 0
        Dim i As UInt16
        Dim bytDelyTime As Byte
        Dim bytGoonReadByteNum As Byte
        Dim blnEchoData As Boolean
        Dim GetDelyTimes As Byte
        Dim uintDataNumOffset As UInt16 = 0
        Dim tintDataLenBF As Int32
        GetDelyTimes = 3
        bytDelyTime = 3

        On Error GoTo ERR_ReadData '非searchonline时打开
        Com_Hold = True
        tintDataLenBF = DataLeng
        Do
            ' During a picture write, each frame moves the progress bar up by 4, wrapping back to
            ' 2 once it reaches 97.
            If ComCmd.WritePicture Then '写图片
                If ProgressBar.Value < 97 Then ProgressBar.Value = ProgressBar.Value + 4 Else ProgressBar.Value = 2
            End If
            If YzCode = 255 Then YzCode = 0
            YzCode = YzCode + 1
            ' The address byte is a rolling counter, advanced once per frame and reused on
            ' retries.
            Addr = YzCode
            bytGoonReadByteNum = 52
            If DataLeng > bytGoonReadByteNum Then
                uintFrameDataLen = bytGoonReadByteNum
            Else
                uintFrameDataLen = DataLeng
            End If
            Do
                '准备发送数据
                blnEchoData = False
                If Com_Err Then GoTo ERR_ReadData

                Dim j As UInt16
                ' Function 9 puts StartAddr plus the running offset in the address field and the
                ' frame length in the count field. WritePicture calls it with counts 0, 1 and 2
                ' around the payload upload.
                If FunNum = 9 Then '写开始地址5D
                    ReDim bytSendBuf(7)
                    bytSendBuf(0) = Addr
                    bytSendBuf(1) = FunNum
                    bytSendBuf(2) = CByte((StartAddr + uintDataNumOffset) >> 8) '取高字节
                    bytSendBuf(3) = CByte((StartAddr + uintDataNumOffset) And &HFF) '取低字节
                    bytSendBuf(4) = CByte(uintFrameDataLen >> 8) '数据的高字节
                    bytSendBuf(5) = CByte(uintFrameDataLen And &HFF) '数据的低字节
                    CRCH = &HFF
                    CRCL = &HFF
                    For i = 0 To 5
                        Calc_CRC(bytSendBuf(i))
                    Next
                    bytSendBuf(6) = CRCL
                    bytSendBuf(7) = CRCH

                ElseIf FunNum = 10 Then '写开始地址5E
                    ' A function 10 frame is five header bytes (with the byte offset and a
                    ' one-byte length), then the payload, then the CRC. For example, 52 payload
                    ' bytes give a 59-byte frame with the CRC at indices 57 and 58.
                    ReDim bytSendBuf(6 + uintFrameDataLen)
                    bytSendBuf(0) = Addr
                    bytSendBuf(1) = FunNum
                    bytSendBuf(2) = CByte(uintDataNumOffset >> 8) '取高字节
                    bytSendBuf(3) = CByte(uintDataNumOffset And &HFF) '取低字节
                    bytSendBuf(4) = CByte(uintFrameDataLen) '数据的长度
                    If uintFrameDataLen = 0 Then
                        bytSendBuf(5) = CByte("&h" & ByteNum.Substring(2 * uintDataNumOffset, 2))
                    ElseIf uintFrameDataLen >= 1 Then
                        For j = 0 To uintFrameDataLen - 1
                            ' Byte j of this frame comes from character 2*(offset + j) onward, so
                            ' offset 52 starts at character 104 of the hex string.
                            bytSendBuf(5 + j) = CByte("&h" & ByteNum.Substring(j * 2 + (uintDataNumOffset * 2), 2))
                        Next
                    End If
                    CRCH = &HFF
                    CRCL = &HFF
                    For i = 0 To 6 + uintFrameDataLen - 2
                        Calc_CRC(bytSendBuf(i))
                    Next
                    bytSendBuf(5 + uintFrameDataLen) = CRCL
                    bytSendBuf(6 + uintFrameDataLen) = CRCH
                End If

                If USB_Com Then
                    If USB_HID.WriteReport(bytSendBuf) = 0 Then
                        GoTo ERR_ReadData
                    End If
                End If

                If FunNum = 9 Then '写开始地址5D
                    ' The reply buffer is sized like the request, so the CRC check below reads the
                    ' last two bytes of a request-length reply.
                    ReDim bytSendBuf(7)
                ElseIf FunNum = 10 Then '写开始地址5E
                    ReDim bytSendBuf(6 + uintFrameDataLen)
                End If

                ' Same 2-second receive wait as in ReadWriteData.
                Tmr_Rxd_Flag = False
                Tmr_Rxd.Interval = 2000
                Tmr_Rxd.Enabled = True
                Do
                    If USB_HID.ReadReport(bytSendBuf) = True Then
                        Exit Do
                    End If
                    If Tmr_Rxd_Flag Then Exit Do
                    System.Windows.Forms.Application.DoEvents()
                Loop
                Tmr_Rxd.Enabled = False

                CRCH = &HFF
                CRCL = &HFF
                For i = 0 To bytSendBuf.Length - 3
                    Calc_CRC(bytSendBuf(i))
                    System.Windows.Forms.Application.DoEvents()
                Next
                If bytSendBuf(bytSendBuf.Length - 2) = CRCL And bytSendBuf(bytSendBuf.Length - 1) = CRCH Then
                    blnEchoData = True
                End If

                If blnEchoData Then Exit Do

                GetDelyTimes -= 1 '数据有误,重传
                If GetDelyTimes <= 0 Then GoTo ERR_ReadData
            Loop
            ' The offset moves by 52 bytes per accepted frame. The same offset drives both the
            ' header field and the position in the hex string.
            If DataLeng > bytGoonReadByteNum Then
                '数据包长度超出限制,分帧接收
                uintDataNumOffset += bytGoonReadByteNum
                DataLeng -= bytGoonReadByteNum
            Else
                Exit Do '数据包长度未超出限制
            End If
        Loop
' Reached on success, on the final failed exchange and on any runtime error. ComData_Err is set to
' the opposite of the result.
ERR_ReadData:
        If blnEchoData = False Then
            ComData_Err = True
            ComData_Err = True
        Else
            ComData_Err = False
            ComData_Err = False
        End If
        Com_Hold = False
        Return blnEchoData
    End Function
    ''' <summary>
    ''' One-shot receive timeout shared by both transfer functions. They set the interval and enable
    ''' it before waiting; the Elapsed handler sets Tmr_Rxd_Flag and disables the timer.
    ''' </summary>
    Public WithEvents Tmr_Rxd As New System.Timers.Timer
    Public Sub Tmr_Rxd_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tmr_Rxd.Elapsed
        Tmr_Rxd_Flag = True
        Tmr_Rxd.Enabled = False
    End Sub
    ''' <summary>
    ''' Picks the text for an info_Text key from the Chinese, Traditional Chinese or English table.
    ''' Any other language setting falls through to English.
    ''' </summary>
    Public Function Info(ByVal inftxt As ParaSet_X400.info_Text) As String
        If Language = _Language.Chinese Then
            Return ParaSet_X400.info_Text_C(inftxt)
        ElseIf Language = _Language.TraditionalChinese Then
            Return ParaSet_X400.info_Text_TW(inftxt)
        Else
            Return ParaSet_X400.info_Text_E(inftxt)
        End If
    End Function

    ''' <summary>
    ''' Formats Sec times multiple as a duration, leaving out zero minutes or seconds below one day.
    ''' For example, 45 gives "45s", 125 gives "2min 5s", 3600 gives "1h " and 3725 gives "1h 2min
    ''' 5s". From one day up every unit is shown, so 90061 gives "1d 1h 1min 1s". A fractional
    ''' product keeps its fraction in the seconds part, so Sec 5 with multiple 0.1 gives "0.5s".
    ''' </summary>
    Public Function DisTime(ByVal Sec As UInt32, Optional ByVal multiple As Decimal = 1) As String
        Dim dblTime As Decimal
        Dim strTime As String
        dblTime = multiple * Sec
        If dblTime < 60 Then
            strTime = dblTime & "s"
        ElseIf dblTime < 3600 Then
            If dblTime Mod 60 = 0 Then
                strTime = CLng(Int(dblTime)) \ 60 & "min "
            Else
                strTime = CLng(Int(dblTime)) \ 60 & "min " & CStr(dblTime Mod 60) & "s"
            End If
        ElseIf dblTime < 86400 Then
            If (CLng(Int(dblTime Mod 3600)) \ 60) = 0 Then
                If ((dblTime Mod 3600) Mod 60) = 0 Then
                    strTime = CLng(Int(dblTime)) \ 3600 & "h "
                Else
                    strTime = CLng(Int(dblTime)) \ 3600 & "h " & CStr((dblTime Mod 3600) Mod 60) & "s"
                End If
            Else
                If ((dblTime Mod 3600) Mod 60) = 0 Then
                    strTime = CLng(Int(dblTime)) \ 3600 & "h " & (CLng(Int(dblTime Mod 3600)) \ 60) & "min "
                Else
                    strTime = CLng(Int(dblTime)) \ 3600 & "h " & (CLng(Int(dblTime Mod 3600)) \ 60) & "min " & CStr((dblTime Mod 3600) Mod 60) & "s"
                End If
            End If
        Else
            strTime = CLng(Int(dblTime)) \ 86400 & "d " & CLng(Int(dblTime Mod 86400)) \ 3600 & "h " & (CLng(Int((dblTime Mod 86400) Mod 3600)) \ 60) & "min " & CStr(((dblTime Mod 86400) Mod 3600) Mod 60) & "s"
        End If
        Return strTime
    End Function
    ''' <summary>
    ''' Maps a state code depending on whether the option is being selected. Selecting turns 0 into
    ''' 2, 3 into 5 and 6 into 4. Clearing turns 1 or 2 into 0, 4 into 6 and 5 into 3. Any other
    ''' value passes through unchanged. With no declared type, the result comes back as Object.
    ''' </summary>
    Public Function SetStartValue(ByVal num As UInt16, ByVal selected As Boolean)
        If selected Then
            Select Case num
                Case 0
                    Return 2
                Case 3
                    Return 5
                Case 6
                    Return 4
                Case Else
                    Return num
            End Select
        Else
            Select Case num
                Case 1
                    Return 0
                Case 2
                    Return 0
                Case 4
                    Return 6
                Case 5
                    Return 3
                Case Else
                    Return num
            End Select
        End If
    End Function
    ''' <summary>
    ''' Reads the short event log. Registers 10000 and 10001 give the record count and a head
    ''' position. Then 4 registers per record, starting at 10002, are decoded into EventRecord.
    ''' Returns True for an empty log, and False if either read fails or an exception occurs.
    ''' </summary>
    Public Function ReadEventlog() As Boolean '读历史记录
        Try
            Dim Temp As String
            Dim EventType As Byte
            Dim i As Short
            Dim k As Short
            Dim dataTailPosition As Short = 0
            ProgressBar.Value = 40
            If Not ReadWriteData(ModAddr, 3, 10000, 2) Then Return False
            ProgressBar.Value = 60
            dataTailPosition = InData(0)
            Dim headLogPosition As Short = InData(1)
            If dataTailPosition = 0 Then
                ReDim EventRecord(-1)
                Return True
            End If
            ReDim EventRecord(dataTailPosition - 1)
            ' With 4 registers per record, 99 records are 396 registers, which ReadWriteData reads
            ' in frames of 93, 93, 93, 93 and 24.
            If Not ReadWriteData(ModAddr, 3, 10002, 4 * dataTailPosition) Then Return False
            ProgressBar.Value = 85
            k = 0
            For i = 0 To dataTailPosition * 4 - 1 Step 4
                ' The high byte of the first word is the event type, and the low byte indexes the
                ' message tables. Shutdown codes are shifted down by one before the lookup.
                EventType = CByte(InData(i) >> 8)
                Select Case EventType
                    Case 0
                        EventRecord(k).EventType = Info(ParaSet_X400.info_Text.开停机事件)
                        Temp = GetLanString(InData(i) Mod 256, ParaSet_X400.StartEvent_C, ParaSet_X400.StartEvent_TW, ParaSet_X400.StartEvent_E)
                    Case 1
                        EventRecord(k).EventType = Info(ParaSet_X400.info_Text.停机报警事件)
                        Temp = GetLanString(InData(i) Mod 256 - 1, ParaSet_X400.EventShutDown_C, ParaSet_X400.EventShutDown_TW, ParaSet_X400.EventShutDown_E)
                    Case Else
                        EventRecord(k).EventType = " "
                        Temp = " "
                End Select
                ' An empty lookup stops decoding and leaves the rest of EventRecord at its default
                ' values.
                If Len(Temp) = 0 Then Exit For
                EventRecord(k).EventItem = Temp
                ' The other three words hold year and month, day and hour, and minute and second
                ' as high/low byte pairs. The year is written as "20" followed by its two digits.
                EventRecord(k).EventDate = "20" & Right(Format(InData(i + 1) >> 8, "00"), 2) & "-" & _
                    Right(Format(InData(i + 1) Mod 256, "00"), 2) & "-" & _
                    Right(Format(InData(i + 2) >> 8, "00"), 2)
                EventRecord(k).EventTime = Format(InData(i + 2) Mod 256, "00") & ":" & _
                    Format(InData(i + 3) >> 8, "00") & ":" & _
                    Format(InData(i + 3) Mod 256, "00")
                k = k + 1
            Next
            ProgressBar.Value = 95
            ' Below 99 records the whole array is reversed. Otherwise, with a nonzero head
            ' position, the records before it and the records from it to the end are reversed in
            ' place as two separate blocks.
            If dataTailPosition < 99 Then
                Array.Reverse(EventRecord)
            Else
                If headLogPosition = 0 Then
                    Array.Reverse(EventRecord)
                Else
                    Array.Reverse(EventRecord, 0, headLogPosition)
                    Array.Reverse(EventRecord, headLogPosition, dataTailPosition - headLogPosition)
                End If
            End If
            Return True
        Catch ex As Exception
            Return False
        Finally
            RaiseEvent ReadOverEvent()
        End Try
    End Function
    ''' <summary>
    ''' Same flow as ReadEventlog, but with 21 registers per record and a 50-record threshold for
    ''' the reordering. For shutdown events, words 4 to 20 are also copied into the record's
    ''' measurement fields.
    ''' </summary>
    Public Function ReadMoreEventlog() As Boolean '读历史记录
        Try
            Dim Temp As String
            Dim EventType As Byte
            Dim i As Short
            Dim k As Short
            Dim dataTailPosition As Short = 0
            ProgressBar.Value = 40
            If Not ReadWriteData(ModAddr, 3, 10000, 2) Then Return False
            ProgressBar.Value = 60
            dataTailPosition = InData(0)
            Dim headLogPosition As Short = InData(1)
            If dataTailPosition = 0 Then
                ReDim EventRecord(-1)
                Return True
            End If
            ReDim EventRecord(dataTailPosition - 1)
            ' With 21 registers per record, 50 records are 1050 registers, read as eleven frames
            ' of 93 and a last frame of 27.
            If Not ReadWriteData(ModAddr, 3, 10002, 21 * dataTailPosition) Then Return False
            ProgressBar.Value = 85
            k = 0
            For i = 0 To dataTailPosition * 21 - 1 Step 21
                EventType = CByte(InData(i) >> 8)
                Select Case EventType
                    Case 0
                        EventRecord(k).EventType = Info(ParaSet_X400.info_Text.开停机事件)
                        Temp = GetLanString(InData(i) Mod 256, ParaSet_X400.StartEvent_C, ParaSet_X400.StartEvent_TW, ParaSet_X400.StartEvent_E)
                    Case 1
                        EventRecord(k).EventType = Info(ParaSet_X400.info_Text.停机报警事件)
                        Temp = GetLanString(InData(i) Mod 256 - 1, ParaSet_X400.EventShutDown_C, ParaSet_X400.EventShutDown_TW, ParaSet_X400.EventShutDown_E)
                        ' Words 4 to 14 are stored raw, except the two frequency words, which are
                        ' tenths shown with one decimal (501 gives "50.1"). Words 15 to 19 go
                        ' through GetMonitorValue, and word 20 goes through Cint16.
                        EventRecord(k).市电UAB = InData(i + 4)
                        EventRecord(k).市电UBC = InData(i + 5)
                        EventRecord(k).市电UCA = InData(i + 6)
                        EventRecord(k).市电频率 = Format(InData(i + 7) / 10, "0.0")
                        EventRecord(k).发电UAB = InData(i + 8)
                        EventRecord(k).发电UBC = InData(i + 9)
                        EventRecord(k).发电UCA = InData(i + 10)
                        EventRecord(k).发电频率 = Format(InData(i + 11) / 10, "0.0")
                        EventRecord(k).A相电流 = InData(i + 12)
                        EventRecord(k).B相电流 = InData(i + 13)
                        EventRecord(k).C相电流 = InData(i + 14)
                        EventRecord(k).水温温度值 = GetMonitorValue(InData(i + 15), -1)
                        EventRecord(k).油压值 = GetMonitorValue(InData(i + 16), -1)
                        EventRecord(k).液位值 = GetMonitorValue(InData(i + 17), -1)
                        EventRecord(k).转速 = GetMonitorValue(InData(i + 18), -1)
                        EventRecord(k).电池电压 = GetMonitorValue(InData(i + 19), 1)
                        EventRecord(k).有功功率 = Cint16(InData(i + 20))
                    Case Else
                        EventRecord(k).EventType = " "
                        Temp = " "
                End Select

                If Len(Temp) = 0 Then Exit For
                EventRecord(k).EventItem = Temp
                EventRecord(k).EventDate = "20" & Right(Format(InData(i + 1) >> 8, "00"), 2) & "-" & _
                    Right(Format(InData(i + 1) Mod 256, "00"), 2) & "-" & _
                    Right(Format(InData(i + 2) >> 8, "00"), 2)
                EventRecord(k).EventTime = Format(InData(i + 2) Mod 256, "00") & ":" & _
                    Format(InData(i + 3) >> 8, "00") & ":" & _
                    Format(InData(i + 3) Mod 256, "00")
                k = k + 1
            Next
            ProgressBar.Value = 95
            If dataTailPosition < 50 Then
                Array.Reverse(EventRecord)
            Else
                If headLogPosition = 0 Then
                    Array.Reverse(EventRecord)
                Else
                    Array.Reverse(EventRecord, 0, headLogPosition)
                    Array.Reverse(EventRecord, headLogPosition, dataTailPosition - headLogPosition)
                End If
            End If
            Return True
        Catch ex As Exception
            Return False
        Finally
            RaiseEvent ReadOverEvent()
        End Try
    End Function
    ''' <summary>
    ''' Clears the log by writing with function 6 to registers 10000 and 10001, the two counters
    ''' ReadEventlog reads first. The value written is the DataLeng argument, 0, carried in the
    ''' count field of the frame. Clear_Event is raised only when both writes succeed.
    ''' </summary>
    Public Function ClearEvent() As Boolean '清除历史记录
        If Not ReadWriteData(0, 6, 10000, 0) Then Return False
        If Not ReadWriteData(0, 6, 10001, 0) Then Return False
        RaiseEvent Clear_Event()
        Return True
    End Function
    ''' <summary>
    ''' Returns 0 if the password register (configuration base + 73) cannot be read. Returns 1 if it
    ''' matches InputPassword or the InPW dialog is confirmed, and 2 if the dialog is cancelled. On
    ''' confirmation the device password is stored in InputPassword, so later calls skip the dialog.
    ''' </summary>
    Public Function ReadModulePassword() As ReadPWResult
        If Not ReadWriteData(ModAddr, 3, Mod_Enum_X400.Addr_Config_1000 + 73, 1) Then Return 0
        ModPassword = InData(0)
        If ModPassword <> InputPassword Then
            Dim tmpForm As New InPW
            tmpForm.ModPassword = ModPassword
            If tmpForm.ShowDialog() = Windows.Forms.DialogResult.OK Then
                InputPassword = ModPassword
                Return 1
            Else
                Return 2
            End If
        Else
            Return 1
        End If
    End Function
    ''' <summary>
    ''' Uploads PicData through ReadWritePic in four steps that must succeed in order: function 9
    ''' with counts 0 and 1, the whole payload with function 10, then function 9 with count 2. Any
    ''' failing step stops the sequence and returns False.
    ''' </summary>
    Public Function WritePicture() As Boolean
        ProgressBar.Value = 0

        If Not ReadWritePic(0, 9, 0, 0, "0") Then Return False
        If Not ReadWritePic(0, 9, 0, 1, "0") Then Return False
        Dim strSendHex As String = ""
        ' Flattens PicData row by row into two hex digits per element, e.g. 5 becomes "05" and 171
        ' becomes "AB". The byte count sent is half the string length.
        For i = 0 To PicData.GetLength(0) - 1
            For j = 0 To PicData.GetLength(1) - 1
                strSendHex = strSendHex + Microsoft.VisualBasic.Right("0" & Hex(PicData(i, j)), 2)
            Next
        Next
        If Not ReadWritePic(0, 10, 0, Len(strSendHex) / 2, strSendHex) Then Return False
        ProgressBar.Value = 90

        If Not ReadWritePic(0, 9, 0, 2, "0") Then Return False
        ProgressBar.Value = 100
        Return True
    End Function
    ''' <summary>
    ''' Shows the LED亮 resource when BitByteN(Bit, N) is true, and Green_Ulight otherwise.
    ''' </summary>
    Public Sub SetOutputPic(ByVal Bit As Byte, ByVal N As Byte, ByVal Pbox As PictureBox)
        If BitByteN(Bit, N) Then
            Pbox.Image = My.Resources.LED亮
        Else
            Pbox.Image = My.Resources.Green_Ulight
        End If
    End Sub

    ''' <summary>
    ''' Widens the drop-down list to the widest item's measured text, plus a scroll-bar width when
    ''' there are more items than MaxDropDownItems. It never makes the list narrower than it was.
    ''' </summary>
    Public Sub SetCombobox_DroplistWidth(ByVal Com As System.Windows.Forms.ComboBox)
        Dim ComoldW As Short '原combobox下拉宽度
        Dim ComW As Short '新的combobox下拉宽度
        Dim ComFont As System.Drawing.Font
        Dim comGraph As System.Drawing.Graphics
        Dim vertScrollBarWidth As Integer

        ComoldW = Com.DropDownWidth
        ComW = 0
        ComFont = Com.Font
        comGraph = Com.CreateGraphics()

        vertScrollBarWidth = IIf(Com.Items.Count > Com.MaxDropDownItems, SystemInformation.VerticalScrollBarWidth, 0)

        Try
            ' Items are cast to String, so a non-string item throws. The Catch keeps the widest
            ' width found up to that point, and the Graphics object is released in Finally either
            ' way.
            For Each tempStr As String In Com.Items
                If Not tempStr Is Nothing Then
                    ComW = comGraph.MeasureString(tempStr.ToString().Trim(), ComFont).Width + vertScrollBarWidth
                    If ComoldW < ComW Then ComoldW = ComW
                End If
            Next
            Com.DropDownWidth = ComoldW
        Catch e As Exception
            Com.DropDownWidth = ComoldW
        Finally
            comGraph.Dispose()
        End Try
    End Sub
End Module
