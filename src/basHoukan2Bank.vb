''' <summary>
''' Builds a per-machine billing work table for one month and holds the settings shared by the rest
''' of the program. Create_seikyuData reads charges from the Access database through the shared
''' OledbDataRdr in four passes (care, insurance, full self-pay, other). It turns each patient-month
''' total into an INSERT into 作業用請求データ in the compact database, tagged with strMyMachineName.
''' Get_Sys loads the 設定 row with ID=1 into the public fields and Put_Sys writes those same fields
''' back, so Get_Sys has to run first for Put_Sys to save real values. Get_Provider_Code and the two
''' Get_Kouza_Data functions are lookups against the provider master and the account table.
''' </summary>
Module basHoukan2Bank

    ''' <summary>
    ''' Filled from the 設定 column プリンタ by Get_Sys and written back by Put_Sys, which stores an empty
    ''' name as NULL.
    ''' </summary>
    Public strPrinterName As String
    ''' <summary>
    ''' Loaded by Get_Sys through Integer.Parse, so a non-numeric 加算額 stops the settings load at
    ''' this field; Put_Sys writes it unquoted as a number.
    ''' </summary>
    Public intKasanKingaku As Integer = 0                         '加算額
    ''' <summary>
    ''' Holds the 訪看鳥 column of 設定; Put_Sys saves an empty value as NULL.
    ''' </summary>
    Public strHoukanDBFileName As String                           '訪看鳥（20170216修正）
    ''' <summary>
    ''' Holds the 引落日 column of 設定 as trimmed text; Get_Sys and Put_Sys move it in and out of the
    ''' settings row.
    ''' </summary>
    Public strHikiotoshi As String = ""

    Public strNowSyoriDate As String
    Public strBackupForder As String
    ''' <summary>
    ''' Starts at 1 until Get_Sys reads 顧客番号; Put_Sys writes it back as a plain number.
    ''' </summary>
    Public intKokyakuNumber As Integer = 1                         '顧客番号
    '
    Public strNowkanjyaCode As String
    Public strNowkanjyaID As String
    Public strNowKanjyaName As String
    Public strNowKanjyaKana As String
    Public strNowUserNumber As String
    '
    Public strHokan2Date As String = ""
    Public strHokan2Name As String = ""
    Public strHokan2Provider As String = ""
    '個人データー
    Public strSearchKanjaKana As String = ""
    Public strSearchKanjaBankCode As String = ""
    Public strSearchKanjaBankCode2 As String = ""
    Public strSearchKanjaBankName As String = ""
    Public strSearchKanjaBankName2 As String = ""
    Public strSearchKanjaBankType As String = ""
    Public strSearchKanjaBankNumber As String = ""
    Public strSearchKanjaBankKana As String = ""
    Public strSearchKanjaUserNum As String = ""
    Public strSearchKanjaKasan As String = ""

    '(再)複写部
    Public intBuckupMsg As Integer = 1


    '-------------------------------------------------------------------------------
    '　処理名：介護訪看鳥請求データー作成
    '
    '　機能説明：施設訪看ＤＢより訪看鳥への請求データ
    '
    '　引数：２(In) 作成年月
    '　　　：
    '
    '　戻り値：なし
    '
    '　処理説明：
    '-------------------------------------------------------------------------------
    Public Function Create_seikyuData(ByVal strWMonth As String, ByVal intWZero As Integer) As Integer

        ' The result is the count of rows actually inserted across all four passes, so a row whose
        ' INSERT fails is read but not counted. Any exception sets the result to 0 even if earlier
        ' passes already wrote rows. intWZero = 1 keeps patient-months whose total is zero; other
        ' values drop them in the care, full self-pay and other passes.
        Dim intRtn As Integer
        '
        Dim intKaigoCount As Integer
        Dim intHokenCount As Integer
        Dim intZenAraiCount As Integer
        Dim intSonotaCount As Integer
        '
        Dim strInsertValue As String = ""
        Dim strKaigoInsert As String = "INSERT INTO 作業用請求データ (利用者ID,利用者番号,利用者名,利用者カナ,利用者性別,利用者生年月日,請求月,請求額,マシン名)"
        Dim strKaigoValue As String = ""
        Dim strSeikyuPer As String
        Dim strPerID As String = ""
        Dim strPerCode As String = ""
        Dim strPerName As String = ""
        Dim strPerKana As String = ""
        Dim strPerSex As String = ""
        Dim strPerBirth As String = ""
        Dim strYM As String = ""
        Dim strKingaku As String = ""
        Dim strTaxHenko As String = ""
        Dim strHenko1 As String = ""
        Dim strWork As String = ""
        Dim intKingaku As Integer = 0             '請求額・税込
        '
        intKaigoCount = 0
        intHokenCount = 0
        intZenAraiCount = 0
        intSonotaCount = 0

        Create_seikyuData = 0
        Dim strsqlW As String = ""
        '
        Dim strLogMsg As String = ""

        Try
            Cursor.Current = Cursors.WaitCursor

            ' Both databases are opened up front: every SELECT runs through Execute_Query_OleDB
            ' and every DELETE and INSERT runs through Execute_Query_Compact.
            intRtn = DB_Open_ACCESS2007()
            intRtn = DB_Open_Compact()

            '先ず削除する
            strsqlW = "DELETE FROM 作業用請求データ WHERE マシン名='" & strMyMachineName & "'"
            intRtn = Execute_Query_Compact(strsqlW, 0)
            If intRtn = 0 Then
                strLogMsg = "作業用削除=正常"
            Else
                strLogMsg = "作業用削除=エラー"
            End If
            intRtn = Log_Write(strLogMsg, "SQL文=" & strsqlW)
            '　
            '先ず介護該当分より取り出す
            strsqlW = "SELECT m_insd.pat_cd, m_insd.pat_id, m_insd.pat_nm, m_insd.pat_knm, m_insd.pat_sex, m_insd.pat_birthday, m_insd.pat_zip_code, m_insd.pat_address, npb_sum.ym, Sum(iif(npb_sum.pat_share is null,0,npb_sum.pat_share) + iif( npb_sum.pub1_share is null,0,npb_sum.pub1_share)   + iif(npb_sum.pub2_share is null,0,npb_sum.pub2_share)+ iif(npb_sum.pub3_share is null,0,npb_sum.pub3_share)+ iif(npb_sum.ins_d_share is null,0,npb_sum.ins_d_share)) AS svc_pts_GT,plan_pts,wi_lm_pts,ins_unit_price FROM m_insd INNER JOIN npb_sum ON m_insd.pat_id = npb_sum.pat_id GROUP BY m_insd.pat_cd, m_insd.pat_id, m_insd.pat_nm, m_insd.pat_knm, m_insd.pat_sex, m_insd.pat_birthday, m_insd.pat_zip_code, m_insd.pat_address, npb_sum.ym,plan_pts,wi_lm_pts,ins_unit_price HAVING npb_sum.ym=#" & strWMonth & "#"

            ' Each result row is one patient-month: the five share columns are summed with nulls
            ' read as 0 and grouped with the point columns. HAVING keeps only the month in
            ' strWMonth, which is placed between # signs as an Access date literal, so it must be
            ' text Access can read as a date.
            intRtn = Execute_Query_OleDB(strsqlW, 1)
            ' The reader is shared module state set by Execute_Query_OleDB; if it is Nothing or
            ' has no rows, the pass inserts nothing and its count stays 0.
            If Not (OledbDataRdr Is Nothing) AndAlso OledbDataRdr.HasRows = True Then
                'データあり
                Do While OledbDataRdr.Read = True
                    '
                    strPerID = OledbDataRdr("pat_id").ToString
                    strPerCode = OledbDataRdr("pat_cd").ToString
                    strPerName = OledbDataRdr("pat_nm").ToString
                    strPerKana = OledbDataRdr("pat_knm").ToString
                    ' Only the text "1" maps to 男; any other value, including a null column,
                    ' becomes 女.
                    If OledbDataRdr("pat_sex").ToString = "1" Then
                        strPerSex = "男"
                    Else
                        strPerSex = "女"
                    End If
                    strPerBirth = OledbDataRdr("pat_birthday").ToString
                    strYM = OledbDataRdr("ym").ToString
                    ' When plan points differ from the limit points, the gap is priced and added
                    ' to the total. Example: svc_pts_GT 3000, wi_lm_pts 1000, plan_pts 1200,
                    ' ins_unit_price 10 gives 3000 + (1000 - 1200) * 10 = 1000.
                    If OledbDataRdr("plan_pts") = OledbDataRdr("wi_lm_pts") Then
                        strKingaku = OledbDataRdr("svc_pts_GT").ToString
                    Else
                        strKingaku = (OledbDataRdr("svc_pts_GT") + (OledbDataRdr("wi_lm_pts") - OledbDataRdr("plan_pts")) * OledbDataRdr("ins_unit_price")).ToString
                    End If
                    ' The zero test compares text, so only a total that prints exactly as "0"
                    ' counts as zero; with intWZero = 1 the row is kept, otherwise control jumps
                    ' past the insert.
                    If strKingaku.Trim = "0" Then
                        If strKingaku.Trim = "0" And intWZero = 1 Then
                            '0も出す
                        Else
                            GoTo NextKaigoData
                        End If
                    End If

                    '項目が決まったら作成
                    '---------------------------------------------------------------------------
                    '
                    strInsertValue = "INSERT INTO 作業用請求データ (利用者ID,利用者番号,利用者名,利用者カナ,利用者性別,利用者生年月日,請求月,請求額,マシン名)"
                    ' The ID and the amount go into the SQL unquoted as numbers, so an empty value
                    ' becomes 0 rather than NULL; code, name and kana are quoted with their single
                    ' quotes doubled.
                    If strPerID.Length > 0 Then
                        '
                    Else
                        strPerID = "0"
                    End If
                    If strPerCode.Length > 0 Then
                        strPerCode = "'" & strPerCode.Replace("'", "''") & "'"
                    Else
                        strPerCode = "NULL"
                    End If
                    If strPerName.Length > 0 Then
                        strPerName = "'" & strPerName.Replace("'", "''") & "'"
                    Else
                        strPerName = "NULL"
                    End If
                    If strPerKana.Length > 0 Then
                        strPerKana = "'" & strPerKana.Replace("'", "''") & "'"
                    Else
                        strPerKana = "NULL"
                    End If
                    If strPerSex.Length > 0 Then
                        strPerSex = "'" & strPerSex & "'"
                    Else
                        strPerSex = "NULL"
                    End If
                    If strPerBirth.Length > 0 Then
                        strPerBirth = "'" & strPerBirth & "'"
                    Else
                        strPerBirth = "NULL"
                    End If
                    If strYM.Length > 0 Then
                        strYM = "'" & strYM & "'"
                    Else
                        strYM = "NULL"
                    End If
                    If strKingaku.Length > 0 Then
                        '
                    Else
                        strKingaku = "0"
                    End If

                    ' The machine name is the last value, so the DELETE at the start of the next
                    ' run on this machine removes exactly these rows.
                    strSeikyuPer = " VALUES (" & strPerID & "," & strPerCode & "," & strPerName & "," & strPerKana & "," & strPerSex & "," & strPerBirth & "," & strYM & "," & strKingaku & ",'" & strMyMachineName & "')"
                    '
                    intRtn = Execute_Query_Compact(strInsertValue & strSeikyuPer, 0)
                    ' Only a return of 0 from Execute_Query_Compact counts as a stored row; other
                    ' returns are passed over without logging.
                    If intRtn = 0 Then
                        '
                        intKaigoCount += 1
                    Else
                        '
                    End If

' Skipped zero rows jump here too, so the UI keeps processing messages for every row read, not
' only for inserted ones.
NextKaigoData:
                    '画面にも制御を渡す
                    Application.DoEvents()
                Loop
            End If

            ' The logged count is rows stored, not rows read.
            intRtn = Log_Write("介護分データ=" & strWMonth, "登録件数=" & intKaigoCount.ToString)
            '　
            '次に保険該当分より取り出す 
            If intWZero = 0 Then
                strsqlW = "SELECT m_insd.pat_cd, m_insd.pat_id, m_insd.pat_nm, m_insd.pat_knm, m_insd.pat_sex, m_insd.pat_birthday, m_insd.pat_zip_code, m_insd.pat_address, t_med_bill_header.ym, Sum(t_med_bill_header.kingakukei) AS svc_pts_GT FROM m_insd INNER JOIN t_med_bill_header ON m_insd.pat_id = t_med_bill_header.pat_id WHERE t_med_bill_header.kingakukei>0 GROUP BY m_insd.pat_cd, m_insd.pat_id, m_insd.pat_nm, m_insd.pat_knm, m_insd.pat_sex, m_insd.pat_birthday, m_insd.pat_zip_code, m_insd.pat_address,t_med_bill_header.ym HAVING t_med_bill_header.ym=#" & strWMonth & "#"
            Else
                strsqlW = "SELECT m_insd.pat_cd, m_insd.pat_id, m_insd.pat_nm, m_insd.pat_knm, m_insd.pat_sex, m_insd.pat_birthday, m_insd.pat_zip_code, m_insd.pat_address, t_med_bill_header.ym, Sum(t_med_bill_header.kingakukei) AS svc_pts_GT FROM m_insd INNER JOIN t_med_bill_header ON m_insd.pat_id = t_med_bill_header.pat_id WHERE t_med_bill_header.kingakukei>=0 GROUP BY m_insd.pat_cd, m_insd.pat_id, m_insd.pat_nm, m_insd.pat_knm, m_insd.pat_sex, m_insd.pat_birthday, m_insd.pat_zip_code, m_insd.pat_address,t_med_bill_header.ym HAVING t_med_bill_header.ym=#" & strWMonth & "#"
            End If


            intRtn = Execute_Query_OleDB(strsqlW, 1)
            If Not (OledbDataRdr Is Nothing) AndAlso OledbDataRdr.HasRows = True Then
                'データあり
                Do While OledbDataRdr.Read = True
                    '
                    strPerID = OledbDataRdr("pat_id").ToString
                    strPerCode = OledbDataRdr("pat_cd").ToString
                    strPerName = OledbDataRdr("pat_nm").ToString
                    strPerKana = OledbDataRdr("pat_knm").ToString
                    If OledbDataRdr("pat_sex").ToString = "1" Then
                        strPerSex = "男"
                    Else
                        strPerSex = "女"
                    End If
                    strPerBirth = OledbDataRdr("pat_birthday").ToString
                    strYM = OledbDataRdr("ym").ToString
                    ' The summed kingakukei is used as is, with no plan or limit adjustment like
                    ' the care pass.
                    strKingaku = OledbDataRdr("svc_pts_GT").ToString

                    '項目が決まったら作成
                    '---------------------------------------------------------------------------
                    '
                    strInsertValue = "INSERT INTO 作業用請求データ (利用者ID,利用者番号,利用者名,利用者カナ,利用者性別,利用者生年月日,請求月,請求額,マシン名)"
                    If strPerID.Length > 0 Then
                        '
                    Else
                        strPerID = "0"
                    End If
                    If strPerCode.Length > 0 Then
                        strPerCode = "'" & strPerCode.Replace("'", "''") & "'"
                    Else
                        strPerCode = "NULL"
                    End If
                    If strPerName.Length > 0 Then
                        strPerName = "'" & strPerName.Replace("'", "''") & "'"
                    Else
                        strPerName = "NULL"
                    End If
                    If strPerKana.Length > 0 Then
                        strPerKana = "'" & strPerKana.Replace("'", "''") & "'"
                    Else
                        strPerKana = "NULL"
                    End If
                    If strPerSex.Length > 0 Then
                        strPerSex = "'" & strPerSex & "'"
                    Else
                        strPerSex = "NULL"
                    End If
                    If strPerBirth.Length > 0 Then
                        strPerBirth = "'" & strPerBirth & "'"
                    Else
                        strPerBirth = "NULL"
                    End If
                    If strYM.Length > 0 Then
                        strYM = "'" & strYM & "'"
                    Else
                        strYM = "NULL"
                    End If
                    If strKingaku.Length > 0 Then
                        '
                    Else
                        strKingaku = "0"
                    End If

                    strSeikyuPer = " VALUES (" & strPerID & "," & strPerCode & "," & strPerName & "," & strPerKana & "," & strPerSex & "," & strPerBirth & "," & strYM & "," & strKingaku & ",'" & strMyMachineName & "')"
                    '
                    intRtn = Execute_Query_Compact(strInsertValue & strSeikyuPer, 0)
                    If intRtn = 0 Then
                        '
                        intHokenCount += 1
                    Else
                        '
                    End If

                    '画面にも制御を渡す
                    Application.DoEvents()
                Loop
            End If

            intRtn = Log_Write("保険分データ=" & strWMonth, "登録件数=" & intHokenCount.ToString)
            '
            '次に全額自己負担より取り出す From 作成情報ヘッダー
            strsqlW = "SELECT m_insd.pat_cd, m_insd.pat_id, m_insd.pat_nm, m_insd.pat_knm, m_insd.pat_sex, m_insd.pat_birthday, m_insd.pat_zip_code, m_insd.pat_address, t_bill_cover_all.ym, Sum(t_bill_cover_all.amount) AS svc_pts_GT FROM m_insd INNER JOIN t_bill_cover_all ON m_insd.pat_id = t_bill_cover_all.pat_id WHERE t_bill_cover_all.ym=#" & strWMonth & "# AND t_bill_cover_all.line_no>0 GROUP BY m_insd.pat_cd, m_insd.pat_id, m_insd.pat_nm, m_insd.pat_knm, m_insd.pat_sex, m_insd.pat_birthday, m_insd.pat_zip_code, m_insd.pat_address,t_bill_cover_all.ym"

            ' Full self-pay charges are summed per patient from t_bill_cover_all; here the month
            ' test sits in WHERE and rows with line_no 0 or less are left out of the sum.
            intRtn = Execute_Query_OleDB(strsqlW, 1)
            If Not (OledbDataRdr Is Nothing) AndAlso OledbDataRdr.HasRows = True Then
                'データあり
                Do While OledbDataRdr.Read = True
                    '
                    strPerID = OledbDataRdr("pat_id").ToString
                    strPerCode = OledbDataRdr("pat_cd").ToString
                    strPerName = OledbDataRdr("pat_nm").ToString
                    strPerKana = OledbDataRdr("pat_knm").ToString
                    If OledbDataRdr("pat_sex").ToString = "1" Then
                        strPerSex = "男"
                    Else
                        strPerSex = "女"
                    End If
                    strPerBirth = OledbDataRdr("pat_birthday").ToString
                    strYM = OledbDataRdr("ym").ToString
                    ' The same text zero rule as the care pass applies below, with intWZero = 1
                    ' keeping a "0" total.
                    strKingaku = OledbDataRdr("svc_pts_GT").ToString
                    If strKingaku.Trim = "0" Then
                        If strKingaku.Trim = "0" And intWZero = 1 Then
                            '0も出す
                        Else
                            ' Skips the insert when the total is zero.
                            GoTo NextZenAraiData
                        End If
                    End If

                    '項目が決まったら作成
                    '---------------------------------------------------------------------------
                    '
                    strInsertValue = "INSERT INTO 作業用請求データ (利用者ID,利用者番号,利用者名,利用者カナ,利用者性別,利用者生年月日,請求月,請求額,マシン名)"
                    If strPerID.Length > 0 Then
                        '
                    Else
                        strPerID = "0"
                    End If
                    If strPerCode.Length > 0 Then
                        strPerCode = "'" & strPerCode.Replace("'", "''") & "'"
                    Else
                        strPerCode = "NULL"
                    End If
                    If strPerName.Length > 0 Then
                        strPerName = "'" & strPerName.Replace("'", "''") & "'"
                    Else
                        strPerName = "NULL"
                    End If
                    If strPerKana.Length > 0 Then
                        strPerKana = "'" & strPerKana.Replace("'", "''") & "'"
                    Else
                        strPerKana = "NULL"
                    End If
                    If strPerSex.Length > 0 Then
                        strPerSex = "'" & strPerSex & "'"
                    Else
                        strPerSex = "NULL"
                    End If
                    If strPerBirth.Length > 0 Then
                        strPerBirth = "'" & strPerBirth & "'"
                    Else
                        strPerBirth = "NULL"
                    End If
                    If strYM.Length > 0 Then
                        strYM = "'" & strYM & "'"
                    Else
                        strYM = "NULL"
                    End If
                    If strKingaku.Length > 0 Then
                        '
                    Else
                        strKingaku = "0"
                    End If

                    strSeikyuPer = " VALUES (" & strPerID & "," & strPerCode & "," & strPerName & "," & strPerKana & "," & strPerSex & "," & strPerBirth & "," & strYM & "," & strKingaku & ",'" & strMyMachineName & "')"
                    '
                    intRtn = Execute_Query_Compact(strInsertValue & strSeikyuPer, 0)
                    If intRtn = 0 Then
                        '
                        intZenAraiCount += 1
                    Else
                        '
                    End If

NextZenAraiData:
                    '画面にも制御を渡す
                    Application.DoEvents()
                Loop
            End If

            intRtn = Log_Write("全額自己負担データ=" & strWMonth, "登録件数=" & intZenAraiCount.ToString)
            '
            '次にその他より取り出す From 作成情報ヘッダー
            strsqlW = "SELECT m_insd.pat_cd, m_insd.pat_id, m_insd.pat_nm, m_insd.pat_knm, m_insd.pat_sex, m_insd.pat_birthday, m_insd.pat_zip_code, m_insd.pat_address, t_bill_for_pat.ym, Sum(t_bill_for_pat.amount) AS svc_pts_GT FROM m_insd INNER JOIN t_bill_for_pat ON m_insd.pat_id = t_bill_for_pat.pat_id WHERE t_bill_for_pat.ym=#" & strWMonth & "# AND t_bill_for_pat.line_no>0 GROUP BY m_insd.pat_cd, m_insd.pat_id, m_insd.pat_nm, m_insd.pat_knm, m_insd.pat_sex, m_insd.pat_birthday, m_insd.pat_zip_code, m_insd.pat_address,t_bill_for_pat.ym"

            ' This pass mirrors the full self-pay pass but reads t_bill_for_pat. A patient with
            ' charges in several sources gets one row per pass, so the work table can hold up to
            ' four rows for the same patient and month.
            intRtn = Execute_Query_OleDB(strsqlW, 1)
            If Not (OledbDataRdr Is Nothing) AndAlso OledbDataRdr.HasRows = True Then
                'データあり
                Do While OledbDataRdr.Read = True
                    '
                    strPerID = OledbDataRdr("pat_id").ToString
                    strPerCode = OledbDataRdr("pat_cd").ToString
                    strPerName = OledbDataRdr("pat_nm").ToString
                    strPerKana = OledbDataRdr("pat_knm").ToString
                    If OledbDataRdr("pat_sex").ToString = "1" Then
                        strPerSex = "男"
                    Else
                        strPerSex = "女"
                    End If
                    strPerBirth = OledbDataRdr("pat_birthday").ToString
                    strYM = OledbDataRdr("ym").ToString
                    strKingaku = OledbDataRdr("svc_pts_GT").ToString
                    If strKingaku.Trim = "0" Then
                        If strKingaku.Trim = "0" And intWZero = 1 Then
                            '0も出す
                        Else
                            GoTo NextSonotaData
                        End If
                    End If

                    '項目が決まったら作成
                    '---------------------------------------------------------------------------
                    '
                    strInsertValue = "INSERT INTO 作業用請求データ (利用者ID,利用者番号,利用者名,利用者カナ,利用者性別,利用者生年月日,請求月,請求額,マシン名)"
                    If strPerID.Length > 0 Then
                        '
                    Else
                        strPerID = "0"
                    End If
                    If strPerCode.Length > 0 Then
                        strPerCode = "'" & strPerCode.Replace("'", "''") & "'"
                    Else
                        strPerCode = "NULL"
                    End If
                    If strPerName.Length > 0 Then
                        strPerName = "'" & strPerName.Replace("'", "''") & "'"
                    Else
                        strPerName = "NULL"
                    End If
                    If strPerKana.Length > 0 Then
                        strPerKana = "'" & strPerKana.Replace("'", "''") & "'"
                    Else
                        strPerKana = "NULL"
                    End If
                    If strPerSex.Length > 0 Then
                        strPerSex = "'" & strPerSex & "'"
                    Else
                        strPerSex = "NULL"
                    End If
                    If strPerBirth.Length > 0 Then
                        strPerBirth = "'" & strPerBirth & "'"
                    Else
                        strPerBirth = "NULL"
                    End If
                    If strYM.Length > 0 Then
                        strYM = "'" & strYM & "'"
                    Else
                        strYM = "NULL"
                    End If
                    If strKingaku.Length > 0 Then
                        '
                    Else
                        strKingaku = "0"
                    End If

                    strSeikyuPer = " VALUES (" & strPerID & "," & strPerCode & "," & strPerName & "," & strPerKana & "," & strPerSex & "," & strPerBirth & "," & strYM & "," & strKingaku & ",'" & strMyMachineName & "')"
                    '
                    intRtn = Execute_Query_Compact(strInsertValue & strSeikyuPer, 0)
                    If intRtn = 0 Then
                        '
                        intSonotaCount += 1
                    Else
                        '
                    End If

NextSonotaData:
                    '画面にも制御を渡す
                    Application.DoEvents()
                Loop
            End If

            ' The function result is the sum of the four per-pass counters, each of which has also
            ' been written to the log.
            intRtn = Log_Write("その他データ=" & strWMonth, "登録件数=" & intSonotaCount.ToString)
            '
            Create_seikyuData = intKaigoCount + intHokenCount + intZenAraiCount + intSonotaCount


        Catch ex As Exception
            ' Rows inserted before the error stay in the work table even though 0 is returned.
            Create_seikyuData = 0
            intRtn = Log_Write("エラー=Create_SeikyuData" & strWMonth, "内容=" & ex.Message)

        End Try
        '
        intRtn = DB_Close_OLEDB()


    End Function
    '機能：個人情報より訪看鳥用データ設定
    '
    '
    Public Function Get_Peraon_Data(ByVal strWPTID As String) As Integer

        Dim intRtn As Integer
        Dim strsqlW As String
        Dim strData(10) As String



    End Function
    '
    '機能：発行日付で請求データー取り出し
    '
    '
    Public Function Get_Provider_Code() As String

        ' Returns the pvd_no of the m_pvd row whose pvd_self_flg is '2', or an empty string when
        ' there is no reader, no matching row, or an exception.
        Dim intRtn As Integer = 0
        intRtn = 0
        '
        Dim strWork As String = ""
        '
        Dim strsql As String = ""
        Dim strLogMsg As String = ""
        Dim strProvider As String = ""
        Try
            Cursor.Current = Cursors.WaitCursor

            intRtn = DB_Open_ACCESS2007()

            '基本は介護
            strsql = "SELECT * FROM m_pvd WHERE pvd_self_flg='2'"
            intRtn = Execute_Query_OleDB(strsql, 1)
            ' A missing reader and an empty result both return the empty string before the read
            ' loop starts.
            If Not (OledbDataRdr Is Nothing) Then
                If OledbDataRdr.HasRows = True Then
                    'データあり
                Else
                    Return strProvider
                End If
            Else
                Return strProvider
            End If
            ' Every matching row is read and each one overwrites strProvider, so with several
            ' matches the last row the reader returns wins.
            Do While OledbDataRdr.Read = True
                strProvider = OledbDataRdr("pvd_no").ToString
            Loop

        Catch ex As Exception
            strProvider = ""

        End Try

        Return strProvider

    End Function
    '
    Public Function Get_Kouza_Data(ByVal strWYName As String) As String

        ' Looks up 利用者口座 by exact depositor name and returns every matching 利用者名 joined by single
        ' spaces, or an empty string when nothing matches or the query fails.
        Dim intRtn As Integer = 0
        Get_Kouza_Data = ""
        '
        Dim strWork As String = ""
        Dim strData As String = ""
        '
        Dim strsqlW As String = ""
        Dim strLogMsg As String = ""
        '
        intRtn = 0
        Try

            intRtn = DB_Open_Compact2()

            ' Single quotes in the name are doubled so the name stays inside the SQL literal; the
            ' match is exact, not partial.
            strsqlW = "SELECT * FROM 利用者口座 WHERE 預金者名='" & Replace(strWYName, "'", "''") & "'"

            intRtn = Execute_Query_Compact_2(strsqlW, 1)
            Application.DoEvents()

            If Not (SqlCeResultSet2 Is Nothing) AndAlso SqlCeResultSet2.HasRows = True Then
                'データあり
                Do While SqlCeResultSet2.Read = True
                    '
                    Get_Kouza_Data += " " & SqlCeResultSet2("利用者名").ToString
                    Application.DoEvents()
                Loop
                SqlCeResultSet2.Close()
            End If

        Catch ex As Exception
            intRtn = Log_Write("エラー:Get_Kouza_Data:" & strsqlW, ex.Message)
            Get_Kouza_Data = ""
        End Try
        '
        intRtn = DB_Close_Compact2()
        ' Each name was added with a leading space, so the trim removes it: for matches A and B
        ' the value goes from " A B" to "A B".
        Get_Kouza_Data = Get_Kouza_Data.Trim

    End Function
    '
    Public Function Get_Kouza_Data2(ByVal strWYName As String) As String

        ' Uses the same lookup as Get_Kouza_Data but returns only the first matching row as
        ' 利用者ID-利用者名, for example ID 12 and name A give "12-A".
        Dim intRtn As Integer = 0
        Get_Kouza_Data2 = ""
        '
        Dim strWork As String = ""
        Dim strData As String = ""
        '
        Dim strsqlW As String = ""
        Dim strLogMsg As String = ""
        '
        intRtn = 0

        Try

            intRtn = DB_Open_Compact2()

            strsqlW = "SELECT * FROM 利用者口座 WHERE 預金者名='" & Replace(strWYName, "'", "''") & "'"

            intRtn = Execute_Query_Compact_2(strsqlW, 1)
            Application.DoEvents()

            If Not (SqlCeResultSet2 Is Nothing) AndAlso SqlCeResultSet2.HasRows = True Then
                'データあり
                Do While SqlCeResultSet2.Read = True
                    '
                    Get_Kouza_Data2 = SqlCeResultSet2("利用者ID").ToString & "-" & SqlCeResultSet2("利用者名").ToString
                    Application.DoEvents()
                    ' Leaving after the first row means that, when one depositor name has several
                    ' accounts, the result depends on the order in which rows come back.
                    Exit Do
                Loop
                SqlCeResultSet2.Close()
            End If
        Catch ex As Exception
            intRtn = Log_Write("エラー:Get_Kouza_Data:" & strsqlW, ex.Message)
            Get_Kouza_Data2 = ""
        End Try

        '
        intRtn = DB_Close_Compact2()
        Get_Kouza_Data2 = Get_Kouza_Data2.Trim

    End Function
    '
    '機能：システムデーター取り出し
    '
    '
    Public Sub Get_Sys()

        ' Loads the 設定 row with ID=1 into the public settings fields. The printer name and add-on
        ' amount are reset first, so they end up blank and 0 when the row is missing, while the
        ' other three fields keep their previous values.
        Dim intRtn As Integer
        Dim strsqlw As String = "SELECT * FROM 設定 WHERE ID=1"
        Try

            strPrinterName = ""
            intKasanKingaku = 0

            Cursor.Current = Cursors.WaitCursor

            intRtn = DB_Open_Compact()

            ' Results arrive in the shared SqlCeResultSet, unlike the account lookups, which read
            ' SqlCeResultSet2.
            intRtn = Execute_Query_Compact2(strsqlw, 1)
            If Not (SqlCeResultSet Is Nothing) AndAlso SqlCeResultSet.HasRows = True Then
                'データあり
                Do While SqlCeResultSet.Read = True
                    strPrinterName = SqlCeResultSet("プリンタ").ToString.Trim
                    ' Fields are assigned in order and Integer.Parse throws on empty or
                    ' non-numeric text, so a bad 加算額 leaves 訪看鳥, 引落日 and 顧客番号 unloaded; the empty
                    ' Catch hides the error and also skips the close call below.
                    intKasanKingaku = Integer.Parse(SqlCeResultSet("加算額").ToString)
                    strHoukanDBFileName = SqlCeResultSet("訪看鳥").ToString.Trim
                    strHikiotoshi = SqlCeResultSet("引落日").ToString.Trim
                    intKokyakuNumber = Integer.Parse(SqlCeResultSet("顧客番号").ToString)
                Loop
            End If

            intRtn = DB_Close_Compact()
        Catch ex As Exception
        End Try

    End Sub
    '
    Public Sub Put_Sys()
        '
        Dim intRtn As Integer
        ' Writes the module globals back to the settings row with ID=1. Nothing is written if that
        ' row does not exist; a failed update is shown.
        Try
            Cursor.Current = Cursors.WaitCursor

            ' Each text setting becomes a quoted literal with single quotes doubled, or NULL when
            ' empty; Get_Sys later reads that NULL back as an empty string through ToString.
            intRtn = DB_Open_Compact()
            Dim strPrinter As String
            If strPrinterName.Length > 0 Then
                strPrinter = "'" & strPrinterName.Replace("'", "''") & "'"
            Else
                strPrinter = "NULL"
            End If
            '20170216修正
            Dim strHoukan As String
            If strHoukanDBFileName.Length > 0 Then
                strHoukan = "'" & strHoukanDBFileName.Replace("'", "''") & "'"
            Else
                strHoukan = "NULL"
            End If
            Dim strHikiotosi As String
            If strHikiotoshi.Length > 0 Then
                strHikiotosi = "'" & strHikiotoshi.Replace("'", "''") & "'"
            Else
                strHikiotosi = "NULL"
            End If

            ' The two numbers come from Integer fields and are written unquoted, so they always
            ' form valid numeric literals.
            Dim strsqlW As String = "UPDATE 設定 SET プリンタ=" & strPrinter & ",加算額=" & intKasanKingaku.ToString & ",訪看鳥=" & strHoukan & ",引落日=" & strHikiotosi & ",顧客番号=" & intKokyakuNumber.ToString &
                        " WHERE ID=1"

            intRtn = Execute_Query_Compact(strsqlW, 0)
            If intRtn <> 0 Then MessageBox.Show("設定が保存できません。", "エラー発生", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)


        Catch ex As Exception

        End Try

    End Sub
End Module
