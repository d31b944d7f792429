Imports System.Reflection
Imports Houkan2Bank

' The patients' bank accounts through frmPatientInfo's own code.
<Collection("basADOdotNet")>
Public Class PatientInfoTests
    Inherits AdoTestBase

    <Fact>
    Public Sub PickedPatientsAccountFillsTheForm_ItsOwnFeeOrTheDefault()
        ' 100 is the default added fee, used where an account has none, as the second check shows.
        basHoukan2Bank.intKasanKingaku = 100
        basHoukan2Bank.intKokyakuNumber = 1
        ' Patient 1 has account type 2 and added fee 150; patient 2 has no added fee.
        For Each s In {"(1,'00000000000000000001','0009','100','2','7654321','ﾔﾏﾀﾞﾀﾛｳ',150,'2017/12/01','27','三井住友銀行','東京中央')",
                       "(2,'00000000000000000002','0005','001','1','1111111','ｻﾄｳﾊﾅｺ',NULL,'2017/04/01','10','三菱ＵＦＪ銀行','本店')"}
            Assert.Equal(0, basADOdotNet.Execute_Query_Compact("INSERT INTO 利用者口座 (利用者ID,顧客番号,銀行番号,支店番号,預金種目,口座番号,預金者名,加算額,開始日,引落し日,銀行名,支店名) VALUES " & s, 0))
        Next

        Using frm As New frmPatientInfo
            ' Get_Data_Kouza is private, so it is run through reflection.
            Dim Get_Data_Kouza As MethodInfo = GetType(frmPatientInfo).GetMethod("Get_Data_Kouza", BindingFlags.Instance Or BindingFlags.NonPublic)
            basHoukan2Bank.strNowkanjyaID = "1"
            Get_Data_Kouza.Invoke(frm, {"1"})
            ' Type 2 shows as 当座, the bank and branch names are joined with a space, and txtUpdate
            ' 1 marks an account read from the table.
            Assert.Equal({"27", "0009", "100", "三井住友銀行 東京中央", "当座", "7654321", "ﾔﾏﾀﾞﾀﾛｳ", "00000000000000000001", "150", "1"},
                         {frm.txtHikiotoshiDay.Text, frm.txtBankCode.Text, frm.txtShitenCode.Text, frm.lbBank.Text, frm.cmbKoza.Text,
                          frm.txtKozaNumber.Text, frm.txtKozaName.Text, frm.txtUserNumber.Text, frm.txtKasanMoney.Text, frm.txtUpdate.Text})
            ' The stored start date text is parsed into the date picker.
            Assert.Equal(#12/1/2017#, frm.txtStartDay.Value)

            basHoukan2Bank.strNowkanjyaID = "2"
            Get_Data_Kouza.Invoke(frm, {"2"})
            ' A NULL added fee shows the default, 100.
            Assert.Equal("100", frm.txtKasanMoney.Text)
        End Using
    End Sub

    Private Shared Sub Run(ByVal frm As frmPatientInfo, ByVal strName As String, ParamArray objArgs() As Object)
        GetType(frmPatientInfo).GetMethod(strName, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(frm, objArgs)
    End Sub

    <Fact>
    Public Sub SaveAddsThenUpdates_AnAccountWithoutStartDateUpdates_DeleteEmptiesTheForm()
        basHoukan2Bank.intKasanKingaku = 0
        basHoukan2Bank.intKokyakuNumber = 1
        ' Saving acts on the current patient held in these globals.
        basHoukan2Bank.strNowkanjyaID = "2"
        basHoukan2Bank.strNowkanjyaCode = "A02"
        basHoukan2Bank.strNowKanjyaName = "佐藤花子"
        basHoukan2Bank.strNowKanjyaKana = "さとうはなこ"
        ' group_concat joins every row's account number, so a single number proves a single row.
        Dim Account_Number = Function() As String
                                 basADOdotNet.Execute_Query_Compact2("SELECT group_concat(口座番号) AS s FROM 利用者口座", 1)
                                 basADOdotNet.SqlCeResultSet.Read()
                                 Return basADOdotNet.SqlCeResultSet("s").ToString
                             End Function

        Using objAnswer As New MessageBoxAnswer, frm As New frmPatientInfo
            ' Patient 2 has no account yet, so the form starts empty.
            Run(frm, "Get_Data_Kouza", "2")
            frm.txtHikiotoshiDay.Text = "27"
            frm.txtBankCode.Text = "0001"
            frm.txtShitenCode.Text = "100"
            frm.lbBank.Text = "みずほ銀行 東京営業部"
            frm.cmbKoza.Text = "普通"
            frm.txtKozaNumber.Text = "1234567"
            frm.txtKozaName.Text = "ｻﾄｳﾊﾅｺ"
            Run(frm, "cmdSave_Click", frm, EventArgs.Empty)
            frm.txtKozaNumber.Text = "7654321"
            ' The second save updates the row from the first save instead of adding another.
            Run(frm, "cmdSave_Click", frm, EventArgs.Empty)
            Assert.Equal({"正常終了", "正常終了"}, objAnswer.Captions)
            Assert.Equal("7654321", Account_Number())

            ' With no start date, the row must still count as an existing account.
            basADOdotNet.Execute_Query_Compact("UPDATE 利用者口座 SET 開始日=NULL", 0)
            Run(frm, "Get_Data_Kouza", "2")
            Assert.Equal("1", frm.txtUpdate.Text)

            ' Deleting removes the row and empties the form, setting txtUpdate back to 0.
            Run(frm, "cmdDelete_Click", frm, EventArgs.Empty)
            Assert.Equal({"", "0"}, {frm.txtBankCode.Text, frm.txtUpdate.Text})
            Assert.Equal("", Account_Number())
        End Using
    End Sub

    <Fact>
    Public Sub KanaButtonMakesTheFirstListedPatientTheCurrentOne()
        ' The test builds its own patient file, like the one in MainWindowTests, holding two
        ' patients.
        Dim strHkn As String = Path.Combine(strDir, "data.hkn")
        File.WriteAllBytes(strHkn, New Byte() {})
        basADOdotNet.strConnectionStringAccess2007 = basADOdotNet.Create_Connection_Access2007(strHkn, "")
        basADOdotNet.Execute_Query_OleDB(File.ReadAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "hkn_schema.sql")), 0)
        For Each s In {"(1,'A01','山本きよ','やまもときよ','2',#1940/05/05#,NULL,NULL,NULL,'1')",
                       "(2,'A02','伊藤翔','いとうしょう','1',#1990/10/10#,NULL,NULL,NULL,'1')"}
            ' 1 is the number of rows the insert added.
            Assert.Equal(1, basADOdotNet.Execute_Query_OleDB("INSERT INTO m_insd VALUES " & s, 0))
        Next
        basADOdotNet.DB_Close_ACCESS2007()
        basADOdotNet.strConnectionStringAccess2007 = basADOdotNet.Create_Connection_Access2007R(strHkn, "")
        ' Both patients have an account, so each pick shows its account number.
        Assert.Equal(0, basADOdotNet.Execute_Query_Compact("INSERT INTO 利用者口座 (利用者ID,口座番号) VALUES (1,'1111111'),(2,'2222222')", 0))

        Using objAnswer As New MessageBoxAnswer, frm As New frmPatientInfo
            frm.Show()
            frm.txtSName.Text = "ﾔﾏ"
            ' ﾔﾏ finds the patient whose kana starts with やま, and the first one listed becomes
            ' current with its account loaded.
            frm.cmdSearch.PerformClick()
            Assert.Equal({"1", "1111111"}, {basHoukan2Bank.strNowkanjyaID, frm.txtKozaNumber.Text})
            ' い lists 伊藤翔 alone: he, not 山本きよ, is the patient that 保存 and 削除 act on.
            frm.cmdI.PerformClick()
            Assert.Equal({"2", "A02", "伊藤翔", "いとうしょう", "2222222"},
                         {basHoukan2Bank.strNowkanjyaID, basHoukan2Bank.strNowkanjyaCode, basHoukan2Bank.strNowKanjyaName,
                          basHoukan2Bank.strNowKanjyaKana, frm.txtKozaNumber.Text})
            ' No message box appears along the way.
            Assert.Empty(objAnswer.Captions)
        End Using
    End Sub

    <Fact>
    Public Sub AccountFileLookupHandsBackTheRow_AndLetsGoOfTheFile()
        ' pat_bank.csv is read from the application's folder, so it is written there and deleted
        ' in Finally.
        Dim strCsv As String = Path.Combine(basNetKyoutuu.Get_AppPath2(), "pat_bank.csv")
        ' The fields are kana, name, bank code, bank name, branch code, branch name, type, account
        ' number, holder, customer number and added fee.
        File.WriteAllText(strCsv, "ﾔﾏﾀﾞ ﾀﾛｳ,山田太郎,0009,三井住友銀行,123,新宿,1,7654321,ﾔﾏﾀﾞ ﾀﾛｳ,00000000000000000001,100" & vbCrLf,
                          Text.Encoding.GetEncoding("Shift_JIS"))
        Try
            ' The row is looked up by this kana, the file's first field.
            basHoukan2Bank.strSearchKanjaKana = "ﾔﾏﾀﾞ ﾀﾛｳ"
            Using frm As New frmKozaSansyo
                frm.Show()
                frm.cmdOK.PerformClick()
            End Using
            ' OK copies the bank code, branch code, account number and added fee into the search
            ' globals; after that the file must open with FileShare.None, which fails while any
            ' handle on it is still open.
            Assert.Equal({"0009", "123", "7654321", "100"}, {basHoukan2Bank.strSearchKanjaBankCode, basHoukan2Bank.strSearchKanjaBankCode2,
                                                          basHoukan2Bank.strSearchKanjaBankNumber, basHoukan2Bank.strSearchKanjaKasan})
            ' Read and closed: the file can be opened by another program for writing alone.
            Using New FileStream(strCsv, FileMode.Open, FileAccess.ReadWrite, FileShare.None)
            End Using
        Finally
            File.Delete(strCsv)
        End Try
    End Sub

End Class
