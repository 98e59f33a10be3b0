''' <summary>
''' Helpers every part uses: language-dependent lists and texts, bits of a register, and text
''' packed into configuration registers.
''' </summary>
Public Class SharedFun

    ''' <summary>
    ''' Clearing first makes repeated calls replace the items; any language but the two Chinese ones
    ''' gets the English array.
    ''' </summary>
    Public Shared Sub AddComboItem(ByRef Combo As ComboBox, ByVal Str_C() As String, ByVal Str_TW() As String, ByVal Str_E() As String)
        Combo.Items.Clear()
        If Common.Language = Common._Language.Chinese Then
            Combo.Items.AddRange(Str_C)
        ElseIf Common.Language = Common._Language.TraditionalChinese Then
            Combo.Items.AddRange(Str_TW)
        Else
            Combo.Items.AddRange(Str_E)
        End If
    End Sub

    ''' <summary>
    ''' Any language but the two Chinese ones falls back to the English text.
    ''' </summary>
    Public Shared Function GetLanString(ByVal str_C As Object, ByVal str_TW As Object, ByVal str_E As Object) As String
        If (Common.Language = Common._Language.zh_CN) Then
            Return str_C
        ElseIf (Common.Language = Common._Language.zh_TW) Then
            Return str_TW
        Else
            Return str_E
        End If
    End Function

    ''' <summary>
    ''' Indexes the array picked by language with id, so id must lie within that array.
    ''' </summary>
    Public Shared Function GetLanString(ByVal id As Integer, ByVal str_C() As String, ByVal str_TW() As String, ByVal str_E() As String) As String
        If (Common.Language = Common._Language.zh_CN) Then
            Return str_C(id)
        ElseIf (Common.Language = Common._Language.zh_TW) Then
            Return str_TW(id)
        Else
            Return str_E(id)
        End If
    End Function

    ''' <summary>
    ''' True when bit N (0 = lowest) of D is set.
    ''' </summary>
    Public Shared Function BitByteN(ByVal D As Byte, ByVal N As Byte) As Boolean
        ' Shifts bit N down to bit 0 and masks it: D = &H05, N = 2 gives (5 >> 2) And 1 = 1, so
        ' True.
        Return ((D >> N) And 1) = 1
    End Function

    ''' <summary>
    ''' Each word holds two characters, low byte first, so Count is a number of characters and
    ''' Count/2 words are read: Count = 4 reads words StartIndex and StartIndex+1, and &amp;H4241
    ''' gives "AB".
    ''' </summary>
    Public Shared Function AsciiToChar(ByVal ConfigList As List(Of Config), ByVal Count As Integer, ByVal StartIndex As Integer) As String
        '将数据存储的形式替换成易于理解和显示的方式 显示格式为字符串
        '在Ascii下，两个字符共有16位，组成一个字。第一个字符是低8位，第二个字符是高8位。'
        'Count:表示字符个数'
        'StartIndex：表示字符在数组的开始位置
        Dim X, Y As Byte
        Dim I As Integer
        Dim CharString As String = ""
        For I = 0 To Count / 2 - 1
            X = ConfigList(StartIndex + I).IndataValue And &HFF
            Y = ConfigList(StartIndex + I).IndataValue >> 8
            ' Bytes of 0 and of &H7F or more are dropped, so zero padding written by CharToAscii
            ' does not reach the text.
            If X > 0 And X < &H7F Then CharString = CharString & Chr(X)
            If Y > 0 And Y < &H7F Then CharString = CharString & Chr(Y)
        Next
        Return Trim(CharString)
    End Function
    Public Shared Function UnicodeToChar(ByVal ConfigList As List(Of Config), ByVal Count As Integer, ByVal StartIndex As Integer) As String
        '将数据存储的形式替换成易于理解和显示的方式 显示格式为字符串
        '在Unicode下，一个字符占16位（一个字）'
        'Count:表示字符个数'
        'StartIndex：表示字符在数组的开始位置'
        Dim X, I As Integer
        Dim CharString As String = ""
        For I = 0 To Count - 1
            X = ConfigList(StartIndex + I).IndataValue
            CharString = CharString & ChrW(X)
        Next
        Return Trim(CharString)
    End Function
    ''' <summary>
    ''' Trims and cuts the text to Count characters, turns bytes above &amp;H7F into spaces and pads
    ''' with InitValue, which must fit a byte.
    ''' </summary>
    Public Shared Sub CharToAscii(ByVal ConfigList As List(Of Config), ByVal Count As Integer, ByVal StartIndex As Integer, ByVal Str As String, Optional ByVal InitValue As UInt16 = 0)
        'Count:表示字符个数'两个字符转化为1个字（16位）
        'StartIndex:表示操作配置List的其实位置
        'Str：表示设置的字符串信息
        'InitValue:表示初始化的默认值
        Str = Trim(Str)
        If Str.Length > Count Then Str = Microsoft.VisualBasic.Left(Str, Count)
        Dim X As Char
        Dim ByteArray(Count - 1) As Byte
        For I As Integer = 0 To Str.Length - 1
            X = Mid(Str, I + 1, 1)
            If (Asc(X) < 0 Or Asc(X) > &H7F) Then X = " " '非法字符
            ByteArray(I) = Asc(X)
        Next
        If Str.Length < Count Then
            '字符不够则补充默认值'
            For I As Integer = Str.Length To Count - 1
                ByteArray(I) = InitValue
            Next
        End If
        For I As Integer = 0 To Count / 2 - 1 '赋值定义显示列表
            ' Even byte low, odd byte high: "AB" gives (&H42 << 8) + &H41 = &H4241.
            ConfigList(StartIndex + I).IndataValue = (CUShort(ByteArray(I * 2 + 1)) << 8) + ByteArray(I * 2)
        Next
    End Sub
    ''' <summary>
    ''' Words past the text, up to Count, are set to 0, so a shorter text leaves no characters of an
    ''' earlier one.
    ''' </summary>
    Public Shared Sub CharToUnicode(ByVal ConfigList As List(Of Config), ByVal Count As Integer, ByVal StartIndex As Integer, ByVal Str As String)
        'Count:表示字符数目'字符个数
        'StartIndex:表示操作配置List的其实位置
        'Str：表示设置的字符串信息
        Str = Trim(Str)
        If Str.Length > Count Then Str = Microsoft.VisualBasic.Left(Str, Count)
        For I As Integer = 0 To Str.Length - 1
            Dim X As Char = Mid(Str, I + 1, 1)
            ConfigList(StartIndex + I).IndataValue = AscW(X)
        Next
        '不够则补充'
        For I As Integer = Str.Length To Count - 1
            ConfigList(StartIndex + I).IndataValue = 0
        Next
    End Sub
    Public Shared Function BitSet(ByVal Checked As Boolean, ByVal a As UInt16, ByVal b As UInt16) As UInt16
        ' b And &HF keeps the bit number in 0-15; a = &H0001, b = 3 gives &H0009 when Checked and
        ' leaves &H0001 when not.
        BitSet = IIf(Checked, a Or (1 << (b And &HF)), a And Not (1 << (b And &HF)))
    End Function
    Public Shared Function BitState(ByVal Data As UInt16, ByVal D As UInt16) As Boolean
        ' D Mod 16 folds the bit number into 0-15, so D = 19 tests bit 3: Data = &H0008 gives
        ' True.
        BitState = IIf((Data >> (D Mod &H10) And 1) = 1, True, False)
    End Function
End Class
