' Exchanges CRC-checked request and reply frames with a controller over either a USB HID link or a
' serial port, and builds event-log, password, clearing and picture-upload operations on top of
' that. ReadWriteData and ReadWritePic build each frame, send it, then poll for the reply until it
' arrives or Tmr_Rxd fires after 2000 ms, retrying a failed check. Replies land in shared arrays
' such as InData, RealTimeByteData and RealTimeByte1, which the higher-level functions then
' decode. Com_Hold is true while an exchange runs, and ComData_Err records its outcome.
' ReadOverEvent and Clear_Event tell listeners when a log read or a clear has ended, and the
' remaining helpers format durations, pick localized text and set switch or LED images.
Imports CommonPrj.Common
Imports CommonPrj.SharedFun
Imports System.IO.Ports
Imports System.Threading
Imports System.Timers


Module Common_X600

    ''' <summary>
    ''' Raised in the Finally block of both event-log readers, so it fires after success, after an
    ''' early Return False and after a caught exception.
    ''' </summary>
    Public Event ReadOverEvent()
    ''' <summary>
    ''' Raised only after both clearing writes in ClearEvent have succeeded.
    ''' </summary>
    Public Event Clear_Event()

    ''' <summary>
    ''' Shared receive timeout for both exchange functions. Each one sets Tmr_Rxd_Flag to False and
    ''' enables the timer at 2000 ms before polling. The Elapsed handler only sets the flag, and the
    ''' polling loops read it.
    ''' </summary>
    Public WithEvents Tmr_Rxd As New Timers.Timer

    ''' <summary>
    ''' Sends one request per chunk and returns True once every chunk's reply passes the CRC check.
    ''' If ByteNum is 0, the expected reply length is derived from FunNum and the count; a caller
    ''' can pass ByteNum to fix it instead. Reads with function 3 or 4 are split into chunks of at
    ''' most 93 registers, for example DataLeng 200 gives chunks of 93, 93 and 14 starting at
    ''' StartAddr, StartAddr+93 and StartAddr+186.
    ''' </summary>
    Public Function ReadWriteData(ByVal Addr As Byte, ByVal FunNum As Byte, ByVal StartAddr As UShort, ByVal DataLeng As UShort, _
                                  Optional ByVal ByteNum As UShort = 0) As Boolean
        Dim Com_Data() As Byte, NumGet, i, MaxSend, DataLeng_Start, SendLeng, start_address As UShort, result As Boolean
        ' Di counts the remaining attempts for the whole call, not per chunk, so three bad replies
        ' in total end the call even when they fall in different chunks.
        Dim Di As Short = 3

        ' AddOffset is the index in the reply where the payload starts.
        Dim AddOffset As Byte = 3
        NumGet = 0
        On Error GoTo Errs

        ' Com_Hold stays True for the whole exchange and is cleared on both return paths.
        Com_Hold = True
        '上位机对下位机发送读命令，系统资源偏移地址从零计数, 但显示值为系统资源地址从一计数。
        '如, 转速，系统资源偏移地址为0 , 但显示值为1。

        While Di > 0
            '----------------判断是不是USB通信，且是判断写操作
start:      If USB_Com = True Then
                ' In USB mode the address byte is replaced by the rolling code YzCode, which runs
                ' 1 to 255 and wraps (255 becomes 0, then 1). It advances once per chunk, so a
                ' retried chunk reuses the same code.
                MaxSend = 93

                If YzCode = 255 Then YzCode = 0
                YzCode = YzCode + 1
                Addr = YzCode   '--------产生新验证码
            Else
                MaxSend = 93   ''------一次最多读50个，占用100个字节，所以规定一次最大就读50个      
            End If
            ' Only functions 3 and 4 are split: at most 93 registers per frame, and NumGet shifts
            ' both the start address and the InData index for the next chunk.
            If DataLeng > MaxSend And (FunNum = 3 Or FunNum = 4) Then
                SendLeng = MaxSend
            Else
                SendLeng = DataLeng
            End If

            While True
                Result = False

                ' An outside Com_Err aborts before sending; result is False, so Errs sets
                ' ComData_Err.
                If Com_Err Then GoTo Errs

                ' ByteNum is computed once per chunk. The chunk step resets it to 0 so the next
                ' chunk recomputes it for its own count.
                If ByteNum = 0 Then
                    If FunNum = 1 Then   '读离散输入寄存器             
                        ' Function 1 replies carry one byte per 8 bits plus 5 framing bytes
                        ' (address, function, byte count and two CRC bytes). For example SendLeng
                        ' 20 gives 20\8=2 plus 1 for the remainder, which is 3 data bytes and
                        ' ByteNum 8. The 6 and 7 set by the first two branches are the same values
                        ' the formula gives.
                        If SendLeng <= 8 Then
                            ByteNum = 6
                        Else
                            If SendLeng > 8 And SendLeng <= 16 Then
                                ByteNum = 7
                            Else
                                ByteNum = SendLeng \ 8 + IIf(SendLeng Mod 8 <> 0, 1, 0) + 5
                            End If
                        End If
                        DataLeng_Start = ByteNum - 5
                        AddOffset = 3
                    ElseIf FunNum = 3 Or FunNum = 4 Then   '读浮点寄存器
                        ' Two bytes per register plus 5 framing bytes: for example 10 registers
                        ' expect a 25-byte reply with 20 data bytes.
                        ByteNum = SendLeng * 2 + 5 ' 收发字节之差是5
                        DataLeng_Start = ByteNum - 5
                        AddOffset = 3
                    ElseIf FunNum = 5 Then      '强制一个位

                        ' Functions 5 and 6 expect an 8-byte reply. DataLeng_Start 2 with offset 4
                        ' takes the two value bytes that follow the address, function and two
                        ' address bytes.
                        ByteNum = 8
                        DataLeng_Start = ByteNum - 6
                        AddOffset = 4
                    ElseIf FunNum = 6 Then      '强制一个字
                        ByteNum = 8
                        DataLeng_Start = ByteNum - 6
                        AddOffset = 4
                    End If
                Else
                    ' When the caller supplies ByteNum, function 12 replies are read as 4 framing
                    ' bytes with the payload at offset 2, and any other function as 5 framing
                    ' bytes with the payload at offset 3.
                    If FunNum = 12 Then
                        DataLeng_Start = ByteNum - 4
                        AddOffset = 2
                    Else
                        DataLeng_Start = ByteNum - 5
                        AddOffset = 3
                    End If
                End If

                ' Builds the frame: Addr, FunNum, start address high/low (moved on by NumGet for
                ' later chunks), count high/low, then a CRC. The CRC is seeded 255/255, runs over
                ' the first six bytes and is appended low byte first. For functions 5 and 6 the
                ' count field carries the value being written.
                ReDim Com_Data(7)
                Com_Data(0) = Addr
                Com_Data(1) = FunNum
                Com_Data(2) = CType(StartAddr + NumGet, UShort) >> 8
                Com_Data(3) = CType(StartAddr + NumGet, UShort) And 255
                Com_Data(4) = SendLeng >> 8              '-传递长度        
                Com_Data(5) = SendLeng And 255
                CRCH = 255 : CRCL = 255
                For i = 0 To 5
                    Calc_CRC(Com_Data(i))
                Next i
                Com_Data(6) = CRCL : Com_Data(7) = CRCH

                If USB_Com = True Then
                    ' A WriteReport result of 0 counts as a failed send. The frame is sent once
                    ' more after 5 ms, and a second 0 ends the call as failed.
                    If USB_HID.WriteReport(Com_Data) = 0 Then
                        Thread.Sleep(5) '------等待5ms再发送 ，
                        If USB_HID.WriteReport(Com_Data) = 0 Then GoTo Errs    '------有时候需要发送两遍
                    End If
                Else
                    ' Both buffers are discarded before writing so that leftover bytes from an
                    ' earlier exchange are not counted toward ByteNum below.
                    Com.WriteTimeout = 1000
                    Com.ReadTimeout = 2000
                    Com.DiscardOutBuffer()
                    Com.DiscardInBuffer()
                    Com.Write(Com_Data, 0, 8)
                End If

                ' ByteNum can only still be 0 here when FunNum is none of 1, 3, 4, 5 or 6 and the
                ' caller gave no length. The frame is then sent and False is returned without
                ' waiting for a reply and without touching ComData_Err.
                If ByteNum = 0 Then
                    Com_Hold = False
                    Return result
                End If


                ReDim Com_Data(ByteNum - 1)
                ' The flag is cleared before the timer starts, so a True left over from an earlier
                ' timeout cannot end this wait at once.
                Tmr_Rxd_Flag = False : Tmr_Rxd.Interval = 2000
                Tmr_Rxd.Enabled = True
                If USB_Com Then
                    ' In USB mode the first successful ReadReport ends the wait;
                    ' Application.DoEvents keeps the UI running while the loop polls.
                    While Tmr_Rxd_Flag = False
                        If USB_HID.ReadReport(Com_Data) Then Exit While
                        Application.DoEvents()
                    End While
                    '本处两个不能颠倒，否则，在低波特率下，可能出现找不到数据头的现象。
                    '因为低波特率时，数据已经在“发送”变量之前就已读到缓冲区，而此时，
                    '发送变量还是缺省的 0，因而找不到想要的数据头。
                    '-----------------------------USB通信，数据头一定是数据开头----------
                    Tmr_Rxd.Enabled = False
                Else  '---------------------------串口通信，数据头有可能不是数据开头， 
                    ' The serial loop waits until exactly ByteNum bytes are buffered or the timer
                    ' fires. If the count never matches, nothing is read and the check below runs
                    ' over the freshly cleared buffer.
                    While Com.BytesToRead <> ByteNum
                        Application.DoEvents()
                        If Tmr_Rxd_Flag Then Exit While
                    End While
                    Tmr_Rxd.Enabled = False
                    If Com.BytesToRead = ByteNum Then
                        Call Com.Read(Com_Data, 0, ByteNum)
                    End If
                End If

                ' Recomputes the CRC over everything except the last two bytes and compares it
                ' with those two bytes, low byte first.
                CRCH = 255 : CRCL = 255
                For i = 0 To ByteNum - 3    ' --------判断从地址到有效数据的累积验证
                    Calc_CRC(Com_Data(i))
                    Application.DoEvents()
                Next i
                ' Grows InData while keeping earlier chunks, so that it holds DataLeng_Start/2
                ' words from NumGet on. For example, a second chunk of 93 registers has NumGet 93
                ' and DataLeng_Start 186, which gives an upper bound of 185.
                ReDim Preserve InData(CInt(DataLeng_Start / 2 - 1 + NumGet))
                If (Com_Data(ByteNum - 2) = CRCL And Com_Data(ByteNum - 1) = CRCH) Then
                    If FunNum = 1 Then  '读离散输入状态
                        ' Bit-status bytes are copied raw: into RealTimeByte1 when StartAddr is
                        ' 88, otherwise into RealTimeByteData.
                        If StartAddr = 88 Then
                            For i = 0 To DataLeng_Start - 1
                                RealTimeByte1(i) = Com_Data(CType(i + AddOffset, UShort))
                            Next i
                        Else
                            For i = 0 To DataLeng_Start - 1
                                RealTimeByteData(i) = Com_Data(CType(i + AddOffset, UShort))        'U1-U2
                            Next i
                        End If
                    Else
                        ' Each byte pair is joined big-endian into one InData word, for example
                        ' bytes 1 and 2 give 258. For functions 5 and 6 this stores the echoed
                        ' value in InData(0).
                        For i = 0 To DataLeng_Start - 1 Step 2
                            InData(i / 2 + NumGet) = Com_Data(CType(i + AddOffset, UShort))
                            InData(i / 2 + NumGet) = (InData(i / 2 + NumGet) << 8) + Com_Data(CType(i + AddOffset, UShort) + 1)
                        Next i
                    End If
                    result = True
                End If
                If result Then
                    Exit While
                Else
                    ' A failed check resends the same chunk from the top of the inner loop. The
                    ' third failure of the call jumps to Errs.
                    Di -= 1
                    If Di <= 0 Then GoTo Errs
                End If
            End While

            ' Moves to the next chunk only for functions other than 1, 5 and 6. NumGet shifts both
            ' the start address and the InData index, and ByteNum is reset to be recomputed.
            If DataLeng > MaxSend Then
                If FunNum <> 1 Then
                    If FunNum <> 5 Then
                        If FunNum <> 6 Then
                            NumGet += MaxSend
                            DataLeng -= MaxSend
                            ByteNum = 0
                        Else
                            Exit While
                        End If
                    Else
                        Exit While
                    End If
                Else
                    Exit While
                End If
            Else
                Exit While
            End If
        End While
' Errs is reached by falling through after success, by GoTo, or by any runtime error through On
' Error. ComData_Err is set to the opposite of result.
Errs:
        If result = False Then
            ComData_Err = True
        Else
            ComData_Err = False
        End If
        Com_Hold = False
        Return result
    End Function

    ''' <summary>
    ''' Sends function 9 control frames or function 10 data frames and waits for a reply on the USB
    ''' HID link, succeeding on a matching CRC. Here ByteNum is a hex string in which each pair of
    ''' characters becomes one data byte, and DataLeng counts bytes. Data longer than 52 bytes is
    ''' sent in 52-byte chunks, for example 120 bytes go as 52, 52 and 16.
    ''' </summary>
    Public Function ReadWritePic(ByVal Addr As Byte, ByVal FunNum As Byte, ByVal StartAddr As ULong, ByVal DataLeng As Integer, _
                               Optional ByVal ByteNum As String = "0") As Boolean   '传固定长度
        Dim Com_Data() As Byte = {0}, DataLeng_Start, SendLeng, start_address, MaxSend, NumGet, i As UShort, result As Boolean
        ' As in ReadWriteData, three failed replies across all chunks end the call.
        Dim Di As Byte = 3
        Dim AddOffset As Byte = 3
        start_address = 0 : NumGet = 0
        Dim DataLeng_Save As Integer = DataLeng
        '上位机对下位机发送读命令，系统资源偏移地址从零计数, 但显示值为系统资源地址从一计数。
        '如, 转速，系统资源偏移地址为0 , 但显示值为1。
        On Error GoTo Errs
        Com_Hold = True
        While Di > 0
            ' While ComCmd.WritePicture is set, each chunk adds 4 to the progress bar, or resets
            ' it to 2 once the value is 97 or more.
            If ComCmd.WritePicture Then
                If ProgressBar.Value < 97 Then ProgressBar.Value += 4 Else ProgressBar.Value = 2
            End If
            ' Here the address is always replaced by the rolling YzCode, whatever USB_Com holds.
            If YzCode = 255 Then YzCode = 0   '----------判断是不是USB通信，且是判断写操作
            YzCode = YzCode + 1
            Addr = YzCode   '--------产生新验证码
            MaxSend = 52
            If DataLeng > MaxSend Then
                SendLeng = MaxSend
            Else
                SendLeng = DataLeng
            End If
            While True

                result = False
                If Com_Err Then GoTo Errs
                ' A function 9 frame uses the same 8-byte layout as ReadWriteData. WritePicture
                ' passes StartAddr 0 and a DataLeng of 0, 1 or 2, so the count field carries that
                ' command value.
                If FunNum = 9 Then
                    ReDim Com_Data(7)
                    Com_Data(0) = Addr
                    Com_Data(1) = FunNum
                    Com_Data(2) = (StartAddr + NumGet) >> 8
                    Com_Data(3) = (StartAddr + NumGet) And 255
                    Com_Data(4) = SendLeng >> 8              '-传递长度        
                    Com_Data(5) = SendLeng And 255
                    CRCH = 255 : CRCL = 255
                    For i = 0 To 5
                        Calc_CRC(Com_Data(i))
                    Next
                    Com_Data(6) = CRCL : Com_Data(7) = CRCH
                ElseIf FunNum = 10 Then
                    ' A function 10 frame holds Addr, FunNum, NumGet as a byte offset high/low, a
                    ' one-byte length, SendLeng data bytes and then the CRC, 7+SendLeng bytes in
                    ' total. Data is parsed from character 2*NumGet, so the chunk at NumGet 52
                    ' reads characters 104 to 207.
                    ReDim Com_Data(6 + SendLeng)
                    Com_Data(0) = Addr : Com_Data(1) = FunNum
                    Com_Data(2) = NumGet >> 8 : Com_Data(3) = NumGet And 255
                    Com_Data(4) = SendLeng    '--------长度
                    ' With SendLeng 0 there is no data slot, so the byte parsed into index 5 is
                    ' then overwritten by the CRC low byte.
                    If SendLeng = 0 Then
                        Com_Data(5) = CByte("&h" & ByteNum.Substring(2 * NumGet, 2))
                    ElseIf SendLeng >= 1 Then
                        For i = 0 To SendLeng - 1
                            Com_Data(5 + i) = CByte("&h" & ByteNum.Substring(2 * i + NumGet * 2, 2))
                        Next
                    End If
                    CRCH = 255 : CRCL = 255
                    ' The CRC covers the header and the data, indices 0 to 4+SendLeng.
                    For i = 0 To 6 + SendLeng - 2
                        Calc_CRC(Com_Data(i))
                    Next
                    Com_Data(5 + SendLeng) = CRCL
                    Com_Data(6 + SendLeng) = CRCH
                End If
                ' The frame is written only when USB_Com is set, but the wait below always reads
                ' from USB_HID.
                If USB_Com Then
                    If USB_HID.WriteReport(Com_Data) = 0 Then
                        GoTo Errs
                    End If
                End If
                ' The reply buffer is cleared at the request's size, and the CRC check takes the
                ' positions of the last two bytes from that size.
                If FunNum = 9 Then
                    ReDim Com_Data(7)
                ElseIf FunNum = 10 Then
                    ReDim Com_Data(6 + SendLeng)
                End If
                Tmr_Rxd_Flag = False : Tmr_Rxd.Interval = 2000
                Tmr_Rxd.Enabled = True
                While Tmr_Rxd_Flag = False
                    If USB_HID.ReadReport(Com_Data) Then Exit While ' 返回08 ，带写成功的应答, DataLeng>0表示收到应答了
                    If Tmr_Rxd_Flag = True Then Exit While
                    Application.DoEvents()
                End While
                Tmr_Rxd.Enabled = False
                CRCH = 255 : CRCL = 255
                For i = 0 To Com_Data.Length - 3     ' --------判断从地址到有效数据的累积验证
                    Calc_CRC(Com_Data(i))
                    Application.DoEvents()
                Next i
                ' Success requires only a matching CRC; no other field of the reply is compared.
                If (Com_Data(Com_Data.Length - 2) = CRCL And Com_Data(Com_Data.Length - 1) = CRCH) Then
                    result = True
                End If
                If result = True Then
                    Exit While
                Else
                    Di = Di - 1
                    If Di < 1 Then GoTo Errs
                End If
            End While
            ' The next chunk starts 52 bytes further on in both the string and the frame's offset
            ' field.
            If DataLeng > MaxSend Then
                NumGet += MaxSend
                DataLeng -= MaxSend
            Else
                Exit While
            End If
        End While
Errs:
        If result = False Then
            ComData_Err = True : ComData_Err = True
        Else
            ComData_Err = False : ComData_Err = False
        End If
        Com_Hold = False
        Return result
    End Function


    ''' <summary>
    ''' Stops the timer, so it fires once per wait, and raises the flag that both polling loops
    ''' test.
    ''' </summary>
    Public Sub Tmr_Rxd_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tmr_Rxd.Elapsed
        Tmr_Rxd_Flag = True
        Tmr_Rxd.Enabled = False
    End Sub
    ''' <summary>
    ''' Returns the entry for inftxt from the Chinese or Taiwan table, or from the English table for
    ''' any other Language value.
    ''' </summary>
    Function Info(ByVal inftxt As info_Text) As String
        If Language = _Language.Chinese Then
            Info = info_Text_C(inftxt)
        ElseIf Language = _Language.Taiwan Then
            Info = info_Text_TW(inftxt)
        Else
            Info = info_Text_E(inftxt)
        End If
    End Function

    ''' <summary>
    ''' Formats Sec × multiple as days, hours, minutes and seconds with unit suffixes. Below one
    ''' day, a zero seconds part is omitted, and so is a zero minutes part once hours are shown. For
    ''' example 125 gives 2 minutes 5 seconds, 3605 gives 1 hour 5 seconds, and 90000 gives 1 day 1
    ''' hour 0 minutes 0 seconds with every part kept. Below 60 a fractional result keeps its
    ''' decimals.
    ''' </summary>
    Function DisTime(ByVal Sec As UInteger, Optional ByVal multiple As Decimal = 1) As String

        Dim Time_Val As Decimal
        Time_Val = multiple * Sec
        If Time_Val < 60 Then
            DisTime = CStr(Time_Val) & "s"
        ElseIf Time_Val < 3600 Then
            If Time_Val Mod 60 = 0 Then
                DisTime = Int(Time_Val) \ 60 & ChrW(109) & ChrW(105) & ChrW(110) & " "
            Else
                DisTime = Int(Time_Val) \ 60 & ChrW(109) & ChrW(105) & ChrW(110) & " " & Time_Val Mod 60 & ChrW(115)
            End If
        ElseIf Time_Val < 86400 Then
            If Int(Time_Val Mod 3600) \ 60 = 0 Then
                If (Time_Val Mod 3600) Mod 60 = 0 Then
                    DisTime = Int(Time_Val) \ 3600 & ChrW(104) & " "
                Else
                    DisTime = Int(Time_Val) \ 3600 & ChrW(104) & " " & (Time_Val Mod 3600) Mod 60 & ChrW(115)
                End If
            Else
                If (Time_Val Mod 3600) Mod 60 = 0 Then
                    DisTime = Int(Time_Val) \ 3600 & ChrW(104) & " " & Int(Time_Val Mod 3600) \ 60 & ChrW(109) & ChrW(105) & ChrW(110) & " "
                Else
                    DisTime = Int(Time_Val) \ 3600 & ChrW(104) & " " & Int(Time_Val Mod 3600) \ 60 & ChrW(109) & ChrW(105) & ChrW(110) & " " & Time_Val Mod 3600 Mod 60 & ChrW(115)
                End If
            End If
        Else
            DisTime = Int(Time_Val) \ 86400 & ChrW(100) & " " & Int(Time_Val Mod 86400) \ 3600 & ChrW(104) & " " & CInt(Int(CDec(Time_Val Mod 86400 Mod 3600)) \ 60) & ChrW(109) & ChrW(105) & ChrW(110) & " " & CStr(Time_Val Mod 86400 Mod 3600 Mod 60) & ChrW(115)
        End If
    End Function
    ''' <summary>
    ''' Maps num one way when selected (0 to 2, 3 to 5, 6 to 4) and back when not selected (1 and 2
    ''' to 0, 4 to 6, 5 to 3). Any other value passes through unchanged.
    ''' </summary>
    Function SetStartValue(ByVal num As UShort, ByVal selected As Boolean)
        If selected Then
            Select Case num
                Case 0
                    Return 2  '延迟发电
                Case 3
                    Return 5  '短路故障跳闸
                Case 6
                    Return 4  '软启动停机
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
                Case 5 : Return 3
                Case Else
                    Return num
            End Select
        End If

    End Function
    '读取事件记录
    Function ReadEventlog() As Boolean
        ' Reads the event count and AddNum from registers 10000 and 10001, then four registers per
        ' event from 10002. In each record, the high byte of the first word is the type and its
        ' low byte picks the text. The date is 20 followed by two-digit fields from the high byte
        ' and low byte of word i+1 and the high byte of word i+2. The time comes from the low byte
        ' of word i+2 and both bytes of word i+3.
        Try
            Dim Event_Byte As Byte
            Dim i, j, EventNum, AddNum As Short
            Dim Code As String

            ProgressBar.Value = 40
            If ReadWriteData(ModAddr, 3, 10000, 2) = False Then Return False '取事件总数

            ProgressBar.Value = 60
            EventNum = CUShort(InData(0)) : AddNum = CUShort(InData(1))

            ' Zero events leave EventRecord as an empty array and still count as success.
            If EventNum = 0 Then
                ReDim EventRecord(-1)
                Return True   '无事件记录
            Else
                ReDim EventRecord(EventNum - 1)
            End If

            ' ReadWriteData chunks large counts, for example 99 events are 396 registers, sent as
            ' four chunks of 93 and one of 24.
            If ReadWriteData(ModAddr, 3, 10002, CUShort(EventNum * 4)) = False Then Return False '取事件记录
            ProgressBar.Value = 85

            j = 0
            For i = 0 To EventNum * 4 - 1 Step 4

                Event_Byte = CUShort(InData(i)) >> 8
                Select Case Event_Byte
                    Case 0  '' 开停机事件
                        EventRecord(j).EventType = Info(info_Text.开停机事件)
                        ' Type 0 uses the low byte as the start-event index and type 1 uses the
                        ' low byte minus 1; any other type stores blanks.
                        Code = GetLanString(CUShort(InData(i) Mod 256), StartEvent_C, StartEvent_TW, StartEvent_E)
                    Case 1 '停机报警
                        EventRecord(j).EventType = Info(info_Text.停机报警事件)
                        Code = GetLanString(CUShort(InData(i) Mod 256 - 1), EventShutDown_C, EventShutDown_TW, EventShutDown_E)
                    Case Else   '其它空事件
                        EventRecord(j).EventType = " " : Code = " "
                End Select
                ' An empty looked-up text stops decoding, and the later records keep their newly
                ' allocated values.
                If Len(Code) = 0 Then Exit For
                EventRecord(j).EventItem = Code
                EventRecord(j).EventDate = "20" & Right(Format(CUShort(InData(i + 1) >> 8), "00"), 2) & "-" & _
                                                  Right(Format((InData(i + 1) Mod 256), "00"), 2) & "-" & _
                                               Right(Format(CUShort(InData(i + 2) >> 8), "00"), 2)
                EventRecord(j).EventTime = Format((InData(i + 2) Mod 256), "00") & ":" & Format(CUShort(InData(i + 3) >> 8), "00") & ":" & _
                                           Format(InData(i + 3) Mod 256, "00")
                j += 1
            Next
            ProgressBar.Value = 95

            ' With fewer than 99 events, or with AddNum 0, the whole array is reversed. Otherwise
            ' the two ranges are reversed separately, for example EventNum 99 with AddNum 10
            ' reverses 0–9 and 10–98 each in place.
            If EventNum < 99 Then
                Array.Reverse(EventRecord)
            Else
                If AddNum = 0 Then
                    Array.Reverse(EventRecord)
                Else
                    Array.Reverse(EventRecord, 0, AddNum)
                    Array.Reverse(EventRecord, AddNum, EventNum - AddNum)
                End If
            End If
            Return True
        Catch ex As Exception
            Return False
        Finally
            RaiseEvent ReadOverEvent()
        End Try
    End Function
    '读取多信息事件记录
    Function ReadMoreEventlog() As Boolean
        ' Works like ReadEventlog but with 21 registers per record, and shutdown alarms also carry
        ' measured values in words 4–20. The split reorder applies from 50 events upward.
        Try
            Dim Event_Byte As Byte
            Dim i, j, EventNum, AddNum As Short
            Dim Code As String

            ProgressBar.Value = 40
            If ReadWriteData(ModAddr, 3, 10000, 2) = False Then Return False '取事件总数

            ProgressBar.Value = 60
            EventNum = CUShort(InData(0)) : AddNum = CUShort(InData(1))

            If EventNum = 0 Then
                ReDim EventRecord(-1)
                Return True   '无事件记录
            Else
                ReDim EventRecord(EventNum - 1)
            End If

            ' For example, 50 records are 1050 registers, sent as eleven chunks of 93 and one of
            ' 27.
            If ReadWriteData(ModAddr, 3, 10002, CUShort(EventNum * 21)) = False Then Return False '取事件记录
            ProgressBar.Value = 85

            j = 0
            For i = 0 To EventNum * 21 - 1 Step 21
                Event_Byte = CUShort(InData(i)) >> 8
                Select Case Event_Byte
                    Case 0  '' 开停机事件
                        EventRecord(j).EventType = Info(info_Text.开停机事件)
                        Code = GetLanString(CUShort(InData(i) Mod 256), StartEvent_C, StartEvent_TW, StartEvent_E)
                    Case 1 '停机报警、
                        EventRecord(j).EventType = Info(info_Text.停机报警事件)
                        Code = GetLanString(CUShort(InData(i) Mod 256 - 1), EventShutDown_C, EventShutDown_TW, EventShutDown_E)
                        ' Words 4–14 are stored as plain numbers, with the frequency words 7 and
                        ' 11 divided by 10 (501 becomes 50.1). Words 15–19 go through
                        ' GetMonitorValue and word 20 through Cint16.
                        EventRecord(j).市电UAB = CStr(CUInt(InData(i + 4)))
                        EventRecord(j).市电UBC = CStr(CUInt(InData(i + 5)))
                        EventRecord(j).市电UCA = CStr(CUInt(InData(i + 6)))
                        EventRecord(j).市电频率 = Format(InData(i + 7) / 10, "0.0")
                        EventRecord(j).发电UAB = CStr(CUInt(InData(i + 8)))
                        EventRecord(j).发电UBC = CStr(CUInt(InData(i + 9)))
                        EventRecord(j).发电UCA = CStr(CUInt(InData(i + 10)))
                        EventRecord(j).发电频率 = Format(InData(i + 11) / 10, "0.0")
                        EventRecord(j).A相电流 = CStr(CUInt(InData(i + 12)))
                        EventRecord(j).B相电流 = CStr(CUInt(InData(i + 13)))
                        EventRecord(j).C相电流 = CStr(CUInt(InData(i + 14)))
                        EventRecord(j).水温温度值 = GetMonitorValue(InData(i + 15), -1)
                        EventRecord(j).油压值 = GetMonitorValue(InData(i + 16), -1)
                        EventRecord(j).液位值 = GetMonitorValue(InData(i + 17), -1)
                        EventRecord(j).转速 = GetMonitorValue(InData(i + 18), -1)
                        EventRecord(j).电池电压 = GetMonitorValue(InData(i + 19), 1)
                        EventRecord(j).有功功率 = CStr(Cint16(InData(i + 20)))
                    Case Else   '其它空事件
                        EventRecord(j).EventType = " " : Code = " "
                End Select
                If Len(Code) = 0 Then Exit For
                EventRecord(j).EventItem = Code
                EventRecord(j).EventDate = "20" & Right(Format(CUShort(InData(i + 1) >> 8), "00"), 2) & "-" & _
                                                  Right(Format((InData(i + 1) Mod 256), "00"), 2) & "-" & _
                                               Right(Format(CUShort(InData(i + 2) >> 8), "00"), 2)
                EventRecord(j).EventTime = Format((InData(i + 2) Mod 256), "00") & ":" & Format(CUShort(InData(i + 3) >> 8), "00") & ":" & _
                                           Format(InData(i + 3) Mod 256, "00")
                j += 1
            Next
            ProgressBar.Value = 95


            If EventNum < 50 Then
                Array.Reverse(EventRecord)
            Else
                If AddNum = 0 Then
                    Array.Reverse(EventRecord)
                Else
                    Array.Reverse(EventRecord, 0, AddNum)
                    Array.Reverse(EventRecord, AddNum, EventNum - AddNum)
                End If
            End If
            Return True
        Catch ex As Exception
            Return False
        Finally
            RaiseEvent ReadOverEvent()
        End Try
    End Function
    '清除事件记录
    Function ClearEvent() As Boolean
        ' Writes 0 with function 6 to registers 10000 and then 10001; if the first write fails,
        ' the second is skipped.
        If ReadWriteData(0, 6, 10000, 0) = False Then Return False
        If ReadWriteData(0, 6, 10001, 0) = False Then Return False
        RaiseEvent Clear_Event()
        Return True
    End Function

    Function ReadModulePassword() As ReadPWResult
        ' Reads one register at Addr_Config_1000 + 73 and keeps it in ModPassword.
        If ReadWriteData(ModAddr, 3, CUShort(Addr_Config_1000 + 73), 1, 0) = False Then Return ReadPWResult.通信失败
        ModPassword = InData(0)
        ' A match returns success without prompting. Otherwise, OK on the dialog copies
        ' ModPassword into InputPassword, so later calls skip the dialog.
        If ModPassword <> InputPassword Then   '模块密码，非手动输入密码
            Dim f As New CommonPrj.InPW
            f.ModPassword = ModPassword
            If f.ShowDialog = Windows.Forms.DialogResult.OK Then
                InputPassword = ModPassword
                Return ReadPWResult.读取成功
            Else
                Return ReadPWResult.读取失败
            End If
        Else
            Return ReadPWResult.读取成功
        End If
    End Function

    ''' <summary>
    ''' Runs a fixed sequence of function 9 with value 0, function 9 with value 1, the picture bytes
    ''' as function 10 chunks, and function 9 with value 2. The first failure stops the sequence and
    ''' returns False.
    ''' </summary>
    Function WritePicture() As Boolean
        ProgressBar.Value = 0
        If Not ReadWritePic(0, 9, 0, 0, "0") Then Return False  ' 指示特殊功能区地址
        If Not ReadWritePic(0, 9, 0, 1, "0") Then Return False  ' 指示图片数据长度为0
        Dim str As String = ""
        For i As Integer = 0 To PicData.GetLength(0) - 1
            For j As Integer = 0 To PicData.GetLength(1) - 1
                ' Flattens PicData row by row into two hex digits per element, for example 10
                ' becomes 0A. Right keeps only the last two digits of each element.
                str &= Right("0" & Hex(PicData(i, j)), 2)
            Next
        Next

        ' The byte count is half the string length, and ReadWritePic splits it into 52-byte
        ' chunks.
        If Not ReadWritePic(0, 10, 0, CInt(Len(str) / 2), str) Then Return False ' 指示图片数据
        ProgressBar.Value = 90
        If Not ReadWritePic(0, 9, 0, 2, "0") Then Return False  ' 指示关闭is文件。
        ProgressBar.Value = 100
        Return True
    End Function

    Sub SetInputPic(ByVal Bit As Byte, ByVal N As Byte, ByVal Pbox As PictureBox)
        ' Shows 开关_合 when BitByteN(Bit, N) is true, otherwise 开关_断.
        If BitByteN(Bit, N) Then Pbox.Image = My.Resources.开关_合 Else Pbox.Image = My.Resources.开关_断
    End Sub

    Sub SetOutputPic(ByVal Bit As Byte, ByVal N As Byte, ByVal Pbox As PictureBox)
        ' Shows LED亮 when BitByteN(Bit, N) is true, otherwise Green_Ulight.
        If BitByteN(Bit, N) Then Pbox.Image = My.Resources.LED亮 Else Pbox.Image = My.Resources.Green_Ulight
    End Sub


End Module
