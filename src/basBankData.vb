Option Strict Off
Option Explicit On

' 銀行関係：委託者情報、全銀口座振替ファイル（依頼・結果）、銀行名、銀行データのダウンロード
Module basBankData

    ''' <summary>
    ''' Check_Update_BankData and Download_BankData share this constant, so the date check and the
    ''' download always refer to the same file.
    ''' </summary>
    Private Const strBankDataURL As String = "http://www.vendor.example/bank/bank.dat"

    ' 銀行検索の結果（frmBankSearch → 呼出し元）
    Public strNowBankCode As String = ""
    Public strNowBankName As String = ""
    Public strNowBankCode2 As String = ""
    Public strNowBankName2 As String = ""
    ' 引落日（yyyy/MM/dd）とその MMDD
    Public strNowBankHikiotoshiDate As String = ""
    ''' <summary>
    ''' Create_ZenginFD2 parses the yyyy/MM/dd value for the new-customer test and writes this MMDD
    ''' value into the header, so both must describe the same day.
    ''' </summary>
    Public strNowBankHikiotoshiDay As String = ""

    ' 委託者情報（frmOptionBank2 の保存順）
    Public strUserBankItakuNumber As String = ""
    Public strUserBankItakuName As String = ""
    Public strUserBankCode As String = ""
    Public strUserBankName As String = ""
    Public strUserBankShitenCode As String = ""
    Public strUserBankShitenName As String = ""
    Public strUserBankKozaSyubetu As String = ""
    Public strUserBankKozaNumber As String = ""
    Public strUserBankFileName As String = ""
    Public strUserBankDataSet As String = ""
    Public strUserBankSyubetuCodde As String = ""
    Public strUserBankSaveForder As String = ""

    ' 結果ファイルのヘッダー
    Public strZenginHeadDatakubun As String = ""
    ''' <summary>
    ''' Filled by Get_ZenginFDHead, which resets all eight to "" at the start of every call.
    ''' </summary>
    Public strZenginHeadItakuCode As String = ""
    Public strZenginHeadItakuName As String = ""
    Public strZenginHeadBankCode As String = ""
    Public strZenginHeadShitenCode As String = ""
    Public strZenginHeadHikiotoshi As String = ""
    Public strZenginHeadYokinSyumoku As String = ""
    Public strZenginHeadYokinNumber As String = ""

    ' 小文字の半角カナを大文字に
    Public Function Convert_KomojiKana(ByVal strText As String) As String
        Dim strKomoji As String = "ｧｨｩｪｫｯｬｭｮ"
        Dim strOomoji As String = "ｱｲｳｴｵﾂﾔﾕﾖ"
        Dim sbText As New System.Text.StringBuilder(strText)

        For intI As Integer = 0 To strKomoji.Length - 1
            ' Characters are mapped by matching index in the two strings, which therefore must
            ' stay the same length; for example "ｼｮｯﾌﾟ" becomes "ｼﾖﾂﾌﾟ".
            sbText.Replace(strKomoji(intI), strOomoji(intI))
        Next
        Return sbText.ToString
    End Function

    ' 銀行コード4桁＋支店コード3桁から「銀行名-支店名」（なければ ""）
    Public Function Get_BankName_Compact(ByVal strCode As String) As String
        Dim strRet As String = ""
        Dim strSQL As String

        Try
            strSQL = "SELECT 銀行名,支店名 FROM 銀行マスタ WHERE 銀行コード=@p0 AND 支店コード=@p1"
            ' Left and Mid tolerate short input, so a 4-character code binds @p1 to "" and the
            ' query simply finds no row.
            If basADOdotNet.Execute_Query_Compact2(strSQL, 1, {Left(strCode, 4), Mid(strCode, 5, 3)}) = 0 Then
                If basADOdotNet.SqlCeResultSet.Read Then
                    strRet = basADOdotNet.SqlCeResultSet("銀行名").ToString.Trim & "-" & basADOdotNet.SqlCeResultSet("支店名").ToString.Trim
                End If
                basADOdotNet.SqlCeResultSet.Close()
            End If
        Catch ex As Exception
            strRet = ""
        End Try
        Return strRet
    End Function

    ' 委託者情報の読込（Compact）
    Public Function Get_UserKozaInfo_Compact() As Integer
        Dim intRet As Integer = -1

        Try
            ' Only the first row of the table is used; with no row, intRet stays -1.
            If basADOdotNet.Execute_Query_Compact2("SELECT * FROM 委託者情報", 1) = 0 Then
                If basADOdotNet.SqlCeResultSet.Read Then
                    intRet = Set_UserKozaInfo(basADOdotNet.SqlCeResultSet)
                End If
                basADOdotNet.SqlCeResultSet.Close()
            End If
        Catch ex As Exception
            intRet = -1
        End Try
        Return intRet
    End Function

    ' 委託者情報の読込（SQL Server）
    Public Function Get_UserKozaInfo() As Integer
        Dim intRet As Integer = -1

        Try
            If basADOdotNet.Execute_Query("SELECT * FROM 委託者情報", 1) = 0 Then
                If basADOdotNet.sqlDataRdr.Read Then
                    intRet = Set_UserKozaInfo(basADOdotNet.sqlDataRdr)
                End If
                basADOdotNet.sqlDataRdr.Close()
            End If
        Catch ex As Exception
            intRet = -1
        End Try
        Return intRet
    End Function

    ''' <summary>
    ''' Option Strict Off lets this late-bound Object accept either a SqlCeResultSet or a
    ''' SqlDataReader through its column-name indexer; a missing column throws into the caller's
    ''' Catch, which returns -1.
    ''' </summary>
    Private Function Set_UserKozaInfo(ByVal objRdr As Object) As Integer
        strUserBankItakuNumber = objRdr("委託者コード").ToString.Trim
        strUserBankItakuName = objRdr("委託者名").ToString.Trim
        strUserBankCode = objRdr("取引銀行番号").ToString.Trim
        strUserBankName = objRdr("取引銀行名").ToString.Trim
        strUserBankShitenCode = objRdr("取引支店番号").ToString.Trim
        strUserBankShitenName = objRdr("取引支店名").ToString.Trim
        strUserBankKozaSyubetu = objRdr("預金種別").ToString.Trim
        strUserBankKozaNumber = objRdr("預金番号").ToString.Trim
        strUserBankFileName = objRdr("ファイル名").ToString.Trim
        strUserBankDataSet = objRdr("データセット名").ToString.Trim
        strUserBankSyubetuCodde = objRdr("種別コード").ToString.Trim
        strUserBankSaveForder = objRdr("仮保存場所").ToString.Trim
        Return 0
    End Function

    ' 全銀 口座振替依頼ファイルの作成（120バイト＋CRLF、Shift_JIS）
    Public Function Create_ZenginFD2(ByVal dgvData As DataGridView, ByVal intKokyaku As Integer, ByVal intBank As Integer, _
                                     ByVal intShiten As Integer, ByVal intSyumoku As Integer, ByVal intKoza As Integer, _
                                     ByVal intName As Integer, ByVal intSeikyu As Integer, ByVal intKasan As Integer, _
                                     ByVal intStart As Integer, ByVal strFileName As String) As Integer
        Dim intRet As Integer = -1
        Dim sbData As New System.Text.StringBuilder
        Dim strSyubetu As String = strUserBankSyubetuCodde
        Dim strShinki As String
        Dim dtHikiotoshi As Date
        Dim dtStart As Date
        Dim decKingaku As Decimal
        Dim decTotal As Decimal = 0

        Try
            ' An empty type code in the settings falls back to "91".
            If strSyubetu.Length = 0 Then
                strSyubetu = "91"
            End If
            ' An unparsable date throws here before anything is written. The header built next is
            ' 1+2+1+10+40+4+4+15+3+15+1+7+17 = 120 characters before CRLF.
            dtHikiotoshi = Date.Parse(strNowBankHikiotoshiDate)
            ' ヘッダー
            sbData.Append("1" & Fmt_Num(strSyubetu, 2) & "0" & Fmt_Num(strUserBankItakuNumber, 10) & Fmt_Text(strUserBankItakuName, 40) & _
                          Fmt_Num(strNowBankHikiotoshiDay, 4) & Fmt_Num(strUserBankCode, 4) & Fmt_Text(strUserBankName, 15) & _
                          Fmt_Num(strUserBankShitenCode, 3) & Fmt_Text(strUserBankShitenName, 15) & Fmt_Num(strUserBankKozaSyubetu, 1) & _
                          Fmt_Num(strUserBankKozaNumber, 7) & Space(17) & vbCrLf)
            ' データ
            For Each objRow As DataGridViewRow In dgvData.Rows
                ' An empty cell converts to 0, but non-numeric text throws and aborts the whole
                ' file with -1.
                decKingaku = CDec(objRow.Cells(intSeikyu).Value) + CDec(objRow.Cells(intKasan).Value)
                decTotal += decKingaku
                strShinki = "0"
                ' The flag is "1" only when the start date parses and falls in the same yyyyMM as
                ' the withdrawal date; unparsable or empty start dates give "0".
                If Date.TryParse(Convert.ToString(objRow.Cells(intStart).Value), dtStart) AndAlso _
                   dtStart.ToString("yyyyMM") = dtHikiotoshi.ToString("yyyyMM") Then
                    strShinki = "1"
                End If
                ' Widths are 1+4+15+3+19+1+7+30+10+1+20+1+8 = 120; Get_ZenginFDData2Dgv reads back
                ' the same layout, splitting the 19 blanks into 15 and 4.
                sbData.Append("2" & Fmt_Num(objRow.Cells(intBank).Value, 4) & Space(15) & Fmt_Num(objRow.Cells(intShiten).Value, 3) & Space(19) & _
                              Fmt_Num(objRow.Cells(intSyumoku).Value, 1) & Fmt_Num(objRow.Cells(intKoza).Value, 7) & _
                              Fmt_Text(Convert.ToString(objRow.Cells(intName).Value), 30) & Fmt_Num(decKingaku.ToString("0"), 10) & _
                              strShinki & Fmt_Num(objRow.Cells(intKokyaku).Value, 20) & "0" & Space(8) & vbCrLf)
            Next
            ' トレーラ・エンド
            sbData.Append("8" & Fmt_Num(dgvData.Rows.Count, 6) & Fmt_Num(decTotal.ToString("0"), 12) & New String("0"c, 36) & Space(65) & vbCrLf)
            ' The trailer carries the row count in 6 digits and the total rounded by ToString("0")
            ' in 12 digits, and this end record pads to 120 as well.
            sbData.Append("9" & Space(119) & vbCrLf)
            ' The file is written only after every record has been built, so a failure earlier
            ' leaves no partial file; an existing file is replaced.
            System.IO.File.WriteAllText(strFileName, sbData.ToString, System.Text.Encoding.GetEncoding("Shift_JIS"))
            intRet = 0
        Catch ex As Exception
            intRet = -1
        End Try
        Return intRet
    End Function

    ' 結果ファイルのヘッダーを読む
    Public Function Get_ZenginFDHead(ByVal strFileName As String) As Integer
        Dim intRet As Integer = -1

        strZenginHeadDatakubun = "" : strZenginHeadItakuCode = "" : strZenginHeadItakuName = "" : strZenginHeadBankCode = ""
        strZenginHeadShitenCode = "" : strZenginHeadHikiotoshi = "" : strZenginHeadYokinSyumoku = "" : strZenginHeadYokinNumber = ""
        Try
            For Each strRecord As String In Get_ZenginRecords(strFileName)
                ' Only the first record starting with "1" is read; a file without one returns -1
                ' with all fields left empty.
                If strRecord.StartsWith("1") Then
                    ' Positions are 1-based and match the header written by Create_ZenginFD2: code
                    ' 5–14, name 15–54, date 55–58, bank 59–62, branch 78–80, type 96, account
                    ' 97–103; the first field takes byte 1.
                    strZenginHeadDatakubun = GARROLIO_MidB(strRecord, 1, 1)
                    strZenginHeadItakuCode = GARROLIO_MidB(strRecord, 5, 10).Trim
                    strZenginHeadItakuName = GARROLIO_MidB(strRecord, 15, 40).Trim
                    strZenginHeadHikiotoshi = GARROLIO_MidB(strRecord, 55, 4).Trim
                    strZenginHeadBankCode = GARROLIO_MidB(strRecord, 59, 4).Trim
                    strZenginHeadShitenCode = GARROLIO_MidB(strRecord, 78, 3).Trim
                    strZenginHeadYokinSyumoku = GARROLIO_MidB(strRecord, 96, 1).Trim
                    strZenginHeadYokinNumber = GARROLIO_MidB(strRecord, 97, 7).Trim
                    intRet = 0
                    Exit For
                End If
            Next
        Catch ex As Exception
            intRet = -1
        End Try
        Return intRet
    End Function

    ' 結果ファイルのデータレコードを表へ（frmBankResult の列順）
    Public Function Get_ZenginFDData2Dgv(ByVal strFileName As String, ByVal dgvData As DataGridView) As Integer
        ' The 14 widths add up to 120, and the grid must have at least 14 columns in this order.
        Dim intWidth() As Integer = {1, 4, 15, 3, 15, 4, 1, 7, 30, 10, 1, 20, 1, 8}
        Dim objField(13) As Object
        Dim intPos As Integer
        Dim intRet As Integer = -1

        Try
            ' The grid is cleared before reading, so a missing or unreadable file leaves it empty.
            dgvData.Rows.Clear()
            For Each strRecord As String In Get_ZenginRecords(strFileName)
                If strRecord.StartsWith("2") Then
                    intPos = 1
                    For intI As Integer = 0 To 13
                        objField(intI) = GARROLIO_MidB(strRecord, intPos, intWidth(intI)).Trim
                        intPos += intWidth(intI)
                    Next
                    dgvData.Rows.Add(objField)
                End If
            Next
            intRet = 0
        Catch ex As Exception
            intRet = -1
        End Try
        Return intRet
    End Function

    ' ファイルを120バイトずつのレコードに分ける（改行の有無を問わない）
    Private Function Get_ZenginRecords(ByVal strFileName As String) As List(Of String)
        ' Dropping bytes 13 and 10 splits records whether or not the file has line breaks;
        ' Shift_JIS second bytes are 0x40 or higher, so multibyte characters keep their bytes.
        Dim bytData As Byte() = System.IO.File.ReadAllBytes(strFileName).Where(Function(b) b <> 13 AndAlso b <> 10).ToArray
        Dim lstRecord As New List(Of String)

        ' Only whole 120-byte records are taken: 245 bytes yield records at 0 and 120 and drop the
        ' last 5; fewer than 120 bytes yield an empty list.
        For intPos As Integer = 0 To bytData.Length - 120 Step 120
            lstRecord.Add(System.Text.Encoding.GetEncoding("Shift_JIS").GetString(bytData, intPos, 120))
        Next
        Return lstRecord
    End Function

    ' 数字項目：右詰め・前ゼロ
    Private Function Fmt_Num(ByVal objValue As Object, ByVal intWidth As Integer) As String
        ' Pads with zeros, then keeps the rightmost intWidth characters: "12" at width 4 becomes
        ' "0012", while "12345" becomes "2345". Nothing converts to "", giving all zeros.
        Return Right(New String("0"c, intWidth) & Convert.ToString(objValue).Trim, intWidth)
    End Function

    ' 文字項目：左詰め・後スペース（半角でない名前はスペース）
    Private Function Fmt_Text(ByVal strValue As String, ByVal intWidth As Integer) As String
        ' The empty string passes the check and a single disallowed character blanks the whole
        ' field, so the result is intWidth spaces.
        If basNetKyoutuu.Is_KatakanaHalf2(strValue) = False Then
            strValue = ""
        End If
        ' Spaces are appended first, so GARROLIO_LeftB always has at least intWidth characters to
        ' cut from.
        Return GARROLIO_LeftB(strValue & Space(intWidth), intWidth)
    End Function

    ' サーバー上の銀行データの日付（つながらなければ ""）
    Public Function Check_Update_BankData() As String
        Dim strRet As String = ""
        Dim objRequest As System.Net.HttpWebRequest

        Try
            objRequest = System.Net.WebRequest.Create(strBankDataURL)
            objRequest.Method = "HEAD"
            ' Only the headers are requested, with a 10-second limit, so checking does not
            ' download the file.
            objRequest.Timeout = 10000
            Using objResponse As System.Net.HttpWebResponse = objRequest.GetResponse()
                ' The server's Last-Modified time is returned as yyyy/MM/dd; any network or HTTP
                ' error returns "".
                strRet = objResponse.LastModified.ToString("yyyy/MM/dd")
            End Using
        Catch ex As Exception
            strRet = ""
        End Try
        Return strRet
    End Function

    ' 銀行データをプログラムのフォルダーへ bank.dat として保存
    Public Function Download_BankData() As Integer
        Dim intRet As Integer = -1
        Dim strFile As String = System.IO.Path.Combine(basNetKyoutuu.Get_AppPath2(), "bank.dat")

        Try
            Using objClient As New System.Net.WebClient
                ' DownloadFile overwrites an existing bank.dat in the program folder.
                objClient.DownloadFile(strBankDataURL, strFile)
            End Using
            MessageBox.Show(strFile & " に保存しました。", "ダウンロード完了", MessageBoxButtons.OK, MessageBoxIcon.Information)
            intRet = 0
        Catch ex As Exception
            MessageBox.Show("銀行データがダウンロードできません。" & vbCrLf & ex.Message, "エラー発生", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
        Return intRet
    End Function

End Module
