' A lookup dialog that searches the comma-separated, Shift_JIS file pat_bank.csv in the
' application folder for records whose first field equals the entered kana name, and lists the
' matches in dgvData. On load it runs Set_Grid to build the 11 columns, copies the shared
' strSearchKanjaKana into the text box and fires a search. Set_Data then fills the grid. OK copies
' fields 2 to 10 of the current row into the shared strSearchKanja variables. Set_Grid must run
' before Set_Data, because Set_Data writes cell indices 0 to 10 of every row it adds.
Option Strict On

Imports System.Data.SqlServerCe

Public Class frmKozaSansyo

    ''' <summary>
    ''' Clears only the shared kana value; the bank fields set by an earlier OK keep their values.
    ''' </summary>
    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        strSearchKanjaKana = ""

        Me.Close()

    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click

        Dim selRow As Integer = 0

        ' With an empty grid nothing is copied and the dialog stays open.
        If dgvData.Rows.Count = 0 Then
            Exit Sub
        End If

        Try
            ' Cells 2 to 10 hold bank code, bank name, branch code, branch name, account type,
            ' account number, holder, customer number and addition amount, in the column order
            ' built by Set_Grid. Cells 0 and 1 (kana name and name) are not copied.
            With dgvData
                ' 選択行（カレントセル）の行インデックスを取得

                selRow = .CurrentCellAddress.Y

                ' 選択行に基づいて値を取得する
                strSearchKanjaBankCode = CStr(.Rows(selRow).Cells(2).Value)
                strSearchKanjaBankName = CStr(.Rows(selRow).Cells(3).Value)
                strSearchKanjaBankCode2 = CStr(.Rows(selRow).Cells(4).Value)
                strSearchKanjaBankName2 = CStr(.Rows(selRow).Cells(5).Value)
                strSearchKanjaBankType = CStr(.Rows(selRow).Cells(6).Value)
                strSearchKanjaBankNumber = CStr(.Rows(selRow).Cells(7).Value)
                strSearchKanjaBankKana = CStr(.Rows(selRow).Cells(8).Value)
                strSearchKanjaUserNum = CStr(.Rows(selRow).Cells(9).Value)
                strSearchKanjaKasan = CStr(.Rows(selRow).Cells(10).Value)
            End With
        Catch ex As Exception

        End Try

        ' The dialog closes whether or not the values were copied.
        Me.Close()
    End Sub

    '***************************************************************
    '*　処理概要：ユーザ検索実行処理
    '*　引数　　：
    '*　戻り値　：
    '*　備考　　：
    '***************************************************************
    Private Sub cmdSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSearch.Click
        Dim ret As Integer
        ' A blank box is rejected here, but a box of spaces passes this check and is then compared
        ' as an empty string after Trim.
        If txtSKana.Text.Length = 0 Then
            MessageBox.Show("カナ氏名を指定して下さい。", "指定エラー", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        ' No second search (or OK/cancel) while the file is read.
        Me.Enabled = False
        ' The return code is not used; Set_Data shows its own error message.
        ret = Set_Data()
        Me.Enabled = True

    End Sub

    '***************************************************************
    '*　処理概要：フォーム起動処理
    '*　引数　　：
    '*　戻り値　：
    '*　備考　　：
    '***************************************************************
    Private Sub frmKozaSansyo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim ret As Integer

        Me.Icon = frmMain.Icon

        Try
            ' The columns must exist before the search below adds rows into them.
            ret = Set_Grid()

            txtSKana.Text = strSearchKanjaKana

            ' Runs the normal search handler, so an empty shared kana value shows the "specify
            ' kana name" warning as soon as the form opens.
            cmdSearch.PerformClick()

        Catch ex As Exception
        End Try

    End Sub

    Private Function Set_Data() As Integer

        ' Stays -1 unless the whole file is read without an exception.
        Dim returnCode As Integer = -1

        Dim reader As FileIO.TextFieldParser = Nothing

        Dim Count As Integer = 0
        Dim MatchCount As Integer = 0

        Dim LineTbl() As String
        Dim FileMei As String = basNetKyoutuu.Get_AppPath2() + "\" + "pat_bank.csv"

        Try
            ' DatagridView1の初期化
            With dgvData
                .Visible = False

                ' Each pass removes index 0, and the loop bound is fixed at the starting count.
                ' With 3 rows, three removals empty the grid.
                If .Rows.Count > 0 Then
                    For idx As Integer = 1 To .Rows.Count
                        .Rows.RemoveAt(0)
                    Next
                End If

                .Visible = True

            End With

            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

            ' TextFieldParser splits on commas and handles quoted fields; the file must be
            ' Shift_JIS so that kana names compare correctly.
            reader = New FileIO.TextFieldParser(FileMei, System.Text.Encoding.GetEncoding("Shift_JIS"))
            reader.TextFieldType = FileIO.FieldType.Delimited
            reader.SetDelimiters(",")

            ' Count starts at -1 so that after each Rows.Add it equals the index of the row just
            ' added.
            Count = -1
            MatchCount = 0

            With dgvData
                .Visible = False

                Do While Not reader.EndOfData
                    ' A matching record needs at least 11 fields. A shorter one throws here, and
                    ' the catch below keeps the rows already added.
                    LineTbl = reader.ReadFields()

                    ' 検索パラメータとサーチ用データが一致したら・・・
                    If txtSKana.Text.Trim = LineTbl(0).Trim Then

                        Count += 1

                        ' Appends one empty row at index Count, which the cell assignments below
                        ' fill.
                        .Rows.Add()

                        ' 口座データファイルのレコードを１件ＤＧＶのコントロールにセット
                        .Rows(Count).Cells(0).Value = LineTbl(0)            'カナ氏名
                        .Rows(Count).Cells(1).Value = LineTbl(1)            '氏名
                        .Rows(Count).Cells(2).Value = LineTbl(2)            '銀行コード
                        .Rows(Count).Cells(3).Value = LineTbl(3)            '銀行名
                        .Rows(Count).Cells(4).Value = LineTbl(4)            '支店コード
                        .Rows(Count).Cells(5).Value = LineTbl(5)            '支店名
                        .Rows(Count).Cells(6).Value = LineTbl(6)            '口座種別
                        .Rows(Count).Cells(7).Value = LineTbl(7)            '口座番号
                        .Rows(Count).Cells(8).Value = LineTbl(8)            '名義人
                        .Rows(Count).Cells(9).Value = LineTbl(9)            '顧客番号
                        .Rows(Count).Cells(10).Value = LineTbl(10)          '加算額
                        ' MatchCount always equals Count + 1 after this, so it is the number of
                        ' rows shown.
                        MatchCount += 1
                    End If

                    ' Keeps the window painting during a long file. The search handler has
                    ' disabled the form, so clicks are not processed as new commands meanwhile.
                    Application.DoEvents()

                Loop

                .Visible = True

                ' The format adds thousands separators and a unit suffix, so 1234 matches show as
                ' "1,234件".
                GroupBox2.Text = "データ内容  " & MatchCount.ToString("#,0件")
            End With

            returnCode = 0

        Catch ex As Exception
            ' The grid was hidden before the loop, so it is made visible again when an error stops
            ' it part way.
            dgvData.Visible = True
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
            MessageBox.Show(ex.Message, "エラー発生", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
        ' Runs on both the success and the error path, so the file handle is released either way.
        If reader IsNot Nothing Then reader.Close()

        ' Resets the wait cursor set before the file was opened.
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

        Return returnCode

    End Function

    '***************************************************************
    '*　処理概要：グリッドセット処理
    '*　引数　　：
    '*　戻り値　：
    '*　備考　　：
    '***************************************************************
    Private Function Set_Grid() As Integer

        Dim ret As Integer = 0

        ' カーソル設定

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        Try
            ' DatagridView1の初期化
            With dgvData
                .Visible = False

                ' The columns below are added in CSV field order: index n shows field n of each
                ' record.
                .RowHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

                ' カラムテンプレートの作成

                .Columns.Add("column1", "カナ氏名")
                .Columns(0).HeaderText = "カナ氏名"
                .Columns(0).Width = 120
                .Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns.Add("column2", "氏名")
                .Columns(1).HeaderText = "氏名"
                .Columns(1).Width = 180
                .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns.Add("column3", "銀行コード")
                .Columns(2).HeaderText = "銀行コード"
                .Columns(2).Width = 120
                .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns.Add("column4", "銀行名")
                .Columns(3).HeaderText = "銀行名"
                .Columns(3).Width = 120
                .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns.Add("column5", "支店コード")
                .Columns(4).HeaderText = "支店コード"
                .Columns(4).Width = 120
                .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns.Add("column6", "支店名")
                .Columns(5).HeaderText = "支店名"
                .Columns(5).Width = 120
                .Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns.Add("column7", "口座種別")
                .Columns(6).HeaderText = "口座種別"
                .Columns(6).Width = 120
                .Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns.Add("column8", "口座番号")
                .Columns(7).HeaderText = "口座番号"
                .Columns(7).Width = 120
                .Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns.Add("column9", "名義人")
                .Columns(8).HeaderText = "名義人"
                .Columns(8).Width = 120
                .Columns(8).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns.Add("column10", "顧客番号")
                .Columns(9).HeaderText = "顧客番号"
                .Columns(9).Width = 120
                .Columns(9).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns.Add("column11", "加算額")
                .Columns(10).HeaderText = "加算額"
                .Columns(10).Width = 120
                .Columns(10).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

            End With

            Dim obj As DataGridViewColumn
            For Each obj In dgvData.Columns
                ' With sorting off, rows stay in file order as they were added.
                obj.SortMode = DataGridViewColumnSortMode.NotSortable
            Next


            dgvData.Visible = True

            ret = 0

        Catch ex As Exception
            ' Returns -1, which the Load handler ignores, and the search still runs afterwards.
            MessageBox.Show(ex.Message, "エラー発生", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ret = -1
        End Try

        Return ret


    End Function


End Class
