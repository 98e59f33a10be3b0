''' <summary>
''' A configuration block of the modem: CommonPrj.BigConfigBase over the USB link it shares with
''' the easYlite-200 (easYlite_200's ReadWriteData and InData).
''' </summary>
Public Class BigConfig
    Inherits CommonPrj.BigConfigBase

    Public Sub New(ByVal InitValue() As UInt16, ByVal BigConfigAddr As UInt32, ByVal ConfigNum As Int16, ByVal _Name As String)
        MyBase.New(InitValue, BigConfigAddr, ConfigNum, _Name)
    End Sub

    Protected Overrides Function ReadRegisters(ByVal addr As UInt32, ByVal count As Integer) As UInt16()
        If easYlite_200.Common_easYlite_200.ReadWriteData(CommonPrj.Common.ModAddr, 3, addr, count) Then Return easYlite_200.Define_easYlite_200.InData
        Return Nothing
    End Function

    Protected Overrides Function WriteRegister(ByVal addr As UInt16, ByVal value As UInt16) As Boolean
        Return easYlite_200.Common_easYlite_200.ReadWriteData(0, 6, addr, value)
    End Function

    Protected Overrides ReadOnly Property WriteFailedText As String
        Get
            Return Info(info_Text.写入数据失败)
        End Get
    End Property
End Class
