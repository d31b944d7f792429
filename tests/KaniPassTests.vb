Imports Houkan2Bank

Public Class KaniPassTests

    <Fact>
    Public Sub TrialGoesOnForTwentyOneDaysThenEnds()
        ' Own product IDs, so the program's own first-start date is never touched.
        basKaniPass.strProductID1 = "KaniPassTest" & Guid.NewGuid().ToString("N")
        basKaniPass.strProductID2 = "9"
        basKaniPass.intFreeDay = 21
        Try
            Using objForm As New frmKaniPass
                objForm.Show()
                ' A first start leaves all 21 free days.
                Assert.Equal(21, objForm.Get_Nokori())
                ' The first day is recorded as today under the section named by strProductID2.
                Assert.Equal(Date.Today.ToString("yyyy/MM/dd"), GetSetting(basKaniPass.strProductID1, "9", "FirstDay"))
                objForm.cmdTrial.PerformClick()
                Assert.Equal(0, basKaniPass.intUserComplet)
            End Using
            ' Moving the first day 22 days back uses up the 21 free days, so none are left and the
            ' trial button is off.
            SaveSetting(basKaniPass.strProductID1, "9", "FirstDay", Date.Today.AddDays(-22).ToString("yyyy/MM/dd"))
            Using objForm As New frmKaniPass
                objForm.Show()
                Assert.Equal(0, objForm.Get_Nokori())
                Assert.False(objForm.cmdTrial.Enabled)
                objForm.Close()
                ' Closing with neither pass nor trial leaves intUserComplet at -1.
                Assert.Equal(-1, basKaniPass.intUserComplet)
            End Using
        Finally
            DeleteSetting(basKaniPass.strProductID1)
        End Try
    End Sub

    <Fact>
    Public Sub EveryPassIsRefused()
        Using objForm As New frmKaniPass
            ' Pass_Check gives -1 for a ten-digit pass as well as for an empty one.
            Assert.Equal(-1, objForm.Pass_Check("1801150101"))
            Assert.Equal(-1, objForm.Pass_Check(""))
        End Using
    End Sub

End Class
