''' <summary>
''' Controls are declared in the designer part, and the handlers here bind to them through Handles,
''' so renaming a control there must be matched here.
''' </summary>
Public Class frmUserIchiran

    '印刷中の行
    Private intWPrintRow As Integer = 0

#Region "閉じる"
    ''' <summary>
    ''' 閉じる
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        ' Close raises FormClosing first, so a handler that cancels it keeps the screen open.
        Me.Close()

    End Sub
#End Region

#Region "出力"
    ''' <summary>
    ''' CSV出力
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub cmdOut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOut.Click
        Dim i As Integer
        Dim strOutFile As String
        Dim strOutFileTitle As String

        Try
            If dgvData.Rows.Count = 0 Then
                MessageBox.Show("データを検索してから実行して下さい。", "開始チェック", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If

            ' The default name stamps the current date and time as yyyyMMdd-hhmmss, so exports
            ' made at different times suggest different file names.
            strOutFileTitle = "利用者口座情報一覧-" & Date.Now.ToString("yyyyMMdd-hhmmss") & ".csv"
            strOutFile = Save_FileName(strOutFileTitle, Get_AppPath2, _
                        "CSVファイル(*.csv)|*.csv|すべてのファイル(*.*)|*.*", "保存ファイル名")
            ' An empty return from Save_FileName is treated as a cancelled dialog, and nothing is
            ' written.
            If strOutFile.Length > 0 Then
                ' DGV2CSV writes the grid's current cells; only a return of 0 counts as success.
                i = DGV2CSV(dgvData, strOutFile)
                If i = 0 Then
                    MessageBox.Show(strOutFile & "に保存しました。", "保存完了", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Else
                    MessageBox.Show("保存できません。", "エラー", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End If
            End If
        Catch ex As Exception

        End Try

    End Sub
#End Region

#Region "印刷"

    ''' <summary>
    ''' 印刷
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub cmdPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrint.Click

        ' The grid is filled only by a search, so no rows means there is nothing to print.
        If dgvData.Rows.Count = 0 Then
            MessageBox.Show("データを検索してから実行して下さい。", "開始チェック", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        Try
            ' Both the preview dialog and Print run to completion inside this block, so the
            ' document is disposed only after every page has been drawn.
            Using pdPrint As New System.Drawing.Printing.PrintDocument
                AddHandler pdPrint.PrintPage, AddressOf pdPrint_PrintPage
                ' pdPrint_PrintPage advances this shared field from page to page, so each new job
                ' must start it at the first data row.
                intWPrintRow = 0
                pdPrint.DocumentName = Me.Text
                'インストールされていない名前を渡すとMonoは例外（NullReference）になるので先に調べる
                If Not System.Drawing.Printing.PrinterSettings.InstalledPrinters.Cast(Of String).Contains(cmbPrinter.Text) Then
                    ' Throwing here sends an unknown printer name to the same message as any other
                    ' invalid printer.
                    Throw New System.Drawing.Printing.InvalidPrinterException(pdPrint.PrinterSettings)
                End If
                pdPrint.PrinterSettings.PrinterName = cmbPrinter.Text
                ' Landscape gives the 14 columns more width to share.
                pdPrint.DefaultPageSettings.Landscape = True

                If chkPreview.Checked = True Then
                    Using dlgPreview As New PrintPreviewDialog
                        dlgPreview.Text = strViewCaption
                        dlgPreview.WindowState = FormWindowState.Maximized
                        dlgPreview.Document = pdPrint
                        ' The preview calls pdPrint_PrintPage for every page before it shows them;
                        ' its own print button runs the pages again.
                        dlgPreview.ShowDialog(Me)
                    End Using
                Else
                    ' Print raises PrintPage repeatedly until a page sets HasMorePages to False.
                    pdPrint.Print()
                End If
            End Using
        Catch ex As System.Drawing.Printing.InvalidPrinterException
            MessageBox.Show("プリンタ「" & cmbPrinter.Text & "」が使えません。出力先を確認して下さい。", "印刷エラー", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "エラー発生", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' 1ページ分：見出しと入るだけの行を、列幅の比で用紙の幅いっぱいに描く
    ''' </summary>
    Private Sub pdPrint_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        ' Left edge of the next cell, reset at the start of each row.
        Dim sngX As Single
        ' The first pass of each page draws the header row, so every page repeats the column
        ' titles.
        Dim blnHeader As Boolean = True
        Dim strText As String

        'MonoはGraphicsの単位に関係なく文字をポイントで置くので、単位をポイントにそろえる（余白は1/100インチ）
        e.Graphics.PageUnit = GraphicsUnit.Point
        ' MarginBounds is in hundredths of an inch and a point is 1/72 inch, so multiplying by
        ' 0.72 converts; a 100-unit margin becomes 72 points.
        Dim rctPage As New RectangleF(e.MarginBounds.Left * 0.72F, e.MarginBounds.Top * 0.72F, e.MarginBounds.Width * 0.72F, e.MarginBounds.Height * 0.72F)
        Dim sngY As Single = rctPage.Top
        ' Scales the on-screen column widths to the printable width. With the default widths
        ' summing to 1420 and a 648-point printable width, the rate is about 0.456, so an 80-wide
        ' column prints about 36.5 points wide.
        Dim sngRate As Single = rctPage.Width / dgvData.Columns.Cast(Of DataGridViewColumn).Sum(Function(c) c.Width)

        ' NoWrap keeps each cell on one line, so text longer than its column is clipped to the
        ' cell rectangle instead of pushing into the next row.
        Using fntPrint As New Font(dgvData.Font.FontFamily, 8), sfCell As New StringFormat(StringFormatFlags.NoWrap)
            ' Each row gets 1.5 times the font's line height, leaving space for the rule drawn
            ' under it.
            Dim sngHeight As Single = fntPrint.GetHeight(e.Graphics) * 1.5F
            ' The body always runs at least once, so every page gets its header. The loop then
            ' continues only while rows remain and another full row height fits above the bottom
            ' margin.
            Do
                sngX = rctPage.Left
                For Each c As DataGridViewColumn In dgvData.Columns
                    If blnHeader Then
                        strText = c.HeaderText
                    Else
                        ' Convert.ToString turns an empty cell value (Nothing) into an empty
                        ' string.
                        strText = Convert.ToString(dgvData.Rows(intWPrintRow).Cells(c.Index).Value)
                    End If
                    e.Graphics.DrawString(strText, fntPrint, Brushes.Black, New RectangleF(sngX, sngY, c.Width * sngRate, sngHeight), sfCell)
                    sngX += c.Width * sngRate
                Next
                sngY += sngHeight
                e.Graphics.DrawLine(Pens.Black, rctPage.Left, sngY, rctPage.Right, sngY)
                ' The header pass consumes no data row.
                If Not blnHeader Then intWPrintRow += 1
                blnHeader = False
            Loop While intWPrintRow < dgvData.Rows.Count AndAlso sngY + sngHeight <= rctPage.Bottom
        End Using

        '最終ページの後は先頭に戻す（プレビューの印刷ボタンでもう一度描くため）
        e.HasMorePages = intWPrintRow < dgvData.Rows.Count
        If Not e.HasMorePages Then intWPrintRow = 0
    End Sub
#End Region

#Region "検索"
    ''' <summary>
    ''' Bound to cmdSearch by Handles alone.
    ''' </summary>
    Private Sub cmdSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSearch.Click
        Dim i As Integer
        ' Every column is selected; Set_Data picks the fields it needs by name.
        Dim strSQL As String = "SELECT * FROM 利用者口座"
        Dim strWhere As String = ""
        Dim objParam As New List(Of Object)

        '全角は利用者名、それ以外は利用者カナの前方一致
        If txtSName.Text.Length > 0 Then
            If Check_CharacterSet(txtSName.Text) = 3 Then
                strWhere = " WHERE 利用者名 LIKE @p0"
            Else
                strWhere = " WHERE 利用者カナ LIKE @p0"
            End If
            ' The % wildcard is appended to the parameter value, not to the SQL text, so the typed
            ' text is passed as a value.
            objParam.Add(txtSName.Text & "%")
        End If

        If txtSBirth.Text.Length > 0 Then
            If strWhere.Length = 0 Then
                ' The placeholder number is the current parameter count. It is @p0 when no name
                ' was entered and @p1 otherwise, which keeps each placeholder aligned with its
                ' position in objParam.
                strWhere = " WHERE 引落し日=@p" & objParam.Count.ToString
            Else
                strWhere = strWhere & " AND 引落し日=@p" & objParam.Count.ToString
            End If
            objParam.Add(txtSBirth.Text)
        End If

        ' Set_Data shows its own error message, so the result in i is not checked here.
        i = Set_Data(strSQL & strWhere & " ORDER BY 利用者カナ", objParam.ToArray)
    End Sub
#End Region

#Region "Formイベント"
    ''' <summary>
    ''' ロード
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub frmUserIchiran_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim i As Integer

        'アイコン
        Me.Icon = frmMain.Icon

        ' Runs on load, before any search can reach Set_Data.
        i = DB_Open_Compact()
        ' Builds the 14 columns that Set_Data and printing address by position.
        i = Set_Grid()

        '出力先はオプションのプリンタ
        i = Add_PrinterName2WAKOComb(cmbPrinter)
        ' The text is set even if it does not match an entry in the list. cmdPrint_Click checks it
        ' against the installed printers before use.
        cmbPrinter.Text = strPrinterName

    End Sub
#End Region

    ''' <summary>
    ''' Empties the grid, runs the query and copies each row of the shared SqlCeResultSet into the
    ''' grid. The function returns 0 whenever no exception occurs, even if the query returned a
    ''' nonzero status, and -1 after an exception.
    ''' </summary>
    Private Function Set_Data(ByVal strWSQL As String, ByVal objParam() As Object) As Integer
        Dim i As Integer = -1
        Dim iLoop As Integer
        Dim iCount As Integer

        Cursor.Current = Cursors.WaitCursor
        Try
            With dgvData
                ' Hiding the grid while rows are removed avoids a repaint for each removal.
                .Visible = False
                If .Rows.Count > 0 Then
                    ' The loop bound is taken once at the start, and removing index 0 that many
                    ' times empties the grid.
                    For iLoop = 1 To .Rows.Count
                        .Rows.RemoveAt(0)
                    Next
                End If
                .Visible = True
            End With

            i = Execute_Query_Compact2(strWSQL, 1, objParam)
            ' Rows are read only when the query returned 0 and a result set with rows exists;
            ' otherwise the grid stays empty.
            If i = 0 AndAlso Not SqlCeResultSet Is Nothing AndAlso SqlCeResultSet.HasRows Then
                ' Starts at -1 so the first increment points at the row just added. This matches
                ' only because the grid was emptied first.
                iCount = -1
                With dgvData
                    .Visible = False
                    Do While SqlCeResultSet.Read
                        iCount += 1
                        .Rows.Add()
                        ' Cell indexes must follow the header order in Set_Grid.
                        .Rows(iCount).Cells(0).Value = SqlCeResultSet("利用者ID").ToString
                        .Rows(iCount).Cells(1).Value = SqlCeResultSet("利用者名").ToString
                        .Rows(iCount).Cells(2).Value = SqlCeResultSet("利用者カナ").ToString
                        .Rows(iCount).Cells(3).Value = SqlCeResultSet("顧客番号").ToString
                        .Rows(iCount).Cells(4).Value = SqlCeResultSet("銀行番号").ToString
                        .Rows(iCount).Cells(5).Value = SqlCeResultSet("銀行名").ToString
                        .Rows(iCount).Cells(6).Value = SqlCeResultSet("支店番号").ToString
                        .Rows(iCount).Cells(7).Value = SqlCeResultSet("支店名").ToString
                        .Rows(iCount).Cells(8).Value = SqlCeResultSet("預金種目").ToString
                        .Rows(iCount).Cells(9).Value = SqlCeResultSet("口座番号").ToString
                        .Rows(iCount).Cells(10).Value = SqlCeResultSet("預金者名").ToString
                        .Rows(iCount).Cells(11).Value = SqlCeResultSet("加算額").ToString
                        ' A NULL start date leaves the cell empty instead of failing in CDate.
                        If Not IsDBNull(SqlCeResultSet("開始日")) Then
                            .Rows(iCount).Cells(12).Value = CDate(SqlCeResultSet("開始日")).ToString("yyyy/MM/dd")
                        End If
                        .Rows(iCount).Cells(13).Value = SqlCeResultSet("引落し日").ToString
                        ' DoEvents keeps the window responsive during a long fill, but it also
                        ' lets other handlers run while rows are still being added.
                        Application.DoEvents()
                    Loop
                    .Visible = True
                End With
                SqlCeResultSet.Close()
            End If

            i = 0
        Catch ex As Exception
            ' The grid may still be hidden if the exception occurred during the fill, so it is
            ' shown again here.
            dgvData.Visible = True
            Cursor.Current = Cursors.Default
            MessageBox.Show(ex.Message, "エラー発生", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try

        Cursor.Current = Cursors.Default
        Return i
    End Function

    Private Function Set_Grid() As Integer
        Dim i As Integer = 0
        ' The order of these headers fixes the cell indexes used by Set_Data.
        Dim strHeader() As String = {"利用者ID", "利用者名", "利用者カナ", "顧客番号", "銀行番号", "銀行名", "支店番号", "支店名", _
                                     "預金種目", "口座番号", "預金者名", "加算額", "開始日", "引落し日"}
        ' Pixel widths that also set the print proportions: 1420 in total, and the column count
        ' must equal that of strHeader.
        Dim intWidth() As Integer = {80, 140, 140, 170, 70, 110, 70, 110, 70, 80, 140, 80, 90, 70}

        Cursor.Current = Cursors.WaitCursor
        Try
            With dgvData
                .Visible = False
                .RowTemplate.Height = 22
                .RowHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

                For iLoop As Integer = 0 To strHeader.Length - 1
                    .Columns.Add("column" & (iLoop + 1).ToString, strHeader(iLoop))
                    .Columns(iLoop).Width = intWidth(iLoop)
                    ' Disabling sorting keeps rows in the query's ORDER BY, which is also the
                    ' order they print in.
                    .Columns(iLoop).SortMode = DataGridViewColumnSortMode.NotSortable
                    .Columns(iLoop).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                Next
                '利用者ID・加算額は右寄せ
                .Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .Columns(11).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                .SelectionMode = DataGridViewSelectionMode.FullRowSelect
                .Visible = True
            End With

        Catch ex As Exception
            MessageBox.Show(ex.Message, "エラー発生", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ' A return of -1 reports that the columns could not be fully built.
            i = -1
        End Try

        Cursor.Current = Cursors.Default
        Return i
    End Function


End Class
