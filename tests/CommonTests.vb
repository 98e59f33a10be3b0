Public Class CommonTests
    <Fact>
    Public Sub PicDataArr_starts_empty()
        Assert.Null(CommonPrj.PicDataArr.InitPicData_1600)
    End Sub
End Class
