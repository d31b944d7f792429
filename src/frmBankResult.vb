' Reads a bank account-transfer result file into a grid and writes its rows to the 請求履歴 table. On
' load the form builds a fixed 14-column grid, sets the debit-date and billing-month pickers, and
' opens the database through DB_Open_Compact. The browse button fills the path box. The read
' button shows the file header in labels and fills the grid. The add button inserts one history
' row per grid row, and the update button sets 結果 on existing history rows. Both write paths
' refuse to run on an empty grid and read cells by the column positions that Set_Grid fixes.
Imports Houkan2Bank.basNetKyoutuu          ' 全てのモジュールの共通関数
Imports Houkan2Bank.basBankData
Imports Houkan2Bank.basADOdotNet

Public Class frmBankResult

    ''' <summary>
    ''' Inserts every grid row into 請求履歴 using one INSERT per row. The billing month and debit date
    ''' come from the pickers, not from the file, so the pickers must be set before pressing the
    ''' button.
    ''' </summary>
    Private Sub cmdAdd_Click(sender As System.Object, e As System.EventArgs) Handles cmdAdd.Click
        Dim intRetCode As Integer                       ' 関数の戻りコード
        Dim nRow As Integer                             ' 行用
        Dim intMaxCount As Integer                      ' 表の数の最大数
        '
        Dim curKeiyakuNo As String = ""
        Dim curBankCode As String = ""
        Dim curShitenCode As String = ""
        Dim curYokinKubun As String = ""
        Dim curYokinCode As String = ""
        Dim curYokinName As String = ""
        Dim curSeikyuMonth As String = ""
        Dim curAppDate As String = ""
        Dim curKingaku As String = ""
        Dim curKasan As String
        Dim curBankName As String
        Dim curShitenName As String
        Dim curKekka As String
        '

        curKasan = ""
        curBankName = ""
        curShitenName = ""
        curKekka = ""

        Dim sql As String
        Dim sqlValue As String
        Try
            ' An empty grid means no file has been read yet, so nothing is written.
            If dgvData.Rows.Count = 0 Then
                MessageBox.Show("読込み後、実行して下さい。", "チェック", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
            '
            If MessageBox.Show("表示されているデータを履歴データに保存しますか？" & vbCrLf & _
                               "請求月：" & txtSeikyuMonth.Text & " 引落日：" & txtHikiotoshiDay.Text, "開始確認", _
                           MessageBoxButtons.YesNo, MessageBoxIcon.Information) = vbNo Then
                Exit Sub
            End If
            '
            Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
            '
            sql = "INSERT INTO  請求履歴 " & _
                  "(顧客番号,銀行番号,支店番号,預金種目,口座番号,預金者名,請求月,引落日,請求額,加算額,銀行名,支店名,結果)"
            ' The column list in sql is fixed, and each row appends its own VALUES clause to it.
            ' The value order in that clause must match this list.
            sqlValue = ""
            With dgvData
                intMaxCount = .Rows.Count - 1      ' 表の最大数
                ' The billing month is stored as the first day of the month. cmdUpdata_Click
                ' builds the same text in its WHERE clause, so both places must keep this form or
                ' updates will no longer find added rows.
                curSeikyuMonth = "'" & txtSeikyuMonth.Text & "/01'"
                For nRow = 0 To intMaxCount
                    ' Single quotes are doubled before the value is wrapped in quotes, so a cell
                    ' holding O'Neil is written as 'O''Neil'. Convert.ToString turns an empty cell
                    ' into an empty string, which is stored as ''.
                    curKeiyakuNo = "'" & Replace(Convert.ToString(.Rows(nRow).Cells(11).Value), "'", "''") & "'"
                    curAppDate = "'" & txtHikiotoshiDay.Text & "'"
                    curBankCode = "'" & Replace(Convert.ToString(.Rows(nRow).Cells(1).Value), "'", "''") & "'"
                    curShitenCode = "'" & Replace(Convert.ToString(.Rows(nRow).Cells(3).Value), "'", "''") & "'"
                    ' Bank and branch names are written as SQL NULL, not as text, even though grid
                    ' columns 2 and 4 hold names.
                    curBankName = "NULL"
                    curShitenName = "NULL"
                    curYokinKubun = "'" & Replace(Convert.ToString(.Rows(nRow).Cells(6).Value), "'", "''") & "'"
                    curYokinCode = "'" & Replace(Convert.ToString(.Rows(nRow).Cells(7).Value), "'", "''") & "'"
                    curYokinName = "'" & Replace(Convert.ToString(.Rows(nRow).Cells(8).Value), "'", "''") & "'"
                    ' The amount is inserted unquoted, so it must be a plain invariant-culture
                    ' number. A cell that fails to parse stops the whole loop at that row.
                    If Not Try_FormatAmount(Convert.ToString(.Rows(nRow).Cells(9).Value), curKingaku) Then
                        Cursor.Current = System.Windows.Forms.Cursors.Default
                        MessageBox.Show("追加できません。", "エラー発生", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        Exit Sub
                    End If
                    ' The added amount is always 0 here, so for these rows 請求額+加算額 equals the grid
                    ' total that the update handler later matches against.
                    curKasan = "0"
                    curKekka = "'" & Replace(Convert.ToString(.Rows(nRow).Cells(12).Value), "'", "''") & "'"
                    sqlValue = " VALUES (" & curKeiyakuNo & "," & curBankCode & "," & curShitenCode & "," & _
                        curYokinKubun & "," & curYokinCode & "," & curYokinName & "," & _
                        curSeikyuMonth & "," & curAppDate & "," & curKingaku & "," & curKasan & "," & _
                        curBankName & "," & curShitenName & "," & curKekka & ")"
                    ' Any nonzero return counts as failure, and the loop stops at that row. Rows
                    ' already sent are not undone by this method.
                    intRetCode = Execute_Query_Compact(sql & sqlValue, 0)
                    If intRetCode <> 0 Then
                        Cursor.Current = System.Windows.Forms.Cursors.Default
                        MessageBox.Show("追加できません。", "エラー発生", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        Exit Sub
                    End If
                    ' Lets the form repaint and process messages between rows during a long
                    ' insert.
                    Application.DoEvents()
                Next
            End With
            '
            Cursor.Current = System.Windows.Forms.Cursors.Default
            '
            MessageBox.Show("追加が正常に終了しました。", "追加処理", MessageBoxButtons.OK, MessageBoxIcon.Information)
            '
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Closes the form with no check for unsaved grid data.
    ''' </summary>
    Private Sub cmdClose_Click(sender As System.Object, e As System.EventArgs) Handles cmdClose.Click
        ' フォームを閉じる
        Me.Close()
    End Sub

    ''' <summary>
    ''' Reads the header first and stops if it cannot be read. Otherwise it copies the strZenginHead
    ''' values into the labels and then fills dgvData from the same file.
    ''' </summary>
    Private Sub cmdGet_Click(sender As System.Object, e As System.EventArgs) Handles cmdGet.Click
        Dim intRetCode As Integer                       ' 関数の戻りコード
        Dim strFileName As String

        '
        Try
            ' An empty path does nothing, with no message.
            If txtFileName.Text.Length = 0 Then
                Exit Sub
            End If
            '
            strFileName = txtFileName.Text
            '
            ' 取り込みファイル名のチェック
            intRetCode = Get_ZenginFDHead(strFileName)
            ' A file without a readable header is not loaded: the screen keeps what it showed.
            If intRetCode <> 0 Then
                MessageBox.Show("振替結果ファイルのヘッダーが読めません。", "エラー発生", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
            lbDataKubun.Text = strZenginHeadDatakubun
            lbItakuCode.Text = strZenginHeadItakuCode
            lbItakuName.Text = strZenginHeadItakuName
            lbBankCode.Text = strZenginHeadBankCode
            lbShitenCode.Text = strZenginHeadShitenCode
            lbHikiotoshiDay.Text = strZenginHeadHikiotoshi
            ' Only the code "1" shows 普通. Any other value, including an empty one, shows 当座.
            If strZenginHeadYokinSyumoku = "1" Then
                lbKozaCode.Text = "普通"
            Else
                lbKozaCode.Text = "当座"
            End If
            lbKozaNumber.Text = strZenginHeadYokinNumber
            '
            intRetCode = Get_ZenginFDData2Dgv(txtFileName.Text, dgvData)
            '
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Lets the user pick the result file, starting from strUserBankFileName and the Get_AppPath2
    ''' folder, with no extension filter.
    ''' </summary>
    Private Sub cmdSansyo_Click(sender As System.Object, e As System.EventArgs) Handles cmdSansyo.Click
        Dim strFilter As String
        Dim strFileName As String

        strFilter = "すべてのファイル(*.*)|*.*"
        ' ディレクトリを選択する
        strFileName = Get_FileName(strUserBankFileName, Get_AppPath2, strFilter, "口座振替結果ファイルの指定")
        '
        If strFileName.Length > 0 Then
            txtFileName.Text = strFileName
            '
        End If
    End Sub

    ''' <summary>
    ''' Sets 結果 on existing 請求履歴 rows from the grid. A row is matched only when debit date, billing
    ''' month, customer number and 請求額+加算額 all equal the grid values. For example, a grid total of
    ''' 5000 matches a history row added with 請求額 5000 and 加算額 0.
    ''' </summary>
    Private Sub cmdUpdata_Click(sender As System.Object, e As System.EventArgs) Handles cmdUpdata.Click
        Dim intRetCode As Integer
        Dim cntRecords As Integer = 0
        Dim nRow As Integer                             ' 行用
        Dim intMaxCount As Integer                      ' 表の数の最大数
        Dim curKeiyakuNo As String
        Dim curKekka As String
        Dim curKingaku As String
        Dim curSeiyaku As String
        Dim curSeikyu As String
        '
        Try
            If dgvData.Rows.Count = 0 Then
                MessageBox.Show("読込み後、実行して下さい。", "チェック", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
            '
            If MessageBox.Show("表示されているデータで履歴データの振替え結果の更新を行いますか？" & vbCrLf & _
                           " 引落日：" & txtHikiotoshiDay.Text, "開始確認", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = vbNo Then
                Exit Sub
            End If
            '
            Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
            ' The statement is built from three parts: the SET prefix here, the shared date and
            ' month filter, and a per-row customer and amount filter added in the loop.
            curSeiyaku = "UPDATE 請求履歴 SET 結果="
            curSeikyu = " WHERE 引落日='" & txtHikiotoshiDay.Text & "' AND 請求月='" & txtSeikyuMonth.Text & "/01'"
            cntRecords = 0
            With dgvData
                intMaxCount = .Rows.Count - 1       ' 表の最大数
                For nRow = 0 To intMaxCount
                    ' Unlike cmdAdd_Click, this uses .Value.ToString. An empty cell throws here,
                    ' and the Catch shows the exception message.
                    curKeiyakuNo = Replace(.Rows(nRow).Cells(11).Value.ToString, "'", "''") ' 顧客番号
                    curKekka = Replace(.Rows(nRow).Cells(12).Value.ToString, "'", "''")
                    curKingaku = .Rows(nRow).Cells(9).Value.ToString
                    ' curKingaku is passed as both input and output, so it is overwritten with the
                    ' normalized number. A row whose amount does not parse is skipped silently
                    ' rather than stopping the loop.
                    If Try_FormatAmount(curKingaku, curKingaku) Then
                        intRetCode = Execute_Query_Compact(curSeiyaku & "'" & curKekka & "'" & curSeikyu & _
                                    " AND 顧客番号='" & curKeiyakuNo & "' AND 請求額+加算額=" & curKingaku, 0)
                        ' A positive return is counted in cntRecords. A row that matched nothing
                        ' still lets the loop continue.
                        If intRetCode > 0 Then
                            cntRecords += 1
                        End If
                    End If
                    Application.DoEvents()
                    '
                Next
            End With
            '
            Cursor.Current = System.Windows.Forms.Cursors.Default
            ' This message appears even when no history rows matched.
            MessageBox.Show("更新が正常に終了しました。", "更新処理", MessageBoxButtons.OK, MessageBoxIcon.Information)
            '
        Catch ex As Exception
            MessageBox.Show(ex.Message, "エラー発生", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    ''' <summary>
    ''' Clears the header labels, builds the grid columns, sets the date defaults and opens the
    ''' database. The add and update handlers run their queries without opening it themselves.
    ''' </summary>
    Private Sub frmBankResult_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        Dim intRetCode As Integer                       ' 関数の戻りコード


        'アイコンを設定
        Me.Icon = frmMain.Icon
        '
        lbDataKubun.Text = ""
        lbItakuCode.Text = ""
        lbItakuName.Text = ""
        lbBankCode.Text = ""
        lbShitenCode.Text = ""
        lbKozaCode.Text = ""
        lbKozaNumber.Text = ""
        lbHikiotoshiDay.Text = ""
        ' 結果テーブルレイアウトの設定
        intRetCode = Set_Grid()

        ' Today is the default debit date.
        txtHikiotoshiDay.Value = Date.Today
        ' Formatting today with day 01 and parsing it back sets the billing month to the first day
        ' of the current month.
        txtSeikyuMonth.Value = Date.Parse(Date.Today.ToString("yyyy/MM/01"))

        '  ＤＢをオープンにする
        intRetCode = DB_Open_Compact()
    End Sub

    ''' <summary>
    ''' Parses value with the invariant culture and Float style, then writes the result back as an
    ''' invariant-culture string. For example, "  12.5 " gives "12.5" and "1,234" fails, because
    ''' Float allows spaces, a sign, a decimal point and an exponent but no group separators. On
    ''' failure amount is set to "" and False is returned.
    ''' </summary>
    Private Function Try_FormatAmount(ByVal value As String, ByRef amount As String) As Boolean
        Dim dec As Decimal
        If Decimal.TryParse(value, Globalization.NumberStyles.Float, Globalization.CultureInfo.InvariantCulture, dec) Then
            amount = dec.ToString(Globalization.CultureInfo.InvariantCulture)
            Return True
        End If
        amount = ""
        Return False
    End Function

    ''' <summary>
    ''' Defines the 14 grid columns in a fixed order and always returns 0. The add and update
    ''' handlers read cells by index: 1 bank code, 3 branch code, 6 account type, 7 account number,
    ''' 8 holder, 9 amount, 11 customer number and 12 result. Reordering or inserting columns here
    ''' changes what they write.
    ''' </summary>
    Private Function Set_Grid() As Integer
        Dim col As DataGridViewColumn
        Try

            Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
            ' Each column is added and then addressed by index. The index in each Columns(n) call
            ' must follow the order of the Add calls above it.
            With dgvData
                '
                .RowTemplate.Height = 22                ' 行のデフォルト高さ
                .RowHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter ' 行ヘッダのデフォルトスタイル
                '
                ' フィールドの初期化
                .Columns.Add("column1", "区分")                                             ' 0
                .Columns(0).HeaderText = "区分"                                             ' ヘッダーテキスト。
                .Columns(0).Width = 50                                                  ' 幅
                .Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft   ' 配置3
                .Columns.Add("column2", "銀行コード")                                       ' 1
                .Columns(1).HeaderText = "銀行コード"                                       ' ヘッダーテキスト。
                .Columns(1).Width = 100                                                  ' 幅
                .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft   ' 配置3
                .Columns.Add("column3", "銀行名")                                      ' 2
                .Columns(2).HeaderText = "銀行名"                                      ' ヘッダーテキスト。
                .Columns(2).Width = 110                                                 ' 幅
                .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft   ' 配置3
                .Columns.Add("column4", "支店コード")
                .Columns(3).HeaderText = "支店コード"                                         ' ヘッダーテキスト。
                .Columns(3).Width = 100                                                  ' 幅
                .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft   ' 配置3
                .Columns.Add("column5", "支店名")
                .Columns(4).HeaderText = "支店名"                                      ' ヘッダーテキスト。
                .Columns(4).Width = 110                                                 ' 幅
                .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft   ' 配置3
                .Columns.Add("column6", "dummy")                                        ' ダミー 50
                .Columns(5).HeaderText = "dummy"                                        ' ヘッダーテキスト。
                .Columns(5).Width = 50                                                  ' 幅
                .Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                ' Columns 5 and 13 stay in the grid but are hidden from the user.
                .Columns(5).Visible = False
                .Columns.Add("column7", "口座種別")
                .Columns(6).HeaderText = "口座種別"                                      ' ヘッダーテキスト。
                .Columns(6).Width = 75                                                  ' 幅
                .Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns.Add("column8", "口座番号")
                .Columns(7).HeaderText = "口座番号"                                      ' ヘッダーテキスト。
                .Columns(7).Width = 80                                                 ' 幅
                .Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns.Add("column9", "口座名義人")
                .Columns(8).HeaderText = "口座名義人"                                 ' ヘッダーテキスト。
                .Columns(8).Width = 120                                                 ' 幅
                .Columns(8).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns.Add("column10", "引落額計")                                       ' 右詰め
                .Columns(9).HeaderText = "引落額計"                                       ' ヘッダーテキスト。
                .Columns(9).Width = 100                                                  ' 幅
                .Columns(9).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .Columns.Add("column11", "新規")                                          ' 右詰め
                .Columns(10).HeaderText = "新規"                                          ' ヘッダーテキスト。
                .Columns(10).Width = 45                                                 ' 幅
                .Columns(10).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .Columns.Add("column12", "顧客番号")
                .Columns(11).HeaderText = "顧客番号"                                  ' ヘッダーテキスト。
                .Columns(11).Width = 120                                                 ' 幅
                .Columns(11).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns.Add("column13", "結果")                                          ' 45
                .Columns(12).HeaderText = "結果"                                          ' ヘッダーテキスト。
                .Columns(12).Width = 45                                                 ' 幅
                .Columns(12).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .Columns.Add("column14", "dummy2")                                      ' 50
                .Columns(13).HeaderText = "dummy2"                                      ' ヘッダーテキスト。
                .Columns(13).Width = 50                                                  ' 幅
                .Columns(13).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(13).Visible = False
            End With
            ' 全てのカラムでのソートの禁止
            For Each col In dgvData.Columns
                ' With sorting off, rows stay in the order the file fill produced and cannot be
                ' reordered by clicking a header.
                col.SortMode = DataGridViewColumnSortMode.NotSortable
            Next col
            ' 一覧行の選択方法
            dgvData.SelectionMode = DataGridViewSelectionMode.FullRowSelect
            '
            dgvData.Visible = True
            '
        Catch ex As Exception
        End Try
        '
        Cursor.Current = System.Windows.Forms.Cursors.Default
        '
        Return 0
    End Function
End Class
