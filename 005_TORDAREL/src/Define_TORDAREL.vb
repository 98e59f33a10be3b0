''' <summary>
''' Shared polling step, page read flag, password state and SMS configuration block.
''' </summary>
Module Define_TORDAREL
    Public WorkNum As Byte = 1
    Public ReadValueFlag As Boolean = False  '读参数的标记
    Public TempContrPassword As String = ""
    Public IFWriteContrPassword As Boolean
    Public BigConfig_GSM1 As BigConfig
End Module
