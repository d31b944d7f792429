Imports Houkan2Bank

Public Class AutoUpdateTests

    <Fact>
    Public Sub NewestVersionIsTheFirstNumberShapedLikeOne()
        ' The first version-shaped number wins over later ones; a page with none gives Nothing.
        Assert.Equal(New Version(1, 2, 0), basAutoUpdate.Get_NewVersion("<p>最新版 Ver.1.2.0（2026/12/01 公開）</p><p>旧版 1.1.0</p>"))
        Assert.Null(basAutoUpdate.Get_NewVersion("<p>準備中です</p>"))
    End Sub

End Class
