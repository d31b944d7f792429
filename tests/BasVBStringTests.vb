Imports Houkan2Bank

Public Class BasVBStringTests

    <Fact>
    Public Sub ByteFunctionsCountFullWidthAsTwoBytes()
        Assert.Equal(3, basVBString.GARROLIO_LenB("Aあ"))
        Assert.Equal(4, basVBString.GARROLIO_LenB("ｱｲｳｴ"))
        Assert.Equal("ｱｲ", basVBString.GARROLIO_LeftB("ｱｲｳｴ", 2))
        Assert.Equal("い", basVBString.GARROLIO_MidB("あいう", 3, 2))
        Assert.Equal("う", basVBString.GARROLIO_RightB("あいう", 2))
    End Sub

End Class
