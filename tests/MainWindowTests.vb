Imports System.Reflection
Imports Houkan2Bank

' Mono's Windows Forms is not safe across threads: the test classes run one after another.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' The main window's jobs through frmMain's own handlers, on a form that is never shown (its Load, the
' licence gate, never runs) and on files the test makes.
<Collection("basADOdotNet")>
Public Class MainWindowTests
    Inherits AdoTestBase

    ''' <summary>
    ''' xUnit builds a new class instance for each test, so every test gets a fresh frmMain and its
    ''' own files.
    ''' </summary>
    Private ReadOnly frm As New frmMain

    Public Sub New()
        Dim strHkn As String = Path.Combine(strDir, "data.hkn")
        ' The connection points at this empty data.hkn, and the schema script run next creates the
        ' billing tables in it.
        File.WriteAllBytes(strHkn, New Byte() {})
        basADOdotNet.strConnectionStringAccess2007 = basADOdotNet.Create_Connection_Access2007(strHkn, "")
        basADOdotNet.Execute_Query_OleDB(File.ReadAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "hkn_schema.sql")), 0)
        ' Patient 1 has a share of 1200 plus a 300 bill line, patient 2 only a 2000 bill header,
        ' patients 3 and 4 shares of 0, and patient 4 no birth date.
        For Each s In {"INSERT INTO m_insd (pat_id,pat_cd,pat_nm,pat_knm,pat_sex,pat_birthday) VALUES (1,'A01','山田太郎','やまだたろう','1',#1950/04/01#)",
                       "INSERT INTO m_insd (pat_id,pat_cd,pat_nm,pat_knm,pat_sex,pat_birthday) VALUES (2,'A02','佐藤花子','さとうはなこ','2',#1989/01/08#)",
                       "INSERT INTO m_insd (pat_id,pat_cd,pat_nm,pat_knm,pat_sex,pat_birthday) VALUES (3,'A03','鈴木一郎','すずきいちろう','1',#1930/05/05#)",
                       "INSERT INTO m_insd (pat_id,pat_cd,pat_nm,pat_knm,pat_sex,pat_birthday) VALUES (4,'A04','田中次郎','たなかじろう','1',NULL)",
                       "INSERT INTO npb_sum (pat_id,ym,pat_share,plan_pts,wi_lm_pts,ins_unit_price) VALUES (1,#2017/12/01#,1200,100,100,10)",
                       "INSERT INTO npb_sum (pat_id,ym,pat_share,plan_pts,wi_lm_pts,ins_unit_price) VALUES (3,#2017/12/01#,0,100,100,10)",
                       "INSERT INTO npb_sum (pat_id,ym,pat_share,plan_pts,wi_lm_pts,ins_unit_price) VALUES (4,#2017/12/01#,0,100,100,10)",
                       "INSERT INTO t_bill_for_pat (pat_id,ym,line_no,amount) VALUES (1,#2017/12/01#,1,300)",
                       "INSERT INTO t_med_bill_header (pat_id,ym,kingakukei) VALUES (2,#2017/12/01#,2000)"}
            basADOdotNet.Execute_Query_OleDB(s, 0)
        Next
        basADOdotNet.DB_Close_ACCESS2007()
        ' The writing connection is closed before the screen's code reads the file through the
        ' connection from Create_Connection_Access2007R.
        basADOdotNet.strConnectionStringAccess2007 = basADOdotNet.Create_Connection_Access2007R(strHkn, "")
        ' Only patients 1 and 2 have accounts: added fee 100 with debit day 27, and fee 0 with
        ' debit day 10.
        For Each s In {"(1,'00000000000000000001','0009','100','1','7654321','ﾔﾏﾀﾞﾀﾛｳ',100,'2017/12/01','27','三井住友銀行','東京中央')",
                       "(2,'00000000000000000002','0005','001','1','1111111','ｻﾄｳﾊﾅｺ',0,'2017/04/01','10','三菱ＵＦＪ銀行','本店')"}
            basADOdotNet.Execute_Query_Compact("INSERT INTO 利用者口座 (利用者ID,顧客番号,銀行番号,支店番号,預金種目,口座番号,預金者名,加算額,開始日,引落し日,銀行名,支店名) VALUES " & s, 0)
        Next
        basNetKyoutuu.strMyMachineName = "TESTPC"
        ' Load never runs, so the two grids' columns are built here by the form's own setup
        ' methods.
        Call_Private("Set_Grid")
        Call_Private("Set_Grid2")
        ' Mono's DateTimePicker gives its Text only once its handle exists.
        frm.txtTaisyoMonth.Handle.ToString()
        frm.txtFurikaeDay.Handle.ToString()
        frm.txtTaisyoMonth.Value = #12/1/2017#
        frm.txtFurikaeDay.Value = #12/27/2017#
    End Sub

    ''' <summary>
    ''' Call_Private runs a private frmMain member by name with the given arguments and returns its
    ''' result.
    ''' </summary>
    Private Function Call_Private(ByVal strName As String, ParamArray objArgs() As Object) As Object
        Return GetType(frmMain).GetMethod(strName, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(frm, objArgs)
    End Function

    Private Function Cells(ByVal dgv As DataGridView, ByVal intCol As Integer) As String
        Return String.Join(",", dgv.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(intCol).Value)))
    End Function

    ''' <summary>
    ''' Search_And_Total searches, then totals by debit day; an empty day takes every account.
    ''' </summary>
    Private Sub Search_And_Total(ByVal strDay As String)
        Call_Private("cmdSearch_Click", Nothing, EventArgs.Empty)
        frm.txtHikiotoshiDay.Text = strDay
        Call_Private("cmdCalc_Click", Nothing, EventArgs.Empty)
    End Sub

    <Fact>
    Public Sub SearchListsTheMonthsChargesWithAccountMarks()
        ' With chkZero checked, patients 3 and 4, whose charge is 0, are listed too.
        frm.chkZero.Checked = True
        Call_Private("cmdSearch_Click", Nothing, EventArgs.Empty)

        ' 田中次郎 has no birth date in the billing file.
        Assert.Equal("佐藤花子,鈴木一郎,田中次郎,山田太郎", Cells(frm.dgvData, 1))
        ' Rows follow the kana names' order; patient 1's 1500 is the share of 1200 plus the 300
        ' bill line, and patient 2's 2000 comes from the bill header.
        Assert.Equal("2000,0,0,1500", Cells(frm.dgvData, 6))
        ' Birth dates are shown in the Japanese era form; a missing one stays blank.
        Assert.Equal("H01.01.08,S05.05.05,,S25.04.01", Cells(frm.dgvData, 4))
        ' Column 8 marks the patients who have a bank account row.
        Assert.Equal("登録あり,,,登録あり", Cells(frm.dgvData, 8))
    End Sub

    <Fact>
    Public Sub TotalsByAccountAndByDebitDay()
        Search_And_Total("")
        ' There is one row per account, so patients without an account drop out here.
        Assert.Equal("00000000000000000001,00000000000000000002", Cells(frm.dgvData2, 1))
        ' In the total column, 1500 + 100 added fee = 1600, and 2000 + 0 = 2000.
        Assert.Equal("1600,2000", Cells(frm.dgvData2, 12))
        Assert.Equal("2017/12/27,2017/12/27", Cells(frm.dgvData2, 2))

        ' Day 10 keeps only patient 2's account, whose debit day is 10.
        frm.txtHikiotoshiDay.Text = "10"
        Call_Private("cmdCalc_Click", Nothing, EventArgs.Empty)
        Assert.Equal("ｻﾄｳﾊﾅｺ", Cells(frm.dgvData2, 9))
    End Sub

    <Fact>
    Public Sub RequestFileAndHistoryAddedOrReplaced()
        Dim strFile As String = Path.Combine(strDir, "ZENGIN.TXT")
        Search_And_Total("")
        basBankData.strNowBankHikiotoshiDate = "2017/12/27"
        basBankData.strNowBankHikiotoshiDay = "1227"

        Assert.Equal(0, basBankData.Create_ZenginFD2(frm.dgvData2, 1, 3, 4, 7, 8, 9, 10, 11, 14, strFile))
        ' Five records of 120 bytes plus a CRLF each give 5 × 122 = 610 bytes.
        Assert.Equal(5 * 122, New FileInfo(strFile).Length)
        ' Yes adds the month's two rows again each time, so two calls leave four.
        Assert.Equal(0, Call_Private("Put_Seikyu_History", CInt(DialogResult.Yes)))
        Assert.Equal(0, Call_Private("Put_Seikyu_History", CInt(DialogResult.Yes)))
        Assert.Equal("4", History_Count())
        ' No replaces the month's rows, leaving just the two of this run.
        Assert.Equal(0, Call_Private("Put_Seikyu_History", CInt(DialogResult.No)))
        Assert.Equal("2", History_Count())

        ' A history row that can't be added, or a month that can't be removed, is reported as a failure.
        Refuse("INSERT", "請求履歴")
        Assert.Equal(-1, Call_Private("Put_Seikyu_History", CInt(DialogResult.Yes)))
        Refuse("DELETE", "請求履歴")
        Using objAnswer As New MessageBoxAnswer
            Assert.Equal(-1, Call_Private("Put_Seikyu_History", CInt(DialogResult.No)))
            Assert.Equal({"エラー発生"}, objAnswer.Captions)
        End Using
        ' Neither refused call changed the month's rows.
        Assert.Equal("2", History_Count())
    End Sub

    <Fact>
    Public Sub DebitDayPastTheMonthsEndIsItsLastDay()
        ' As 31 in a 30-day month: one day past the end of this month.
        Dim intDays As Integer = Date.DaysInMonth(Date.Today.Year, Date.Today.Month)
        basHoukan2Bank.strHikiotoshi = (intDays + 1).ToString
        Try
            Call_Private("Set_Hikiotoshiday")
            ' Set_Hikiotoshiday holds the day at the month's last day rather than rolling into the
            ' next month.
            Assert.Equal(New Date(Date.Today.Year, Date.Today.Month, intDays), frm.txtFurikaeDay.Value.Date)
        Finally
            basHoukan2Bank.strHikiotoshi = ""
        End Try
    End Sub

    Private Function History_Count() As String
        ' Mode 1 leaves the reader open in SqlCeResultSet so the count can be read.
        basADOdotNet.Execute_Query_Compact2("SELECT count(*) AS n FROM 請求履歴 WHERE 請求月='2017/12/01 0:00:00' AND 引落日='2017/12/27'", 1)
        basADOdotNet.SqlCeResultSet.Read()
        Return basADOdotNet.SqlCeResultSet("n").ToString
    End Function

    <Fact>
    Public Sub TotalsCsvWithHeaders()
        Dim strFile As String = Path.Combine(strDir, "list.csv")
        ' Debit day 27 keeps only patient 1's account.
        Search_And_Total("27")

        Assert.Equal(0, basDataGridView2CSVFile.DGV2CSV(frm.dgvData2, strFile))
        Dim strLines() As String = File.ReadAllLines(strFile, Text.Encoding.GetEncoding("Shift_JIS"))
        Assert.Equal(2, strLines.Length)
        Assert.StartsWith("No,顧客番号,引落し日,", strLines(0))
        ' The charge of 1500, the added fee of 100 and the total of 1600 sit side by side in the
        ' data line.
        Assert.StartsWith("1,00000000000000000001,2017/12/27,0009,100,三井住友銀行,東京中央,1,7654321,ﾔﾏﾀﾞﾀﾛｳ,1500,100,1600,", strLines(1))
    End Sub

    <Fact>
    Public Sub BackupNamedByWeekdayOverwritesLastWeeks()
        ' The backup name starts with Get_Yobi_Alph's weekday for a fixed date, and an older file
        ' of that name is put in place first.
        Dim strBackup As String = Path.Combine(strDir, basNetKyoutuu.Get_Yobi_Alph(#12/15/2026#) & "-Houkan2Bank.sdf")
        File.WriteAllText(strBackup, "last week")

        Assert.Equal(0, basNetKyoutuu.File_Copy(basADOdotNet.strDBFileNameCE, strBackup))
        ' The weekday comes out as an English three-letter name.
        Assert.EndsWith("Tue-Houkan2Bank.sdf", strBackup)
        ' File_Copy replaced the older file with the same bytes as the test database.
        Assert.Equal(File.ReadAllBytes(strSdf), File.ReadAllBytes(strBackup))
    End Sub

End Class
