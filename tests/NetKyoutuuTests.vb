Imports Houkan2Bank
Imports Microsoft.VisualBasic.FileIO

Public Class NetKyoutuuTests

    <Fact>
    Public Sub KatakanaHalf2AcceptsOnlyZenginCharacters()
        ' Accepted are half-width kana with voiced and small forms, the space, upper-case letters,
        ' digits and the marks ) ( - / .
        For Each s In {"ﾔﾏﾀﾞ ﾀﾛｳ", "ｶ)ABC-1/2.(ﾊﾟ)", "ｷｬｯ"}
            Assert.True(basNetKyoutuu.Is_KatakanaHalf2(s), s)
        Next
        ' Refused are full-width kana and letters, lower case, the comma, the half-width middle
        ' dot and kanji.
        For Each s In {"ヤマダ", "ＡＢＣ", "abc", "ｱ,ｲ", "ｱ･ｲ", "山田"}
            Assert.False(basNetKyoutuu.Is_KatakanaHalf2(s), s)
        Next
    End Sub

    <Fact>
    Public Sub CharacterSetTellsFullHalfAndMixed()
        ' 3 means all full-width, 1 all half-width, and 2 a mix of both.
        Assert.Equal(3, basNetKyoutuu.Check_CharacterSet("山田ヤマダ"))
        Assert.Equal(1, basNetKyoutuu.Check_CharacterSet("ﾔﾏﾀﾞ abc"))
        Assert.Equal(2, basNetKyoutuu.Check_CharacterSet("山田ﾀﾛｳ"))
    End Sub

    <Fact>
    Public Sub WarekiChangesEraOnItsFirstDay()
        ' Each era starts on its own first day, so the day before still carries the old era.
        Assert.Equal("S64.01.07", basNetKyoutuu.Convert_Date_Wareki(#1/7/1989#, 3))
        Assert.Equal("H01.01.08", basNetKyoutuu.Convert_Date_Wareki(#1/8/1989#, 3))
        Assert.Equal("H31.04.30", basNetKyoutuu.Convert_Date_Wareki(#4/30/2019#, 3))
        Assert.Equal("R01.05.01", basNetKyoutuu.Convert_Date_Wareki(#5/1/2019#, 3))
    End Sub

    <Fact>
    Public Sub AddMonthFromMonthEndGivesLastDayOfShortMonth()
        ' From the last day of a 31-day month, one month on gives the last day of the shorter
        ' month, 28 here.
        Assert.Equal(#2/28/2017#, DateTime.Parse(basNetKyoutuu.Add_Month(#1/31/2017#.ToString, 1)))
    End Sub

    <Fact>
    Public Sub DGV2CSVWritesHeadersAndQuotedFields()
        ' The test makes a folder of its own, which is removed in Finally.
        Dim strDir = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString)
        Directory.CreateDirectory(strDir)
        Try
            Dim strFile = Path.Combine(strDir, "out.csv")
            Using dgv As New DataGridView
                dgv.Columns.Add("column1", "氏名")
                dgv.Columns.Add("column2", "備考")
                dgv.Rows.Add("山田", "a,b")
                dgv.Rows.Add("ﾔﾏﾀﾞ", "x""y")
                Assert.Equal(0, basDataGridView2CSVFile.DGV2CSV(dgv, strFile))
            End Using
            Dim lines As New List(Of String())
            ' Reading back with TextFieldParser checks the quoting: the comma stays inside its
            ' field and the doubled quote returns as one.
            Using tfp As New TextFieldParser(strFile, System.Text.Encoding.GetEncoding("Shift_JIS"))
                tfp.SetDelimiters(",")
                Do Until tfp.EndOfData
                    lines.Add(tfp.ReadFields())
                Loop
            End Using
            ' The header titles come first, then one line per row.
            Assert.Equal(3, lines.Count)
            Assert.Equal({"氏名", "備考"}, lines(0))
            Assert.Equal({"山田", "a,b"}, lines(1))
            Assert.Equal({"ﾔﾏﾀﾞ", "x""y"}, lines(2))
        Finally
            Directory.Delete(strDir, True)
        End Try
    End Sub

End Class
