Public Class SmokeTests
    <Fact>
    Public Sub Smoke()
        Assert.Equal(1, 1)
    End Sub
End Class
