''' <summary>
''' Checks two basics of CommonPrj.Common. The first is Calc_CRC, which folds one byte at a time
''' into the shared CRCH/CRCL pair, so the pair must be preset to FF before the first byte. The
''' second is the numeric values and aliases of its enums that other code compares against.
''' </summary>
Public Class CommonTests
    <Fact>
    Public Sub Calc_CRC_gives_the_Modbus_CRC_of_a_read_frame()
        ' 01 03 00 00 00 0A is sent with the CRC bytes C5 CD (low byte first).
        CommonPrj.Common.CRCH = &HFF : CommonPrj.Common.CRCL = &HFF
        ' Calc_CRC returns nothing; the running CRC lives only in CRCL and CRCH, so the bytes must
        ' go in frame order.
        For Each b As Byte In New Byte() {&H1, &H3, &H0, &H0, &H0, &HA}
            CommonPrj.Common.Calc_CRC(b)
        Next
        Assert.Equal(CByte(&HC5), CommonPrj.Common.CRCL)
        Assert.Equal(CByte(&HCD), CommonPrj.Common.CRCH)
    End Sub

    <Fact>
    Public Sub Enum_aliases_carry_the_values_the_parts_compare_with()
        Assert.Equal(0, CInt(CommonPrj.Common._Language.中文))
        Assert.Equal(2, CInt(CommonPrj.Common._Language.Taiwan))
        Assert.Equal(CommonPrj.Common._Language.en_US, CommonPrj.Common._Language.English)
        Assert.Equal(0, CInt(CommonPrj.Common.ReadPWResult.Error))
        Assert.Equal(2, CInt(CommonPrj.Common.ReadPWResult.operate_cancel))
        Assert.Equal(CommonPrj.Common._AlarmType.Shutdown, CommonPrj.Common._AlarmType.SD)
        Assert.Equal(CommonPrj.Common._AlarmType.Safety, CommonPrj.Common._AlarmType._EmPty)
        Assert.Equal(3, CInt(CommonPrj.Common.eComType.TCPIP))
    End Sub
End Class
