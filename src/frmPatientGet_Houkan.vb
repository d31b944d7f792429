''' <summary>
''' Lets the user find a patient in the m_insd table and pick one. Searches come from the name,
''' birth date and chkYuko filters in cmdSearch, or from any of 44 kana buttons; each builds a
''' SELECT that Get_Data runs and loads into dgvData. Load opens the database, builds the grid
''' columns and wires the kana buttons, and FormClosing closes the connection, so searches only work
''' between those two events. The pick is handed back by writing the current row's pat_id to the
''' shared strNowkanjyaCode, not by a return value; cmdAll also closes the form after it.
''' </summary>
Public Class frmPatientGet_Houkan
    Private kanaButtons() As Button

    Private Sub cmdAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAll.Click
        Dim i As Integer = 0

        ' An empty grid leaves strNowkanjyaCode unchanged and keeps the form open.
        If dgvData.Rows.Count = 0 Then Exit Sub
        ' CurrentCellAddress.Y is the row of the current cell, and cell 0 holds pat_id as Get_Data
        ' wrote it.
        i = dgvData.CurrentCellAddress.Y
        strNowkanjyaCode = CStr(dgvData.Rows(i).Cells(0).Value)

        Me.Close()
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub cmdOne_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOne.Click
        Dim i As Integer = 0

        ' Same pick as cmdAll, but the form stays open.
        If dgvData.Rows.Count = 0 Then Exit Sub
        i = dgvData.CurrentCellAddress.Y
        strNowkanjyaCode = CStr(dgvData.Rows(i).Cells(0).Value)

    End Sub

    Private Sub cmdSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSearch.Click
        Dim rc As Integer
        Dim strWSQL As String = ""
        Dim strWHERELname As String = ""
        Dim nSelectType As Integer

        nSelectType = 0
        ' The date is checked before any SQL is built, so DateTime.Parse further down only sees
        ' text that IsDate accepted.
        If txtSBirth.Text.Length > 0 Then
            If IsDate(txtSBirth.Text) = False Then
                MessageBox.Show("生年月日の指定形式が誤りです。", "生年月日エラー", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
        End If

        nSelectType = 0
        strWSQL = "SELECT * FROM m_insd"
        strWHERELname = ""
        If txtSName.Text.Length > 0 Then
            ' A result of 3 searches pat_nm; any other result searches pat_knm.
            rc = Check_CharacterSet(txtSName.Text)
            If rc = 3 Then
                ' Quotes are doubled, so O'Neil becomes O''Neil inside the literal, and the
                ' trailing % makes a prefix match.
                strWHERELname = " WHERE pat_nm Like '" & txtSName.Text.Replace("'", "''") & "%'"
                nSelectType = 1
            Else
                strWHERELname = " WHERE pat_knm Like '" & txtSName.Text.Replace("'", "''") & "%'"
                nSelectType = 1
            End If
        End If
        ' nSelectType records whether a WHERE already exists: 0 means the next condition opens
        ' with WHERE, 1 means it is joined with AND.
        If txtSBirth.Text.Length > 0 Then
            If nSelectType = 0 Then
                ' The parsed date is turned back into text by string concatenation, so the literal
                ' takes the current culture's date format.
                strWHERELname = " WHERE pat_birthday='" & DateTime.Parse(txtSBirth.Text) & "'"
                nSelectType = 1
            Else
                strWHERELname = strWHERELname & " AND pat_birthday='" & DateTime.Parse(txtSBirth.Text) & "'"
            End If
        End If

        ' An unchecked chkYuko adds hidden_pat='1'; a checked one adds nothing. With all filters
        ' empty and chkYuko checked, the whole table is listed.
        If chkYuko.Checked = False Then
            If nSelectType = 0 Then
                strWHERELname = " WHERE hidden_pat='1'"
                nSelectType = 1
            Else
                strWHERELname = strWHERELname & " AND hidden_pat='1'"
            End If
        End If

        ' Example: name ヤマ with a non-3 result, a birth date, and chkYuko checked gives SELECT *
        ' FROM m_insd WHERE pat_knm Like 'ヤマ%' AND pat_birthday='<date>' ORDER BY pat_knm.
        rc = Get_Data(strWSQL & strWHERELname & " ORDER BY pat_knm")
    End Sub

    Private Sub frmPatientGet_Houkan_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Dim rc As Integer
        ' Errors while closing are swallowed, so the form still closes.
        Try
            rc = DB_Close_OLEDB()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub frmPatientGet_Houkan_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim rc As Integer

        Me.Icon = frmMain.Icon
        ' The connection opened here is the one Execute_Query_OleDB uses in Get_Data. It stays
        ' open until FormClosing, and no return code is checked.
        rc = DB_Open_ACCESS2007()

        ' The five columns must exist before Get_Data writes Cells(0) to Cells(4).
        rc = Set_Grid()

        ReDim kanaButtons(0 To 43)
        ' Initialize the array with the kana-button controls
        kanaButtons(0) = cmdA
        kanaButtons(1) = cmdI
        kanaButtons(2) = cmdU
        kanaButtons(3) = cmdE
        kanaButtons(4) = cmdO
        kanaButtons(5) = cmdKA
        kanaButtons(6) = cmdKI
        kanaButtons(7) = cmdKU
        kanaButtons(8) = cmdKE
        kanaButtons(9) = cmdKO
        kanaButtons(10) = cmdSA
        kanaButtons(11) = cmdSI
        kanaButtons(12) = cmdSU
        kanaButtons(13) = cmdSE
        kanaButtons(14) = cmdSO
        kanaButtons(15) = cmdTA
        kanaButtons(16) = cmdTI
        kanaButtons(17) = cmdTU
        kanaButtons(18) = cmdTE
        kanaButtons(19) = cmdTO
        kanaButtons(20) = cmdNA
        kanaButtons(21) = cmdNI
        kanaButtons(22) = cmdNU
        kanaButtons(23) = cmdNE
        kanaButtons(24) = cmdNO
        kanaButtons(25) = cmdHA
        kanaButtons(26) = cmdHI
        kanaButtons(27) = cmdHU
        kanaButtons(28) = cmdHE
        kanaButtons(29) = cmdHO
        kanaButtons(30) = cmdMA
        kanaButtons(31) = cmdMI
        kanaButtons(32) = cmdMU
        kanaButtons(33) = cmdME
        kanaButtons(34) = cmdMO
        kanaButtons(35) = cmdYA
        kanaButtons(36) = cmdYU
        kanaButtons(37) = cmdYO
        kanaButtons(38) = cmdRA
        kanaButtons(39) = cmdRI
        kanaButtons(40) = cmdRU
        kanaButtons(41) = cmdRE
        kanaButtons(42) = cmdRO
        kanaButtons(43) = cmdWA
        ' Add Event-Handler For Keypad-Buttons
        Dim i As Integer
        ' All 44 buttons share one handler, which tells them apart by the clicked button's Text.
        For i = 0 To kanaButtons.Length - 1
            AddHandler kanaButtons(i).Click, AddressOf kanaButtons_Click
        Next
    End Sub

    ''' <summary>
    ''' Empties the grid, runs the query, and adds one row per record. It returns 0 once every
    ''' record is read, or -1 when there is no reader, no rows, or an exception.
    ''' </summary>
    Private Function Get_Data(ByVal strWSQL As String) As Integer
        Dim rc As Integer = -1
        Dim i As Integer
        Dim n As Integer = 0
        Dim nRead As Integer = 0

        i = 0
        Cursor.Current = Cursors.WaitCursor
        ' No kana button or second search while the rows are read.
        Me.Enabled = False
        Try
            With dgvData
                .Visible = False
                If .Rows.Count > 0 Then
                    ' Removing index 0 Count times empties the grid. The bound is fixed when the
                    ' loop starts, so the shrinking Count does not cut it short.
                    For i = 1 To .Rows.Count
                        .Rows.RemoveAt(0)
                    Next
                End If
                .Visible = True
            End With

            rc = Execute_Query_OleDB(strWSQL, 1)
            ' These early Returns still run the Finally, so the form is enabled again. The grid
            ' was already emptied, so a search with no match shows an empty grid.
            If OledbDataRdr Is Nothing Then Return -1
            If OledbDataRdr.HasRows = False Then Return -1

            ' n starts at -1 so that the first Rows.Add gives index 0. This only lines up because
            ' the grid was emptied above.
            n = -1
            nRead = 0
            With dgvData
                .Visible = False
                Do While OledbDataRdr.Read()
                    n = n + 1
                    .Rows.Add()
                    .Rows(n).Cells(0).Value = OledbDataRdr("pat_id").ToString
                    .Rows(n).Cells(1).Value = OledbDataRdr("pat_nm").ToString
                    .Rows(n).Cells(2).Value = OledbDataRdr("pat_knm").ToString
                    ' Only "1" maps to 男; any other value, including an empty one, shows 女.
                    If OledbDataRdr("pat_sex").ToString = "1" Then
                        .Rows(n).Cells(3).Value = "男"
                    Else
                        .Rows(n).Cells(3).Value = "女"
                    End If
                    ' A null pat_birthday leaves the cell empty. CDate throws if it is not a date; the
                    ' Catch then shows the message, and only the rows added so far stay in the grid.
                    If Not IsDBNull(OledbDataRdr("pat_birthday")) Then .Rows(n).Cells(4).Value = Convert_Date_Wareki(CDate(OledbDataRdr("pat_birthday")), 3)

                    nRead = nRead + 1
                    ' DoEvents lets the window repaint during a long read. Me.Enabled = False
                    ' keeps clicks from starting a second Get_Data inside this loop.
                    Application.DoEvents()
                Loop
                .Visible = True
            End With
            OledbDataRdr.Close()
            rc = 0
        Catch ex As Exception
            rc = -1
            dgvData.Visible = True
            Cursor.Current = Cursors.Default
            MessageBox.Show(ex.Message, "エラー発生", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            Me.Enabled = True
        End Try
        Return rc
    End Function

    Private Sub kanaButtons_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim strKana As String
        Dim strWSQL As String
        Dim rc As Integer

        ' Get Switch-Action
        strKana = CType(sender, Button).Text


        ' The button's caption is the prefix, so ア lists every pat_knm that starts with ア.
        strWSQL = "SELECT * FROM m_insd " & " WHERE pat_knm Like '" & strKana & "%'"
        rc = Get_Data(strWSQL & " ORDER BY pat_knm")
    End Sub

    ''' <summary>
    ''' Adds five columns in a fixed order whose indexes match the cells Get_Data fills. It returns
    ''' 0, or -1 after showing the error.
    ''' </summary>
    Private Function Set_Grid() As Integer
        Set_Grid = 0
        Cursor.Current = Cursors.WaitCursor

        Try
            With dgvData
                .Visible = False
                .RowHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .Columns.Add("column1", "患者ID")
                .Columns(0).HeaderText = "患者ID"
                .Columns(0).Width = 120
                .Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns.Add("column2", "氏名")
                .Columns(1).HeaderText = "氏名"
                .Columns(1).Width = 180
                .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns.Add("column3", "フリガナ")
                .Columns(2).HeaderText = "フリガナ"
                .Columns(2).Width = 180
                .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns.Add("column4", "性別")
                .Columns(3).HeaderText = "性別"
                .Columns(3).Width = 60
                .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns.Add("column5", "生年月日")
                .Columns(4).HeaderText = "生年月日"
                .Columns(4).Width = 100
                .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            End With
            ' Header sorting is turned off, so rows keep the ORDER BY pat_knm order from the
            ' query.
            For Each c As DataGridViewColumn In dgvData.Columns
                c.SortMode = DataGridViewColumnSortMode.NotSortable
            Next c

            dgvData.Visible = True
            Set_Grid = 0
        Catch ex As Exception
            MessageBox.Show(ex.Message, "エラー発生", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return -1
        End Try
    End Function

End Class
