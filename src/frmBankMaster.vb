' Loads a comma-separated bank file, read as Shift_JIS, into a grid, then replaces every row of
' the 銀行マスタ table with the grid's rows. Load builds the seven grid columns and opens a database
' connection, and FormClosing closes it. Both pick the routine by intDBType: 1 uses the SQL
' routines and any other value the Compact ones. The browse button puts a file path in txtSName,
' the display button fills the grid from that file through Set_Data, and the confirm button
' deletes the table and inserts one row per grid row. The file's field order, the grid's column
' order and the table's column order all differ, so the mappings in Set_Data, Set_Grid and
' cmdOK_Click must change together.
Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic.FileIO

Public Class frmBankMaster

    '閉じる
    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    'ダウンロード
    Private Sub cmdDownload_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdDownload.Click
        Dim RtnCode As Integer = 0
        Dim Message As String
        Try
            Cursor.Current = Cursors.WaitCursor
            ' The text returned by Check_Update_BankData is placed inside the confirmation prompt.
            ' Any exception from it or from Download_BankData is caught and ignored, and the
            ' return code is not examined.
            Message = Check_Update_BankData()
            Cursor.Current = Cursors.Default
            If MessageBox.Show("銀行マスタ" & Message & " をダウンロードしますか？", "処理確認", _
             MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                RtnCode = Download_BankData()
            End If
        Catch ex As Exception

        End Try
    End Sub

    '確定
    Private Sub cmdOK_Click(ByVal sender As Object, _
                        ByVal e As System.EventArgs) Handles cmdOK.Click
        Dim RtnCode As Integer
        Dim SQLw As String
        Dim SQLw2 As String
        Dim Message As String
        Try
            'データグリッドチェック
            If dgvData.Rows.Count = 0 Then
                MessageBox.Show("検索後に実行して下さい。", "決定", _
                    MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If

            'データチェック
            Message = "表示されているデータで銀行マスタを作成しますか？"
            ' Only an explicit Yes continues to the delete.
            If MessageBox.Show(Message, "作成確認", _
             MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.Yes Then
                Exit Sub

            End If

            Cursor.Current = Cursors.WaitCursor

            '銀行マスタの全行消去
            SQLw = "DELETE  FROM 銀行マスタ"
            ' The same intDBType test as in Load and FormClosing chooses the execution routine, so
            ' the statement runs on the connection opened there.
            If intDBType = 1 Then
                RtnCode = Execute_Query(SQLw, 0)
            Else
                RtnCode = Execute_Query_Compact2(SQLw, 0)
            End If
            ' A failed statement ends the rebuild with the error message below.
            If RtnCode <> 0 Then Throw New Exception("銀行マスタを消去できません。")

            With dgvData
                '新規データ作成
                For i As Integer = 0 To dgvData.Rows.Count - 1 Step 1
                    ' Grid cells go to table columns in this order: cell 6 to 金融機関コード, 0 to 銀行コード,
                    ' 2 to 支店コード, 1 to 銀行名, 4 to 銀行フリガナ, 3 to 支店名 and 5 to 支店フリガナ. 表示フラグ is always
                    ' 1.
                    SQLw = "INSERT INTO 銀行マスタ " & _
                           "(金融機関コード,銀行コード,支店コード,銀行名,銀行フリガナ,支店名,支店フリガナ,表示フラグ) " & _
                           "Values ("
                    ' Each value is trimmed and its single quotes are doubled, so a name like A'B
                    ' is written as 'A''B' inside the literal. A cell whose Value is Nothing
                    ' throws here, and the Catch below shows that message.
                    SQLw2 = "'" & .Rows(i).Cells(6).Value.ToString.Trim.Replace("'", "''") & "','" & _
                            .Rows(i).Cells(0).Value.ToString.Trim.Replace("'", "''") & "','" & _
                            .Rows(i).Cells(2).Value.ToString.Trim.Replace("'", "''") & "','" & _
                            .Rows(i).Cells(1).Value.ToString.Trim.Replace("'", "''") & "','" & _
                            .Rows(i).Cells(4).Value.ToString.Trim.Replace("'", "''") & "','" & _
                            .Rows(i).Cells(3).Value.ToString.Trim.Replace("'", "''") & "','" & _
                            .Rows(i).Cells(5).Value.ToString.Trim.Replace("'", "''") & "',1)"

                    '共通SQL実行
                    If intDBType = 1 Then
                        RtnCode = Execute_Query(SQLw & SQLw2, 0)
                    Else
                        RtnCode = Execute_Query_Compact2(SQLw & SQLw2, 0)
                    End If
                    ' The message counts rows from 1, so a failure at index 4 reports 5行目. The
                    ' remaining rows are not attempted.
                    If RtnCode <> 0 Then Throw New Exception((i + 1).ToString & "行目が登録できません。")

                    ' Lets the form repaint and handle input while many rows are inserted.
                    Application.DoEvents()
                Next
            End With


            Cursor.Current = Cursors.Default
            MessageBox.Show("銀行マスタを作成しました。", "正常終了", MessageBoxButtons.OK, MessageBoxIcon.Information)

        Catch ex As Exception
            Cursor.Current = Cursors.Default
            MessageBox.Show(ex.Message, "銀行マスタが作成できません", _
                MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    '画面表示
    Private Sub cmdGet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGet.Click
        Dim RtnCode As Integer
        Dim SQLw As String = ""
        Dim SQLw2 As String = ""
        Dim RecCount As Integer

        RecCount = 0
        ' Only checks that a path was entered. A missing or unreadable file is reported by
        ' Set_Data's own error handler.
        If txtSName.Text.Length = 0 Then
            MessageBox.Show("ファイル指定後に、実施して下さい。", "開始エラー", _
                MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        ' The return code is not used here, because Set_Data shows its own error message.
        RtnCode = Set_Data()
    End Sub

    Private Sub frmBankMaster_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim RtnCode As Integer = 0

        ' Closes with the same intDBType choice that Load used to open the connection.
        If intDBType = 1 Then
            RtnCode = DB_Close_SQL()
        Else
            RtnCode = DB_Close_Compact()
        End If

    End Sub


    Private Sub frmBankMaster_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim RtnCode As Integer = 0

        ' The grid columns are built before the connection is opened. Neither return code is
        ' checked.
        Me.Icon = frmMain.Icon
        RtnCode = Set_Grid()

        If intDBType = 1 Then
            RtnCode = DB_Open_SQL()
        Else
            RtnCode = DB_Open_Compact()
        End If
    End Sub

    '  データセット
    Private Function Set_Data() As Integer
        Dim reader As FileIO.TextFieldParser = Nothing
        Dim fld() As String
        Dim i As Integer = 0
        Dim idx As Integer = 0                '初期行
        Dim MaxData As Integer = 0            'データ数
        Dim j As Integer = 0

        Try
            ' The function result stays -1 unless the whole file is read without an exception.
            Set_Data = -1
            With dgvData
                .Visible = False
                ' The loop bound is evaluated once, so removing row 0 Count times clears every
                ' row. The grid is hidden meanwhile to avoid repainting after each removal.
                If .Rows.Count > 0 Then
                    For i = 1 To .Rows.Count Step 1
                        .Rows.RemoveAt(0)
                    Next i
                End If
                .Visible = True
            End With

            Cursor.Current = Cursors.WaitCursor

            reader = New FileIO.TextFieldParser(txtSName.Text, System.Text.Encoding.GetEncoding("Shift_JIS"))

            reader.TextFieldType = FileIO.FieldType.Delimited
            reader.SetDelimiters(",")   '区切りは、カンマ

            ' Starting at -1 makes the first added row index 0, so idx always points at the row
            ' just added and ends equal to MaxData - 1.
            idx = -1                      '初期行
            MaxData = 0

            With dgvData
                .Visible = False
                Do Until reader.EndOfData = True
                    ' Every record needs at least seven fields (indices 0 to 6). A shorter line
                    ' throws, and rows loaded before it stay in the grid.
                    fld = reader.ReadFields
                    idx = idx + 1
                    .Rows.Add()
                    .Rows(idx).Cells(0).Value = fld(1)   '銀行コード
                    .Rows(idx).Cells(1).Value = fld(3)   '銀行名
                    .Rows(idx).Cells(2).Value = fld(2)   '支店コード
                    .Rows(idx).Cells(3).Value = fld(4)   '支店名
                    .Rows(idx).Cells(4).Value = fld(5)   '銀行カナ
                    .Rows(idx).Cells(5).Value = fld(6)   '支店カナ
                    .Rows(idx).Cells(6).Value = fld(0)   '金融機関コード
                    MaxData = MaxData + 1

                    Application.DoEvents()
                Loop
                .Visible = True

                ' The format adds thousands separators and a suffix, so 12345 records show as
                ' 12,345件.
                GroupBox2.Text = "データ内容  " & MaxData.ToString("#,0件")
            End With

            Set_Data = 0

        Catch ex As Exception
            dgvData.Visible = True
            Cursor.Current = Cursors.Default
            MessageBox.Show(ex.Message, "エラー発生", _
               MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
        ' Placed after the Try block so the file is closed on both the success and the error path.
        If reader IsNot Nothing Then reader.Close()
        Cursor.Current = Cursors.Default
        Return Set_Data
    End Function

    Private Function Set_Grid() As Integer
        Dim column As DataGridViewColumn

        ' Columns are added in a fixed order, and indices 0 to 6 are the ones that Set_Data and
        ' cmdOK_Click read and write.
        Set_Grid = 0
        Cursor.Current = Cursors.WaitCursor
        Try
            With dgvData
                .Visible = False
                ' The template is set before any rows exist, so every row added later gets a
                ' height of 30.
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

                .Columns.Add("column5", "銀行ｶﾅ")
                .Columns(4).HeaderText = "銀行ｶﾅ"
                .Columns(4).Width = 100
                .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns.Add("column6", "支店ｶﾅ")
                .Columns(5).HeaderText = "支店ｶﾅ"
                .Columns(5).Width = 100
                .Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns.Add("column7", "コード")
                .Columns(6).HeaderText = "コード"
                .Columns(6).Width = 100
                .Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            End With

            ' With sorting turned off, header clicks cannot reorder rows, and the row number in
            ' cmdOK_Click's error message follows file order.
            For Each column In dgvData.Columns
                column.SortMode = DataGridViewColumnSortMode.NotSortable
            Next

            dgvData.SelectionMode = DataGridViewSelectionMode.FullRowSelect
            dgvData.Visible = True
            Set_Grid = 0
        Catch ex As Exception
            MessageBox.Show(ex.Message, "エラー発生", _
              MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Set_Grid = -1
        End Try

        Return Set_Grid
    End Function

    '参照
    Private Sub cmdSansyo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSansyo.Click
        Dim filetypes As String
        Dim SSV_Name As String

        filetypes = "銀行ファイル(*.dat)|*.dat|すべてのファイル(*.*)|*.*"

        ' Passes bank.dat as the default name, Get_AppPath2 as the starting location, the filter
        ' and the dialog title. An empty result, as from a cancelled dialog, leaves the previous
        ' path in place.
        SSV_Name = Get_FileName("bank.dat", Get_AppPath2, filetypes, "銀行マスタの指定")
        If SSV_Name.Length > 0 Then
            Me.txtSName.Text = SSV_Name
        End If
    End Sub


End Class
