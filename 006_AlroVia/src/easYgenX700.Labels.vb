' Supplies the label arrays that name inputs, outputs, ATS states, pressures, temperatures and PLC
' alarms, with the suffixes C, TW and E selecting the simplified Chinese, traditional Chinese and
' English sets. Most getters return their backing array unchanged. The six Input and Output
' getters first rewrite fixed slots according to ConName, so the name in effect at read time
' decides those labels. Because the rewrite happens in place, anyone already holding one of these
' arrays sees those slots change on the next read.
Partial Public Class easYgenX700
    Inherits Controller

#Region "變數宣告"

#End Region

#Region "屬性"
    ''' <summary>
    ''' ConName is the only switch the Input and Output getters read; setting it changes no label
    ''' until one of those getters runs again.
    ''' </summary>
    Public Overrides Property ConName() As String
        Get
            Return _ConName
        End Get
        Set(ByVal value As String)
            _ConName = value
        End Set
    End Property

    ''' <summary>
    ''' Slots 15, 16, 39, 45 and 46 are rewritten on every read, so the array must hold at least 47
    ''' entries or the assignment throws IndexOutOfRangeException.
    ''' </summary>
    Public Overrides ReadOnly Property Input_C() As String()
        Get
            '有些需要顯示，有些則不顯示
            If _ConName = "easYgen-700" Then
                ' Only the exact, case-sensitive name "easYgen-700" marks these five inputs as
                ' reserved; any other name, including "easYgen-1700" or Nothing, takes the mains
                ' labels below.
                _Input_C(15) = "15 保留"
                _Input_C(16) = "16 保留"
                _Input_C(39) = "39 保留"
                _Input_C(45) = "45 保留"
                _Input_C(46) = "46 保留"
            Else
                _Input_C(15) = "15 市电合闸状态输入"
                _Input_C(16) = "16 市电带载禁止"
                _Input_C(39) = "39 模拟市电合分闸按键"
                _Input_C(45) = "45 模拟市电正常"
                _Input_C(46) = "46 模拟市电异常"
            End If
            ' The field itself is returned, not a copy, so every caller shares one array whose
            ' slot text follows the most recent read.
            Return _Input_C
        End Get
    End Property

    Public Overrides ReadOnly Property Input_TW() As String()
        Get
            '有些需要顯示，有些則不顯示
            If _ConName = "easYgen-700" Then
                _Input_TW(15) = "15 保留"
                _Input_TW(16) = "16 保留"
                _Input_TW(39) = "39 保留"
                _Input_TW(45) = "45 保留"
                _Input_TW(46) = "46 保留"
            Else
                _Input_TW(15) = "15 市電合閘狀態輸入"
                _Input_TW(16) = "16 市電帶載禁止"
                _Input_TW(39) = "39 模擬市電合分閘按鍵"
                _Input_TW(45) = "45 模擬市電正常"
                _Input_TW(46) = "46 模擬市電異常"
            End If
            Return _Input_TW
        End Get
    End Property

    ''' <summary>
    ''' The English set blanks the same five slots with "-" instead of a reserved word; for example,
    ''' under "easYgen-700" slot 15 reads "15 -", and under any other name it reads "15 MCB closed".
    ''' </summary>
    Public Overrides ReadOnly Property Input_E() As String()
        Get
            '有些需要顯示，有些則不顯示
            If _ConName = "easYgen-700" Then
                _Input_E(15) = "15 -"
                _Input_E(16) = "16 -"
                _Input_E(39) = "39 -"
                _Input_E(45) = "45 -"
                _Input_E(46) = "46 -"
            Else
                _Input_E(15) = "15 MCB closed"
                _Input_E(16) = "16 Inhibit MCB to close"
                _Input_E(39) = "39 Remote MCB open/close button"
                _Input_E(45) = "45 Enforce mains ok"
                _Input_E(46) = "46 Enforce mains fail"
            End If
            Return _Input_E
        End Get
    End Property

    ''' <summary>
    ''' Writes slots 31, 32, 46, 125 to 131 and 235, so the array needs at least 236 entries.
    ''' </summary>
    Public Overrides ReadOnly Property Output_C() As String()
        Get
            '有些需要顯示，有些則不顯示
            If _ConName = "easYgen-1700" Then
                ' This test is for "easYgen-1700", not "easYgen-700". A controller named
                ' "easYgen-700" gets reserved outputs, and so does any third name, even though
                ' that third name gets mains input labels. With "easYgen-1700", Input_C(15) and
                ' Output_C(31) both carry mains labels.
                _Output_C(31) = "031 市电合闸输出"
                _Output_C(32) = "032 市电分闸输出"
                _Output_C(46) = "046 市电正常输出"
                _Output_C(125) = "125 无市电"
                _Output_C(126) = "126 市电过频"
                _Output_C(127) = "127 市电过压"
                _Output_C(128) = "128 市电欠频"
                _Output_C(129) = "129 市电欠压"
                _Output_C(130) = "130 市电相序错误"
                _Output_C(131) = "131 市电缺相"
                _Output_C(235) = "235 市电带载指示"
            Else
                _Output_C(31) = "031 保留"
                _Output_C(32) = "032 保留"
                _Output_C(46) = "046 保留"
                _Output_C(125) = "125 保留"
                _Output_C(126) = "126 保留"
                _Output_C(127) = "127 保留"
                _Output_C(128) = "128 保留"
                _Output_C(129) = "129 保留"
                _Output_C(130) = "130 保留"
                _Output_C(131) = "131 保留"
                _Output_C(235) = "235 保留"
            End If
            Return _Output_C
        End Get
    End Property

    ''' <summary>
    ''' Mirrors Output_C slot for slot, so any change to the slot list must be repeated in Output_C
    ''' and Output_E to keep the three languages aligned.
    ''' </summary>
    Public Overrides ReadOnly Property Output_TW() As String()
        Get
            '有些需要顯示，有些則不顯示
            If _ConName = "easYgen-1700" Then
                _Output_TW(31) = "031 市電合閘輸出"
                _Output_TW(32) = "032 市電分閘輸出"
                _Output_TW(46) = "046 市電正常輸出"
                _Output_TW(125) = "125 無市電"
                _Output_TW(126) = "126 市電過頻"
                _Output_TW(127) = "127 市電過壓"
                _Output_TW(128) = "128 市電欠頻"
                _Output_TW(129) = "129 市電欠壓"
                _Output_TW(130) = "130 市電相序錯誤"
                _Output_TW(131) = "131 市電缺相"
                _Output_TW(235) = "235 市電帶載指示"
            Else
                _Output_TW(31) = "031 保留"
                _Output_TW(32) = "032 保留"
                _Output_TW(46) = "046 保留"
                _Output_TW(125) = "125 保留"
                _Output_TW(126) = "126 保留"
                _Output_TW(127) = "127 保留"
                _Output_TW(128) = "128 保留"
                _Output_TW(129) = "129 保留"
                _Output_TW(130) = "130 保留"
                _Output_TW(131) = "131 保留"
                _Output_TW(235) = "235 保留"
            End If
            Return _Output_TW
        End Get
    End Property

    ''' <summary>
    ''' Under any name other than "easYgen-1700", all eleven slots become the number followed by
    ''' "-".
    ''' </summary>
    Public Overrides ReadOnly Property Output_E() As String()
        Get
            '有些需要顯示，有些則不顯示
            If _ConName = "easYgen-1700" Then
                _Output_E(31) = "031 Close MCB"
                _Output_E(32) = "032 Open MCB"
                _Output_E(46) = "046 Mains volt./freq. OK"
                _Output_E(125) = "125 Mains failure"
                _Output_E(126) = "126 Mains overfrequency"
                _Output_E(127) = "127 Mains overvoltage"
                _Output_E(128) = "128 Mains underfrequency"
                _Output_E(129) = "129 Mains undervoltage"
                _Output_E(130) = "130 Mains phase rotation mismatch"
                _Output_E(131) = "131 Mains voltage asymmetry"
                _Output_E(235) = "235 MCB closed"
            Else
                _Output_E(31) = "031 -"
                _Output_E(32) = "032 -"
                _Output_E(46) = "046 -"
                _Output_E(125) = "125 -"
                _Output_E(126) = "126 -"
                _Output_E(127) = "127 -"
                _Output_E(128) = "128 -"
                _Output_E(129) = "129 -"
                _Output_E(130) = "130 -"
                _Output_E(131) = "131 -"
                _Output_E(235) = "235 -"
            End If
            Return _Output_E
        End Get
    End Property

    ''' <summary>
    ''' The ATS state, pressure and temperature getters do no per-name rewriting.
    ''' </summary>
    Public Overrides ReadOnly Property ATSState_C() As String()
        Get
            Return _ATSState_C
        End Get
    End Property

    Public Overrides ReadOnly Property ATSState_TW() As String()
        Get
            Return _ATSState_TW
        End Get
    End Property

    Public Overrides ReadOnly Property ATSState_E() As String()
        Get
            Return _ATSState_E
        End Get
    End Property

    Public Overrides ReadOnly Property Pressure_C() As String()
        Get
            Return _Pressure_C
        End Get
    End Property

    Public Overrides ReadOnly Property Pressure_TW() As String()
        Get
            Return _Pressure_TW
        End Get
    End Property

    Public Overrides ReadOnly Property Pressure_E() As String()
        Get
            Return _Pressure_E
        End Get
    End Property

    Public Overrides ReadOnly Property Temperature_C() As String()
        Get
            Return _Temperature_C
        End Get
    End Property

    Public Overrides ReadOnly Property Temperature_TW() As String()
        Get
            Return _Temperature_TW
        End Get
    End Property

    Public Overrides ReadOnly Property Temperature_E() As String()
        Get
            Return _Temperature_E
        End Get
    End Property

    ''' <summary>
    ''' Shadows hides an inherited member of this name, and PLCAlarmStr_C returns this field, so
    ''' only what is assigned here reaches callers; an unassigned field yields Nothing.
    ''' </summary>
    Public Shadows _PLCAlarmStr_C() As String

    Public Overrides ReadOnly Property PLCAlarmStr_C() As String()
        Get
            Return _PLCAlarmStr_C
        End Get
    End Property

    ''' <summary>
    ''' Same pairing as _PLCAlarmStr_C, read through PLCAlarmStr_TW.
    ''' </summary>
    Public Shadows _PLCAlarmStr_TW() As String

    Public Overrides ReadOnly Property PLCAlarmStr_TW() As String()
        Get
            Return _PLCAlarmStr_TW
        End Get
    End Property

    ''' <summary>
    ''' Same pairing, read through PLCAlarmStr_E.
    ''' </summary>
    Public Shadows _PLCAlarmStr_E() As String

    Public Overrides ReadOnly Property PLCAlarmStr_E() As String()
        Get
            Return _PLCAlarmStr_E
        End Get
    End Property

#End Region

End Class
