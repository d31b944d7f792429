Imports Houkan2Bank

Public Class BasVBStringTests

    <Fact>
    Public Sub ByteFunctionsCountFullWidthAsTwoBytes()
        Assert.Equal(3, basVBString.GARROLIO_LenB("Aあ"))
        Assert.Equal(4, basVBString.GARROLIO_LenB("ｱｲｳｴ"))
        Assert.Equal("ｱｲ", basVBString.GARROLIO_LeftB("ｱｲｳｴ", 2))
        Assert.Equal("い", basVBString.GARROLIO_MidB("あいう", 3, 2))
        Assert.Equal("う", basVBString.GARROLIO_RightB("あいう", 2))
        ' More bytes than the text holds give the whole text, as Left and Right do.
        Assert.Equal("ｱｲ", basVBString.GARROLIO_LeftB("ｱｲ", 4))
        Assert.Equal("あい", basVBString.GARROLIO_RightB("あい", 6))
    End Sub

End Class
