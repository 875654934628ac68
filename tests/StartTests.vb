Imports Xunit

Public Class BuildTests
    <Fact>
    Public Sub LibrariesLoad()
        Assert.Equal("GardeNix", GetType(GardeNix.Utilities).Assembly.GetName().Name)
    End Sub
End Class
