' Lists billing history records from the SQL Server Compact database for a chosen month range and
' result code. The grid can then be trimmed row by row, exported to CSV, or written as bill lines
' into a second Access database. Load opens the compact database and builds the grid columns.
' Search builds the query, and Set_Data refills the grid from the shared SqlCeResultSet.
' Put_Houkan reads cells 11, 12 and 13 by index, so the column order in Set_Grid and the cell
' order in Set_Data must stay aligned. The Houkan button writes strNowSyoriDate before opening
' frmMisyu2Houkan and reads strHokan2Date, strHokan2Provider and strHokan2Name after it closes.
Imports System.Data.Sql
Imports System.Data.SqlServerCe
Imports System.Globalization
Public Class frmSeikyuSearch

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Removes only the grid row that holds the current cell; the database is untouched, so the row
    ''' comes back on the next search. It narrows what the CSV export and Put_Houkan process.
    ''' </summary>
    Private Sub cmdDelete_Click(sender As Object, e As EventArgs) Handles cmdDelete.Click
        Dim i As Integer = 0

        Try

            ' An empty grid returns silently, without the confirmation prompt.
            If dgvData.Rows.Count = 0 Then
                Exit Sub
            End If

            If MessageBox.Show("選択中のデータを除外しますか？", "除外確認",
                               MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                Exit Sub
            End If

            With dgvData
                'Y座標が行のIndexになる
                Dim y As Integer = .CurrentCellAddress.Y
                ' With no current cell, Y is -1 and RemoveAt throws; the empty Catch then discards
                ' the exception and nothing is removed.
                .Rows.RemoveAt(y)
            End With

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Runs in this order: check the grid, check the result filter, open the dialog, check
    ''' strHokan2Date, confirm, then insert through Put_Houkan.
    ''' </summary>
    Private Sub cmdHoukan_Click(sender As Object, e As EventArgs) Handles cmdHoukan.Click
        Dim frmM2H As frmMisyu2Houkan
        Dim i As Integer = 0
        If dgvData.Rows.Count = 0 Then
            MessageBox.Show("検索を行って実行して下さい。", "開始チェック", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        ' The first character of the combo text is taken as the result code. An empty choice or
        ' one starting with "0" stops here; "X-全引落し不能" passes because it starts with "X".
        If cmbResult.Text.Length = 0 OrElse cmbResult.Text.Substring(0, 1) = "0" Then
            MessageBox.Show("未指定や入金データでは、実行できません。", "開始チェック", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' Passes the start month as text in the module-level strNowSyoriDate before the dialog is
        ' shown.
        strNowSyoriDate = txtTaisyoMonth1.Value.ToString

        frmM2H = New frmMisyu2Houkan
        frmM2H.ShowInTaskbar = False
        frmM2H.ShowDialog(Me)
        ' A form shown with ShowDialog is not disposed when it closes, so it is disposed here
        ' explicitly.
        frmM2H.Dispose()

        ' If strHokan2Date is still empty after the dialog, the method ends without inserting
        ' anything or showing a message.
        If strHokan2Date.Length > 0 Then
            If MessageBox.Show("訪看鳥に未回収データを追加しますか？", "追加確認",
                          MessageBoxButtons.YesNo, MessageBoxIcon.Question) = vbNo Then
                Exit Sub
            End If
        Else
            Exit Sub
        End If

        i = Put_Houkan()

        ' 0 rows added shows the failure message.
        If i > 0 Then
            MessageBox.Show(i.ToString & "件のデータを追加しました。", "訪看鳥データ作成", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            MessageBox.Show("データが追加できませんでした。", "エラー発生", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub

    ''' <summary>
    ''' Writes the grid, including any rows removed by cmdDelete, to a CSV file whose path the user
    ''' picks.
    ''' </summary>
    Private Sub cmdOut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOut.Click
        Dim i As Integer
        Dim strOutFile As String
        Dim strOutFileTitle As String

        Try
            If dgvData.Rows.Count = 0 Then
                MessageBox.Show("データを検索してから実行して下さい。", "開始チェック", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If

            If dgvData.Rows.Count > 0 Then
                ' The default name carries the current time as yyyyMMdd-hhmmss; hh is the 12-hour
                ' clock.
                strOutFileTitle = "請求履歴検索-" & Date.Now.ToString("yyyyMMdd-hhmmss") & ".csv"
                strOutFile = Save_FileName(strOutFileTitle, Get_AppPath2, _
                            "CSVファイル(*.csv)|*.csv|すべてのファイル(*.*)|*.*", "保存ファイル名")
                ' An empty path from Save_FileName skips the export without a message.
                If strOutFile.Length > 0 Then
                    i = DGV2CSV(dgvData, strOutFile)
                    ' DGV2CSV is treated as successful only when it returns 0; any other value
                    ' shows the failure message.
                    If i = 0 Then
                        MessageBox.Show(strOutFile & "に保存しました。", "保存完了", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Else
                        MessageBox.Show("保存できません。", "エラー", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    End If
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Searches 請求履歴 between the first days of the two chosen months. Both ends are inclusive, and
    ''' the query is handed to Set_Data.
    ''' </summary>
    Private Sub cmdSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSearch.Click
        Dim i As Integer
        Dim strSQL1 As String
        Dim strSQL2 As String

        Try
            strSQL1 = "select 請求履歴.* FROM 請求履歴 "
            ' The pickers' displayed text is concatenated with "/01", so the range is correct only
            ' while that text has year/month form.
            strSQL2 = " WHERE 請求月 Between '" & txtTaisyoMonth1.Text & "/01' And '" & txtTaisyoMonth2.Text & "/01'"

            If cmbResult.Text.Length > 0 Then
                ' "X-全引落し不能" selects every row whose 結果 is not '0'. Any other choice matches 結果
                ' against its first character, with single quotes doubled.
                If cmbResult.Text = "X-全引落し不能" Then
                    strSQL2 = strSQL2 & " AND 請求履歴.結果<>'0'"
                Else
                    strSQL2 = strSQL2 & " AND 請求履歴.結果='" & cmbResult.Text.Substring(0, 1).Replace("'", "''") & "'"
                End If
            End If

            ' Rows are ordered by 預金者名 and then 請求月, and the grid keeps that order because its
            ' columns cannot be sorted.
            i = Set_Data(strSQL1 & strSQL2 & " ORDER BY 預金者名,請求月")

        Catch ex As Exception

        End Try
    End Sub

    Private Sub frmSeikyuSearch_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i As Integer

        Me.Icon = frmMain.Icon

        ' The compact database is opened before any search, because Set_Data queries it through
        ' Execute_Query_Compact2.
        i = DB_Open_Compact()

        ' Formatting today as the first of the month and parsing it back gives midnight on day 1.
        ' Setting both bounds to that value makes a default search cover the current month only.
        txtTaisyoMonth1.Value = Date.Parse(Date.Today.ToString("yyyy/MM/01"))
        txtTaisyoMonth2.Value = Date.Parse(Date.Today.ToString("yyyy/MM/01"))

        ' Columns must exist before Set_Data adds rows and fills cells by index.
        i = Set_Grid()
    End Sub

    ''' <summary>
    ''' Adds one bill line per grid row to t_bill_for_pat in the billing database. Returns the
    ''' number of rows inserted, also when an exception stops the loop.
    ''' </summary>
    Private Function Put_Houkan() As Integer

        Dim i As Integer
        Dim iCount As Integer = 0
        Dim iLoop As Integer
        Dim iRowCount As Integer = 0
        Dim iDataCount As Integer = 0
        Dim strSQL As String = ""
        Dim arr() As String
        Dim strValues As String = ""
        Dim strBackupSTR As String
        Dim str_amount As String = ""
        Dim str_houkan_name As String = ""
        Dim str_kouza_data As String = ""
        Dim dPatId As Decimal
        Dim dAmount As Decimal
        Dim dtHokan2 As Date
        Dim bHokan2Date As Boolean

        Put_Houkan = 0

        Try
            ' Saves the current Access connection string so it can be restored after the inserts.
            strBackupSTR = strConnectionStringAccess2007

            ' Points the shared connection at strHoukanDBFileName and reopens it, so
            ' Execute_Query_OleDB writes to that file.
            strConnectionStringAccess2007 = Create_Connection_Access2007(strHoukanDBFileName, "")
            i = DB_Close_ACCESS2007()
            i = DB_Open_ACCESS2007()

            '挿入SQL文

            strSQL = "INSERT INTO t_bill_for_pat (pat_id,ym,pvd_no,line_no,item_name,amount)"

            ' The bill date is parsed once; if parsing fails, every row is skipped and the result
            ' is 0.
            bHokan2Date = Date.TryParse(strHokan2Date, dtHokan2)

            With dgvData
                iRowCount = .Rows.Count - 1
                For iLoop = 0 To iRowCount
                    ' Cell 11 holds the total amount and cell 13 the text from Get_Kouza_Data2. A
                    ' cell whose Value is Nothing makes ToString throw, which ends the loop with
                    ' the count reached so far.
                    str_amount = .Rows(iLoop).Cells(11).Value.ToString
                    str_kouza_data = .Rows(iLoop).Cells(13).Value.ToString

                    ' The patient id is the text before the first '-' in cell 13, so "123-abc"
                    ' gives 123.
                    arr = str_kouza_data.Split("-"c)
                    ' A row is skipped if the bill date or either number does not parse, or if its
                    ' result is 0 (collected). Skipped rows are not counted.
                    If arr.Length > 0 AndAlso bHokan2Date AndAlso .Rows(iLoop).Cells(12).Value.ToString <> "0" _
                        AndAlso Decimal.TryParse(arr(0).Trim, dPatId) _
                        AndAlso Decimal.TryParse(str_amount.Trim, dAmount) Then
                        ' Number and date literals use the invariant culture, so the decimal
                        ' separator is always '.'. The date goes inside Access #...# delimiters.
                        ' line_no is always 1, and provider and name come from the module strings
                        ' with quotes doubled. Example: id 123 and amount 5300 give
                        ' Values(123,#yyyy/MM/dd HH:mm:ss#,'P',1,'N',5300).
                        strValues = " Values(" & dPatId.ToString(CultureInfo.InvariantCulture) & ",#" & dtHokan2.ToString("yyyy/MM/dd HH:mm:ss", CultureInfo.InvariantCulture) & "#,'" & strHokan2Provider.Replace("'", "''") & "',1,'" & strHokan2Name.Replace("'", "''") & "'," & dAmount.ToString(CultureInfo.InvariantCulture) & ")"
                        i = Execute_Query_OleDB(strSQL & strValues, 0)

                        ' Any result of 0 or more from Execute_Query_OleDB counts as one inserted
                        ' row.
                        If i >= 0 Then
                            iCount += 1
                        End If
                    End If
                Next iLoop
            End With

            Put_Houkan = iCount
        Catch ex As Exception
            Put_Houkan = iCount
        End Try

        ' This restore runs after the Try block whether or not an exception occurred, because the
        ' Catch does not rethrow. The connection is then reopened on the original database.
        strConnectionStringAccess2007 = strBackupSTR
        i = DB_Close_ACCESS2007()
        i = DB_Open_ACCESS2007()

    End Function

    ''' <summary>
    ''' Empties the grid, runs the query through Execute_Query_Compact2 with mode 2, and copies each
    ''' record of the shared SqlCeResultSet into a new row.
    ''' </summary>
    Private Function Set_Data(ByVal strWSQL As String) As Integer
        Dim i As Integer = -1

        Dim iLoop As Integer
        Dim iCount As Integer = 0
        Dim iDataCount As Integer = 0
        Dim iResult As Integer = 0
        Dim strName1 As String = ""
        Dim strKouzaData As String = ""

        Cursor.Current = Cursors.WaitCursor
        Try
            With dgvData
                ' The grid is hidden while rows are removed and added, so it does not repaint
                ' after each change.
                .Visible = False


                ' Removing index 0 once for each row that existed at the start leaves the grid
                ' empty.
                If .Rows.Count > 0 Then
                    For iLoop = 1 To .Rows.Count
                        .Rows.RemoveAt(0)
                    Next
                End If

                .Visible = True
            End With

            i = Execute_Query_Compact2(strWSQL, 2)
            If i = 0 Then
                If Not SqlCeResultSet Is Nothing AndAlso SqlCeResultSet.HasRows Then
                    ' Starting at -1 makes the counter equal the index of the row just added by
                    ' Rows.Add. This holds because the grid was emptied first, so the first record
                    ' fills row 0.
                    iCount = -1
                    iDataCount = 0
                    With dgvData
                        .Visible = False

                        Do While SqlCeResultSet.Read
                            iCount += 1
                            .Rows.Add()
                            iDataCount += 1
                            ' Removing "/01 0:00:00" from the text of a first-of-month value
                            ' leaves only the year and month.
                            .Rows.Item(iCount).Cells(0).Value = SqlCeResultSet("請求月").ToString.Replace("/01 0:00:00", "")
                            .Rows.Item(iCount).Cells(1).Value = SqlCeResultSet("顧客番号").ToString
                            .Rows.Item(iCount).Cells(2).Value = SqlCeResultSet("銀行番号").ToString
                            .Rows.Item(iCount).Cells(3).Value = SqlCeResultSet("銀行名").ToString
                            .Rows.Item(iCount).Cells(4).Value = SqlCeResultSet("支店番号").ToString
                            .Rows.Item(iCount).Cells(5).Value = SqlCeResultSet("支店名").ToString
                            .Rows.Item(iCount).Cells(6).Value = SqlCeResultSet("預金種目").ToString
                            .Rows.Item(iCount).Cells(7).Value = SqlCeResultSet("口座番号").ToString
                            strName1 = SqlCeResultSet("預金者名").ToString
                            .Rows.Item(iCount).Cells(8).Value = strName1    '預金者名（最大40字）
                            .Rows.Item(iCount).Cells(9).Value = SqlCeResultSet("請求額").ToString
                            .Rows.Item(iCount).Cells(10).Value = SqlCeResultSet("加算額").ToString
                            ' The total adds the raw 請求額 and 加算額 values, so 5000 and 300 give
                            ' 5300; Put_Houkan inserts this as amount. A null in either field
                            ' raises an exception, which the Catch reports.
                            .Rows.Item(iCount).Cells(11).Value = (SqlCeResultSet("請求額") + SqlCeResultSet("加算額")).ToString
                            .Rows.Item(iCount).Cells(12).Value = SqlCeResultSet("結果").ToString
                            ' Cell 13 is looked up from the account holder name; Put_Houkan takes
                            ' the text before its first '-' as the patient id.
                            strKouzaData = Get_Kouza_Data2(strName1)
                            .Rows.Item(iCount).Cells(13).Value = strKouzaData

                            ' Pumping messages for each record keeps the window responsive, which
                            ' also lets clicks run while rows are still loading.
                            Application.DoEvents()
                        Loop
                        .Visible = True
                    End With

                    SqlCeResultSet.Close()
                End If
            End If

            i = 0

        Catch ex As Exception
            ' On error, the grid is shown again and the cursor restored before the message
            ' appears; rows read before the error stay in the grid.
            dgvData.Visible = True
            Cursor.Current = Cursors.Default
            MessageBox.Show(ex.Message, "エラー発生", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try

    End Function

    ''' <summary>
    ''' Adds the fourteen columns in the index order that Set_Data fills and Put_Houkan reads.
    ''' </summary>
    Private Function Set_Grid() As Integer
        Dim i As Integer

        Try
            Cursor.Current = Cursors.WaitCursor
            With dgvData
                .RowTemplate.Height = 22
                .RowHeadersDefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter

                ' The header text set next replaces the one given to Columns.Add, so for example
                ' column 2 shows 銀行CD instead of 銀行コード.
                .Columns.Add("column1", "請求月")
                .Columns(0).HeaderText = "請求月"
                .Columns(0).Width = 74
                .Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns.Add("column2", "顧客番号")
                .Columns(1).HeaderText = "顧客番号"
                .Columns(1).Width = 170
                .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns.Add("column3", "銀行コード")
                .Columns(2).HeaderText = "銀行CD"
                .Columns(2).Width = 70
                .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns.Add("column4", "銀行名")
                .Columns(3).HeaderText = "銀行名"
                .Columns(3).Width = 110
                .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns.Add("column5", "支店コード")
                .Columns(4).HeaderText = "支店CD"
                .Columns(4).Width = 70
                .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns.Add("column6", "支店名")
                .Columns(5).HeaderText = "支店名"
                .Columns(5).Width = 110
                .Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns.Add("column7", "口座種別")
                .Columns(6).HeaderText = "種別"
                .Columns(6).Width = 50
                .Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns.Add("column8", "口座番号")
                .Columns(7).HeaderText = "口座番号"
                .Columns(7).Width = 80
                .Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns.Add("column9", "口座名義人")
                .Columns(8).HeaderText = "口座名義人"
                .Columns(8).Width = 120
                .Columns(8).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns.Add("column10", "請求額")
                .Columns(9).HeaderText = "請求額"
                .Columns(9).Width = 100
                .Columns(9).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                .Columns.Add("column11", "加算額")
                .Columns(10).HeaderText = "加算額"
                .Columns(10).Width = 80
                .Columns(10).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                .Columns.Add("column12", "引落額計")
                .Columns(11).HeaderText = "引落額計"
                .Columns(11).Width = 100
                .Columns(11).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                .Columns.Add("column13", "結果")
                .Columns(12).HeaderText = "結果"
                .Columns(12).Width = 45
                .Columns(12).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                .Columns.Add("column14", "利用者名")
                .Columns(13).HeaderText = "利用者名"
                .Columns(13).Width = 240
                .Columns(13).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft


            End With

            Dim c As DataGridViewColumn
            ' Making every column non-sortable keeps rows in the query order and stops header
            ' clicks from reordering them.
            For Each c In Me.dgvData.Columns
                c.SortMode = DataGridViewColumnSortMode.NotSortable
            Next

            ' Full-row selection makes the current cell's row the one cmdDelete removes.
            dgvData.SelectionMode = DataGridViewSelectionMode.FullRowSelect
            dgvData.Visible = True

        Catch ex As Exception

        End Try

        Set_Grid = i
        Cursor.Current = Cursors.Default
    End Function

End Class
