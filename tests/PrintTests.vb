Imports System.Reflection
Imports NPOI.HSSF.UserModel

Public Class PrintTests

    '13 口座振替一覧の印刷: frmMainのDGV2EXCEL6がテンプレートに41行(2ページ)と合計を書く
    <Fact>
    Public Sub DebitListPrint_WritesPagesRowsAndTotal()
        ' A fresh random directory under the temp path keeps this run's output apart from other
        ' runs, and the Finally block deletes it with its contents.
        Dim strDir As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(strDir)
        Try
            Dim intRet As Object
            Dim strTitles() As String
            Using objForm As New Houkan2Bank.frmMain
                Const BF As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic
                ' Set_Grid2 is private, so it is called through reflection, and it must run before
                ' rows are added because each Rows.Add call below supplies 15 values that need the
                ' grid's columns.
                GetType(Houkan2Bank.frmMain).GetMethod("Set_Grid2", BF).Invoke(objForm, Nothing)
                For I As Integer = 1 To 41
                    objForm.dgvData2.Rows.Add(I.ToString, "C" & I, "2017/12/27", "0001", "002", "銀行" & I, "支店" & I, "普通", "1234567",
                                              "ﾔﾏﾀﾞ " & I, (1000 * I).ToString, I.ToString, (1001 * I).ToString, "", "2017/04/01")
                Next
                ' The header texts are taken while the form still exists, so they can later be
                ' compared with row 2 of every sheet.
                strTitles = objForm.dgvData2.Columns.Cast(Of DataGridViewColumn).Select(Function(objCol) objCol.HeaderText).ToArray()
                ' Pointing TempPath at the test directory is what makes 口座振替一覧控え.xls appear there
                ' to be read back.
                objForm.XlsReportCtrl1.TempPath = strDir
                Dim strH() As String = {"", "L1,2017/12/01", "G1,2017/12", "G2,2017/12/27"}
                ' The assertions expect data from sheet row 3 with 40 rows per page, so the 41
                ' rows give two sheets, with rows 1 to 40 on the first and row 41 on the second.
                intRet = GetType(Houkan2Bank.frmMain).GetMethod("DGV2EXCEL6", BF).Invoke(objForm, New Object() {
                    objForm.XlsReportCtrl1, objForm.dgvData2, Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "口座振替一覧2.xls"),
                    "口座振替一覧", 3, 40, strH, 3, "L2", New String(16) {}, 0, 0})
            End Using
            Assert.Equal(0, intRet)

            Dim objBook As HSSFWorkbook
            Using objStream As FileStream = File.OpenRead(Path.Combine(strDir, "口座振替一覧控え.xls"))
                objBook = New HSSFWorkbook(objStream)
            End Using
            Assert.Equal(2, objBook.NumberOfSheets)
            ' The helper reads a cell as text and fails if that row or cell was never written.
            Dim Text = Function(intPage As Integer, intRow As Integer, intCol As Integer) objBook.GetSheetAt(intPage).GetRow(intRow).GetCell(intCol).ToString
            For intP As Integer = 0 To 1
                ' Each pass copies the loop value, so the lambda refers to a fixed page.
                Dim intPage As Integer = intP
                Assert.Equal(strTitles, Enumerable.Range(0, 15).Select(Function(intCol) Text(intPage, 2, intCol)))
                Assert.Equal("2017/12/01", Text(intPage, 0, 11))
                Assert.Equal("2017/12", Text(intPage, 0, 6))
                Assert.Equal("2017/12/27", Text(intPage, 1, 6))
                ' Each page carries its own number, 1 and 2.
                Assert.Equal((intPage + 1).ToString, Text(intPage, 1, 11))
            Next
            ' Amounts come back with thousands separators, so 1000 reads as "1,000".
            Assert.Equal({"1", "C1", "2017/12/27", "0001", "002", "銀行1", "支店1", "普通", "1234567", "ﾔﾏﾀﾞ 1", "1,000", "1", "1,001", "", "2017/04/01"},
                         Enumerable.Range(0, 15).Select(Function(intCol) Text(0, 3, intCol)))
            Assert.Equal("40", Text(0, 42, 0))
            Assert.Equal({"41", "C41", "41,000", "41", "41,041"}, {Text(1, 3, 0), Text(1, 3, 1), Text(1, 3, 10), Text(1, 3, 11), Text(1, 3, 12)})
            ' The total row follows the single data row on the second page, and the numbers add up
            ' as 1 to 41 = 861, then 861 × 1000 = 861,000 and 861 × 1001 = 861,861.
            Assert.Equal({"合計", "861,000", "861", "861,861"}, Enumerable.Range(9, 4).Select(Function(intCol) Text(1, 4, intCol)))
        Finally
            Directory.Delete(strDir, True)
        End Try
    End Sub

End Class
