Public Class SmokeTests
    <Fact>
    Public Sub ResolveStringGivesDigits()
        Assert.Equal("1783983761", StringResources.ResolveString(1783983761))
    End Sub
End Class
