''' <summary>
''' Module-level state shared by the easYlite-200 code. InData receives the words ReadWriteData
''' unpacks and Tmr_Rxd_Flag is raised when the reply timer elapses. The other fields hold read
''' flags, passwords and configuration.
''' </summary>
Public Module Define_easYlite_200
    Public InData() As UInt16
    Public Tmr_Rxd_Flag As Boolean
    Public WorkNum As Byte = 1
    Public ReadValueFlag As Boolean = False  '读参数的标记
    '-------------------------------------------------------------
    Public ReadModdataCount As Integer '读模组参数的总个数
    Public ModPassword As UInt16 '密码
    Public InputPassword As UInt16 = 65535

    Public TempContrPassword As String = ""
    Public RealTimeData(5) As UInt16
    Public BigConfig_Module As BigConfig
    Public IFWriteContrPassword As Boolean

End Module
