''' <summary>
''' A block of this part's configuration registers; the generic body is CommonPrj.BigConfigBase,
''' the hooks read and write through this part's ReadWriteData.
''' </summary>
Public Class BigConfig
    Inherits CommonPrj.BigConfigBase

    Public Sub New(ByVal InitValue() As UInt16, ByVal BigConfigAddr As UInt32, ByVal ConfigNum As Int16, ByVal _Name As String)
        MyBase.New(InitValue, BigConfigAddr, ConfigNum, _Name)
    End Sub

    Protected Overrides Function ReadRegisters(ByVal addr As UInt32, ByVal count As Integer) As UInt16()
        If ReadWriteData(CommonPrj.Common.ModAddr, 3, addr, count, 0) Then Return InData
        Return Nothing
    End Function

    Protected Overrides Function WriteRegister(ByVal addr As UInt16, ByVal value As UInt16) As Boolean
        Return ReadWriteData(0, 6, addr, value, 0)
    End Function

    Protected Overrides ReadOnly Property WriteFailedText As String
        Get
            Return Info(ParaSet_X600.info_Text.写入数据失败)
        End Get
    End Property

    Protected Overrides Function SkipWrite(ByVal index As Integer) As Boolean
        ' Entry &H49 of BigConfig_1000 is the controller password: it is written only when a
        ' password is to be written and is not empty.
        Return Me Is BigConfig_1000 AndAlso index = &H49 And (IFWriteContrPassword = False Or TempContrPassword = "")
    End Function
End Class
