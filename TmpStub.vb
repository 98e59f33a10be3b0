Public Class BigConfig
    Inherits CommonPrj.BigConfigBase
    Public Sub New(ByVal InitValue() As UInt16, ByVal BigConfigAddr As UInt32, ByVal ConfigNum As Int16, ByVal _Name As String)
        MyBase.New(InitValue, BigConfigAddr, ConfigNum, _Name)
    End Sub
    Protected Overrides Function ReadRegisters(ByVal addr As UInt32, ByVal count As Integer) As UInt16()
        Return Nothing
    End Function
    Protected Overrides Function WriteRegister(ByVal addr As UInt16, ByVal value As UInt16) As Boolean
        Return False
    End Function
    Protected Overrides ReadOnly Property WriteFailedText As String
        Get
            Return ""
        End Get
    End Property
End Class
Public Module ParaSet_X600
    Public Enum info_Text
        a
    End Enum
End Module
