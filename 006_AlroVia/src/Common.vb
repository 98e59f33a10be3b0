' Shared helpers of the configuration tool. They open the chosen link (USB HID, Modbus TCP or a
' serial port), read and write blocks of device registers into the shared InData array, and show
' progress while they do it. ReadModConfig and ReadMonitorConfig call ReadWriteData on a fixed
' list of register blocks. CalcPYAdr turns each block's start address into an offset so the blocks
' sit end to end in InData. Every receive wait ends when Tmr_Rxd's Tick sets Tmr_Rxd_Flag, so the
' waits pump Application.DoEvents to let that UI-thread timer fire. Other helpers load and save
' init.xml, pick text by the language code in InitValue(1), turn bits and times into display
' output, and fill the font tables from fonts.h.
Imports System.Xml
Imports System.Text
Imports System.Threading
Imports CommonPrj
Imports CommonPrj.Common

Module Common
#Region "定时中断"
    ''' <summary>
    ''' Timeout source for every receive loop in this module. Its Tick handler sets Tmr_Rxd_Flag and
    ''' disables the timer. Being a Windows Forms timer, it can only fire while the message loop
    ''' runs, so the wait loops call DoEvents.
    ''' </summary>
    Public WithEvents Tmr_Rxd As New System.Windows.Forms.Timer
#End Region
    ''' <summary>
    ''' ReadInitValue loads this from the BaudrateIndex element of init.xml and uses 3 when the file
    ''' can't be read. SaveConfig writes TCB_Baudrate.SelectedIndex rather than this field.
    ''' </summary>
    Public BaudrateIndex As Byte
    ''' <summary>The language codes of InitValue(1).</summary>
    Public Enum LList
        CN = 0
        ''' <summary>
        ''' Info, InitPLCAlarmStr, OutItemStr and DInItemStr use the English table for any code
        ''' other than 0 and 2. EventLogName returns an empty name for codes other than 0, 1 and 2.
        ''' </summary>
        EN = 1
        TCN = 2
    End Enum
    ''' <summary>Dst becomes a copy of Src; a Src that is Nothing leaves Dst as it is.</summary>
    Public Sub CopyArr(ByVal Src(,) As Byte, ByRef Dst(,) As Byte)
        ' Clone gives a new Byte array, so later writes into Src do not change Dst.
        If Src IsNot Nothing Then Dst = CType(Src.Clone(), Byte(,))
    End Sub
    ''' <summary>Picks the PLC alarm texts of ConfigControl for the language in InitValue(1).</summary>
    Public Sub InitPLCAlarmStr()
        If InitValue(1) = 0 Then
            PLCAlarmStr = ConfigControl.PLCAlarmStr_C
        ElseIf InitValue(1) = 2 Then
            PLCAlarmStr = ConfigControl.PLCAlarmStr_TW
        Else
            PLCAlarmStr = ConfigControl.PLCAlarmStr_E
        End If
    End Sub
#Region "打开通讯口模块名"
    ''' <summary>
    ''' Makes the link named by InitValue(2) ready: "USB", "TCP/IP", or else a serial port name. It
    ''' returns True when the link is usable, or when a TCP connect has just been started. Any
    ''' exception shows the error text, sets Com_Err in both this module and CommonPrj.Common, and
    ''' returns False. ReadModConfig and ReadMonitorConfig call it before their first read.
    ''' </summary>
    Public Function OpenCom() As Boolean
        Try
            ' USB mode closes the serial port and drops any TCP client; the HID device itself is
            ' not opened here. Both copies of USB_Com are set so that code in CommonPrj sees the
            ' same mode.
            If InitValue(2) = "USB" Then
                If COM.IsOpen Then
                    COM.Close()
                End If
                ComStyle = eComType.USB
                USB_Com = True
                CommonPrj.Common.USB_Com = True
                If Not TCPClient Is Nothing Then
                    If TCPClient.Connected Then
                        TCPClient.DisConnect()
                    End If
                    TCPClient = Nothing
                End If
            ElseIf InitValue(2) = "TCP/IP" Then
                If COM.IsOpen Then
                    COM.Close()
                End If
                ComStyle = eComType.TCPIP
                USB_Com = False
                CommonPrj.Common.USB_Com = False
                ' A client that is already connected is reused. One still connecting returns False
                ' so a second connect is not started over it. Any other client is disconnected and
                ' rebuilt below.
                If Not TCPClient Is Nothing Then
                    If TCPClient.Connected Then
                        Com_Err = False
                        CommonPrj.Common.Com_Err = False
                        Return True
                    ElseIf TCPClient.AsynConnecting Then
                        Return False
                    Else
                        TCPClient.DisConnect()
                        TCPClient = Nothing
                    End If
                End If

                ' The address comes from the IP control on the main form, and 502 is the standard
                ' Modbus TCP port. Connect's outcome is not checked here. ReadWriteData later
                ' refuses to send when TCPClient.Connected is False.
                Dim ipaddr As String = FrmMain.IpAddr1.IpAddress
                TCPClient = New ModbusTCP(ipaddr, 502)
                TCPClient.Connect()
            Else
                ' Any other InitValue(2) is treated as a serial port name, so a TCP client left
                ' from an earlier mode is closed first.
                If Not TCPClient Is Nothing Then
                    If TCPClient.Connected Then
                        TCPClient.DisConnect()
                    End If
                    TCPClient = Nothing
                End If
                ComStyle = eComType.Serial
                USB_Com = False
                CommonPrj.Common.USB_Com = False
                ' A port already open under the same name is reused. One open under another name
                ' is closed and reopened under the new name below.
                If COM.IsOpen Then
                    If COM.PortName <> InitValue(2) Then
                        COM.Close()
                    Else
                        Com_Err = False
                        CommonPrj.Common.Com_Err = False
                        Return True
                    End If
                ElseIf Com_Err And COM.PortName = InitValue(2) Then
                    Return False
                End If
                COM.PortName = InitValue(2)
                COM.Open()
            End If
            Com_Err = False
            CommonPrj.Common.Com_Err = False
            Return True
        Catch MsgErr As Exception
            ' Err.Description is the VB Err object's text for the exception just caught.
            MsgBox(Err.Description, vbExclamation)
            Com_Err = True
            CommonPrj.Common.Com_Err = True
            Return False
        End Try
    End Function
#End Region
    ''' <summary>
    ''' Reads a 16-bit register as two's complement. For example, &amp;HFFFE (65534) gives 65534 -
    ''' 65536 = -2. Values below &amp;H8000 pass through unchanged.
    ''' </summary>
    Public Function Cint16(ByVal Data As UShort) As Short
        If Data >= &H8000US Then
            Return CShort(Data - &H10000)
        Else
            Return Data
        End If
    End Function
    ''' <summary>
    ''' The inverse of Cint16: -2 gives &amp;H10000 + (-2) = 65534, and non-negative values are
    ''' returned as they are.
    ''' </summary>
    Public Function Cuint16(ByVal Data As Short) As UShort
        If Data < 0 Then
            Return &H10000UI + Data
        Else
            Return Data
        End If
    End Function
    ''' <summary>
    ''' The 32-bit form of Cint16: &amp;HFFFFFFFF gives 4294967295 - 4294967296 = -1.
    ''' </summary>
    Public Function Cint32(ByVal Data As UInteger) As Integer
        If Data >= &H80000000UI Then
            Return CInt(Data - &H100000000L)
        Else
            Return Data
        End If
    End Function
    ''' <summary>
    ''' Joins two registers, high word first, then reads the result as signed. H16 = &amp;HFFFF and
    ''' L16 = &amp;HFFFE give &amp;HFFFFFFFE, which is -2. The UInt32 factor keeps the product and
    ''' sum in unsigned 32-bit arithmetic before Cint32.
    ''' </summary>
    Public Function CU16toInt32(ByVal H16 As UShort, ByVal L16 As UShort) As Integer
        Return Cint32(H16 * Convert.ToUInt32(&H10000) + L16)
    End Function
    ''' <summary>
    ''' Reads the whole configuration with function code 3 (read holding registers), block by block,
    ''' into InData. ReadWriteData places each block through CalcPYAdr, which only sets offsets
    ''' while one of its flags (for example ComCmd.RConfig) is set. Without such a flag every block
    ''' lands at offset 0. The first failed block returns False, and blocks read before it stay in
    ''' InData. When ComCmd.WConfig is False the progress bar rises as a percentage up to 99;
    ''' otherwise a small counter from 1 to 14 is shown instead.
    ''' </summary>
    Public Function ReadModConfig() As Boolean
        '首先打开通讯口
        ReadModConfig = False
        ' If the link cannot be opened, the function returns False before any register is read.
        If Not OpenCom() Then Exit Function
        If ReadWriteData(ModAddr, 3, 1000, 26) Then
            If Not ComCmd.WConfig Then FrmMain.ToolStripProgressBar1.Value = 10 Else FrmMain.ToolStripProgressBar1.Value = 1
            If ReadWriteData(ModAddr, 3, 1100, 13) Then
                If Not ComCmd.WConfig Then FrmMain.ToolStripProgressBar1.Value = 15
            Else
                Exit Function
            End If
            If ReadWriteData(ModAddr, 3, 1200, 38) Then
                If Not ComCmd.WConfig Then FrmMain.ToolStripProgressBar1.Value = 20
            Else
                Exit Function
            End If
            If ReadWriteData(ModAddr, 3, 1300, 39) Then
                If Not ComCmd.WConfig Then FrmMain.ToolStripProgressBar1.Value = 25 Else FrmMain.ToolStripProgressBar1.Value = 2
            Else
                Exit Function
            End If
            If ReadWriteData(ModAddr, 3, 1400, 19) Then
                If Not ComCmd.WConfig Then FrmMain.ToolStripProgressBar1.Value = 30
            Else
                Exit Function
            End If
            If ReadWriteData(ModAddr, 3, 1500, 7) Then
                If Not ComCmd.WConfig Then FrmMain.ToolStripProgressBar1.Value = 35 Else FrmMain.ToolStripProgressBar1.Value = 3
            Else
                Exit Function
            End If
            If ReadWriteData(ModAddr, 3, 1600, 10) Then
                If Not ComCmd.WConfig Then FrmMain.ToolStripProgressBar1.Value = 40
            Else
                Exit Function
            End If
            If ReadWriteData(ModAddr, 3, 1700, 107) Then
                If Not ComCmd.WConfig Then FrmMain.ToolStripProgressBar1.Value = 50 Else FrmMain.ToolStripProgressBar1.Value = 4
            Else
                Exit Function
            End If
            If ReadWriteData(ModAddr, 3, 1900, 18) Then
                If Not ComCmd.WConfig Then FrmMain.ToolStripProgressBar1.Value = 55
            Else
                Exit Function
            End If
            If ReadWriteData(ModAddr, 3, 2000, 227) Then
                If Not ComCmd.WConfig Then FrmMain.ToolStripProgressBar1.Value = 65 Else FrmMain.ToolStripProgressBar1.Value = 5
            Else
                Exit Function
            End If
            ' RealTimeData(170) is tested after the blocks above were read. The listed codes read
            ' 180 - 60 = 120 registers from 2500; any other code reads 180 - 75 = 105. On serial
            ' or TCP a 120-register block is one request; over USB it splits into 93 + 27.
            Dim LenV As Int16 = 0
            If RealTimeData(170) = 9510 Or RealTimeData(170) = 9520 Or RealTimeData(170) = 9610 _
             Or RealTimeData(170) = 9620 Or RealTimeData(170) = 9560 _
             Or RealTimeData(170) = 800 Or RealTimeData(170) = 1800 Or RealTimeData(170) = 700 _
             Or RealTimeData(170) = 1700 Or RealTimeData(170) = 9530 Or RealTimeData(170) = 9540 Then
                LenV = 60
            Else
                LenV = 75
            End If
            If ReadWriteData(ModAddr, 3, 2500, 180 - LenV) Then
                If Not ComCmd.WConfig Then FrmMain.ToolStripProgressBar1.Value = 70 Else FrmMain.ToolStripProgressBar1.Value = 6
            Else
                Exit Function
            End If
            If ReadWriteData(ModAddr, 3, 3000, 186) Then
                If Not ComCmd.WConfig Then FrmMain.ToolStripProgressBar1.Value = 75 Else FrmMain.ToolStripProgressBar1.Value = 7
            Else
                Exit Function
            End If
            If ReadWriteData(ModAddr, 3, 4000, 10) Then
                If Not ComCmd.WConfig Then FrmMain.ToolStripProgressBar1.Value = 76
            Else
                Exit Function
            End If
            If ReadWriteData(ModAddr, 3, 4100, 10) Then
                If Not ComCmd.WConfig Then FrmMain.ToolStripProgressBar1.Value = 77
            Else
                Exit Function
            End If
            If ReadWriteData(ModAddr, 3, 4200, 10) Then
                If Not ComCmd.WConfig Then FrmMain.ToolStripProgressBar1.Value = 78 Else FrmMain.ToolStripProgressBar1.Value = 8
            Else
                Exit Function
            End If
            ' The same code list as above plus 9580. So a 9580 unit reads the 105-register form of
            ' the 2500 block but still reads the four extra blocks below.
            If RealTimeData(170) = "9510" Or RealTimeData(170) = "9520" Or _
               RealTimeData(170) = "9610" Or RealTimeData(170) = "9620" Or _
               RealTimeData(170) = "9560" Or _
               RealTimeData(170) = "9580" Or RealTimeData(170) = 800 Or _
               RealTimeData(170) = 1800 Or RealTimeData(170) = 700 Or _
               RealTimeData(170) = 1700 Or RealTimeData(170) = 9530 Or _
               RealTimeData(170) = 9540 Then
                If ReadWriteData(ModAddr, 3, 1026, 19) Then
                    If Not ComCmd.WConfig Then FrmMain.ToolStripProgressBar1.Value = 80
                Else
                    Exit Function
                End If
                If ReadWriteData(ModAddr, 3, 1419, 15) Then
                    If Not ComCmd.WConfig Then FrmMain.ToolStripProgressBar1.Value = 81 Else FrmMain.ToolStripProgressBar1.Value = 9
                Else
                    Exit Function
                End If
                If ReadWriteData(ModAddr, 3, 1610, 24) Then
                    If Not ComCmd.WConfig Then FrmMain.ToolStripProgressBar1.Value = 82
                Else
                    Exit Function
                End If
                If ReadWriteData(ModAddr, 3, 4300, 104) Then
                    If Not ComCmd.WConfig Then FrmMain.ToolStripProgressBar1.Value = 84 Else FrmMain.ToolStripProgressBar1.Value = 10
                Else
                    Exit Function
                End If
            End If
            ' For code 9120 the 1419 block is 6 registers long, and CalcPYAdr puts it at offset
            ' 1062, right before 2227's offset 1068.
            If RealTimeData(170) = 9120 Then
                If ReadWriteData(ModAddr, 3, 1419, 6) Then
                    If Not ComCmd.WConfig Then FrmMain.ToolStripProgressBar1.Value = 96
                Else
                    Exit Function
                End If
                If ReadWriteData(ModAddr, 3, 2227, 90) Then
                    If Not ComCmd.WConfig Then FrmMain.ToolStripProgressBar1.Value = 99
                Else
                    Exit Function
                End If
            End If

            ' These four codes read two 438-register blocks at 7000 and 7438, which together cover
            ' 7000..7875. Their offsets are 1591 and 1591 + 438 = 2029, so the data stays
            ' contiguous in InData.
            If RealTimeData(170) = 800 Or RealTimeData(170) = 1800 Or _
              RealTimeData(170) = 700 Or RealTimeData(170) = 1700 Then
                If ReadWriteData(ModAddr, 3, 1634, 33) Then
                    If Not ComCmd.WConfig Then FrmMain.ToolStripProgressBar1.Value = 87 Else FrmMain.ToolStripProgressBar1.Value = 12
                Else
                    Exit Function
                End If
                If ReadWriteData(ModAddr, 3, 1918, 64) Then
                    If Not ComCmd.WConfig Then FrmMain.ToolStripProgressBar1.Value = 88
                Else
                    Exit Function
                End If
                If ReadWriteData(ModAddr, 3, 4600, 60) Then
                    If Not ComCmd.WConfig Then FrmMain.ToolStripProgressBar1.Value = 90
                Else
                    Exit Function
                End If
                If ReadWriteData(ModAddr, 3, 5000, 242) Then
                    If Not ComCmd.WConfig Then FrmMain.ToolStripProgressBar1.Value = 92
                Else
                    Exit Function
                End If
                If ReadWriteData(ModAddr, 3, 6000, 34) Then
                    If Not ComCmd.WConfig Then FrmMain.ToolStripProgressBar1.Value = 93
                Else
                    Exit Function
                End If
                If ReadWriteData(ModAddr, 3, 7000, 438) Then
                    If Not ComCmd.WConfig Then FrmMain.ToolStripProgressBar1.Value = 94
                Else
                    Exit Function
                End If
                If ReadWriteData(ModAddr, 3, 7438, 438) Then
                    If Not ComCmd.WConfig Then FrmMain.ToolStripProgressBar1.Value = 95 Else FrmMain.ToolStripProgressBar1.Value = 14
                Else
                    Exit Function
                End If
            End If
            ' Read for every model with no progress update; CalcPYAdr puts these 4 registers at
            ' offset 2467.
            If ReadWriteData(ModAddr, 3, 1113, 4) Then
            Else
                Exit Function
            End If
            ' Offsets 2471, 2471 + 67 = 2538 and 2538 + 67 = 2605. The 6300 block ends at 2605 +
            ' 100 - 1 = 2704, the top index ReadWriteData gives InData for these addresses.
            ' RealTimeData(171) must be at least 30 here but only 20 for the codes below.
            If (RealTimeData(170) = 800 Or RealTimeData(170) = 1800) AndAlso _
          RealTimeData(171) >= 30 Then
                If ReadWriteData(ModAddr, 3, 6500, 67) Then
                    If Not ComCmd.WConfig Then FrmMain.ToolStripProgressBar1.Value = 96 Else FrmMain.ToolStripProgressBar1.Value = 14
                Else
                    Exit Function
                End If
                If ReadWriteData(ModAddr, 3, 6700, 67) Then
                    If Not ComCmd.WConfig Then FrmMain.ToolStripProgressBar1.Value = 97 Else FrmMain.ToolStripProgressBar1.Value = 14
                Else
                    Exit Function
                End If
                If ReadWriteData(ModAddr, 3, 6300, 100) Then
                    If Not ComCmd.WConfig Then FrmMain.ToolStripProgressBar1.Value = 98 Else FrmMain.ToolStripProgressBar1.Value = 14
                Else
                    Exit Function
                End If
            End If
            If (RealTimeData(170) = 700 Or RealTimeData(170) = 1700) AndAlso _
                RealTimeData(171) >= 20 Then
                If ReadWriteData(ModAddr, 3, 6500, 67) Then
                    If Not ComCmd.WConfig Then FrmMain.ToolStripProgressBar1.Value = 96 Else FrmMain.ToolStripProgressBar1.Value = 14
                Else
                    Exit Function
                End If
                If ReadWriteData(ModAddr, 3, 6700, 67) Then
                    If Not ComCmd.WConfig Then FrmMain.ToolStripProgressBar1.Value = 97 Else FrmMain.ToolStripProgressBar1.Value = 14
                Else
                    Exit Function
                End If
                If ReadWriteData(ModAddr, 3, 6300, 100) Then
                    If Not ComCmd.WConfig Then FrmMain.ToolStripProgressBar1.Value = 98 Else FrmMain.ToolStripProgressBar1.Value = 14
                Else
                    Exit Function
                End If
            End If

            ' True is reached only when every block this model needs was read. A failure of the
            ' very first block falls past the If and returns the initial False.
            Return True
        End If
    End Function
    ''' <summary>
    ''' A shorter read of the blocks the monitor needs, with no progress updates. It has the same
    ''' opening check, the same rule for the length of the 2500 block, and the same stop on the
    ''' first failure. It relies on CalcPYAdr's flags just as ReadModConfig does. Offsets that
    ''' belong to skipped blocks, such as 1100's 26..38, keep whatever InData held before.
    ''' </summary>
    Public Function ReadMonitorConfig() As Boolean
        '首先打开通讯口
        ReadMonitorConfig = False
        If Not OpenCom() Then Exit Function
        If ReadWriteData(ModAddr, 3, 1000, 26) Then
        Else
            Exit Function
        End If
        If ReadWriteData(ModAddr, 3, 1200, 38) Then
        Else
            Exit Function
        End If
        If ReadWriteData(ModAddr, 3, 1300, 39) Then
        Else
            Exit Function
        End If
        If ReadWriteData(ModAddr, 3, 1400, 19) Then
        Else
            Exit Function
        End If
        If ReadWriteData(ModAddr, 3, 2000, 227) Then
        Else
            Exit Function
        End If
        Dim LenV As Int16 = 0
        If RealTimeData(170) = 9510 Or RealTimeData(170) = 9520 Or RealTimeData(170) = 9610 _
                      Or RealTimeData(170) = 9620 Or RealTimeData(170) = 9560 _
                      Or RealTimeData(170) = 800 Or RealTimeData(170) = 1800 Or RealTimeData(170) = 700 _
        Or RealTimeData(170) = 1700 Or _
             RealTimeData(170) = 9530 Or RealTimeData(170) = 9540 Then
            LenV = 60
        Else
            LenV = 75
        End If
        If ReadWriteData(ModAddr, 3, 2500, 180 - LenV) Then
        Else
            Exit Function
        End If
        If ReadWriteData(ModAddr, 3, 3000, 186) Then
        Else
            Exit Function
        End If
        ' 4600 maps to offset 1255, so this block fills InData 1255..1314.
        If ReadWriteData(ModAddr, 3, 4600, 60) Then
        Else
            Exit Function
        End If
        Return True
    End Function
    ''' <summary>
    ''' The core register transfer. For USB and serial it builds an 8-byte Modbus RTU request:
    ''' address, function, start high/low, count high/low, then CRC low/high. For TCP it passes
    ''' address, count and function to TCPClient.WriteAsyncData. It waits for the reply until
    ''' Tmr_Rxd fires and checks the CRC except over TCP. It then unpacks big-endian words into
    ''' InData at the CalcPYAdr offset plus the chunk index. Com_Hold is True while it runs. It
    ''' returns True only when the last chunk was decoded, and sets ComData_Err to match.
    ''' </summary>
    Public Function ReadWriteData(ByVal Addr As Byte, ByVal FunNum As Byte, ByVal StartAddr As UShort, ByVal DataLeng As UShort, _
                     Optional ByVal ByteNum As UShort = 0) As Boolean
        ' i is the register offset of the current chunk and starts at 0. SaveLeng keeps the
        ' original count while DataLeng shrinks chunk by chunk. ReTry starts at 3 and is never
        ' reset, so three failed attempts in total end the whole call.
        Dim SendData(7) As Byte, i As UShort, BytLength As UShort, NewByteNum As UShort, DataBytLeng As UShort, _
            LJState As Boolean, Hmi7200Len As UShort = 0, BytRe As Byte = 3, ReTry As Byte = 3, ret As Integer, OutData As UShort, SaveLeng As Integer
        Const Raxil As Byte = 3, Rt_Len As Byte = 3
        DataBytLeng = 0
        ReadWriteData = False '默认通讯结果为假
        SaveLeng = DataLeng

        On Error GoTo RErr
        ' Com_Hold stays True until the RErr block or the early return for function 4 clears it.
        Com_Hold = True
        Do
            ' Over USB the Addr argument is replaced by the rolling YzCode, which counts 1..255
            ' and wraps from 255 back to 1, so each request carries a new value.
            If ComStyle = eComType.USB Then
                DataBytLeng = 93
                If YzCode = &HFF Then YzCode = 0
                YzCode += 1
                Addr = YzCode
            Else
                DataBytLeng = 120
            End If
            ' Only functions 3 and 12 are split. A 227-register read over serial goes out as 120 +
            ' 107; over USB as 93 + 93 + 41.
            If DataLeng > DataBytLeng And (FunNum = 3 Or FunNum = 12) Then '当分多次读取时
                BytLength = DataBytLeng
            Else
                BytLength = DataLeng
            End If
            Do
                LJState = False
                If Com_Err Then GoTo RErr
                If ComStyle = eComType.TCPIP Then
                    If Not TCPClient Is Nothing Then
                        If Not TCPClient.Connected Then GoTo RErr
                    End If
                End If
                ' A ByteNum of 0 means the reply length is computed here. For functions 3, 4 and
                ' 12 it is 2 bytes per register plus 5 (address, function, byte count and 2 CRC
                ' bytes), so 120 registers expect 245 bytes with 240 data bytes. Functions 5 and 6
                ' expect an 8-byte echo with 2 data bytes. For any other function code ByteNum
                ' stays 0.
                If ByteNum = 0 Then  '如果下位机没有回复命令,保证系统正常工作
                    If FunNum = 3 Or FunNum = 4 Or FunNum = 12 Then
                        ByteNum = BytLength * 2 + 5  '发送是10个字符
                        NewByteNum = ByteNum - 5
                        BytRe = Rt_Len  '接受ID号偏移量,接受信息从Details(3)开始
                    ElseIf FunNum = 5 Then
                        ByteNum = 8  '发送是8个字符
                        NewByteNum = ByteNum - 6
                        BytRe = Raxil + 1  '接受ID号偏移量,接受信息从Details(3)开始
                    ElseIf FunNum = 6 Then
                        ByteNum = 8  '发送是8个字符
                        NewByteNum = ByteNum - 6
                        BytRe = Rt_Len '接受ID号偏移量,接受信息从Details(3)开始
                    End If
                Else
                    ' A ByteNum supplied by the caller is taken as the full reply length with the
                    ' same 5-byte framing, and the data starts at byte 3.
                    NewByteNum = ByteNum - 5
                    BytRe = Rt_Len '接受ID号偏移量,接受信息从Details(3)开始
                End If
                ' The chunk's start is StartAddr + i, sent big-endian. The CRC is seeded with
                ' FFFF, fed the six header bytes and appended low byte first, which is the Modbus
                ' RTU order.
                If ComStyle <> eComType.TCPIP Then
                    ReDim SendData(7)
                    SendData(0) = Addr
                    SendData(1) = FunNum
                    SendData(2) = ((StartAddr + i) >> 8) And &HFFUS
                    SendData(3) = (StartAddr + i) And &HFFUS
                    SendData(4) = (BytLength >> 8) And &HFFUS
                    SendData(5) = BytLength And &HFFUS
                    CRCH = &HFFUS
                    CRCL = &HFFUS
                    Calc_CRC(SendData(0))
                    Calc_CRC(SendData(1))
                    Calc_CRC(SendData(2))
                    Calc_CRC(SendData(3))
                    Calc_CRC(SendData(4))
                    Calc_CRC(SendData(5))
                    SendData(6) = CRCL
                    SendData(7) = CRCH
                End If
                Select Case ComStyle
                    Case eComType.USB  '当是从USB转串口过来的
                        ' A WriteReport result of 0 gets one more try after 5 ms; a second failure
                        ' jumps to RErr.
                        ret = USB_HID.WriteReport(SendData)
                        If ret = 0 Then
                            Thread.Sleep(5)
                            ret = USB_HID.WriteReport(SendData)
                            If ret = 0 Then GoTo RErr
                        End If
                    Case eComType.Serial    '串口
                        ' Both buffers are cleared so that bytes left from an earlier exchange are
                        ' not read as this reply.
                        COM.WriteTimeout = 1000  '设置写超时为1000毫秒
                        COM.ReadTimeout = 2000
                        COM.DiscardOutBuffer()  '串口输出缓冲清零
                        COM.DiscardInBuffer()
                        COM.Write(SendData, 0, 8)
                End Select
                ' Only a function code outside 3, 4, 5, 6 and 12 leaves ByteNum at 0. The request
                ' is then sent and False is returned at once.
                If ByteNum = 0 Then
                    Return LJState  '异常通讯,返回
                End If
                ' The send buffer is reused as the receive buffer, sized to the expected reply.
                ReDim SendData(0 To ByteNum - 1)
                ' The flag must be cleared before the timer starts; otherwise a Tick left from an
                ' earlier wait would end this one at once.
                Tmr_Rxd_Flag = False '定时中断标志清零
                Tmr_Rxd.Interval = 2000 '设置2秒的定时中断
                Tmr_Rxd.Enabled = True '打开定时中断
                Select Case ComStyle
                    Case eComType.USB '当是USB转串口过来的
                        ' If the timeout ends the poll first, the buffer is still checked below,
                        ' and the CRC test decides whether the data is used.
                        Do Until Tmr_Rxd_Flag '利用If语句判断是否得到数据
                            If USB_HID.ReadReport(SendData) Then Exit Do
                            Application.DoEvents()
                        Loop
                        Tmr_Rxd.Enabled = False '关闭定时中断
                    ' TCP sends its request only here and allows 5 s. A timeout uses up one of the
                    ' shared retries, and Continue Do restarts the send loop above, which sends
                    ' the request again.
                    Case eComType.TCPIP
                        If TCPClient Is Nothing Then GoTo RErr
                        Tmr_Rxd.Interval = 5000
                        Dim tmpAdr As UShort = StartAddr + i
                        TCPClient.WriteAsyncData(tmpAdr, BytLength, FunNum)
                        Do Until Tmr_Rxd_Flag
                            If Not TCPClient Is Nothing Then
                                If TCPClient.ReadSuccess Then
                                    SendData = TCPClient.ReadData
                                    Exit Do
                                End If
                            End If
                            Application.DoEvents()
                        Loop
                        If Tmr_Rxd_Flag Then
                            ReTry = ReTry - 1
                            If ReTry <= 0 Then
                                GoTo RErr
                            Else
                                Continue Do
                            End If
                        End If
                        Tmr_Rxd.Enabled = False '关闭定时中断
                    ' The serial wait ends when exactly ByteNum bytes are buffered or the timer
                    ' fires. Whatever has arrived is then read in one call, and anything past
                    ' ByteNum is discarded.
                    Case eComType.Serial   '否则是串口
                        Do Until Tmr_Rxd_Flag '利用If语句判断是否得到数据
                            If COM.BytesToRead = ByteNum Then Exit Do
                            Application.DoEvents()
                        Loop
                        Tmr_Rxd.Enabled = False '关闭定时中断
                        '等待中断期间，    批量的进行数据接收  ，这样的话速度比较快点 不受
                        If COM.BytesToRead <> 0 Then COM.Read(SendData, 0, ByteNum)
                        COM.DiscardInBuffer()
                End Select

                ' A function-4 reply whose function byte is &H84 (4 with the exception bit set) or
                ' 0 sets ErrorFunNumFlag and returns True without decoding. Callers such as
                ' ReadMoudleInfo check that flag. ComData_Err is left as it was on this path.
                If FunNum = 4 Then
                    ErrorFunNumFlag = False  '询问是否进行报警
                    If SendData(1) = &H84 Or SendData(1) = &H0 Then  '&H82收到时&H84表示错误的功能号，或者错误功能码。功能码是4不显示。
                        ErrorFunNumFlag = True
                        Com_Hold = False
                        Return True
                    End If
                End If
                ' The CRC is recomputed over every byte except the last two and compared with
                ' those two below. TCP is skipped because Modbus TCP frames carry no CRC.
                If ComStyle <> eComType.TCPIP Then
                    '第二步，校验数据并分析
                    '数据领取
                    CRCH = &HFFUS
                    CRCL = &HFFUS
                    For OutData = 0 To ByteNum - 3 Step 1
                        Calc_CRC(SendData(OutData))
                        Application.DoEvents()
                    Next
                End If
                ' Function 12 and start 9996 size InData to exactly SaveLeng words at offset 0,
                ' and starts of 10000 or more use 1000 words. Every other start uses indices
                ' 0..2704, which covers the whole configuration map. Preserve keeps the blocks
                ' read by earlier calls.
                If FunNum = 12 Or StartAddr = 9996 Then
                    ReDim Preserve InData(0 To SaveLeng - 1)
                    Hmi7200Len = 0
                Else
                    If StartAddr >= 10000 Then
                        ReDim Preserve InData(0 To 999)
                        Hmi7200Len = 0
                    Else
                        ReDim Preserve InData(0 To 2704)
                    End If
                End If
                ' For TCP, words are taken from index 0 of the buffer returned by ReadData, not
                ' from BytRe, and each byte pair becomes one word, high byte first.
                If ComStyle = eComType.TCPIP Then
                    If FunNum <> 12 Then
                        CalcPYAdr(StartAddr, Hmi7200Len)
                    End If
                    ' With 120 registers, OutData runs 0, 2, ..., 238 and fills InData(offset + i)
                    ' through InData(offset + i + 119). For the 2000 block (offset 277, 227
                    ' registers) on serial, chunk one fills 277..396 and chunk two (i = 120) fills
                    ' 397..503, ending just before 2500's offset 504.
                    For OutData = 0 To NewByteNum - 1 Step 2
                        InData(Hmi7200Len + OutData \ 2 + i) = SendData(OutData)
                        InData(Hmi7200Len + OutData \ 2 + i) = (InData(Hmi7200Len + OutData \ 2 + i) << 8) + SendData(OutData + 1)
                    Next
                    LJState = True
                ElseIf SendData(ByteNum - 2) = CRCL And SendData(ByteNum - 1) = CRCH Then
                    '第三步将接受的信息转换成十六进制数据
                    If FunNum <> 12 Then
                        ' Reached only when the received CRC matches. A mismatch leaves LJState
                        ' False, and the loop below spends a retry.
                        CalcPYAdr(StartAddr, Hmi7200Len)
                    Else
                        Hmi7200Len = 0
                    End If
                    ' BytRe skips the address, function and byte-count bytes (4 for function 5),
                    ' so a word is built from bytes BytRe + OutData and BytRe + OutData + 1.
                    For OutData = 0 To NewByteNum - 1 Step 2  'ByteNum - BytRe - 2使程序运行更快
                        InData(Hmi7200Len + OutData \ 2 + i) = SendData(OutData + BytRe)
                        InData(Hmi7200Len + OutData \ 2 + i) = (InData(Hmi7200Len + OutData \ 2 + i) << 8) + SendData(OutData + BytRe + 1)
                    Next
                    LJState = True
                End If
                ' Any decoded chunk leaves the retry loop; three failures across the whole call
                ' jump to RErr with LJState False.
                If LJState Then Exit Do
                ReTry = ReTry - 1
                If ReTry <= 0 Then
                    GoTo RErr
                End If
            Loop
            ' The next chunk advances i by the chunk size and shrinks DataLeng. ByteNum is reset
            ' so the shorter last chunk gets its own reply length. Functions 1, 5 and 6 never
            ' loop.
            If DataLeng > DataBytLeng And FunNum <> 1 And FunNum <> 5 And FunNum <> 6 Then
                i = i + DataBytLeng
                DataLeng = DataLeng - DataBytLeng
                ByteNum = 0
            Else
                Exit Do
            End If
        Loop
' Reached from any runtime error (On Error), after failed retries or a dropped link, and after the
' last chunk. LJState alone decides ComData_Err in both modules.
RErr:
        If LJState = False Then
            ComData_Err = True
            CommonPrj.Common.ComData_Err = True
        Else
            ComData_Err = False
            CommonPrj.Common.ComData_Err = False
        End If
        Com_Hold = False
        Return LJState
    End Function
    ''' <summary>
    ''' Gives the index in InData where a register block starts, so consecutive blocks sit back to
    ''' back. For example, 1000's 26 registers fill 0..25, so 1100 starts at 26; its 13 registers
    ''' end at 38, so 1200 starts at 39. It only acts while one of the read flags is set. An address
    ''' not listed, such as 9996 or any address of 10000 or more, leaves the offset as passed.
    ''' StartAddr is never changed.
    ''' </summary>
    Sub CalcPYAdr(ByRef StartAddr As UShort, ByRef HGM7200_PY As UShort)
        If ComCmd.RConfig Or ComCmd.RModeConfig Or ReadSyncFlag Or ReadAIN24Flag _
        Or ReadEXPInputOutputFlag Or ComCmd.ReadMonitorData Then

            Select Case StartAddr
                ' The address in JianKongAddr also maps to offset 0.
                Case 0, JianKongAddr, 1000 '只能是 0，1000 受控点的时候在赋值吧 1000
                    HGM7200_PY = 0
                Case 1100
                    HGM7200_PY = 26
                Case 1200
                    HGM7200_PY = 39
                Case 1300
                    HGM7200_PY = 77
                Case 1400
                    HGM7200_PY = 116
                Case 1500
                    HGM7200_PY = 135
                Case 1600
                    HGM7200_PY = 142
                Case 1700
                    HGM7200_PY = 152
                Case 1900
                    HGM7200_PY = 259
                Case 2000
                    HGM7200_PY = 277
                Case 2500
                    HGM7200_PY = 504
                Case 3000
                    HGM7200_PY = 684
                Case 4000
                    HGM7200_PY = 870
                Case 4100
                    HGM7200_PY = 880
                Case 4200
                    HGM7200_PY = 890
                Case 1026
                    HGM7200_PY = 900
                ' For code 9120 its 6 registers sit at 1062..1067, just before 2227's 1068.
                ' Otherwise its 15 registers fill 919..933, just before 1610's 934.
                Case 1419, 1419
                    If RealTimeData(170) = 9120 Then
                        HGM7200_PY = 1062
                    Else
                        HGM7200_PY = 919
                    End If

                Case 1610
                    HGM7200_PY = 934
                Case 4300
                    HGM7200_PY = 958
                Case 2227
                    HGM7200_PY = 1068
                Case 1634
                    HGM7200_PY = 1158
                Case 1918
                    HGM7200_PY = 1191
                Case 4600
                    HGM7200_PY = 1255
                Case 5000
                    HGM7200_PY = 1315
                Case 6000
                    HGM7200_PY = 1557
                Case 7000
                    HGM7200_PY = 1591
                Case 7438
                    HGM7200_PY = 2029
                Case 1113
                    HGM7200_PY = 2467
                Case 6500
                    HGM7200_PY = 2471
                Case 6700
                    HGM7200_PY = 2538
                Case 6300
                    HGM7200_PY = 2605
            End Select
        End If
    End Sub

    ''' <summary>
    ''' A variant of ReadWriteData in which each requested unit spans 30 registers. The reply length
    ''' is 60 bytes per unit plus 5, words land at InData index i * 30 plus the offset, and SaveLeng
    ''' is DataLeng * 30. Chunks are 3 units over USB and 4 otherwise. Bytes 2, 3 and 4 of the
    ''' request take the start shifted right by 8, its low byte, and the start shifted right by 16;
    ''' byte 5 takes the unit count. Retries, timeouts, CRC checking and error flags work as in
    ''' ReadWriteData.
    ''' </summary>
    Public Function Read_SD_Card(ByVal Addr As Byte, ByVal FunNum As Byte, ByVal StartAddr As UInteger, ByVal DataLeng As UInteger, _
                           Optional ByVal ByteNum As UInteger = 0) As Boolean
        Dim SendData(7) As Byte, i As UInteger, BytLength As UInteger, NewByteNum As UInteger, DataBytLeng As UInteger, _
            LJState As Boolean, Hmi7200Len As UInteger = 0, BytRe As Byte = 3, ReTry As Byte = 3, ret As Integer, OutData As UInteger, SaveLeng As Integer
        Const Raxil As Byte = 3, Rt_Len As Byte = 3
        DataBytLeng = 0
        Read_SD_Card = False '默认通讯结果为假
        SaveLeng = DataLeng * 30
        On Error GoTo RErr
        Com_Hold = True
        Do
            If ComStyle = eComType.USB Then
                DataBytLeng = 3
                If YzCode = &HFF Then YzCode = 0
                YzCode += 1
                Addr = YzCode
            Else
                DataBytLeng = 4
            End If
            If DataLeng > DataBytLeng And (FunNum = 3 Or FunNum = 12) Then '当分多次读取时
                BytLength = DataBytLeng
            Else
                BytLength = DataLeng
            End If
            Do
                LJState = False
                If Com_Err Then GoTo RErr
                If ComStyle = eComType.TCPIP Then
                    If Not TCPClient Is Nothing Then
                        If Not TCPClient.Connected Then GoTo RErr
                    End If
                End If
                If ByteNum = 0 Then  '如果下位机没有回复命令,保证系统正常工作
                    If FunNum = 3 Or FunNum = 4 Or FunNum = 12 Then
                        ' Four units expect 4 * 2 * 30 + 5 = 245 bytes, the same reply size as a
                        ' 120-register read in ReadWriteData.
                        ByteNum = BytLength * 2 * 30 + 5  '发送是10个字符
                        NewByteNum = ByteNum - 5
                        BytRe = Rt_Len  '接受ID号偏移量,接受信息从Details(3)开始
                    ElseIf FunNum = 5 Then
                        ByteNum = 8  ' 8 发送是8个字符
                        NewByteNum = ByteNum - 6
                        BytRe = Raxil + 1  '接受ID号偏移量,接受信息从Details(3)开始
                    ElseIf FunNum = 6 Then
                        ByteNum = 8  '  8 发送是8个字符
                        NewByteNum = ByteNum - 6
                        BytRe = Rt_Len '接受ID号偏移量,接受信息从Details(3)开始
                    End If
                Else
                    NewByteNum = ByteNum - 5
                    BytRe = Rt_Len '接受ID号偏移量,接受信息从Details(3)开始
                End If
                If ComStyle <> eComType.TCPIP Then
                    ReDim SendData(7)
                    SendData(0) = Addr
                    SendData(1) = FunNum
                    SendData(2) = ((StartAddr + i) >> 8)
                    SendData(3) = (StartAddr + i) And &HFFUS
                    SendData(4) = ((StartAddr + i) >> 16)
                    SendData(5) = BytLength And &HFFUS
                    CRCH = &HFFUS
                    CRCL = &HFFUS
                    Calc_CRC(SendData(0))
                    Calc_CRC(SendData(1))
                    Calc_CRC(SendData(2))
                    Calc_CRC(SendData(3))
                    Calc_CRC(SendData(4))
                    Calc_CRC(SendData(5))
                    SendData(6) = CRCL
                    SendData(7) = CRCH
                End If
                Select Case ComStyle
                    Case eComType.USB  '当是从USB转串口过来的
                        ret = USB_HID.WriteReport(SendData)
                        If ret = 0 Then
                            Thread.Sleep(5)
                            ret = USB_HID.WriteReport(SendData)
                            If ret = 0 Then GoTo RErr
                        End If
                    Case eComType.Serial    '串口
                        COM.WriteTimeout = 1000  '设置写超时为1000毫秒
                        COM.ReadTimeout = 2000
                        COM.DiscardOutBuffer()  '串口输出缓冲清零
                        COM.DiscardInBuffer()
                        COM.Write(SendData, 0, 8)
                End Select
                If ByteNum = 0 Then
                    Return LJState  '异常通讯,返回
                End If
                ReDim SendData(0 To ByteNum - 1)
                Tmr_Rxd_Flag = False '定时中断标志清零
                Tmr_Rxd.Interval = 2000 '设置2秒的定时中断
                Tmr_Rxd.Enabled = True '打开定时中断
                Select Case ComStyle
                    Case eComType.USB '当是USB转串口过来的
                        Do Until Tmr_Rxd_Flag '利用If语句判断是否得到数据
                            If USB_HID.ReadReport(SendData) Then Exit Do
                            Application.DoEvents()
                        Loop
                        Tmr_Rxd.Enabled = False '关闭定时中断
                    Case eComType.TCPIP
                        If TCPClient Is Nothing Then GoTo RErr
                        Tmr_Rxd.Interval = 5000
                        Dim tmpAdr As UShort = StartAddr + i
                        TCPClient.WriteAsyncData(tmpAdr, BytLength, FunNum)
                        Do Until Tmr_Rxd_Flag
                            If Not TCPClient Is Nothing Then
                                If TCPClient.ReadSuccess Then
                                    SendData = TCPClient.ReadData
                                    Exit Do
                                End If
                            End If
                            Application.DoEvents()
                        Loop
                        If Tmr_Rxd_Flag Then
                            ReTry = ReTry - 1
                            If ReTry <= 0 Then
                                GoTo RErr
                            Else
                                Continue Do
                            End If
                        End If
                        Tmr_Rxd.Enabled = False '关闭定时中断
                    Case eComType.Serial   '否则是串口
                        Do Until Tmr_Rxd_Flag '利用If语句判断是否得到数据
                            If COM.BytesToRead = ByteNum Then Exit Do
                            Application.DoEvents()
                        Loop
                        Tmr_Rxd.Enabled = False '关闭定时中断
                        '等待中断期间，    批量的进行数据接收  ，这样的话速度比较快点 不受
                        If COM.BytesToRead <> 0 Then COM.Read(SendData, 0, ByteNum)
                        COM.DiscardInBuffer()
                End Select

                If FunNum = 4 Then
                    ErrorFunNumFlag = False  '询问是否进行报警
                    If SendData(1) = &H84 Or SendData(1) = &H0 Then  '&H82收到时&H84表示错误的功能号，或者错误功能码。功能码是4不显示。
                        ErrorFunNumFlag = True
                        Com_Hold = False
                        Return True
                    End If
                End If
                If ComStyle <> eComType.TCPIP Then
                    '第二步，校验数据并分析
                    '数据领取
                    CRCH = &HFFUS
                    CRCL = &HFFUS
                    For OutData = 0 To ByteNum - 3 Step 1
                        Calc_CRC(SendData(OutData))
                        Application.DoEvents()
                    Next
                End If

                If FunNum = 12 Or StartAddr = 9996 Then
                    ReDim Preserve InData(0 To SaveLeng - 1)
                    Hmi7200Len = 0
                Else
                    If StartAddr >= 10000 Then
                        ReDim Preserve InData(0 To 999)
                        Hmi7200Len = 0
                    Else
                        ReDim Preserve InData(0 To 2704)
                    End If
                End If
                If ComStyle = eComType.TCPIP Then
                    If FunNum <> 12 Then
                        CalcPYAdr(StartAddr, Hmi7200Len)
                    End If
                    For OutData = 0 To NewByteNum - 1 Step 2
                        ' Unit i's words start 30 entries after unit i - 1's, so chunk two (i = 4
                        ' on serial) starts at the offset plus 120.
                        InData(Hmi7200Len + OutData \ 2 + i * 30) = SendData(OutData)
                        InData(Hmi7200Len + OutData \ 2 + i * 30) = (InData(Hmi7200Len + OutData \ 2 + i * 30) << 8) + SendData(OutData + 1)
                    Next
                    LJState = True
                ElseIf SendData(ByteNum - 2) = CRCL And SendData(ByteNum - 1) = CRCH Then
                    '第三步将接受的信息转换成十六进制数据
                    If FunNum <> 12 Then
                        CalcPYAdr(StartAddr, Hmi7200Len)
                    Else
                        Hmi7200Len = 0
                    End If
                    For OutData = 0 To NewByteNum - 1 Step 2  'ByteNum - BytRe - 2使程序运行更快
                        InData(Hmi7200Len + OutData \ 2 + i * 30) = SendData(OutData + BytRe)
                        InData(Hmi7200Len + OutData \ 2 + i * 30) = (InData(Hmi7200Len + OutData \ 2 + i * 30) << 8) + SendData(OutData + BytRe + 1)
                    Next
                    LJState = True
                End If
                If LJState Then Exit Do
                ReTry = ReTry - 1
                If ReTry <= 0 Then
                    GoTo RErr
                End If
            Loop
            If DataLeng > DataBytLeng And FunNum <> 1 And FunNum <> 5 And FunNum <> 6 Then
                i = i + DataBytLeng
                DataLeng = DataLeng - DataBytLeng
                ByteNum = 0
            Else
                Exit Do
            End If
        Loop
RErr:
        If LJState = False Then
            ComData_Err = True
            CommonPrj.Common.ComData_Err = True
        Else
            ComData_Err = False
            CommonPrj.Common.ComData_Err = False
        End If
        Com_Hold = False
        Return LJState
    End Function

    ''' <summary>
    ''' Sends user font data over USB only. Function 9 sends a 10-byte frame with a 32-bit start and
    ''' a length. Function 10 sends the data itself, parsed from the hex text passed in ByteNum.
    ''' Data goes out in chunks of 104 hex characters. The reply is not decoded: each chunk only
    ''' waits for a report or the 300 ms timeout. The result is True only when the loop ends
    ''' normally.
    ''' </summary>
    Public Function ReadWriteZiKu(ByVal Addr As Byte, ByVal FunNum As Byte, ByVal StartAddr As ULong, ByVal DataLeng As Integer, _
                      Optional ByVal ByteNum As String = "0") As Boolean
        '说明用于写用户定义字库
        'Addr表示modbus 地址。
        'FunNum表示功能码9表示写，10表示读
        'StartAddr表示起始地址, 
        'DataLeng表示数据长度
        'Data字符串数据。
        Dim SendData(0) As Byte, BytLength As UShort, NewByteNum As UShort, DataBytLeng As UShort, i As UInteger, OutData As UShort
        Dim BytRe As Byte, Hmi7200Len As UInteger, SaveLeng As Integer
        Const Raxil As Byte = 3, Rt_Len As Byte = 3
        DataBytLeng = 0
        Hmi7200Len = 0
        SaveLeng = DataLeng
        ReadWriteZiKu = False '默认通讯结果为假
        ' Without USB the call returns False before Com_Hold or the error flags are touched.
        If USB_Com = False Then
            Exit Function
        End If
        On Error GoTo RErr
        Com_Hold = True
        Do
            ' In picture mode the bar steps by 1 per chunk and wraps from 97 back to 2.
            If ComCmd.WritePicture Then    '控制进度条东东
                If FrmMain.ToolStripProgressBar1.Value < 97 Then
                    FrmMain.ToolStripProgressBar1.Value = FrmMain.ToolStripProgressBar1.Value + 1
                Else
                    FrmMain.ToolStripProgressBar1.Value = 2
                End If
            End If
            If YzCode = &HFF Then YzCode = 0
            YzCode += 1
            Addr = YzCode
            ' Lengths count hex characters, so a 104-character chunk carries 52 data bytes.
            DataBytLeng = 104
            If DataLeng > DataBytLeng Then '当分多次读取时
                BytLength = DataBytLeng
            Else
                BytLength = DataLeng
            End If
            ReadWriteZiKu = False

            If Com_Err Then GoTo RErr
            If FunNum = 9 Then
                ReDim SendData(9)
                SendData(0) = Addr
                SendData(1) = FunNum
                SendData(2) = ((StartAddr) >> 24) And &HFFUS
                SendData(3) = ((StartAddr) >> 16) And &HFFUS
                SendData(4) = ((StartAddr) >> 8) And &HFFUS
                SendData(5) = (StartAddr) And &HFFUS
                SendData(6) = (BytLength >> 8) And &HFFUS
                SendData(7) = BytLength And &HFFUS
                CRCH = &HFFUS
                CRCL = &HFFUS
                For OutData = 0 To 7 Step 1
                    Calc_CRC(SendData(OutData))
                Next
                SendData(8) = CRCL
                SendData(9) = CRCH
            ElseIf FunNum = 10 Then
                ' The frame has 7 header bytes (address, function, 4 start bytes, byte count),
                ' then the data bytes, then the CRC. For 52 data bytes the array has 61 elements,
                ' with the data at 7..58 and the CRC at 59 and 60.
                ReDim SendData(6 + BytLength \ 2 + 2)
                SendData(0) = Addr
                SendData(1) = FunNum
                ' i counts hex characters, so the device address moves by i \ 2 bytes: after the
                ' first chunk i is 104 and the start moves by 52.
                SendData(2) = ((StartAddr + (i \ 2)) >> 24) And &HFFUS
                SendData(3) = ((StartAddr + (i \ 2)) >> 16) And &HFFUS
                SendData(4) = ((StartAddr + (i \ 2)) >> 8) And &HFFUS
                SendData(5) = (StartAddr + (i \ 2)) And &HFFUS
                SendData(6) = (BytLength \ 2) And &HFFUS
                If BytLength = 0 Then
                    SendData(7) = CByte("&h" & ByteNum.Substring(i * 2, 2))
                ElseIf BytLength \ 2 >= 1 Then
                    For OutData = 0 To BytLength \ 2 - 1 Step 1
                        ' Pairs start at character OutData * 2 + i (zero-based). In chunk two (i =
                        ' 104) the first byte is parsed from characters 104 and 105.
                        SendData(7 + OutData) = CByte("&h" & ByteNum.Substring(OutData * 2 + i, 2))
                    Next
                End If

                CRCH = &HFFUS
                CRCL = &HFFUS
                ' The CRC covers the header and data, bytes 0..6 + BytLength \ 2, seeded with FFFF
                ' as in the other frames.
                For OutData = 0 To 6 + BytLength \ 2 Step 1
                    Calc_CRC(SendData(OutData))
                Next
                SendData(6 + BytLength \ 2 + 1) = CRCL
                SendData(6 + BytLength \ 2 + 2) = CRCH
            End If
            If USB_Com Then
                If USB_HID.WriteReport(SendData) = 0 Then
                    GoTo RErr
                End If
            End If
            ' The receive buffer is 10 bytes, or 6 + BytLength + 2 elements for function 10.
            ReDim SendData(9)
            If FunNum = 10 Then
                ReDim SendData(6 + BytLength + 1 + 1)
            End If
            Tmr_Rxd_Flag = False '定时中断标志清零
            Tmr_Rxd.Interval = 300
            Tmr_Rxd.Enabled = True '打开定时中断
            Do Until Tmr_Rxd_Flag '利用If语句判断是否得到数据
                If USB_HID.ReadReport(SendData) Then Exit Do
                If Tmr_Rxd_Flag Then
                    Exit Do
                End If
                Application.DoEvents()
            Loop
            Tmr_Rxd.Enabled = False '关闭定时中断
            If NowWriteZK Then
                ' Progress runs from 30 toward 100 by frames already sent. With 1040 hex
                ' characters there are 10 frames; on the third frame DataLeng is 832, giving 30 +
                ' (10 - 8) * 70 \ 10 = 44. A last, shorter frame counts as one, so data shorter
                ' than a frame (one glyph, one text) does not divide by zero.
                FrmMain.ToolStripProgressBar1.Value = CInt((30) + ((((SaveLeng + DataBytLeng - 1) \ DataBytLeng) - (DataLeng \ DataBytLeng)) * 70 \ ((SaveLeng + DataBytLeng - 1) \ DataBytLeng)))
            End If
            If DataLeng > DataBytLeng Then
                i = i + DataBytLeng
                DataLeng = DataLeng - DataBytLeng
            Else
                Exit Do
            End If
        Loop
        ' An error jump skips this line, so the function keeps its initial False.
        ReadWriteZiKu = True
RErr:
        If ReadWriteZiKu = False Then
            ComData_Err = True
            CommonPrj.Common.ComData_Err = True
        Else
            ComData_Err = False
            CommonPrj.Common.ComData_Err = False
        End If
        Com_Hold = False
        ' NowWriteZK is cleared on every exit, so the progress formula above applies only to the
        ' call that follows setting it.
        NowWriteZK = False
    End Function

    ''' <summary>
    ''' Fires once per wait because it disables the timer. The wait loops see the flag on their next
    ''' pass, since they run on the same UI thread via DoEvents.
    ''' </summary>
    Public Sub Tmr_Rxd_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tmr_Rxd.Tick
        Tmr_Rxd_Flag = True '利用它写，此时数据也接收到了，当时不处理
        Tmr_Rxd.Enabled = False
        '退出cPcom_OnComm子函数后再执行
    End Sub

#Region "添加英文提示信息"
    ''' <summary>
    ''' Returns the message for an info_Text member from the simplified Chinese table (code 0), the
    ''' traditional table (code 2), or the English table (any other code).
    ''' </summary>
    Public Function Info(ByVal inftxt As info_Text) As String
        If InitValue(1) = 0 Then
            Return (info_Text_C(inftxt))
        ElseIf InitValue(1) = 2 Then
            Return (info_Text_TW(inftxt))
        Else
            Return (info_Text_E(inftxt))
        End If
    End Function
#End Region
#Region "将值按指定的位置插入数据段"
    ''' <summary>
    ''' dig becomes &amp;HFFF0. With a = &amp;H1234, b = 5 and c = 4: a &gt;&gt; 4 = &amp;H123,
    ''' masked to &amp;H120, plus 5 gives &amp;H125, shifted back gives &amp;H1250, plus a's low 4
    ''' bits (4) gives &amp;H1254. So the 4-bit field at bit c is replaced by b. b is added, not
    ''' masked, so a b above &amp;HF carries into higher bits.
    ''' </summary>
    Public Function ValueSet(ByVal a As UShort, ByVal b As UShort, ByVal c As UShort) As UShort
        'a原始数据
        '将b最低4位插入a的从右边数第c位处,组合后超出16位的数据被截断,c在0-12之间
        Dim dig As UShort = &HFUS
        dig = Not dig
        Return ((((a >> (c And &HFUS)) And dig) + b) << (c And &HFUS)) + (a Mod (2 ^ c))
    End Function
#End Region
#Region "设置位数据"
    ''' <summary>
    ''' Sets bit b of a when Checked, else clears it. b is masked to 0..15, so 17 acts as 1. For
    ''' example, a = &amp;H0010 and b = 0 with Checked gives &amp;H0011.
    ''' </summary>
    Public Function BitSet(ByVal Checked As Boolean, ByVal a As UShort, ByVal b As UShort) As UShort
        Return (IIf(Checked, a Or (1US << (b And &HFUS)), a And Not (1US << (b And &HFUS))))
    End Function
#End Region
#Region "图形显示"
    ''' <summary>
    ''' Shows the closed or open switch image for bit bit1 of BitData(Bit); see BitDataN.
    ''' </summary>
    Public Sub DigitalDisplayN(ByRef Pbox As PictureBox, ByVal Bit As UShort, ByVal bit1 As UShort)
        If BitDataN(Bit, bit1) Then
            Pbox.Image = My.Resources.开关_合
        Else
            Pbox.Image = My.Resources.开关_断
        End If
    End Sub
    ''' <summary>
    ''' Uses BitState's byte-swapped numbering, not BitDataN's.
    ''' </summary>
    Public Sub LedDisplay(ByRef Pbox As PictureBox, ByVal Bit As UShort)
        If BitState(Bit) Then
            Pbox.Image = My.Resources.LED亮
        Else
            Pbox.Image = My.Resources.ULight
        End If
    End Sub
    ''' <summary>
    ''' Bit D lives in word D \ 16 with its bytes swapped: numbers 0..7 read the high byte and 8..15
    ''' the low byte. D = 19 gives word 1, 19 Mod 16 = 3, so the shift is 11. D = 27 gives word 1,
    ''' 11 - 8 = 3, so the shift is 3.
    ''' </summary>
    Public Function BitState(ByVal D As UShort) As Boolean
        If D Mod 16 < 8 Then
            Return (IIf((BitData(D \ 16) >> (D Mod 16 + 8) And &H1US) = 1, True, False))
        Else
            Return (IIf((BitData(D \ 16) >> (D Mod 16 - 8) And &H1US) = 1, True, False))
        End If
    End Function

    ''' <summary>
    ''' The LedDisplayN variants differ only in their images; the bit test is the same BitDataN
    ''' test.
    ''' </summary>
    Public Sub LedDisplayN(ByRef Pbox As PictureBox, ByVal Bit As UShort, ByVal bit1 As UShort)
        If BitDataN(Bit, bit1) Then
            Pbox.Image = My.Resources.LED亮
        Else
            Pbox.Image = My.Resources.Green_Ulight
        End If
    End Sub
    Public Sub LedDisplayN2(ByRef Pbox As PictureBox, ByVal Bit As UShort, ByVal bit1 As UShort)
        If BitDataN(Bit, bit1) Then
            Pbox.Image = My.Resources.BlackL
        Else
            Pbox.Image = My.Resources.ULightBlack
        End If
    End Sub

    Public Sub LedDisplayN1(ByRef Pbox As PictureBox, ByVal Bit As UShort, ByVal bit1 As UShort)
        If BitDataN(Bit, bit1) Then
            Pbox.Image = My.Resources.LED亮
        Else
            Pbox.Image = My.Resources.ULight
        End If
    End Sub
#End Region
    ''' <summary>
    ''' Plain bit numbering with no byte swap: bit d1 (masked to 0..15) of BitData(D).
    ''' </summary>
    Public Function BitDataN(ByVal D As UShort, ByVal d1 As UShort) As Boolean
        Return (IIf((BitData(D) >> (d1 And &HFUS) And &H1US) = 1, True, False))
    End Function
    ''' <summary>
    ''' num picks the event group. Group 0 uses the fixed names below, by language, for Num1 0..22.
    ''' Groups 1, 2 and 3 come from GetActionName at bases 16, 192 and 256 plus Num1. Any other
    ''' group returns a single space. Within group 0, codes 17..19, codes above 22, and language
    ''' codes other than 0, 1 and 2 give an empty name.
    ''' </summary>
    Public Function EventLogName(ByVal num As Byte, ByVal Num1 As Byte) As String
        Dim strName As String = ""
        Select Case num
            Case 0
                If InitValue(1) = 0 Then    '中文
                    Select Case Num1
                        Case 0
                            strName = "手动开机"
                        Case 1
                            strName = "手动停机"
                        Case 2
                            strName = "自动停机"
                        Case 3
                            strName = "远端不带载开机"
                        Case 4
                            strName = "远端带载开机"
                        Case 5
                            strName = "输入口市电异常开机"
                        Case 6
                            strName = "市电异常开机"
                        Case 7
                            strName = "调度不带载开机"
                        Case 8
                            strName = "调度带载开机"
                        Case 9
                            strName = "需求开机"
                        Case 10
                            strName = "孤岛开机"
                        Case 11
                            strName = "市电合闸"
                        Case 12
                            strName = "市电分闸"
                        Case 13
                            strName = "发电合闸"
                        Case 14
                            strName = "发电分闸"
                        Case 15
                            strName = "发动机运行"
                        Case 16
                            strName = "发动机停机"
                        ' Codes 17 to 19 have no text and leave strName empty.
                        Case 17, 18, 19
                        Case 20
                            strName = "母排合闸"
                        Case 21
                            strName = "母排分闸"
                        Case 22
                            strName = "模块上电"
                    End Select
                ElseIf InitValue(1) = 2 Then    '繁体
                    Select Case Num1
                        Case 0
                            strName = "手動開機"
                        Case 1
                            strName = "手動停機"
                        Case 2
                            strName = "自動停機"
                        Case 3
                            strName = "遠端不帶載開機"
                        Case 4
                            strName = "遠端帶載開機"
                        Case 5
                            strName = "輸入口市電异常開機"
                        Case 6
                            strName = "市電异常開機"
                        Case 7
                            strName = "調度不帶載開機"
                        Case 8
                            strName = "調度帶載開機"
                        Case 9
                            strName = "需求開機"
                        Case 10
                            strName = "孤島開機"
                        Case 11
                            strName = "市電合閘"
                        Case 12
                            strName = "市電分閘"
                        Case 13
                            strName = "發電合閘"
                        Case 14
                            strName = "發電分閘"
                        Case 15
                            strName = "發動機運行"
                        Case 16
                            strName = "發動機停機"
                        Case 17, 18, 19
                        Case 20
                            strName = "母排合閘"
                        Case 21
                            strName = "母排分閘"
                        Case 22
                            strName = "模塊上電"
                    End Select
                ElseIf InitValue(1) = 1 Then    '英文
                    Select Case Num1
                        Case 0
                            strName = "Manual start"
                        Case 1
                            strName = "Manual stop"
                        Case 2
                            strName = "Auto stop"
                        Case 3
                            strName = "Remote start(off load)"
                        Case 4
                            strName = "Remote start(on load)"
                        Case 5
                            strName = "Aux mains fail start"
                        Case 6
                            strName = "Mains fail start"
                        Case 7
                            strName = "Scheduled run off load"
                        Case 8
                            strName = "Scheduled run on load"
                        Case 9
                            strName = "Demand start"
                        Case 10
                            strName = "Island start"
                        Case 11
                            strName = "Close MCB"
                        Case 12
                            strName = "Open MCB"
                        Case 13
                            strName = "Close GCB"
                        Case 14
                            strName = "Open GCB"
                        Case 15
                            strName = "Engine is running"
                        Case 16
                            strName = "Engine is stopped"
                        Case 20
                            strName = "Bus on load"
                        Case 21
                            strName = "Bus off load"
                        Case 22
                            strName = "Module power up"
                    End Select
                End If
                Return (strName)
            Case 1
                Return (GetActionName(16 + Num1))
            Case 2
                Return (GetActionName(192 + Num1))
            Case 3
                Return (GetActionName(256 + Num1))
            Case Else
                Return (" ")
        End Select

    End Function

    Public Sub ReadWords()
        Dim ModbusIni As String, i2 As Short, strAllWord As String = ""
        Dim k As Short = 0, FinFlag As Boolean = False, WordChar(12) As String, j As Byte, Kouhao As Boolean, k8 As Byte

        Try
            ModbusIni = Application.StartupPath() & "\" & "fonts.h"
            i2 = FreeFile()
            ' Read all contents of file.
            FileOpen(i2, ModbusIni, OpenMode.Input)
            StrWord = ""
            Do Until EOF(i2)
                My.Application.DoEvents()
                Input(i2, strAllWord)
                ' Each character of the header text is appended as unpadded hex of its code, so a
                ' code below &H10 adds a single digit.
                If Not Kouhao Then
                    If InStr(strAllWord, "/*") > 0 Then
                        FinFlag = True
                    ElseIf FinFlag Then
                        If InStr(strAllWord, "*/") > 0 Then
                            FinFlag = False
                            Kouhao = True
                            For k = 1 To Len(StrWord)
                                StrWordUcode += Hex(AscW(Mid(StrWord, k, 1)))
                            Next
                        Else
                            StrWord = StrWord & Trim(strAllWord)
                        End If
                    End If
                ElseIf InStr(strAllWord, "//" & LTrim(Str(Wi))) > 0 Then
                    ' A field holding "//" plus the current Wi starts the next 24-byte Hzk glyph
                    ' in row Wi - 1 after the increment.
                    k8 = 0
                    FinFlag = True
                    Wi += 1
                    j = 0
                ElseIf FinFlag And (k8 = 0) Then
                    strAllWord = LTrim(strAllWord)
                    If strAllWord.Length > 3 Then
                        ' A byte is parsed from characters 3 and 4 of the trimmed field, so "0x3C"
                        ' gives &H3C. Fields of 3 characters or fewer are skipped.
                        Hzk(Wi - 1, j) = CByte("&h" & Mid(strAllWord, 3, 2))
                        j += 1
                    End If
                    If j >= 24 Then FinFlag = False
                ElseIf InStr(strAllWord, "--" & Hex(Si \ 16) & Hex(Si Mod 16) & "H") > 0 Then
                    ' The Ezk marker is "--", Si as two hex digits, then "H"; Si = 26 looks for
                    ' "--1AH".
                    k8 = 1
                    FinFlag = True
                    Si += 1
                    j = 0
                ElseIf FinFlag And (k8 = 1) Then
                    strAllWord = LTrim(strAllWord)
                    If strAllWord.Length > 3 Then
                        Ezk(Si - 1, j) = CByte("&h" & Mid(strAllWord, 3, 2))
                        j += 1
                    End If
                    If j >= 12 Then FinFlag = False
                ElseIf InStr(strAllWord, "Tzk") > 0 Then
                    ' After a "Tzk" field, each field containing "//" starts the next 24-byte Tzk
                    ' glyph.
                    k8 = 2
                ElseIf k8 = 2 And InStr(strAllWord, "//") > 0 Then
                    FinFlag = True
                    Oi += 1
                    j = 0
                ElseIf FinFlag And (k8 = 2) Then
                    strAllWord = LTrim(strAllWord)
                    If strAllWord.Length > 3 Then
                        Tzk(Oi - 1, j) = CByte("&h" & Mid(strAllWord, 3, 2))
                        j += 1
                    End If
                    If j >= 24 Then FinFlag = False
                End If
            Loop
            FileClose(i2)
        Catch MsgErr As Exception
            k = Err.LastDllError
            MsgBox(Info(ParaSet.info_Text.字库不正确_请与厂家联系), vbCritical)
            FileClose(i2)
        End Try
    End Sub
    ''' <summary>
    ''' Bytes are packed two per register of IndataConfig from the enum offset onward: an even Num
    ''' reads the high byte and an odd Num the low byte. Num 3 gives register offset + 1, low byte.
    ''' </summary>
    Public Function ByteData(ByVal InDataStart As HGM7200_Config_GSM, ByVal Num As Byte) As Byte
        'InDataStart需要转换的数据位Extended141.ST_num_set.No_Ans
        'Num第几个字节
        If Num Mod 2 = 0 Then
            Return (IndataConfig(InDataStart + (Num \ 2)) >> 8)
        Else
            Return (IndataConfig(InDataStart + (Num \ 2)) And &HFF)
        End If
    End Function
    ''' <summary>
    ''' The opposite byte order to ByteData: an even Num reads the low byte.
    ''' </summary>
    Public Function ByteDataG(ByVal InDataStart As HGM7200_Config_GSM, ByVal Num As Byte) As Byte
        'InDataStart需要转换的数据位Extended141.ST_num_set.No_Ans
        'Num第几个字节
        If Num Mod 2 = 0 Then
            Return (IndataConfig(InDataStart + (Num \ 2)) And &HFFUS)
        Else
            Return (IndataConfig(InDataStart + (Num \ 2)) >> 8)
        End If
    End Function
    ''' <summary>
    ''' Same byte order as ByteData, for offsets given by the sensor enum.
    ''' </summary>
    Public Function ByteDataN(ByVal InDataStart As HGM7200_Config_Sensor, ByVal Num As Byte) As Byte
        'InDataStart需要转换的数据位Extended141.ST_num_set.No_Ans
        'Num第几个字节
        If Num Mod 2 = 0 Then
            Return (IndataConfig(InDataStart + (Num \ 2)) >> 8)
        Else
            Return (IndataConfig(InDataStart + (Num \ 2)) And &HFFUS)
        End If
    End Function

    ''' <summary>
    ''' A custom name stored for the output wins. When it is blank, the built-in list entry at data
    ''' is shown from its fifth character on, in the current language.
    ''' </summary>
    Public Function OutItemStr(ByVal data As UShort, ByVal index As HGM7200_Config_Output) As String
        Dim tmp As String = ""
        tmp = Trim(ReadMonitorOutputStr(index))
        'data值
        If tmp = "" Then
            If InitValue(1) = 0 Then
                Return (MonitoringControl.Output_C(data).Substring(4))
            ElseIf InitValue(1) = 2 Then
                Return (MonitoringControl.Output_TW(data).Substring(4))
            Else
                Return (MonitoringControl.Output_E(data).Substring(4))
            End If
        Else
            Return (tmp)
        End If
    End Function
    ''' <summary>
    ''' The name is ten registers of one character each, starting at IndataConfig(684 + index).
    ''' </summary>
    Public Function ReadMonitorOutputStr(ByVal index As HGM7200_Config_Output) As String
        ReadMonitorOutputStr = ""
        Dim i As Integer
        For i = 0 To 9
            ' A register equal to 8224 is shown as one space; any other register is converted with
            ' ChrW.
            If IndataConfig(684 + index + i) = 8224 Then
                ReadMonitorOutputStr = ReadMonitorOutputStr & " "
            Else
                ReadMonitorOutputStr = ReadMonitorOutputStr & ChrW(IndataConfig(684 + index + i))
            End If
        Next
    End Function
    ''' <summary>
    ''' The custom name is used only when data is 0. Any other value shows the built-in input text
    ''' from its fourth character on. Any exception, such as data outside the list, returns "error".
    ''' </summary>
    Public Function DInItemStr(ByVal data As UShort, ByVal strName As String) As String
        strName = Trim(strName)
        Try
            If data = 0 And strName <> "" Then
                Return (strName)
            End If
            If InitValue(1) = 0 Then
                Return (MonitoringControl.Input_C(data).Substring(3))
            ElseIf InitValue(1) = 2 Then
                Return (MonitoringControl.Input_TW(data).Substring(3))
            Else
                Return (MonitoringControl.Input_E(data).Substring(3))
            End If
        Catch MsgErr As Exception
            Return ("error")
        End Try
    End Function

    ''' <summary>
    ''' Shows Sec * multiple in seconds, followed by a breakdown in min, h or d. A value below 60
    ''' has no breakdown, and parts equal to zero are left out below one day.
    ''' </summary>
    Public Function DisTime(ByVal Sec As UInteger, Optional ByVal multiple As Decimal = 1) As String
        Dim V_Time As Decimal
        V_Time = Sec * multiple
        If V_Time < 60 Then
            Return (V_Time & " s")
        ElseIf V_Time < 3600 Then   '小于1小时
            If V_Time Mod 60 = 0 Then
                Return (V_Time & " s (" & Int(V_Time) \ 60 & " min)")
            Else
                Return (V_Time & " s (" & Int(V_Time) \ 60 & " min " & V_Time Mod 60 & " s)")
            End If
        ElseIf V_Time < 86400 Then
            ' For 3725 s: 3725 Mod 3600 = 125 and 125 \ 60 = 2 minutes, 125 Mod 60 = 5, giving
            ' "3725 s (1 h 2 min 5s)".
            If Int(V_Time Mod 3600) \ 60 = 0 Then
                If (V_Time Mod 3600) Mod 60 = 0 Then
                    Return (V_Time & " s (" & Int(V_Time) \ 3600 & " h)")
                Else
                    Return (V_Time & " s (" & Int(V_Time) \ 3600 & " h " & (V_Time Mod 3600) Mod 60 & " s)")
                End If
            Else
                If (V_Time Mod 3600) Mod 60 = 0 Then
                    Return (V_Time & " s (" & Int(V_Time) \ 3600 & " h " & (Int(V_Time Mod 3600) \ 60) & " min)")
                Else
                    Return (V_Time & " s (" & Int(V_Time) \ 3600 & " h " & (Int(V_Time Mod 3600) \ 60) & " min " & (V_Time Mod 3600) Mod 60 & "s)")
                End If
            End If
        Else    '大于1天
            ' From one day on every part is shown: 90000 gives "90000 s (1 d 1 h 0 min 0 s)".
            Return (V_Time & " s (" & Int(V_Time) \ 86400 & " d " & Int(V_Time Mod 86400) \ 3600 & " h " & (Int(V_Time Mod 86400 Mod 3600)) \ 60 & " min " & (V_Time Mod 86400 Mod 3600) Mod 60 & " s)")
        End If
    End Function
    ''' <summary>
    ''' Applies the language to the form and then to each of its MDI children; any failure is thrown
    ''' back to the caller.
    ''' </summary>
    Public Sub changeLanguage(ByVal languageName As String, ByVal frm As Form)
        Dim f As Form
        Try
            Call LanguageHelper.SetLanguage(languageName, frm)

            For Each f In frm.MdiChildren
                Call LanguageHelper.SetLanguage(languageName, f)

            Next
        Catch ex As Exception

            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Loads init.xml into InitValue: 0 model name, 1 language code, 2 link name, 3 to 5 passwords,
    ''' 6 Update. It also loads the IP control and BaudrateIndex. A missing file or element throws,
    ''' and the Catch then replaces every value with its default, including values already read. The
    ''' passwords are then copied into OperatePW, and ConfigControl is built for the model name.
    ''' </summary>
    Public Sub ReadInitValue()
        Try
            Dim xmlDoc As XmlDocument = New XmlDocument
            ' With no resolver, the document cannot fetch external resources it refers to.
            xmlDoc.XmlResolver = Nothing
            xmlDoc.Load(Application.StartupPath & "\init.xml")
            Dim xmlNode As XmlNode
            xmlNode = xmlDoc.SelectSingleNode("//ModName")
            InitValue(0) = xmlNode.InnerText
            xmlNode = xmlDoc.SelectSingleNode("//Language")
            InitValue(1) = xmlNode.InnerText
            ' Language -1 means choose from the UI culture: any name starting with "zh" gives 0,
            ' anything else gives 1.
            If InitValue(1) = "-1" Then
                If Mid(Thread.CurrentThread.CurrentUICulture.CompareInfo.Name, 1, 2) = "zh" Then
                    InitValue(1) = 0
                Else
                    InitValue(1) = 1
                End If
            End If
            xmlNode = xmlDoc.SelectSingleNode("//Com")
            '获取端口号，将CBComPort的Text属性给它。
            InitValue(2) = xmlNode.InnerText

            xmlNode = xmlDoc.SelectSingleNode("//User1")
            InitValue(3) = xmlNode.InnerText
            xmlNode = xmlDoc.SelectSingleNode("//User2")
            InitValue(4) = xmlNode.InnerText
            xmlNode = xmlDoc.SelectSingleNode("//Admin")
            InitValue(5) = xmlNode.InnerText
            xmlNode = xmlDoc.SelectSingleNode("//Update")
            InitValue(6) = xmlNode.InnerText
            xmlNode = xmlDoc.SelectSingleNode("//IpAddress")
            FrmMain.IpAddr1.IpAddress = xmlNode.InnerText
            xmlNode = xmlDoc.SelectSingleNode("//BaudrateIndex")
            BaudrateIndex = Val(xmlNode.InnerText)
        Catch ex As Exception
            ' Defaults used when any part of the file is missing or unreadable.
            InitValue(0) = "easYgen-1800"
            If Mid(Thread.CurrentThread.CurrentUICulture.CompareInfo.Name, 1, 2) = "zh" Then
                InitValue(1) = 0
            Else
                InitValue(1) = 1
            End If
            InitValue(2) = "USB"
            InitValue(3) = "363B3636"
            InitValue(4) = ""
            InitValue(5) = "363B3636"
            InitValue(6) = 0
            BaudrateIndex = 3
            FrmMain.IpAddr1.IpAddress = "192.168.0.144"
        End Try
        OperatePW(0, 0) = InitValue(3)
        OperatePW(0, 1) = InitValue(4)
        OperatePW(1, 0) = InitValue(5)

        ' Four model names build ConfigControl. The six names in the second Case are accepted but
        ' leave it unset. Any other name is replaced by the default model name, and its control is
        ' built.
        Select Case InitValue(0)
            Case "easYgen-800", "easYgen-1800", "easYgen-700", "easYgen-1700"
                SetCurrentControl()
            Case "easYgen-600", "easYgen-1600", "easYgen-400", "easYgen-1400", "WWDMODEM-3G", "easYlite-200"
            Case Else
                InitValue(0) = "easYgen-1800"
                SetCurrentControl()
        End Select

    End Sub

    ''' <summary>
    ''' Writes the InitValue fields, the passwords in OperatePW, the IP text and the baud-rate
    ''' selection back to init.xml, replacing the whole file. ReadInitValue looks each element up by
    ''' name, so their order does not matter to it.
    ''' </summary>
    Public Sub SaveConfig()
        InitValue(3) = OperatePW(0, 0)
        InitValue(4) = OperatePW(0, 1)
        InitValue(5) = OperatePW(1, 0)
        ' An empty Update value is stored as 0.
        If InitValue(6) = "" Then InitValue(6) = 0
        Using xmlWriter As XmlWriter = XmlWriter.Create(Application.StartupPath & "\init.xml")
            xmlWriter.WriteStartElement("Config")
            xmlWriter.WriteElementString("ModName", InitValue(0))
            xmlWriter.WriteElementString("Language", InitValue(1))
            xmlWriter.WriteElementString("Com", InitValue(2))
            xmlWriter.WriteElementString("User1", InitValue(3))
            xmlWriter.WriteElementString("User2", InitValue(4))
            xmlWriter.WriteElementString("Admin", InitValue(5))
            xmlWriter.WriteElementString("Update", InitValue(6))
            xmlWriter.WriteElementString("IpAddress", FrmMain.IpAddr1.IpAddress)
            xmlWriter.WriteElementString("BaudrateIndex", FrmMain.TCB_Baudrate.SelectedIndex)
            xmlWriter.WriteEndElement()
            xmlWriter.Flush()
        End Using
    End Sub
#Region "写字库"
    ''' <summary>
    ''' Builds MenuString, the hex code text for up to 22 character cells of DataGridstr, padding
    ''' with spaces once the text runs out. Wide characters not yet in StrWord or OtherStrWord are
    ''' recorded as new user glyphs in OtherStrWord, or in LabelStrWord when LabelStr is True, along
    ''' with their Unicode text and counters. LabelStr True records glyphs only and adds nothing to
    ''' MenuString.
    ''' </summary>
    Public Sub WriteZiKu(ByVal DataGridstr As String, Optional ByVal LabelStr As Boolean = False)
        Dim k As Integer, k2 As Integer
        k = 1
        For k2 = 1 To 22
            Dim A As String
            If Len(DataGridstr) < k Then
                A = " "
            Else
                A = Mid(DataGridstr, k, 1)
                k += 1
            End If
            ' Characters whose AscW is below 247, or whose ANSI code is 128, skip glyph recording
            ' and are encoded below like any other character.
            If Asc(A) < 0 Or AscW(A) >= 128 Then '  汉字
                If (Asc(A) = 128 Or AscW(A) < 247) Then
                    GoTo jup
                End If

                ' A wide character in the last cell is replaced by a space.
                If k2 = 22 Then A = " "
                k2 += 1
                If InStr(StrWord, A) = 0 And InStr(OtherStrWord, A) = 0 Then
                    If LabelStr = False Then
                        OtherStrWord = OtherStrWord & A
                        ' Hex(AscW + 65536) always has five digits, and Mid drops the leading 1,
                        ' so a code of &H4E2D gives "4E2D".
                        OtherStrWordUcode = OtherStrWordUcode & Mid(Hex(AscW(A) + 65536), 2, 4)
                        ByteNum = ByteNum & A
                        ZK_Num_OHZ += 1
                        Wi += 1
                    Else
                        If InStr(LabelStrWord, A) = 0 Then
                            LabelStrWord = LabelStrWord & A
                            LabelStrWordUcode = LabelStrWordUcode & Mid(Hex(AscW(A) + 65536), 2, 4)
                            ByteNum = ByteNum & A
                            ZK_Num_Label += 1
                            Wi += 1
                        End If
                    End If
                End If
                WriteChinese = True

jup:
            End If


            If LabelStr = False Then
                If InStr(StrWord, A) > 0 Then
                    ' A character at 1-based position p of StrWord is encoded as Hex(63999 + p),
                    ' so p = 1 gives "FA00".
                    MenuString = MenuString & Hex(InStr(StrWord, A) + 64000 - 1)
                ElseIf InStr(OtherStrWord, A) > 0 Then
                    ' User glyphs are numbered after every StrWord character: position p in
                    ' OtherStrWord gives Hex(64000 + Len(StrWord) + p - 1).
                    MenuString = MenuString & Hex(InStr(OtherStrWord, A) + 64000 + Len(StrWord) - 1)
                Else
                    MenuString = MenuString & Hex(Asc(A))
                End If
            End If
            k2 += 1
        Next

    End Sub
#End Region
    ''' <summary>
    ''' Cuts sender.Text until its size in the system ANSI code page (Encoding.Default) is at most
    ''' MaxByte. sender is used late-bound, so any control with Text and SelectionStart can be
    ''' passed.
    ''' </summary>
    Public Sub ChkTxtMaxByte(ByVal sender As Object, Optional ByVal MaxByte As Integer = 20)
        '20 Byte RTU协议一个汉字=2字节，ASCII=3字节
        Dim Text1Str As Object
        Dim i, iLen As Integer


        Text1Str = System.Text.Encoding.Default.GetBytes(sender.Text)

        If Text1Str.Length > MaxByte Then
            ' Prefix lengths are tried from MaxByte / 2 upward. For MaxByte 20 and twelve 2-byte
            ' characters (24 bytes), i = 10 gives exactly 20 bytes and keeps 10 characters. If a
            ' prefix jumps past MaxByte, one character less is kept.
            For i = Int(MaxByte / 2) To MaxByte
                iLen = System.Text.Encoding.Default.GetBytes(Left(sender.Text, i)).Length
                If iLen = MaxByte Then
                    sender.Text = Left(sender.Text, i)
                    Exit Sub
                ElseIf iLen > MaxByte Then
                    sender.Text = Left(sender.Text, i - 1)
                    Exit Sub
                End If
            Next
        End If
        ' Only text that was not cut gets here; after a cut, the caret is left where the
        ' assignment put it.
        sender.SelectionStart = sender.Text.Length

    End Sub
    ''' <summary>
    ''' Inserts the mains settings branch with five children as the first child of the first root
    ''' node. It returns early when the first child's text shows the branch is already there. The
    ''' simplified Chinese and English branches share one key, which Mains_display_off removes by.
    ''' </summary>
    Public Sub Mains_display_on()
        If FrmMain.TreeView1.Nodes(0).Nodes(0).Text = "市电设置" Or FrmMain.TreeView1.Nodes(0).Nodes(0).Text = "Mains" Then
            Exit Sub
        End If
        If InitValue(1) = 0 Then
            FrmMain.TreeView1.Nodes(0).Nodes.Insert(0, "市电设置", "市电设置")
            FrmMain.TreeView1.Nodes(0).Nodes(0).Nodes.Insert(0, "市电选项", "市电选项")
            FrmMain.TreeView1.Nodes(0).Nodes(0).Nodes.Insert(1, "市电电压", "市电电压")
            FrmMain.TreeView1.Nodes(0).Nodes(0).Nodes.Insert(2, "市电频率", "市电频率")
            FrmMain.TreeView1.Nodes(0).Nodes(0).Nodes.Insert(3, "电流/功率", "电流/功率")
            FrmMain.TreeView1.Nodes(0).Nodes(0).Nodes.Insert(4, "市电解裂", "市电解裂")
        ElseIf InitValue(1) = 2 Then
            FrmMain.TreeView1.Nodes(0).Nodes.Insert(0, "市電設置", "市電設置")
            FrmMain.TreeView1.Nodes(0).Nodes(0).Nodes.Insert(0, "市電選項", "市電選項")
            FrmMain.TreeView1.Nodes(0).Nodes(0).Nodes.Insert(1, "市電電壓", "市電電壓")
            FrmMain.TreeView1.Nodes(0).Nodes(0).Nodes.Insert(2, "市電頻率", "市電頻率")
            FrmMain.TreeView1.Nodes(0).Nodes(0).Nodes.Insert(3, "電流/功率", "電流/功率")
            FrmMain.TreeView1.Nodes(0).Nodes(0).Nodes.Insert(4, "市電解裂", "市電解裂")
        Else
            FrmMain.TreeView1.Nodes(0).Nodes.Insert(0, "市电设置", "Mains")
            FrmMain.TreeView1.Nodes(0).Nodes(0).Nodes.Insert(0, "市电选项", "Mains Options")
            FrmMain.TreeView1.Nodes(0).Nodes(0).Nodes.Insert(1, "市电电压", "Mains Voltage")
            FrmMain.TreeView1.Nodes(0).Nodes(0).Nodes.Insert(2, "市电频率", "Mains Frequency")
            FrmMain.TreeView1.Nodes(0).Nodes(0).Nodes.Insert(3, "电流/功率", "Current/Power")
            FrmMain.TreeView1.Nodes(0).Nodes(0).Nodes.Insert(4, "市电解裂", "Mains Decoupling")
        End If
    End Sub
    ''' <summary>
    ''' Removes the branch by key only when the first child's text shows it is present.
    ''' </summary>
    Public Sub Mains_display_off()
        If FrmMain.TreeView1.Nodes(0).Nodes(0).Text = "市电设置" Or FrmMain.TreeView1.Nodes(0).Nodes(0).Text = "Mains" Then
            FrmMain.TreeView1.Nodes(0).Nodes("市电设置").Remove()
        End If
    End Sub
    ''' <summary>
    ''' Only for the two model names tested. The mains branch is shown when any of seven registers
    ''' 15 apart (504, 519, ..., 594) holds the code of "+".
    ''' </summary>
    Public Sub Mains_display_on1()
        If InitValue(0) = "HGM9510" Or InitValue(0) = "HGM9530" Then
            If IndataConfig(504) = Asc("+") Or IndataConfig(519) = Asc("+") Or IndataConfig(534) = Asc("+") Or IndataConfig(549) = Asc("+") Or _
                IndataConfig(564) = Asc("+") Or IndataConfig(579) = Asc("+") Or IndataConfig(594) = Asc("+") Then
                Mains_display_on()
            Else
                Mains_display_off()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Builds ConfigControl from the configured model name. Two names per controller class are
    ''' accepted; any other name shows a message and leaves ConfigControl as it was.
    ''' </summary>
    Public Sub SetCurrentControl()
        Select Case InitValue(0)
            Case "easYgen-800", "easYgen-1800"
                ConfigControl = New easYgenX800(InitValue(0))
            Case "easYgen-700", "easYgen-1700"
                ConfigControl = New easYgenX700(InitValue(0))
            Case Else
                MsgBox("InitValue(0) Error")
        End Select
    End Sub
    ''' <summary>
    ''' Builds MonitoringControl from the live model code in RealTimeData(170), or from InitValue(0)
    ''' while that code is 0. An unrecognised code falls back to the 800-series class, with the code
    ''' itself as the name.
    ''' </summary>
    Public Sub SetMonitoringControl()
        Dim ModName As String
        If RealTimeData(170) = 0 Then
            Select Case InitValue(0)
                Case "easYgen-800", "easYgen-1800"
                    MonitoringControl = New easYgenX800(InitValue(0))
                Case "easYgen-700", "easYgen-1700"
                    MonitoringControl = New easYgenX700(InitValue(0))
                Case Else
                    MonitoringControl = New easYgenX800(InitValue(0))
            End Select
        Else
            If RealTimeData(170) = 800 Then
                ModName = "easYgen-800"
            ElseIf RealTimeData(170) = 1800 Then
                ModName = "easYgen-1800"
            ElseIf RealTimeData(170) = 700 Then
                ModName = "easYgen-700"
            ElseIf RealTimeData(170) = 1700 Then
                ModName = "easYgen-1700"
            Else
                ModName = RealTimeData(170)
            End If
            Select Case ModName
                Case "easYgen-800", "easYgen-1800"
                    MonitoringControl = New easYgenX800(ModName)
                Case "easYgen-700", "easYgen-1700"
                    MonitoringControl = New easYgenX700(ModName)
                Case Else
                    MonitoringControl = New easYgenX800(ModName)
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Widens the drop-down to fit the widest item measured in the combo's font. The scroll-bar
    ''' width is added when there are more items than MaxDropDownItems. The width is never reduced.
    ''' A failure while measuring keeps the width found so far, and the Graphics is always disposed.
    ''' </summary>
    Public Sub SetCombobox_DroplistWidth(ByVal Com As ComboBox)
        Dim w As Short, index As Short, Font1 As Font, Grap1 As System.Drawing.Graphics
        Dim VertScrollbarWidth As Integer
        w = Com.DropDownWidth : index = 0
        Font1 = Com.Font : Grap1 = Com.CreateGraphics
        VertScrollbarWidth = IIf(Com.Items.Count > Com.MaxDropDownItems, SystemInformation.VerticalScrollBarWidth, 0)
        Try
            For Each Item As String In Com.Items
                index = Grap1.MeasureString(Item.ToString().Trim(), Font1).Width + VertScrollbarWidth
                If w < index Then w = index
            Next
            Com.DropDownWidth = w
        Catch ex As Exception
            Com.DropDownWidth = w
        Finally
            Grap1.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' Rebuilds MonitoringControl when it is missing or its ConName no longer matches the live
    ''' model code. For codes other than the four named ones, the name compared is the code with its
    ''' prefix.
    ''' </summary>
    Public Sub Check_MonitoringControl()
        If MonitoringControl Is Nothing Then
            ' A plain Controller is created first and then replaced by SetMonitoringControl.
            MonitoringControl = New Controller
            SetMonitoringControl()
        ElseIf RealTimeData(170) = 800 Then
            If MonitoringControl.ConName <> "easYgen-800" Then
                SetMonitoringControl()
            End If
        ElseIf RealTimeData(170) = 1800 Then
            If MonitoringControl.ConName <> "easYgen-1800" Then
                SetMonitoringControl()
            End If
        ElseIf RealTimeData(170) = 700 Then
            If MonitoringControl.ConName <> "easYgen-700" Then
                SetMonitoringControl()
            End If
        ElseIf RealTimeData(170) = 1700 Then
            If MonitoringControl.ConName <> "easYgen-1700" Then
                SetMonitoringControl()
            End If
        Else
            If MonitoringControl.ConName <> ("HGM" & RealTimeData(170)) Then
                SetMonitoringControl()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Waits num milliseconds of wall-clock time while still handling messages. One millisecond is
    ''' 10000 ticks, so 50 waits for 500000 ticks.
    ''' </summary>
    Public Sub DelayTime(ByVal num As Long)
        Dim StartTime As New DateTime, DelayTime2 As DateTime
        StartTime = DateTime.Now()
        Do
            My.Application.DoEvents()
            DelayTime2 = DateTime.Now()
        Loop Until DelayTime2.Ticks - StartTime.Ticks >= num * 10000
    End Sub

    ''' <summary>
    ''' Shows the ten-character output name from IndataConfig(684 + index) in the combo, trimmed. A
    ''' blank name shows the placeholder text in grey (124, 124, 124), which WriteOutputStr
    ''' recognises.
    ''' </summary>
    Public Sub ReadOutputStr(ByRef combo As ComboBox, ByVal index As HGM7200_Config_Output)
        combo.Text = ""  '生产的时候第一行显示灰色
        Dim i As Integer
        For i = 0 To 9
            If IndataConfig(684 + index + i) = 8224 Then
                combo.Text = combo.Text & " "
            Else
                combo.Text = combo.Text & ChrW(IndataConfig(684 + index + i))
            End If
        Next
        combo.Text = Trim(combo.Text)
        combo.ForeColor = Color.Black
        If Len(Trim(combo.Text)) = 0 Then
            combo.Text = Info(ParaSet.info_Text.输出口备注显示字符串)
            combo.ForeColor = Color.FromArgb(124, 124, 124)
        End If
    End Sub
    ''' <summary>
    ''' Stores the combo text, left-trimmed and cut to 10 characters, as one character code per
    ''' register. The unused registers are filled with 32. The placeholder text in any of the three
    ''' languages counts as no name, so all ten registers get 32. For "Pump" the loop ends with i =
    ''' 4, and the While fills registers 4..9.
    ''' </summary>
    Public Sub WriteOutputStr(ByRef combo As ComboBox, ByVal index As HGM7200_Config_Output)
        Dim i As Integer
        If Not combo.Text = ParaSet.info_Text_C(info_Text.输出口备注显示字符串) And Not combo.Text = ParaSet.info_Text_TW(info_Text.输出口备注显示字符串) And Not combo.Text = ParaSet.info_Text_E(info_Text.输出口备注显示字符串) Then
            combo.Text = LTrim(combo.Text)
            If combo.Text.Length > 10 Then
                combo.Text = combo.Text.Substring(0, 10)
            End If
            For i = 0 To Len(combo.Text) - 1
                If i > 10 Then Exit For
                If i > Len(combo.Text) Then
                    Exit For
                End If
                IndataConfig(684 + index + i) = AscW(Mid(combo.Text, i + 1, 1))
            Next
            While i < 10
                IndataConfig(684 + index + i) = 32 '空格的ASC码' 
                i = i + 1
            End While
        Else
            For i = 0 To 9
                IndataConfig(684 + index + i) = 32 '空格的ASC码' 
            Next
        End If
    End Sub
    ''' <summary>
    ''' Reads 16 input registers (function 4) from address 0. Registers 0..9 hold the module name,
    ''' two characters each with the low byte first. Registers 10..14 hold the version text. The
    ''' parity of register 15 chooses between two variants for some names. For two names an extra
    ''' read at JianKongAddr + 170 chooses the variant instead. If that extra read fails, the name
    ''' is left unset and the function still returns True. The function returns False when the read
    ''' fails or the device answers with an exception.
    ''' </summary>
    Public Function ReadMoudleInfo() As Boolean
        If ReadWriteData(ModAddr, 4, 0, 16, 0) = False Then
            Return False
        End If
        If ErrorFunNumFlag Then
            Return False
        End If
        Dim i As Integer, tmp As String = "", ver As UInt16
        For i = 0 To 9
            tmp = tmp & Chr(InData(i) And 255)
            tmp = tmp & Chr(InData(i) >> 8)
        Next
        ver = InData(15)
        tmp = Trim(tmp)
        CommonPrj.Common.CurrentDiffName = tmp
        Select Case Trim(tmp)
            Case "taldaRex"
                If ver Mod 2 = 0 Then
                    CurrentMonitorModuleName = "easYgen-1600"
                Else
                    CurrentMonitorModuleName = "easYgen-600"
                End If
            Case "easYgenX800"
                If ReadWriteData(ModAddr, 3, JianKongAddr + 170, 1, 0) Then
                    If InData(0) = 800 Then
                        CurrentMonitorModuleName = "easYgen-800"
                    Else
                        CurrentMonitorModuleName = "easYgen-1800"
                    End If
                End If
            Case "easYgenX700"
                If ReadWriteData(ModAddr, 3, JianKongAddr + 170, 1, 0) Then
                    If InData(0) = 700 Then
                        CurrentMonitorModuleName = "easYgen-700"
                    Else
                        CurrentMonitorModuleName = "easYgen-1700"
                    End If
                End If
            Case "easYgenX400"
                If ver Mod 2 = 0 Then
                    CurrentMonitorModuleName = "easYgen-1400"
                Else
                    CurrentMonitorModuleName = "easYgen-400"
                End If
            Case "WWDMODEM-3G"
                CurrentMonitorModuleName = "WWDMODEM-3G"
            Case "easYlite-200"
                CurrentMonitorModuleName = "easYlite-200"
            Case Else
                CurrentMonitorModuleName = tmp  '选择的模块

        End Select
        ' InData(10..14) are still the first read's values here: the extra read rewrites InData
        ' with Preserve and only touches index 0.
        tmp = ""
        For i = 10 To 14
            tmp = tmp & Chr(InData(i) And 255)
            tmp = tmp & Chr(InData(i) >> 8)
        Next
        CurrentMonitorModuleVer = Trim(tmp)
        Return True
    End Function
    ''' <summary>
    ''' Configures the shared FrmMsgBox instance and shows it modally. The icon comes from the
    ''' style: critical, information, or warning for anything else.
    ''' </summary>
    Public Function MyMsgBox(ByVal title As String, ByVal tipInfo As String, ByVal msgType As MsgBoxStyle, Optional ByVal intWidth As Integer = -1, Optional ByVal btnString As String = "") As DialogResult
        FrmMsgBox.Text = title
        FrmMsgBox.Label1.Text = tipInfo
        If msgType = vbCritical Then
            FrmMsgBox.PictureBox1.Image = My.Resources.delete1
        ElseIf msgType = vbInformation Then
            FrmMsgBox.PictureBox1.Image = My.Resources.info
        Else
            FrmMsgBox.PictureBox1.Image = My.Resources.warning
        End If

        ' An empty btnString clears the custom button text, so text set by an earlier call does
        ' not carry over.
        If btnString <> "" Then
            FrmMsgBox.btn1String = btnString
        Else
            FrmMsgBox.btn1String = ""
        End If
        FrmMsgBox.SetSize(intWidth)
        Return FrmMsgBox.ShowDialog()
    End Function
    ''' <summary>
    ''' Reads register 1603 and compares it with InputPassword. On a mismatch the InPW dialog asks
    ''' for the password, and OK caches the module's value so later calls skip the dialog. The
    ''' result is Suc when the password matches or is accepted, Err when the dialog is cancelled,
    ''' and Fail when the read fails.
    ''' </summary>
    Public Function ReadModulePassword() As CommonPrj.Common.ReadPWResult
        If ReadWriteData(CommonPrj.Common.ModAddr, 3, 1603, 1) Then
            ModPassword = InData(0)
            If ModPassword <> InputPassword Then
                Dim InPW1 As InPW
                InPW1 = New InPW
                InPW1.ModPassword = ModPassword
                If InPW1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    InputPassword = ModPassword
                    Return ReadPWResult.Suc
                Else
                    Return ReadPWResult.Err
                End If
            Else
                Return ReadPWResult.Suc
            End If
        Else
            Return ReadPWResult.Fail
        End If
    End Function
End Module
