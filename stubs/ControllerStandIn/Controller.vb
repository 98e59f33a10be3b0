' Stand-in for the generator-set controller itself (easYgenX800, easYgenX700, easYgenX400, taldaRex,
' WWDMODEM-3G, easYlite-200), which cannot be had here: its memory, and its answers to the Modbus
' frames the program sends (RTU over serial and USB, and Modbus TCP). Every answer comes from the
' image below; writes store into it.

''' <summary>
''' The controller's memory: holding registers (FC03/06), input registers (FC04), coils (FC01/05),
''' SD-card records (FC0C) and the font and picture flash (FC09/0A). All of it starts at zero but
''' for the identification words, the model code, the firmware version and the controller password.
''' </summary>
Public Class Controller
    ''' <summary>The live monitor block, as 006's Define.JianKongAddr: +170 model code, +171 firmware x10.</summary>
    Public Const JianKongAddr As Integer = 8000
    Public Const Password As UShort = 1234
    ''' <summary>The font's character tables of the 800/700 family, as 006's ChineseUcode_Addr.</summary>
    Private Const UcodeAddr As Integer = 20000
    Public ReadOnly Holding(65535) As UShort
    Public ReadOnly Input(65535) As UShort
    Public ReadOnly Coils(65535) As Boolean
    ''' <summary>
    ''' SD-card records of 30 words, the oldest first (record ID n is SdRecords(n - 1)). Registers
    ''' 9996 (low word) and 9997 (high word) hold how many there are.
    ''' </summary>
    Public ReadOnly SdRecords As New List(Of UShort())
    Public ReadOnly Flash As New Dictionary(Of Long, Byte)
    Public ReadOnly Model As String
    Private FlashBase As Long

    ''' <summary>The model code a name plays when none is given; -1 for a name the program does not know.</summary>
    Public Shared Function DefaultCode(ByVal model As String) As Integer
        Select Case model
            Case "easYgenX800" : Return 1800
            Case "easYgenX700" : Return 1700
            Case "easYgenX400" : Return 1400
            Case "taldaRex" : Return 1600
            Case "WWDMODEM-3G", "easYlite-200" : Return 0
            Case Else : Return -1
        End Select
    End Function

    Public Sub New(ByVal model As String, ByVal code As Integer, Optional ByVal monitorAddr As Integer = JianKongAddr)
        Me.Model = model
        Dim fw As Integer = 10
        Select Case model
            Case "easYgenX800", "easYgenX700"
                ' Firmware 3.0 / 2.0 is the lowest that reads every config block.
                fw = If(model = "easYgenX800", 30, 20)
                Holding(monitorAddr + 170) = code
                Holding(monitorAddr + 171) = fw
                Holding(1603) = Password
                ' The display, 88 characters from register 500, the first of each pair in the high
                ' byte, shows the name.
                Dim lcd As String = model.PadRight(88)
                For k As Integer = 0 To 43
                    Holding(500 + k) = CUShort((AscW(lcd(2 * k)) << 8) Or AscW(lcd(2 * k + 1)))
                Next
            Case "easYgenX400", "taldaRex"
                ' Monitor word 50 is the firmware (gates 4000/4100/5000 and the second coil block), 71 the model.
                fw = If(model = "taldaRex", 30, 21)
                Holding(50) = fw
                Holding(71) = code
                Holding(1073) = Password
        End Select
        ' FC04 0..15: name in words 0-9 and version text in 10-14, low byte first, space-padded;
        ' word 15 is odd for the small models (400, 600).
        PutText(0, model, 10)
        PutText(10, "V" & (fw \ 10) & "." & (fw Mod 10), 5)
        Input(15) = If(code < 1000, 1, 0)
    End Sub

    Private Sub PutText(ByVal at As Integer, ByVal s As String, ByVal words As Integer)
        s = s.PadRight(words * 2)
        For k As Integer = 0 To words - 1
            Input(at + k) = CUShort(AscW(s(2 * k)) Or (AscW(s(2 * k + 1)) << 8))
        Next
    End Sub

    ''' <summary>Answers one RTU frame as the USB link carries it; Nothing when the CRC is wrong or no reply is due.</summary>
    Public Function Rtu(ByVal f() As Byte) As Byte()
        SyncLock Me
            Dim last As Integer = f.Length - 2
            If last < 2 OrElse Crc(f, last) <> (f(last) Or (CInt(f(last + 1)) << 8)) Then Return Nothing
            Dim fc As Byte = f(1)
            Dim start As Integer = (CInt(f(2)) << 8) Or f(3)
            Dim n As Integer = (CInt(f(4)) << 8) Or f(5)
            Dim data() As Byte
            Select Case fc
                Case 1, 3, 4
                    data = Read(fc, start, n)
                Case 12
                    data = ReadSd((CInt(f(4)) << 16) Or start, f(5))
                Case 5, 6
                    Store(fc, start, n)
                    Return f
                Case 9, 10
                    StoreFlash(f)
                    Return f
                Case Else
                    Return Nothing
            End Select
            Dim r(data.Length + 4) As Byte
            r(0) = f(0) : r(1) = fc : r(2) = CByte(data.Length And &HFF)
            Array.Copy(data, 0, r, 3, data.Length)
            Dim c As Integer = Crc(r, r.Length - 2)
            r(r.Length - 2) = CByte(c And &HFF) : r(r.Length - 1) = CByte(c >> 8)
            Return r
        End SyncLock
    End Function

    ''' <summary>
    ''' Answers one 12-byte Modbus TCP request as the program's ModbusTCP class sends it: header
    ''' echoed, then function and byte count and data, or for 05/06 the address and value.
    ''' </summary>
    Public Function Tcp(ByVal q() As Byte) As Byte()
        SyncLock Me
            Dim fc As Byte = q(7)
            Dim start As Integer = (CInt(q(8)) << 8) Or q(9)
            Dim n As Integer = (CInt(q(10)) << 8) Or q(11)
            Dim body As New List(Of Byte) From {fc}
            Select Case fc
                Case 1, 3, 4, 12
                    Dim data() As Byte = If(fc = 12, ReadSd((CInt(q(10)) << 16) Or start, q(11)), Read(fc, start, n))
                    body.Add(CByte(data.Length And &HFF))
                    body.AddRange(data)
                Case 5, 6
                    Store(fc, start, n)
                    body.AddRange({q(8), q(9), q(10), q(11)})
                Case Else
                    Return Nothing
            End Select
            Dim r As New List(Of Byte) From {q(0), q(1), 0, 0, CByte((body.Count + 1) >> 8), CByte((body.Count + 1) And &HFF), q(6)}
            r.AddRange(body)
            Return r.ToArray()
        End SyncLock
    End Function

    Private Function Read(ByVal fc As Byte, ByVal start As Integer, ByVal n As Integer) As Byte()
        If fc = 1 Then
            Dim bits((n + 7) \ 8 - 1) As Byte
            For k As Integer = 0 To n - 1
                If Coils((start + k) And &HFFFF) Then bits(k \ 8) = bits(k \ 8) Or CByte(1 << (k Mod 8))
            Next
            Return bits
        End If
        Dim src() As UShort = If(fc = 4, Input, Holding)
        Dim w As New List(Of UShort)
        For k As Integer = 0 To n - 1
            w.Add(src((start + k) And &HFFFF))
        Next
        Return ToBytes(w)
    End Function

    ''' <summary>
    ''' FC0C: count records from offset back from the newest, the newest first (the program asks for
    ''' IDs startID..endID with offset total - endID). Missing records read as zeros.
    ''' </summary>
    Private Function ReadSd(ByVal offset As Integer, ByVal count As Integer) As Byte()
        Dim total As Integer = Holding(9996) Or (CInt(Holding(9997)) << 16)
        Dim w As New List(Of UShort)
        For k As Integer = 0 To count - 1
            Dim id As Integer = total - offset - k
            If id >= 1 AndAlso id <= SdRecords.Count Then w.AddRange(SdRecords(id - 1).Take(30)) Else w.AddRange(New UShort(29) {})
        Next
        Return ToBytes(w)
    End Function

    Private Shared Function ToBytes(ByVal w As List(Of UShort)) As Byte()
        Dim b(w.Count * 2 - 1) As Byte
        For k As Integer = 0 To w.Count - 1
            b(2 * k) = CByte(w(k) >> 8) : b(2 * k + 1) = CByte(w(k) And &HFF)
        Next
        Return b
    End Function

    ''' <summary>Where each coil and register write is told (the console program tells them on its console).</summary>
    Public Shared Log As IO.TextWriter = IO.TextWriter.Null

    Private Sub Store(ByVal fc As Byte, ByVal addr As Integer, ByVal value As Integer)
        If fc = 5 Then Coils(addr) = (value = &HFF00) Else Holding(addr) = CUShort(value)
        Log.WriteLine(If(fc = 5, "coil {0} = {1}", "register {0} = {2}"), addr, If(Coils(addr), "on", "off"), value)
    End Sub

    ''' <summary>
    ''' FC09 opens a flash area (its length field is a command: 0 address, 1 start, 2 close); FC0A
    ''' writes bytes. The 800/700 family sends 32-bit absolute addresses; the others a 16-bit area
    ''' address in FC09 and 16-bit offsets into it in FC0A.
    ''' </summary>
    Private Sub StoreFlash(ByVal f() As Byte)
        Dim wide As Boolean = (Model = "easYgenX800" OrElse Model = "easYgenX700")
        Dim a32 As Long = (CLng(f(2)) << 24) Or (CLng(f(3)) << 16) Or (CLng(f(4)) << 8) Or f(5)
        Dim a16 As Long = (CLng(f(2)) << 8) Or f(3)
        If f(1) = 9 Then
            FlashBase = If(wide, a32, a16)
            Return
        End If
        Dim at As Long = If(wide, a32, FlashBase + a16)
        Dim first As Integer = If(wide, 7, 5)
        For k As Integer = 0 To f(first - 1) - 1
            Flash(at + k) = f(first + k)
            ' The character tables are written here and read back with FC03: byte b from
            ' UcodeAddr is the high (b even) or low byte of register UcodeAddr + b \ 2.
            Dim b As Long = at + k - UcodeAddr
            If wide AndAlso b >= 0 AndAlso at + k < &H10000 Then
                Dim r As Integer = CInt(UcodeAddr + b \ 2)
                Holding(r) = CUShort(If(b Mod 2 = 0, (Holding(r) And &HFF) Or (CInt(f(first + k)) << 8), (Holding(r) And &HFF00) Or f(first + k)))
            End If
        Next
    End Sub

    ''' <summary>CRC-16/Modbus of the first len bytes (init FFFF, poly A001); low byte goes first on the wire.</summary>
    Public Shared Function Crc(ByVal b() As Byte, ByVal len As Integer) As Integer
        Dim c As Integer = &HFFFF
        For k As Integer = 0 To len - 1
            c = c Xor b(k)
            For j As Integer = 1 To 8
                c = If((c And 1) <> 0, (c >> 1) Xor &HA001, c >> 1)
            Next
        Next
        Return c
    End Function
End Class
