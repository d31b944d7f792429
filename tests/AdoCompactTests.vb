Imports Houkan2Bank

''' <summary>A new own DB from the shipped schema in a temp folder; closes every connection after the test.</summary>
Public MustInherit Class AdoTestBase
    Implements IDisposable

    ''' <summary>
    ''' xUnit makes a new instance for each test, so each test gets its own Guid-named folder and
    ''' database.
    ''' </summary>
    Protected ReadOnly strDir As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString)
    Protected ReadOnly strSdf As String = Path.Combine(strDir, "Houkan2Bank.sdf")

    Protected Sub New()
        Directory.CreateDirectory(strDir)
        File.WriteAllBytes(strSdf, New Byte() {})
        basADOdotNet.strDBFileNameCE = strSdf
        basADOdotNet.strSQLCEPassword = ""
        basADOdotNet.strConnectionStringCE = basADOdotNet.Create_Connection_Compact()
        ' The shipped schema script is run against the fresh file.
        basADOdotNet.Execute_Query_Compact(File.ReadAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Houkan2Bank.sql")), 0)
        ' It closes again so each test starts with the main connection closed.
        basADOdotNet.DB_Close_Compact()
    End Sub

    ''' <summary>The own DB refuses every strWhat (INSERT or DELETE) on strTable from now on, as a failing database would.</summary>
    Protected Shared Sub Refuse(ByVal strWhat As String, ByVal strTable As String)
        ' The trigger aborts the statement inside SQLite, so the program sees a failing statement.
        ' Dropping any earlier trigger first lets a later call replace the refusal.
        Assert.Equal(0, basADOdotNet.Execute_Query_Compact("DROP TRIGGER IF EXISTS refuse; CREATE TRIGGER refuse BEFORE " & strWhat & " ON " & strTable &
                                                           " BEGIN SELECT RAISE(ABORT,'refused'); END", 0))
    End Sub

    ''' <summary>
    ''' All three connections are closed before the folder is deleted, because the database files
    ''' cannot be deleted while still held open.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        basADOdotNet.DB_Close_OLEDB()
        basADOdotNet.DB_Close_Compact()
        basADOdotNet.DB_Close_Compact2()
        Directory.Delete(strDir, True)
    End Sub
End Class

<Collection("basADOdotNet")>
Public Class AdoCompactTests
    Inherits AdoTestBase

    <Fact>
    Public Sub SavedDatabaseIsFoundAtTheNextStart()
        Dim strSdf2 = Path.Combine(strDir, "second.sdf")
        ' The copy is made before any change, so the second file keeps the schema's initial 加算額.
        File.Copy(strSdf, strSdf2)
        ' The saved settings are loaded and kept so the Finally block can save them back with
        ' Put_Sys_Compact, even if an assertion fails.
        basADOdotNet.Get_Sys_Compact()
        Dim strKeepFile = basADOdotNet.strDBFileNameCE
        Dim strKeepPass = basADOdotNet.strSQLCEPassword
        Try
            Using frm As New frmOptionDBCompact
                frm.Show()
                frm.txtDB.Text = strSdf
                frm.txtPass.Text = "pass"
                frm.cmdSave.PerformClick()
            End Using
            ' Clearing the values in memory proves that the next Get_Sys_Compact reads them from
            ' the saved settings.
            basADOdotNet.strDBFileNameCE = ""
            basADOdotNet.strSQLCEPassword = ""

            Assert.Equal(0, basADOdotNet.Get_Sys_Compact())
            Assert.Equal(strSdf, basADOdotNet.strDBFileNameCE)
            Assert.Equal("pass", basADOdotNet.strSQLCEPassword)
            basADOdotNet.strConnectionStringCE = basADOdotNet.Create_Connection_Compact()
            ' The value 5 goes into the first file only.
            Assert.Equal(0, basADOdotNet.Execute_Query_Compact("UPDATE 設定 SET 加算額=5 WHERE ID=1", 0))

            ' With the own DB open (as after 検索), a second saved file is the one the next query reads
            ' and 接続確認's path on a missing file fails.
            Using frm As New frmOptionDBCompact
                frm.Show()
                frm.txtDB.Text = strSdf2
                frm.cmdSave.PerformClick()
            End Using
            Assert.Equal(0, basADOdotNet.Execute_Query_Compact2("SELECT 加算額 FROM 設定 WHERE ID=1", 1))
            Assert.True(basADOdotNet.SqlCeResultSet.Read())
            ' Reading 0 rather than 5 shows that the query used the second file. SQLite returns
            ' integers as Long.
            Assert.Equal(0L, basADOdotNet.SqlCeResultSet("加算額"))

            basADOdotNet.strDBFileNameCE = Path.Combine(strDir, "none.sdf")
            basADOdotNet.strConnectionStringCE = basADOdotNet.Create_Connection_Compact()
            Assert.Equal(-1, basADOdotNet.DB_Open_Compact())
        Finally
            basADOdotNet.strDBFileNameCE = strKeepFile
            basADOdotNet.strSQLCEPassword = strKeepPass
            basADOdotNet.Put_Sys_Compact()
        End Try
    End Sub

    <Fact>
    Public Sub HistorySearchReadsMonthsAsDatesAndLooksUpHoldersOnTheSecondConnection()
        ' The prefix ends after 預金者名. Each call appends the month, the debit date, 請求額, 加算額 and
        ' 結果.
        Dim strInsert = "INSERT INTO 請求履歴 (顧客番号,銀行番号,支店番号,預金種目,口座番号,預金者名,請求月,引落日,請求額,加算額,結果) VALUES ('1','0001','001','1','1234567','ﾔﾏﾀﾞ ﾀﾛｳ',"
        Assert.Equal(0, basADOdotNet.DB_Open_Compact())
        Assert.Equal(0, basADOdotNet.Execute_Query_Compact(strInsert & "'2017/12/01','2017/12/27',5000,300,'1')", 0))
        ' Written with a time, this month is still normalised like the others, so the month range
        ' finds it.
        Assert.Equal(0, basADOdotNet.Execute_Query_Compact(strInsert & "'2017/11/01 0:00:00','2017/11/27',4000,300,'0')", 0))
        ' January lies outside the 11–12 range searched below, which leaves two rows.
        Assert.Equal(0, basADOdotNet.Execute_Query_Compact(strInsert & "'2018/01/01','2018/01/27',3000,300,'1')", 0))
        Assert.Equal(0, basADOdotNet.Execute_Query_Compact("INSERT INTO 利用者口座 (利用者ID,預金者名,利用者名,開始日) VALUES (7,'ﾔﾏﾀﾞ ﾀﾛｳ','山田太郎','2017/04/01')", 0))

        Using frm As New frmSeikyuSearch
            frm.Show()
            frm.txtTaisyoMonth1.Value = #11/1/2017#
            frm.txtTaisyoMonth2.Value = #12/1/2017#
            frm.cmdSearch.PerformClick()
            Assert.Equal(2, frm.dgvData.Rows.Count)
            Assert.Equal("2017/11", frm.dgvData.Rows(0).Cells(0).Value)
            Assert.Equal("2017/12", frm.dgvData.Rows(1).Cells(0).Value)
            ' For December, column 11 shows 5300, which matches 請求額 5000 and 加算額 300.
            Assert.Equal("5300", frm.dgvData.Rows(1).Cells(11).Value)
            ' The holder is looked up by 預金者名 in 利用者口座 and shown as ID-name.
            Assert.Equal("7-山田太郎", frm.dgvData.Rows(1).Cells(13).Value)

            ' 訪看鳥追加 writes the failed debit into the billing file, not the collected one (結果 0) also listed.
            Dim strHkn As String = Path.Combine(strDir, "data.hkn")
            ' A fresh billing file is built through the read-write connection string so Put_Houkan
            ' can write into it.
            File.WriteAllBytes(strHkn, New Byte() {})
            basADOdotNet.strConnectionStringAccess2007 = basADOdotNet.Create_Connection_Access2007(strHkn, "")
            basADOdotNet.Execute_Query_OleDB(File.ReadAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "hkn_schema.sql")), 0)
            basHoukan2Bank.strHoukanDBFileName = strHkn
            basHoukan2Bank.strHokan2Date = "2017/12/01"
            basHoukan2Bank.strHokan2Name = "未収金"
            basHoukan2Bank.strHokan2Provider = "2222222222"
            ' Put_Houkan is private, so it is called through reflection. It must return 1 for the
            ' single failed December debit.
            Assert.Equal(1, GetType(frmSeikyuSearch).GetMethod("Put_Houkan", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(frm, Nothing))
        End Using
        basADOdotNet.Execute_Query_OleDB("SELECT pat_id,amount FROM t_bill_for_pat", 1)
        Assert.True(basADOdotNet.OledbDataRdr.Read())
        Assert.Equal("7:5300", basADOdotNet.OledbDataRdr("pat_id").ToString & ":" & basADOdotNet.OledbDataRdr("amount").ToString)
        ' A second Read giving False proves that exactly one row was written.
        Assert.False(basADOdotNet.OledbDataRdr.Read())
    End Sub

    <Fact>
    Public Sub FailedStatementOrQueryGivesMinusOne_AClosedConnectionReopens()
        Assert.Equal(0, basADOdotNet.DB_Open_Compact())
        ' An unknown column or table gives -1 instead of throwing.
        Assert.Equal(-1, basADOdotNet.Execute_Query_Compact("UPDATE 設定 SET 無い列=1", 0))
        Assert.Equal(-1, basADOdotNet.Execute_Query_Compact2("SELECT * FROM 無い表", 1))
        ' 委託者情報 and 銀行マスタ close the main connection as they close; the main window still reads.
        Assert.Equal(0, basADOdotNet.DB_Close_Compact())
        ' The main connection is closed here, yet Execute_Query_Compact2 still returns 0 and reads
        ' row 1 of 設定.
        Assert.Equal(0, basADOdotNet.Execute_Query_Compact2("SELECT * FROM 設定 WHERE ID=1", 1))
        Assert.True(basADOdotNet.SqlCeResultSet.Read())
        Assert.Equal(1L, basADOdotNet.SqlCeResultSet("顧客番号"))
    End Sub

    <Fact>
    Public Sub OptionsSavedAreReadAtTheNextStart()
        Dim strHkn As String = Path.Combine(strDir, "data.hkn")
        Using frm As New frmOption
            frm.Show()
            frm.txtKasanMoney.Text = "150"
            frm.txtHoukanDB.Text = strHkn
            frm.txtHikiotoshiDay.Text = "27"
            ' With the box unchecked, the setting is stored as 0, as the assertion at 746 expects.
            frm.chkKokyakuNumber.Checked = False
            frm.cmdSave.PerformClick()
        End Using
        ' Each value is reset to something other than what was saved, so Get_Sys must read every
        ' one back.
        basHoukan2Bank.intKasanKingaku = 0
        basHoukan2Bank.strHoukanDBFileName = ""
        basHoukan2Bank.strHikiotoshi = ""
        basHoukan2Bank.intKokyakuNumber = 1

        basHoukan2Bank.Get_Sys()
        Dim objRead() As Object = {basHoukan2Bank.intKasanKingaku, basHoukan2Bank.strHoukanDBFileName, basHoukan2Bank.strHikiotoshi, basHoukan2Bank.intKokyakuNumber}
        ' The shared default is restored before the Assert, so it is reset even when the Assert
        ' throws.
        basHoukan2Bank.intKokyakuNumber = 1
        ' The comparison is element by element, so the types must match too: Integer 150, the
        ' path, the text "27", and Integer 0.
        Assert.Equal(New Object() {150, strHkn, "27", 0}, objRead)
    End Sub

End Class
