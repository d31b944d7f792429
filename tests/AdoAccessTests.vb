Imports Houkan2Bank

''' <summary>
''' xUnit runs the tests of one collection one after another. That is needed because basADOdotNet
''' keeps its connection strings and open connections in shared state, which every test here
''' changes.
''' </summary>
<Collection("basADOdotNet")>
Public Class AdoAccessTests
    Inherits AdoTestBase

    ''' <summary>
    ''' The file lives in AdoTestBase's per-instance folder, so each test builds its own billing
    ''' file.
    ''' </summary>
    Private ReadOnly strHkn As String = Path.Combine(strDir, "data.hkn")

    ' Two patients, Nov and Dec 2017: care (npb_sum), health (t_med_bill_header), self-pay
    ' (t_bill_cover_all), written in the billing file's Access SQL through a read-write connection.
    Public Sub New()
        File.WriteAllBytes(strHkn, New Byte() {})
        basADOdotNet.strConnectionStringAccess2007 = basADOdotNet.Create_Connection_Access2007(strHkn, "")
        basADOdotNet.DB_Open_ACCESS2007()
        basADOdotNet.Execute_Query_OleDB(File.ReadAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "hkn_schema.sql")), 0)
        For Each s In {"INSERT INTO m_insd VALUES (1,'A01','山田太郎','ヤマダタロウ','1',#1950/04/01#,NULL,NULL,NULL,'1')",
                       "INSERT INTO m_insd VALUES (2,'A02','佐藤花子','サトウハナコ','2',#1945/01/15#,NULL,NULL,NULL,'1')",
                       "INSERT INTO npb_sum VALUES (1,#2017/12/01#,1000,200,NULL,NULL,NULL,100,100,10)",
                       "INSERT INTO npb_sum VALUES (2,#2017/12/01#,3000,NULL,NULL,NULL,NULL,120,100,10)",
                       "INSERT INTO npb_sum VALUES (1,#2017/11/01#,500,0,0,0,0,100,100,10)",
                       "INSERT INTO npb_sum VALUES (2,#2017/11/01#,0,0,0,0,0,100,100,10)",
                       "INSERT INTO t_med_bill_header VALUES (1,#2017/12/01#,700)",
                       "INSERT INTO t_med_bill_header VALUES (1,#2017/12/01#,300)",
                       "INSERT INTO t_med_bill_header VALUES (2,#2017/12/01#,0)",
                       "INSERT INTO t_bill_cover_all VALUES (2,#2017/12/01#,1,500)",
                       "INSERT INTO t_bill_cover_all VALUES (2,#2017/12/01#,0,999)",
                       "INSERT INTO m_pvd VALUES ('1111111111','1')",
                       "INSERT INTO m_pvd VALUES ('2222222222','2')"}
            ' Each INSERT must report exactly one affected row, so a schema mismatch fails here
            ' rather than in a later assertion.
            Assert.Equal(1, basADOdotNet.Execute_Query_OleDB(s, 0))
        Next
        basADOdotNet.DB_Close_ACCESS2007()
        basADOdotNet.strConnectionStringAccess2007 = basADOdotNet.Create_Connection_Access2007R(strHkn, "")
        ' Work rows are stored and filtered per machine name, and Work_Rows reads only the TESTPC
        ' rows.
        basNetKyoutuu.strMyMachineName = "TESTPC"
    End Sub

    Private Function Work_Rows() As List(Of String)
        Dim lst As New List(Of String)
        ' Ordering by patient and amount makes the joined row text deterministic. Mode 1 leaves
        ' the rows open in SqlCeResultSet for the loop below.
        basADOdotNet.Execute_Query_Compact2("SELECT * FROM 作業用請求データ WHERE マシン名='TESTPC' ORDER BY 利用者ID,請求額", 1)
        Do While basADOdotNet.SqlCeResultSet.Read
            lst.Add(basADOdotNet.SqlCeResultSet("利用者ID").ToString & ":" & basADOdotNet.SqlCeResultSet("請求額").ToString)
        Loop
        Return lst
    End Function

    ''' <summary>
    ''' With intZero 1, zero amounts appear as well, such as "2:0" in December and November. The
    ''' t_bill_cover_all row holding 999 appears in neither mode, and a month with no data gives an
    ''' empty list.
    ''' </summary>
    <Theory>
    <InlineData("2017/12/01", 0, "1:1000,1:1200,2:500,2:2800")>
    <InlineData("2017/12/01", 1, "1:1000,1:1200,2:0,2:500,2:2800")>
    <InlineData("2017/11/01", 0, "1:500")>
    <InlineData("2017/11/01", 1, "1:500,2:0")>
    <InlineData("2018/01/01", 1, "")>
    Public Sub MonthsChargesFromTheFourSources(ByVal strMonth As String, ByVal intZero As Integer, ByVal strRows As String)
        Assert.Equal(0, basADOdotNet.DB_Open_Compact())
        ' The stray patient-9 row never shows up in the expected lists, which checks that
        ' Create_seikyuData first clears this machine's work rows.
        basADOdotNet.Execute_Query_Compact("INSERT INTO 作業用請求データ (利用者ID,請求額,マシン名) VALUES (9,1,'TESTPC')", 0)

        Dim intCount = basHoukan2Bank.Create_seikyuData(strMonth, intZero)

        Dim lst = Work_Rows()
        Assert.Equal(strRows, String.Join(",", lst))
        ' Create_seikyuData must return the number of work rows it wrote.
        Assert.Equal(lst.Count, intCount)
    End Sub

    <Fact>
    Public Sub WorkRowsKeepPatientAndMonthAsDates()
        basHoukan2Bank.Create_seikyuData("2017/12/01", 0)
        basADOdotNet.Execute_Query_Compact2("SELECT * FROM 作業用請求データ WHERE 利用者ID=1 AND 請求月='2017/12/01'", 1)
        Assert.True(basADOdotNet.SqlCeResultSet.Read)
        ' #4/1/1950# is a month/day/year literal, the same day as the #1950/04/01# inserted into
        ' m_insd. It has to come back as a Date, not as text.
        Assert.Equal(#4/1/1950#, basADOdotNet.SqlCeResultSet("利用者生年月日"))
        Assert.Equal("男", basADOdotNet.SqlCeResultSet("利用者性別"))
        Assert.Equal("A01", basADOdotNet.SqlCeResultSet("利用者番号"))
    End Sub

    <Fact>
    Public Sub ProviderCodeIsTheOwnProvider()
        Assert.Equal("2222222222", basHoukan2Bank.Get_Provider_Code())
    End Sub

    <Fact>
    Public Sub UncollectedDebitWrittenWithTimeIsReadBackByMonth()
        ' As frmSeikyuSearch.Put_Houkan writes it: a #date time# literal through a read-write connection.
        Dim strInsert = "INSERT INTO t_bill_for_pat (pat_id,ym,pvd_no,line_no,item_name,amount) Values(1,#2017/12/01 00:00:00#,'2222222222',1,'未収金',5300)"
        ' The connection string is still the read-only one from the constructor, so this INSERT
        ' must fail with -1.
        Assert.Equal(0, basADOdotNet.DB_Open_ACCESS2007())
        Assert.Equal(-1, basADOdotNet.Execute_Query_OleDB(strInsert, 0))
        ' The string is changed before the close, so the reopen on the next lines uses the
        ' read-write form.
        basADOdotNet.strConnectionStringAccess2007 = basADOdotNet.Create_Connection_Access2007(strHkn, "")
        basADOdotNet.DB_Close_ACCESS2007()
        basADOdotNet.DB_Open_ACCESS2007()
        Assert.Equal(1, basADOdotNet.Execute_Query_OleDB(strInsert, 0))
        ' The read-only form is restored so Create_seikyuData reads the billing file as the
        ' program does.
        basADOdotNet.strConnectionStringAccess2007 = basADOdotNet.Create_Connection_Access2007R(strHkn, "")
        basADOdotNet.DB_Close_ACCESS2007()

        basHoukan2Bank.Create_seikyuData("2017/12/01", 0)

        ' The debit was written with a time but is found under December's month.
        Assert.Contains("1:5300", Work_Rows())
    End Sub

    <Fact>
    Public Sub PatientsByBirthDateTextAndNamePrefix()
        Using frm As New frmPatientGet_Houkan
            ' Show creates the controls and runs the form's Load before the search is used.
            frm.Show()
            frm.chkYuko.Checked = True
            frm.txtSBirth.Text = "1950/4/1"
            frm.cmdSearch.PerformClick()
            Assert.Equal(1, frm.dgvData.Rows.Count)
            ' Column 4 shows the birth date in Japanese era form: 1950 is Shōwa 25.
            Assert.Equal("S25.04.01", frm.dgvData.Rows(0).Cells(4).Value)
            frm.txtSBirth.Text = ""
            ' With the birth date cleared, the name prefix 佐 matches only 佐藤花子.
            frm.txtSName.Text = "佐"
            frm.cmdSearch.PerformClick()
            Assert.Equal(1, frm.dgvData.Rows.Count)
            Assert.Equal("佐藤花子", frm.dgvData.Rows(0).Cells(1).Value)
            ' Half-width kana find the full-width kana, as Access's Japanese LIKE does.
            frm.txtSName.Text = "ﾔﾏﾀﾞ"
            frm.cmdSearch.PerformClick()
            Assert.Equal("山田太郎", frm.dgvData.Rows(0).Cells(1).Value)
        End Using
    End Sub

End Class
