''' <summary>
''' A search dialog over the bank master table: the user enters a bank or branch code, or a leading
''' part of a bank or branch name, and matching rows fill the grid. The selected row's bank code,
''' bank name, branch code and branch name are handed back through the shared fields in basBankData;
''' cancelling blanks them instead. On load the grid columns are built first, then the database
''' connection is opened according to intDBType, and a search runs at once if a bank code was
''' preset. Each search chooses Set_Data or Set_Data_Compact on the same intDBType value used to
''' open the connection.
''' </summary>
Public Class frmBankSearch

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        ' Blanking all four shared values tells the caller that nothing was chosen, so a stale
        ' selection from an earlier use of the dialog is not returned.
        basBankData.strNowBankCode = ""
        basBankData.strNowBankCode2 = ""
        basBankData.strNowBankName = ""
        basBankData.strNowBankName2 = ""
        Me.Close()
    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        Dim intNowCurrentCell As Integer

        ' The grid is empty both before any search and after a search that found nothing, so OK is
        ' refused in both cases.
        If dgvData.Rows.Count = 0 Then
            MessageBox.Show("検索後に実行して下さい。", "決定", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Else
            With dgvData
                ' Because the grid uses full-row selection, the Y coordinate of the current cell
                ' is the index of the selected row.
                intNowCurrentCell = .CurrentCellAddress.Y()
                ' The cell indexes follow the column order built in Set_Grid: 0 bank code, 1 bank
                ' name, 2 branch code, 3 branch name. Columns 4 to 6 are shown in the grid but are
                ' not returned.
                basBankData.strNowBankCode = .Rows(intNowCurrentCell).Cells(0).Value
                basBankData.strNowBankName = .Rows(intNowCurrentCell).Cells(1).Value
                basBankData.strNowBankCode2 = .Rows(intNowCurrentCell).Cells(2).Value
                basBankData.strNowBankName2 = .Rows(intNowCurrentCell).Cells(3).Value

            End With
            Me.Close()
        End If
    End Sub

    Private Sub cmdSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSearch.Click
        Dim intI As Integer, intSetItem As Integer
        Dim intRet As Integer

        intSetItem = 0
        ' The nested checks only reach the message when all four search boxes are empty. Any
        ' search that passes this point therefore has at least one condition, so the filter built
        ' below always starts with WHERE.
        If txtSCode.Text.Length = 0 Then
            If txtSCode2.Text.Length = 0 Then
                If txtSName.Text.Length = 0 Then
                    If txtSName2.Text.Length = 0 Then
                        MessageBox.Show("検索条件は、どれか指定が必要です。", "検索開始エラー", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        Exit Sub
                    End If
                End If
            End If
        End If
        Dim strWWSQL As String = "SELECT * FROM 銀行マスタ"
        Dim strWWWhere As String = ""
        ' Code searches take priority. If either code box has text, the name boxes are ignored
        ' completely because of the ElseIf. Codes are matched exactly, with each single quote
        ' doubled so it stays inside the SQL string literal. intSetItem records whether a WHERE
        ' has been written yet, which decides between WHERE and AND. For example, bank code 0001
        ' plus branch code 123 gives WHERE 銀行コード='0001' AND 支店コード='123'.
        If txtSCode.Text.Length > 0 Or txtSCode2.Text.Length > 0 Then
            If txtSCode.Text.Length > 0 Then
                strWWWhere = " WHERE 銀行コード='" & Replace(txtSCode.Text, "'", "''") & "'"
                intSetItem = 1
            End If
            If txtSCode2.Text.Length > 0 Then
                If intSetItem = 0 Then
                    strWWWhere = " WHERE 支店コード='" & Replace(txtSCode2.Text, "'", "''") & "'"
                Else
                    strWWWhere = strWWWhere & " AND 支店コード='" & Replace(txtSCode2.Text, "'", "''") & "'"
                End If
            End If
        ElseIf txtSName.Text.Length > 0 Or txtSName2.Text.Length > 0 Then
            If txtSName.Text.Length > 0 Then
                ' Name boxes are matched as prefixes with a trailing %. A Check_CharacterSet
                ' result of 3 searches the name column, and any other result searches the furigana
                ' column. Each box is tested on its own, so the bank and branch conditions can use
                ' different columns.
                intRet = Check_CharacterSet(txtSName.Text)
                If intRet = 3 Then
                    strWWWhere = " WHERE 銀行名 Like '" & Replace(txtSName.Text, "'", "''") & "%'"         '全角入力
                Else
                    strWWWhere = " WHERE 銀行フリガナ Like '" & Replace(txtSName.Text, "'", "''") & "%'"         '半角入力
                End If
                intSetItem = 1
            End If
            If txtSName2.Text.Length > 0 Then
                intRet = Check_CharacterSet(txtSName2.Text)
                If intRet = 3 Then
                    If intSetItem = 0 Then
                        strWWWhere = " WHERE 支店名 Like '" & Replace(txtSName2.Text, "'", "''") & "%'"         '全角入力
                    Else
                        strWWWhere = strWWWhere & " AND 支店名 Like '" & Replace(txtSName2.Text, "'", "''") & "%'"
                    End If
                Else
                    If intSetItem = 0 Then
                        strWWWhere = " WHERE 支店フリガナ Like '" & Replace(txtSName2.Text, "'", "''") & "%'"         '半角入力
                    Else
                        strWWWhere = strWWWhere & " AND 支店フリガナ Like '" & Replace(txtSName2.Text, "'", "''") & "%'"
                    End If
                End If
            End If
        End If
        ' When the all box is unchecked, only rows with a display flag of 1 are kept. Appending
        ' AND is valid here because, as shown above, a WHERE clause is always present by this
        ' point.
        If chkAll.Checked = False Then
            '全て表示
            strWWWhere = strWWWhere & " AND 表示フラグ=1"
        End If
        ' The reader must match the connection opened in the Load handler, which branches on the
        ' same intDBType value.
        If intDBType = 1 Then
            intRet = Set_Data(strWWSQL & strWWWhere & " ORDER BY 銀行コード,支店フリガナ")
        Else
            intRet = Set_Data_Compact(strWWSQL & strWWWhere & " ORDER BY 銀行コード,支店フリガナ")
        End If

    End Sub

    Private Sub frmBankSearch_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim intI As Integer
        intI = 0
    End Sub

    Private Sub frmBankSearch_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim intRet As Integer
        Me.Icon = frmMain.Icon
        intRet = Set_Grid()
        ' The two code boxes are prefilled from the shared values, so the dialog can open on the
        ' caller's current bank.
        txtSCode.Text = strNowBankCode
        txtSCode2.Text = strNowBankCode2
        If intDBType = 1 Then
            intRet = DB_Open_SQL()
        Else
            intRet = DB_Open_Compact()
        End If
        ' The automatic search runs after Set_Grid and after the connection is opened, because the
        ' search handler needs both the grid columns and an open connection.
        If strNowBankCode.Length > 0 Then
            cmdSearch.PerformClick()
        End If
    End Sub

    Private Function Set_Data(ByVal strWWSQL As String) As Integer
        ' ret stays -1 if anything throws inside the Try block and becomes 0 only after a complete
        ' pass. The caller in cmdSearch_Click stores the result but does not check it.
        Dim ret As Integer = -1

        Dim i As Integer
        Dim intItemCount As Integer
        Dim intI As Integer = 0
        Dim intRecCnt As Integer = 0
        Dim intRecCnt2 As Integer = 0
        Dim intP As Integer = 0
        Dim strKana As String = ""
        Dim strCellValue As String = ""
        Dim IncludeCnt As Integer = 0
        Dim intStrLen As Integer
        Dim intRec As Integer = 0
        Try
            With dgvData
                .Visible = False
                ' Removing index 0 once for each original row empties the grid. The loop bound is
                ' fixed when the loop starts, so shrinking the collection does not shorten it. The
                ' grid is hidden during removal to avoid repainting.
                If .Rows.Count > 0 Then
                    For i = 1 To .Rows.Count
                        .Rows.RemoveAt(0)
                    Next i
                End If
                .Visible = True
            End With
            ' The rows are then read from the shared reader sqlDataRdr, not from the return value
            ' of this call.
            ret = Execute_Query(strWWSQL, 1)
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
            If Not sqlDataRdr Is Nothing Then
                If sqlDataRdr.HasRows Then
                    ' intRecCnt2 starts at -1 so that its increment before each Rows.Add makes it
                    ' the index of the row just added: 0 for the first record, 1 for the second,
                    ' and so on.
                    intRecCnt2 = -1
                    intRecCnt = 0
                    With dgvData

                        .Visible = False
                        Do While (sqlDataRdr.Read())
                            intRecCnt2 += 1
                            .Rows.Add()
                            .Rows(intRecCnt2).Cells(0).Value = sqlDataRdr("銀行コード").ToString.Trim
                            .Rows(intRecCnt2).Cells(1).Value = sqlDataRdr("銀行名").ToString.Trim
                            .Rows(intRecCnt2).Cells(2).Value = sqlDataRdr("支店コード").ToString.Trim
                            .Rows(intRecCnt2).Cells(3).Value = sqlDataRdr("支店名").ToString
                            ' Only the exact text 0 is shown as なし. Every other value, including
                            ' an empty string, is shown as あり.
                            strCellValue = sqlDataRdr("表示フラグ").ToString()
                            If strCellValue = "0" Then
                                strCellValue = "なし"
                            Else
                                strCellValue = "あり"
                            End If
                            .Rows(intRecCnt2).Cells(4).Value = strCellValue
                            .Rows(intRecCnt2).Cells(5).Value = sqlDataRdr("銀行フリガナ").ToString.Trim
                            .Rows(intRecCnt2).Cells(6).Value = sqlDataRdr("支店フリガナ").ToString.Trim
                            intRecCnt += 1
                            ' Processing pending messages on each row keeps the window responsive
                            ' during a long read. The grid stays hidden until the loop ends.
                            Application.DoEvents()
                        Loop
                        .Visible = True
                    End With
                    sqlDataRdr.Close()
                End If
            End If
            ' A query that returns no rows still reaches this line, so an empty result returns 0
            ' and leaves the grid empty.
            ret = 0
        Catch ex As Exception
            dgvData.Visible = True
            Cursor.Current = Cursors.Default
            MessageBox.Show(ex.Message, "エラー発生", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try

        ' The cursor is reset here for every path. The Catch block also resets it before its
        ' message box, so the box is not shown with a wait cursor.
        Cursor.Current = Cursors.Default

        Return ret
    End Function

    Private Function Set_Data_Compact(ByVal strWWSQL As String) As Integer
        Dim ret As Integer = -1

        Dim i As Integer
        Dim intItemCount As Integer
        Dim intI As Integer = 0
        Dim intRecCnt As Integer = 0
        Dim intRecCnt2 As Integer = 0
        Dim intP As Integer = 0
        Dim strKana As String = ""
        Dim strCellValue As String = ""
        Dim IncludeCnt As Integer = 0
        Dim intStrLen As Integer
        Dim intRec As Integer = 0
        Try
            With dgvData
                .Visible = False
                If .Rows.Count > 0 Then
                    For i = 1 To .Rows.Count
                        .Rows.RemoveAt(0)
                    Next i
                End If
                .Visible = True
            End With
            ' This follows the same steps as Set_Data, but reads from the shared SqlCeResultSet
            ' filled for the compact database. The field names and grid layout are identical, so
            ' the rest of the form works the same with either database.
            ret = Execute_Query_Compact2(strWWSQL, 1)
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
            If Not SqlCeResultSet Is Nothing Then
                If SqlCeResultSet.HasRows Then
                    intRecCnt2 = -1
                    intRecCnt = 0
                    With dgvData

                        .Visible = False
                        Do While (SqlCeResultSet.Read())
                            intRecCnt2 += 1
                            .Rows.Add()
                            .Rows(intRecCnt2).Cells(0).Value = SqlCeResultSet("銀行コード").ToString.Trim
                            .Rows(intRecCnt2).Cells(1).Value = SqlCeResultSet("銀行名").ToString.Trim
                            .Rows(intRecCnt2).Cells(2).Value = SqlCeResultSet("支店コード").ToString.Trim
                            .Rows(intRecCnt2).Cells(3).Value = SqlCeResultSet("支店名").ToString
                            strCellValue = SqlCeResultSet("表示フラグ").ToString()
                            If strCellValue = "0" Then
                                strCellValue = "なし"
                            Else
                                strCellValue = "あり"
                            End If
                            .Rows(intRecCnt2).Cells(4).Value = strCellValue
                            .Rows(intRecCnt2).Cells(5).Value = SqlCeResultSet("銀行フリガナ").ToString.Trim
                            .Rows(intRecCnt2).Cells(6).Value = SqlCeResultSet("支店フリガナ").ToString.Trim
                            intRecCnt += 1
                            Application.DoEvents()
                        Loop
                        .Visible = True
                    End With
                    SqlCeResultSet.Close()
                End If
            End If
            ret = 0
        Catch ex As Exception
            dgvData.Visible = True
            Cursor.Current = Cursors.Default
            MessageBox.Show(ex.Message, "エラー発生", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try

        Cursor.Current = Cursors.Default

        Return ret
    End Function

    Private Function Set_Grid() As Integer
        Dim ret As Integer = 0
        Cursor.Current = Cursors.WaitCursor

        Try
            With dgvData
                .Visible = False

                ' The columns are added by position, and indexes 0 to 6 are relied on by Set_Data,
                ' Set_Data_Compact and cmdOK_Click. Inserting or reordering a column here means
                ' changing those cell indexes as well.
                .RowTemplate.Height = 30
                .RowHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

                .Columns.Add("column1", "銀行ｺｰﾄﾞ")
                .Columns(0).HeaderText = "銀行ｺｰﾄﾞ"
                .Columns(0).Width = 70
                .Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns.Add("column2", "銀行名")
                .Columns(1).HeaderText = "銀行名"
                .Columns(1).Width = 130
                .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns.Add("column3", "支店ｺｰﾄﾞ")
                .Columns(2).HeaderText = "支店ｺｰﾄﾞ"
                .Columns(2).Width = 70
                .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns.Add("column4", "支店名")
                .Columns(3).HeaderText = "支店名"
                .Columns(3).Width = 130
                .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns.Add("column5", "表示")
                .Columns(4).HeaderText = "表示"
                .Columns(4).Width = 60
                .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns.Add("column6", "銀行ｶﾅ")
                .Columns(5).HeaderText = "銀行ｶﾅ"
                .Columns(5).Width = 100
                .Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns.Add("column7", "支店ｶﾅ")
                .Columns(6).HeaderText = "支店ｶﾅ"
                .Columns(6).Width = 100
                .Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

            End With
            ' Sorting is turned off on every column, so the grid keeps the ORDER BY order from the
            ' query.
            For Each col As DataGridViewColumn In Me.dgvData.Columns
                col.SortMode = DataGridViewColumnSortMode.NotSortable
            Next
            ' Full-row selection is what allows cmdOK_Click to take the selected row from
            ' CurrentCellAddress.Y.
            dgvData.SelectionMode = DataGridViewSelectionMode.FullRowSelect

            dgvData.Visible = True

            ret = 0
        Catch ex As Exception
            MessageBox.Show(ex.Message, "エラー発生", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

            ret = -1
        End Try
        Return ret

    End Function
End Class
