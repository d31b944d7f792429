Imports Houkan2Bank

' The consignor globals are shared state: the tests run in the own-DB collection, one at a time.
<Collection("basADOdotNet")>
Public Class BankDataTests
    Inherits AdoTestBase

    ''' <summary>
    ''' The files are Shift_JIS: half-width kana take one byte and full-width characters two, which
    ''' is what the 120-byte records count.
    ''' </summary>
    Private ReadOnly sjis As System.Text.Encoding = System.Text.Encoding.GetEncoding("Shift_JIS")

    ' frmMain の dgvData2 と同じ列位置の表（1 顧客番号, 3 銀行, 4 支店, 7 種目, 8 口座, 9 名義, 10 請求額, 11 加算額, 14 開始日）
    Private Function Make_RequestFile() As String
        ' With AllowUserToAddRows off, Rows holds only the three customer rows, with no blank new
        ' row.
        Dim dgv As New DataGridView With {.AllowUserToAddRows = False}
        Dim strFile As String = Path.Combine(strDir, "furikae.txt")
        For i = 0 To 14
            dgv.Columns.Add("c" & i, "c" & i)
        Next
        ' Row 1 has a half-width holder name, charge 5000 plus added 100, and a start date in the
        ' debit month; row 2 has a full-width name and a start date a month earlier; row 3 has
        ' none.
        dgv.Rows.Add("1", "00000000000000000001", "2017/12/27", "0005", "001", "", "", "1", "1111111", "ﾔﾏﾀﾞ ﾀﾛｳ", "5000", "100", "", "", "2017/12/01")
        dgv.Rows.Add("2", "00000000000000000002", "2017/12/27", "0009", "123", "", "", "2", "2222222", "山田花子", "3000", "0", "", "", "2017/11/30")
        dgv.Rows.Add("3", "00000000000000000003", "2017/12/27", "0009", "124", "", "", "1", "3333333", "ｻﾄｳ", "1200", "0", "", "", "")
        ' The header record is built from these consignor globals.
        basBankData.strUserBankItakuNumber = "1234567890"
        basBankData.strUserBankItakuName = "ｶ)ﾃｽﾄｶﾝｺﾞ"
        basBankData.strUserBankCode = "0001"
        basBankData.strUserBankName = "みずほ銀行"
        basBankData.strUserBankShitenCode = "100"
        basBankData.strUserBankShitenName = "ﾎﾝﾃﾝ"
        basBankData.strUserBankKozaSyubetu = "1"
        basBankData.strUserBankKozaNumber = "7654321"
        basBankData.strUserBankSyubetuCodde = ""
        basBankData.strNowBankHikiotoshiDate = "2017/12/27"
        basBankData.strNowBankHikiotoshiDay = "1227"
        ' The indexes point at customer number, bank, branch, account type, account, holder,
        ' charge, added amount and start date; 0 is what a written file returns.
        Assert.Equal(0, basBankData.Create_ZenginFD2(dgv, 1, 3, 4, 7, 8, 9, 10, 11, 14, strFile))
        Return strFile
    End Function

    <Fact>
    Public Sub RequestFile_HeaderDataTrailerEnd()
        Dim strLines() As String = File.ReadAllText(Make_RequestFile(), sjis).Split({vbCrLf}, StringSplitOptions.None)

        ' There are six records (header, three data, trailer, end); the CRLF after the last one
        ' leaves an empty seventh piece.
        Assert.Equal(7, strLines.Length)
        Assert.Equal("", strLines(6))
        ' GARROLIO_LenB counts full-width characters as two bytes, so each record is checked by
        ' byte length.
        Assert.All(strLines.Take(6), Sub(s) Assert.Equal(120, basVBString.GARROLIO_LenB(s)))
        ' 種別コード 91（未設定）、全角の取引銀行名はスペース
        Assert.Equal("1910" & "1234567890" & "ｶ)ﾃｽﾄｶﾝｺﾞ".PadRight(40) & "1227" & "0001" & Space(15) & "100" & "ﾎﾝﾃﾝ".PadRight(15) &
                     "1" & "7654321" & Space(17), strLines(0))
        ' In row 1's record, the blank bank and branch names become spaces, 5000 + 100 gives
        ' 0000005100, and the start date in the debit month gives new code 1.
        Assert.Equal("2" & "0005" & Space(15) & "001" & Space(15) & Space(4) & "1" & "1111111" & "ﾔﾏﾀﾞ ﾀﾛｳ".PadRight(30) &
                     "0000005100" & "1" & "00000000000000000001" & "0" & Space(8), strLines(1))
        ' 全角の名義はスペース、開始日が前月・空欄なら新規コード 0
        Assert.Equal(Space(30) & "0000003000" & "0", basVBString.GARROLIO_MidB(strLines(2), 51, 41))
        ' Bytes 51 to 91 hold the holder name (30), the amount (10) and the new code (1); row 3's
        ' blank start date gives 0.
        Assert.Equal("0", basVBString.GARROLIO_MidB(strLines(3), 91, 1))
        ' The trailer holds 3 records totalling 5100 + 3000 + 1200 = 9300, padded to 1 + 6 + 12 +
        ' 36 + 65 = 120 bytes.
        Assert.Equal("8" & "000003" & "000000009300" & New String("0"c, 36) & Space(65), strLines(4))
        Assert.Equal("9" & Space(119), strLines(5))
    End Sub

    <Fact>
    Public Sub ResultFile_ReadsBackWithAndWithoutLineBreaks()
        Dim strFile As String = Make_RequestFile()
        Dim strOneLine As String = Path.Combine(strDir, "oneline.txt")
        ' With every CR and LF byte dropped, the file is one 720-byte line, so records must be cut
        ' by length.
        File.WriteAllBytes(strOneLine, File.ReadAllBytes(strFile).Where(Function(b) b <> 13 AndAlso b <> 10).ToArray)

        For Each strName In {strFile, strOneLine}
            Using frm As New frmBankResult
                frm.Show()
                frm.txtFileName.Text = strName
                frm.cmdGet.PerformClick()
                ' Header fields read back without padding, and account type 1 shows as 普通.
                Assert.Equal({"1", "1234567890", "ｶ)ﾃｽﾄｶﾝｺﾞ", "0001", "100", "1227", "普通", "7654321"},
                             {frm.lbDataKubun.Text, frm.lbItakuCode.Text, frm.lbItakuName.Text, frm.lbBankCode.Text,
                              frm.lbShitenCode.Text, frm.lbHikiotoshiDay.Text, frm.lbKozaCode.Text, frm.lbKozaNumber.Text})
                ' Only the three data records become rows.
                Assert.Equal(3, frm.dgvData.Rows.Count)
                ' Row 1 is split back into fields: blank bank and branch names read as empty
                ' strings, and the amount keeps its leading zeros.
                Assert.Equal({"2", "0005", "", "001", "", "", "1", "1111111", "ﾔﾏﾀﾞ ﾀﾛｳ", "0000005100", "1", "00000000000000000001", "0", ""},
                             frm.dgvData.Rows(0).Cells.Cast(Of DataGridViewCell).Select(Function(c) CStr(c.Value)).ToArray)
                ' Row 2's full-width holder name was written as spaces, so it reads back empty.
                Assert.Equal("", frm.dgvData.Rows(1).Cells(8).Value)
            End Using
        Next

        ' A file without a header record is refused with a message; the screen keeps the file read before.
        Dim strNoHead As String = Path.Combine(strDir, "nohead.txt")
        ' Skipping the first 120 bytes drops the header record.
        File.WriteAllBytes(strNoHead, File.ReadAllBytes(strOneLine).Skip(120).ToArray)
        Using objAnswer As New MessageBoxAnswer, frm As New frmBankResult
            frm.Show()
            ' A good file is read first, so the check below shows that its values outlast the
            ' refused file.
            frm.txtFileName.Text = strOneLine
            frm.cmdGet.PerformClick()
            frm.txtFileName.Text = strNoHead
            frm.cmdGet.PerformClick()
            Assert.Equal({"エラー発生"}, objAnswer.Captions)
            Assert.Equal({"1234567890", "1227"}, {frm.lbItakuCode.Text, frm.lbHikiotoshiDay.Text})
        End Using
    End Sub

    <Fact>
    Public Sub KomojiKana_MadeLarge()
        ' Half-width small kana become large; the space and the full-width ャ stay as they are.
        Assert.Equal("ｱｲｳｴｵﾂﾔﾕﾖ ｷﾔﾂｼﾕ ャ", basBankData.Convert_KomojiKana("ｧｨｩｪｫｯｬｭｮ ｷｬｯｼｭ ャ"))
    End Sub

    <Fact>
    Public Sub BankName_FoundOrEmpty()
        Assert.Equal(0, basADOdotNet.DB_Open_Compact())
        Assert.Equal(0, basADOdotNet.Execute_Query_Compact2("INSERT INTO 銀行マスタ (金融機関コード,銀行コード,支店コード,銀行名,銀行フリガナ,支店名,支店フリガナ,表示フラグ) " &
                                                            "VALUES ('0001100','0001','100','みずほ銀行','ﾐｽﾞﾎ','東京営業部','ﾄｳｷﾖｳ',1)", 0))
        ' The key is the seven-digit institution code, bank then branch, and the names come back
        ' joined by a hyphen; an unknown code gives an empty string.
        Assert.Equal("みずほ銀行-東京営業部", basBankData.Get_BankName_Compact("0001100"))
        Assert.Equal("", basBankData.Get_BankName_Compact("0001101"))

        ' 利用者口座情報: the name shown from the codes splits at the space into 銀行名 and 支店名 when saved
        Using frm As New frmPatientInfo
            frm.txtBankCode.Text = "0001"
            frm.txtShitenCode.Text = "100"
            ' The LostFocus handler is private, so reflection runs it directly.
            GetType(frmPatientInfo).GetMethod("txtShitenCode_LostFocus", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(frm, {Nothing, EventArgs.Empty})
            Assert.Equal("みずほ銀行 東京営業部", frm.lbBank.Text)
        End Using
    End Sub

    <Fact>
    Public Sub ConsignorSavedByfrmOptionBank2_LoadsIntoGlobals()
        Using frm As New frmOptionBank2
            frm.Show()
            frm.txtUserBankItakuNumber.Text = "1234567890"
            frm.txtUserBankItakuName.Text = "ｶ)ﾃｽﾄｶﾝｺﾞ"
            frm.txtUserBankCode.Text = "0001"
            frm.lbBankName.Text = "みずほ銀行"
            frm.txtUserBankShitenCode.Text = "100"
            frm.lbShitenName.Text = "東京営業部"
            ' Only the code before the hyphen, 2, is stored.
            frm.cmbUserBankKozaSyubetu.Text = "2-当座預金"
            frm.txtUserBankKozaNumber.Text = "7654321"
            frm.txtUserBankFileName.Text = "furikae.txt"
            frm.txtUserBankDataSet.Text = "DS1"
            frm.txtUserBankSyubetuCode.Text = "91"
            frm.txtUserBankSaveForder.Text = strDir
            frm.cmdSave.PerformClick()
        End Using
        ' These are cleared so the reload must fill them from the database.
        basBankData.strUserBankItakuNumber = ""
        basBankData.strUserBankSaveForder = ""

        Assert.Equal(0, basADOdotNet.DB_Open_Compact())
        Assert.Equal(0, basBankData.Get_UserKozaInfo_Compact())
        Assert.Equal({"1234567890", "ｶ)ﾃｽﾄｶﾝｺﾞ", "0001", "みずほ銀行", "100", "東京営業部", "2", "7654321", "furikae.txt", "DS1", "91", strDir},
                     {basBankData.strUserBankItakuNumber, basBankData.strUserBankItakuName, basBankData.strUserBankCode,
                      basBankData.strUserBankName, basBankData.strUserBankShitenCode, basBankData.strUserBankShitenName,
                      basBankData.strUserBankKozaSyubetu, basBankData.strUserBankKozaNumber, basBankData.strUserBankFileName,
                      basBankData.strUserBankDataSet, basBankData.strUserBankSyubetuCodde, basBankData.strUserBankSaveForder})

        ' An insert the table refuses keeps the dialog open with an error; the consignor read before stays loaded.
        Refuse("INSERT", "委託者情報")
        Using objAnswer As New MessageBoxAnswer, frm As New frmOptionBank2
            frm.Show()
            frm.txtUserBankKozaNumber.Text = "1111111"
            frm.cmdSave.PerformClick()
            Assert.Equal({"エラー"}, objAnswer.Captions)
            Assert.True(frm.Visible)
        End Using
        ' The global keeps the earlier account number, not the one typed in the refused save.
        Assert.Equal("7654321", basBankData.strUserBankKozaNumber)
    End Sub

    <Fact>
    Public Sub BankFileListedFieldByField()
        Dim strFile As String = Path.Combine(strDir, "bank.dat")
        ' Each line holds institution code, bank code, branch code, bank name, branch name, bank
        ' kana and branch kana.
        File.WriteAllText(strFile, "0001100,0001,100,みずほ銀行,東京営業部,ﾐｽﾞﾎ,ﾄｳｷﾖｳ" & vbCrLf & "0009123,0009,123,三井住友銀行,新宿,ﾐﾂｲｽﾐﾄﾓ,ｼﾝｼﾞﾕｸ" & vbCrLf, sjis)
        Using frm As New frmBankMaster
            frm.Show()
            frm.txtSName.Text = strFile
            frm.cmdGet.PerformClick()
            Assert.Equal(2, frm.dgvData.Rows.Count)
            ' The grid reorders them: bank code, bank name, branch code, branch name, the two
            ' kana, and the institution code last.
            Assert.Equal({"0009", "三井住友銀行", "123", "新宿", "ﾐﾂｲｽﾐﾄﾓ", "ｼﾝｼﾞﾕｸ", "0009123"},
                         frm.dgvData.Rows(1).Cells.Cast(Of DataGridViewCell).Select(Function(c) CStr(c.Value)).ToArray)

            ' 確定 into a table that refuses the rows ends in the error, not in success.
            Refuse("INSERT", "銀行マスタ")
            Using objAnswer As New MessageBoxAnswer
                frm.cmdOK.PerformClick()
                ' The confirmation is answered Yes; the refused insert then shows the error box.
                Assert.Equal({"作成確認", "銀行マスタが作成できません"}, objAnswer.Captions)
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub BankSearchByCodeOrNamePrefix_HiddenRowsOnlyWithAll()
        For Each s In {"('0001100','0001','100','みずほ銀行','ﾐｽﾞﾎ','東京営業部','ﾄｳｷﾖｳ',1)",
                       "('0001200','0001','200','みずほ銀行','ﾐｽﾞﾎ','大阪','ｵｵｻｶ',0)",
                       "('0009123','0009','123','三井住友銀行','ﾐﾂｲｽﾐﾄﾓ','新宿','ｼﾝｼﾞﾕｸ',1)"}
            ' The second row has display flag 0, the others 1.
            Assert.Equal(0, basADOdotNet.Execute_Query_Compact("INSERT INTO 銀行マスタ (金融機関コード,銀行コード,支店コード,銀行名,銀行フリガナ,支店名,支店フリガナ,表示フラグ) VALUES " & s, 0))
        Next
        basBankData.strNowBankCode = ""
        basBankData.strNowBankCode2 = ""

        Using frm As New frmBankSearch
            frm.Show()
            ' Search fills the code and name boxes, runs the search, and lists each row as bank
            ' code and branch code.
            Dim Search = Function(strCode As String, strName As String) As String
                             frm.txtSCode.Text = strCode
                             frm.txtSName.Text = strName
                             frm.cmdSearch.PerformClick()
                             Return String.Join(",", frm.dgvData.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(0).Value) & "-" & CStr(r.Cells(2).Value)))
                         End Function
            ' With chkAll off the flag-0 branch is left out; with it on, that branch is listed
            ' too.
            Assert.Equal("0001-100", Search("0001", ""))
            frm.chkAll.Checked = True
            Assert.Equal("0001-200,0001-100", Search("0001", ""))
            ' A name search matches the start of the bank name, in kanji here and in kana on the
            ' next line.
            Assert.Equal("0009-123", Search("", "三井"))
            Assert.Equal("0009-123", Search("", "ﾐﾂｲ"))

            ' OK takes the row the last search left, the only one listed, and hands it back
            ' through the globals checked below.
            frm.cmdOK.PerformClick()
        End Using
        Assert.Equal({"0009", "三井住友銀行", "123", "新宿"}, {basBankData.strNowBankCode, basBankData.strNowBankName, basBankData.strNowBankCode2, basBankData.strNowBankName2})
    End Sub

End Class
