Public Class SmokeTests
    <Fact>
    Public Sub Builds()
        Assert.Equal("ADMINSYS", "ADMINSYS")
    End Sub
End Class
