' Lets the user view and edit the consignor table 委託者情報 in a grid and write it back. Loading
' builds the twelve grid columns, opens the database chosen by intDBType (1 selects the SQL path,
' any other value the Compact path) and fills one grid row per stored record. Saving deletes every
' record, inserts the grid rows again, reloads account information and closes the form. Cancel
' closes without writing. The connection opened in Load stays open for the life of the form and is
' closed in FormClosing, so every query here runs between those two events.
Option Strict Off
Option Explicit On
Public Class frmOptionBank
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Nothing is written. Closing still raises FormClosing, which closes the database connection.
    ''' </summary>
    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Replaces the whole table: every stored record is deleted, then each grid row with a
    ''' consignor code is inserted again. Account information is reloaded afterwards. When a statement
    ''' fails, the rest are not run, an error is shown and the form stays open with its grid, so the
    ''' save can be repeated.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Dim intRetCD As Integer
        Dim iCnt As Integer
        ' Only indexes 1 to 12 are used. They map to grid columns 0 to 11, in the same order as
        ' the INSERT column list.
        Dim strTemp(15) As String
        Dim strSQL1 As String
        Dim strSQL2 As String
        Dim iRec_Max As Integer

        ' With no grid rows the table is left untouched, and the code goes straight to the account
        ' reload and close.
        If dgvData.Rows.Count > 0 Then
            ' No cancel, close or second save while the statements run.
            Me.Enabled = False

            ' UPD 2010/07/13 委託者情報に合わせる
            strSQL1 = "DELETE FROM 委託者情報"
            If intDBType = 1 Then
                ' The DELETE result is kept in intRetCD. If it fails, the insert condition below
                ' is false for every row and the error message is shown. The second argument is 0
                ' for these write statements, while Set_Data passes 1 before taking a reader.
                intRetCD = Execute_Query(strSQL1, 0)
            Else
                intRetCD = Execute_Query_Compact2(strSQL1, 0)
            End If
            ' UPD E 2010/07/13

            iRec_Max = dgvData.Rows.Count

            ' The column list is fixed and only the VALUES part changes per row, so its twelve
            ' values must stay in this order.
            strSQL1 = "INSERT INTO 委託者情報 (委託者コード,委託者名,取引銀行番号,取引銀行名,取引支店番号,取引支店名,預金種別,預金番号,ファイル名,データセット名,種別コード,仮保存場所)"

            For iCnt = 0 To iRec_Max - 1

                With dgvData
                    ' Under Option Strict Off the cell value is converted to String implicitly. An
                    ' empty cell gives Nothing or an empty string, and both become the bare NULL
                    ' keyword.
                    strTemp(1) = .Rows(iCnt).Cells(0).Value        ' 委託者コード
                    If String.IsNullOrEmpty(strTemp(1)) Then
                        strTemp(1) = "NULL"
                    Else
                        ' Each value is wrapped in single quotes with embedded quotes doubled, so
                        ' O'Neil becomes 'O''Neil'. A code typed literally as NULL becomes 'NULL',
                        ' so the check below does not mistake it for an empty code.
                        strTemp(1) = "'" & strTemp(1).Replace("'", "''") & "'"
                    End If
                    strTemp(2) = .Rows(iCnt).Cells(1).Value        ' 委託者名
                    If String.IsNullOrEmpty(strTemp(2)) Then
                        strTemp(2) = "NULL"
                    Else
                        ' Only the consignor name passes through Convert_KomojiKana before
                        ' quoting. The other columns are stored as typed.
                        strTemp(2) = "'" & Convert_KomojiKana(strTemp(2)).Replace("'", "''") & "'"
                    End If
                    strTemp(3) = .Rows(iCnt).Cells(2).Value        ' 取引銀行番号
                    If String.IsNullOrEmpty(strTemp(3)) Then
                        strTemp(3) = "NULL"
                    Else
                        strTemp(3) = "'" & strTemp(3).Replace("'", "''") & "'"
                    End If
                    strTemp(4) = .Rows(iCnt).Cells(3).Value        ' 取引銀行名
                    If String.IsNullOrEmpty(strTemp(4)) Then
                        strTemp(4) = "NULL"
                    Else
                        strTemp(4) = "'" & strTemp(4).Replace("'", "''") & "'"
                    End If
                    strTemp(5) = .Rows(iCnt).Cells(4).Value        ' 取引支店番号
                    If String.IsNullOrEmpty(strTemp(5)) Then
                        strTemp(5) = "NULL"
                    Else
                        strTemp(5) = "'" & strTemp(5).Replace("'", "''") & "'"
                    End If
                    strTemp(6) = .Rows(iCnt).Cells(5).Value        ' 取引支店名
                    If String.IsNullOrEmpty(strTemp(6)) Then
                        strTemp(6) = "NULL"
                    Else
                        strTemp(6) = "'" & strTemp(6).Replace("'", "''") & "'"
                    End If
                    strTemp(7) = .Rows(iCnt).Cells(6).Value        ' 預金種別
                    If String.IsNullOrEmpty(strTemp(7)) Then
                        strTemp(7) = "NULL"
                    Else
                        strTemp(7) = "'" & strTemp(7).Replace("'", "''") & "'"
                    End If
                    strTemp(8) = .Rows(iCnt).Cells(7).Value        ' 預金番号
                    If String.IsNullOrEmpty(strTemp(8)) Then
                        strTemp(8) = "NULL"
                    Else
                        strTemp(8) = "'" & strTemp(8).Replace("'", "''") & "'"
                    End If
                    strTemp(9) = .Rows(iCnt).Cells(8).Value        ' ファイル名
                    If String.IsNullOrEmpty(strTemp(9)) Then
                        strTemp(9) = "NULL"
                    Else
                        strTemp(9) = "'" & strTemp(9).Replace("'", "''") & "'"
                    End If
                    strTemp(10) = .Rows(iCnt).Cells(9).Value        ' データセット名
                    If String.IsNullOrEmpty(strTemp(10)) Then
                        strTemp(10) = "NULL"
                    Else
                        strTemp(10) = "'" & strTemp(10).Replace("'", "''") & "'"
                    End If
                    strTemp(11) = .Rows(iCnt).Cells(10).Value        ' 種別コード
                    If String.IsNullOrEmpty(strTemp(11)) Then
                        strTemp(11) = "NULL"
                    Else
                        strTemp(11) = "'" & strTemp(11).Replace("'", "''") & "'"
                    End If
                    strTemp(12) = .Rows(iCnt).Cells(11).Value        ' 仮保存場所
                    If String.IsNullOrEmpty(strTemp(12)) Then
                        strTemp(12) = "NULL"
                    Else
                        strTemp(12) = "'" & strTemp(12).Replace("'", "''") & "'"
                    End If
                End With

                ' Rows without a consignor code are skipped, including the blank new-entry row.
                ' Because the table was already emptied, such rows are not stored. After a failed
                ' statement no further row is inserted.
                If strTemp(1) <> "NULL" AndAlso intRetCD = 0 Then
                    ' Example: code 001 and name ABC, with every other cell empty, give VALUES
                    ' ('001','ABC',NULL,NULL,NULL,NULL,NULL,NULL,NULL,NULL,NULL,NULL).
                    strSQL2 = " VALUES (" & strTemp(1) & "," & strTemp(2) _
                             & "," & strTemp(3) & "," & strTemp(4) _
                             & "," & strTemp(5) & "," & strTemp(6) _
                             & "," & strTemp(7) & "," & strTemp(8) _
                             & "," & strTemp(9) & "," & strTemp(10) & "," & strTemp(11) _
                             & "," & strTemp(12) & ")"

                    ' Each insert goes through the same helper as the DELETE, chosen again by
                    ' intDBType for every row.
                    If intDBType = 1 Then
                        intRetCD = Execute_Query(strSQL1 & strSQL2, 0)
                    Else
                        intRetCD = Execute_Query_Compact2(strSQL1 & strSQL2, 0)
                    End If
                End If

                ' Lets the window repaint between statements. Because the form is disabled, its
                ' buttons take no clicks meanwhile.
                System.Windows.Forms.Application.DoEvents()
            Next iCnt
            ' Re-enabled before the message box, so the user can correct the grid and save again.
            Me.Enabled = True
            ' intRetCD holds the result of the last statement run. After a failure that is the
            ' failing statement, since nothing runs after it.
            If intRetCD <> 0 Then
                MessageBox.Show("保存できませんでした。", "エラー", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
        End If

        ' 銀行情報読込
        If intDBType = 1 Then
            ' Runs after every successful save and also when the grid was empty. The form closes
            ' whatever this returns.
            intRetCD = Get_UserKozaInfo()
        Else
            intRetCD = Get_UserKozaInfo_Compact()
        End If

        ' Closing raises FormClosing, which closes the connection opened in Load.
        Me.Close()

    End Sub

    ''' <summary>
    ''' Runs for every way the form closes (cancel, save or the window's close box). It closes
    ''' whichever connection Load opened, using the same intDBType test, and never cancels the
    ''' close.
    ''' </summary>
    Private Sub frmOptionBank_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

        Dim intRetCD As Integer

        If intDBType = 1 Then
            '(1) オープンしているDBを閉じる
            intRetCD = DB_Close_SQL()
        Else
            ' (1) オープンしているデータベースを閉じる
            intRetCD = DB_Close_Compact()
        End If

    End Sub

    Private Sub frmOptionBank_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim intRetCD As Integer

        ' Uses the main form's icon.
        Me.Icon = frmMain.Icon

        ' The columns must exist before Set_Data runs, because it writes cells by column index.
        intRetCD = Set_Grid()


        If intDBType = 1 Then
            ' Opened before Set_Data reads through it, and kept open until FormClosing.
            intRetCD = DB_Open_SQL()
        Else
            intRetCD = DB_Open_Compact()
        End If

        ' データ表示
        intRetCD = Set_Data()

    End Sub

    ''' <summary>
    ''' Reads every record of 委託者情報 into the grid, one row per record, in reader order. Returns 0
    ''' when the read completes, including for an empty table. If an exception is thrown, it shows
    ''' the message and returns the last code reached: -1 or the query helper's result.
    ''' </summary>
    Private Function Set_Data() As Integer

        Dim intRetCD As Integer = -1
        Dim intBufferMax As Integer
        Dim intRecMax As Integer
        Dim iBufferCount As Integer
        Dim iRecCount As Integer
        Dim iFirstRecord As Integer
        Dim intCnt As Integer
        Dim sTemp As String
        Dim sFilename As String
        Dim iCnt As Integer
        Dim iPos As Integer
        Dim iPos1 As Integer
        Dim iPos2 As Integer
        Dim iRec As Integer
        Dim iFurikaeQty As Integer
        Dim strWork As String
        Dim strWork2 As String
        Dim i4 As Integer
        Dim i5 As Integer
        Dim i6 As Integer
        Dim iSiharaiKingaku As Integer
        Dim iFuriteQty As Integer
        Dim iFuriteKingaku As Integer
        Dim iSousaCode As Integer
        Dim iCheckCode As Integer
        ' Declared as Object so that, with Option Strict Off, HasRows, Read, Close and the column
        ' indexer are late bound and work with either reader.
        Dim objRdr As Object = Nothing

        iBufferCount = 0
        iRecCount = 0
        iFirstRecord = 0
        intCnt = 0
        sFilename = ""
        strWork = ""
        strWork2 = ""
        iFurikaeQty = 0
        iSiharaiKingaku = 0
        i4 = 0
        i5 = 0
        i6 = 0
        iFuriteQty = 0
        iFuriteKingaku = 0
        iSousaCode = 0
        iCheckCode = 0

        Dim strSQL As String

        '---------------------------
        strSQL = "SELECT * FROM 委託者情報"

        Try
            Cursor.Current = Cursors.WaitCursor

            ' The rows are read through the reader of the same path as the save.
            If intDBType = 1 Then
                intRetCD = Execute_Query(strSQL, 1)
                ' The reader is taken from sqlDataRdr or SqlCeResultSet after the query runs.
                objRdr = sqlDataRdr
            Else
                intRetCD = Execute_Query_Compact2(strSQL, 1)
                objRdr = SqlCeResultSet
            End If

            If Not objRdr Is Nothing Then
                If objRdr.HasRows Then
                    ' Starts at -1 because it is incremented before each Rows.Add. The first
                    ' record therefore lands in row 0, the second in row 1, and so on. This
                    ' assumes the grid has no filled rows yet.
                    iBufferCount = -1    ' カウンタクリア
                    iRecCount = 0

                    With dgvData
                        ' Hidden while filling, so the grid does not repaint for each added row.
                        .Visible = False
                        Do While objRdr.Read() = True
                            iBufferCount = iBufferCount + 1
                            .Rows.Add()

                            ' ToString turns a database NULL into an empty string, so NULL columns
                            ' show empty and are saved back as NULL. Trim removes spaces around
                            ' stored values.
                            .Rows(iBufferCount).Cells(0).Value = objRdr("委託者コード").ToString.Trim
                            .Rows(iBufferCount).Cells(1).Value = objRdr("委託者名").ToString.Trim
                            .Rows(iBufferCount).Cells(2).Value = objRdr("取引銀行番号").ToString.Trim
                            .Rows(iBufferCount).Cells(3).Value = objRdr("取引銀行名").ToString.Trim
                            .Rows(iBufferCount).Cells(4).Value = objRdr("取引支店番号").ToString.Trim
                            .Rows(iBufferCount).Cells(5).Value = objRdr("取引支店名").ToString.Trim
                            .Rows(iBufferCount).Cells(6).Value = objRdr("預金種別").ToString.Trim
                            .Rows(iBufferCount).Cells(7).Value = objRdr("預金番号").ToString.Trim
                            .Rows(iBufferCount).Cells(8).Value = objRdr("ファイル名").ToString.Trim
                            .Rows(iBufferCount).Cells(9).Value = objRdr("データセット名").ToString.Trim
                            .Rows(iBufferCount).Cells(10).Value = objRdr("種別コード").ToString.Trim
                            .Rows(iBufferCount).Cells(11).Value = objRdr("仮保存場所").ToString.Trim

                        Loop
                        .Visible = True
                    End With

                End If
                ' Releases the reader. This line is not reached when an exception is thrown inside
                ' the loop.
                objRdr.Close()
            End If

            intRetCD = 0

        Catch ex As Exception
            ' Shows the grid again in case the exception was thrown while it was hidden during the
            ' fill.
            dgvData.Visible = True
            Cursor.Current = Cursors.Default
            MessageBox.Show(ex.Message, "エラー発生", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try

        Cursor.Current = Cursors.Default

        Return intRetCD
    End Function

    ''' <summary>
    ''' Builds the twelve columns whose positions 0 to 11 are the cell indexes used by Set_Data and
    ''' cmdSave_Click. Reordering or inserting a column here changes what is read and saved. Any
    ''' exception is swallowed, and since intRetCD is never assigned, the function returns 0.
    ''' </summary>
    Private Function Set_Grid() As Integer

        Dim intRetCD As Integer

        Try
            Cursor.Current = Cursors.WaitCursor


            With dgvData

                ' Row height applies to rows added after this, including those added by Set_Data.
                .RowTemplate.Height = 22
                .RowHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

                .Columns.Add("column1", "委託者コード")
                .Columns(0).HeaderText = "委託者コード"
                .Columns(0).Width = 120
                .Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns.Add("column2", "委託者名")
                .Columns(1).HeaderText = "委託者名"
                .Columns(1).Width = 160
                .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns.Add("column3", "取引銀行番号")
                .Columns(2).HeaderText = "取引銀行番号"
                .Columns(2).Width = 120
                .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns.Add("column4", "取引銀行名")
                .Columns(3).HeaderText = "取引銀行名"
                .Columns(3).Width = 120
                .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns.Add("column5", "取引支店番号")
                .Columns(4).HeaderText = "取引支店番号"
                .Columns(4).Width = 120
                .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns.Add("column6", "取引支店名")
                .Columns(5).HeaderText = "取引支店名"
                .Columns(5).Width = 120
                .Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns.Add("column7", "預金種別")
                .Columns(6).HeaderText = "預金種別"
                .Columns(6).Width = 120
                .Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns.Add("column8", "預金番号")
                .Columns(7).HeaderText = "預金番号"
                .Columns(7).Width = 120
                .Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns.Add("column9", "ファイル名")
                .Columns(8).HeaderText = "ファイル名"
                .Columns(8).Width = 120
                .Columns(8).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns.Add("column10", "データセット名")
                .Columns(9).HeaderText = "データセット名"
                .Columns(9).Width = 120
                .Columns(9).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns.Add("column11", "種別コード")
                .Columns(10).HeaderText = "種別コード"
                .Columns(10).Width = 120
                .Columns(10).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns.Add("column12", "仮保存場所")
                .Columns(11).HeaderText = "仮保存場所"
                .Columns(11).Width = 200
                .Columns(11).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

            End With

            ' Header clicks do not reorder rows, so the grid keeps records in the order they were
            ' read, and that is the order in which they are inserted on save.
            For Each col As DataGridViewColumn In dgvData.Columns
                col.SortMode = DataGridViewColumnSortMode.NotSortable
            Next

            ' Clicking a cell selects its whole row.
            dgvData.SelectionMode = DataGridViewSelectionMode.FullRowSelect

            dgvData.Visible = True

        Catch ex As Exception
        End Try

        Cursor.Current = Cursors.Default

        Return intRetCD

    End Function
End Class
