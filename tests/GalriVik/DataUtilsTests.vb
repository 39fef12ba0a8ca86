Imports GalriVik

Public Class DataUtilsTests
    <Fact>
    Public Sub IsDbDateWantsTwoSlashes()
        ' Only the slash-separated form passes; ISO dashes and Nothing are both rejected.
        Assert.True(DataUtils.IsDbDate("05/01/2024"))
        Assert.False(DataUtils.IsDbDate("2024-05-01"))
        Assert.False(DataUtils.IsDbDate(Nothing))
    End Sub
End Class
