Module Mod_Enum_TORDAREL
    ''' <summary>
    ''' The SMS configuration block: 128 words, as FrmWW_SMS indexes them (phone flags and numbers
    ''' 1-55, site text 56-95, the two detail lists 96-126, SMS language 127). It starts at 1000,
    ''' as the configuration block of the easYlite-200, the other USB-only model, does.
    ''' </summary>
    Public Const Addr_Config_GSM1 As UInt32 = 1000
    Public Const Config_GSM1_Count As Int16 = 128

    ''' <summary>Monitor words, from 2000 as on the easYlite-200: GSM signal (0-32) and RS485 link (1 = working).</summary>
    Public Const Addr_Monitor As UInt32 = 2000
    Public Enum Monitor
        GSM信号
        RS485状态
        总数
    End Enum
End Module
