Option Explicit On

Imports System.Data.SqlServerCe

''' <summary>
''' Patient search and bank-account maintenance screen. A patient picked from the grid is stored in
''' the shared strNowkanjya* values. Get_Data_Kouza then loads that patient's row from 利用者口座 into
''' the account fields. cmdSave writes the fields back, either as an INSERT or an UPDATE, depending
''' on the txtUpdate flag.
''' </summary>
Public Class frmPatientInfo

    '明細ボタン
    Private kanaButtons As Button()

    '行
    Private intWNowRow As Integer = -1

    '新しい
    Private intWNew As Integer = 0

    '検索中フラグ
    Private intWSearch As Integer = 0

    ''' <summary>
    ''' Lets the user pick a bank and branch with frmBankSearch. The four shared basBankData values
    ''' are emptied first, so if the dialog closes without a choice strNowBankCode stays empty and
    ''' the fields on this form are left alone.
    ''' </summary>
    Private Sub cmdBankSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBankSearch.Click
        Dim objBankSearch As frmBankSearch

        basBankData.strNowBankCode = ""
        basBankData.strNowBankName = ""
        basBankData.strNowBankCode2 = ""
        basBankData.strNowBankName2 = ""

        objBankSearch = New frmBankSearch
        objBankSearch.ShowInTaskbar = False
        objBankSearch.ShowDialog(Me)
        objBankSearch.Dispose()

        ' Only the bank code is tested here, so an empty branch code is still copied when a bank
        ' code came back.
        If basBankData.strNowBankCode.Length > 0 Then
            txtBankCode.Text = basBankData.strNowBankCode
            ' lbBank holds the bank name and branch name joined by one space. cmdSave splits the
            ' label on spaces to get the two names back, so the single space is the separator it
            ' depends on.
            lbBank.Text = basBankData.strNowBankName & " " & basBankData.strNowBankName2
            txtShitenCode.Text = basBankData.strNowBankCode2
        End If
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Deletes every 利用者口座 row for the current patient ID. It runs only while a bank code is shown,
    ''' which is taken as a sign that an account is on screen. After a successful delete the account
    ''' is reloaded, which resets the fields and sets txtUpdate to "0", so the next save becomes an
    ''' INSERT.
    ''' </summary>
    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        Dim wrtn As Integer
        Dim wSQL As String = ""
        Dim wcsK2 As String = ""
        Dim wPTNUMBER As String = ""

        Try

            If txtBankCode.Text.Length = 0 Then
                Exit Sub
            End If

            If MessageBox.Show("表示されている口座情報を削除しますか？", "削除確認", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                Exit Sub
            End If

            wPTNUMBER = strNowkanjyaID

            ' The patient ID is placed in the statement without quotes, so the column is compared
            ' against it as a bare literal.
            wcsK2 = "DELETE FROM 利用者口座 WHERE 利用者ID=" & wPTNUMBER
            wrtn = basADOdotNet.Execute_Query_Compact(wcsK2, 0)

            ' A return value of 0 from Execute_Query_Compact counts as success; any other value
            ' counts as failure.
            If wrtn = 0 Then
                MessageBox.Show("データを削除しました。", "正常終了", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                wrtn = Get_Data_Kouza(strNowkanjyaID)
            Else
                MessageBox.Show("削除できませんでした。", "エラー", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "エラー発生", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Copies the selected patient's furigana (grid column 2) into the account-holder name. StrConv
    ''' turns it into narrow katakana, and Convert_KomojiKana is then applied, the same function
    ''' cmdSave compares the name against. Any exception, such as a missing current row or a null
    ''' cell, is silently ignored.
    ''' </summary>
    Private Sub cmdHonnin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdHonnin.Click
        Dim wrow As Integer
        Dim wcsK As String

        Try

        If dgvData.Rows.Count = 0 Then
            Exit Sub
        End If

        With dgvData
            ' CurrentCellAddress.Y is the row index of the current cell; when there is no current
            ' cell it is -1, Rows(-1) throws, and the empty Catch absorbs it.
            wrow = .CurrentCellAddress.Y
            wcsK = .Rows(wrow).Cells(2).Value.ToString
            txtKozaName.Text = basBankData.Convert_KomojiKana(StrConv(wcsK, VbStrConv.Katakana Or VbStrConv.Narrow))
        End With

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Shows the list form modally and disposes of it once it closes.
    ''' </summary>
    Private Sub cmdPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrint.Click
        Dim objIchiran As frmUserIchiran

        objIchiran = New frmUserIchiran
        objIchiran.ShowInTaskbar = False
        objIchiran.ShowDialog(Me)
        objIchiran.Dispose()
    End Sub

    ''' <summary>
    ''' Fills the account fields from frmKozaSansyo. The selected row's furigana is handed to the
    ''' dialog through strSearchKanjaKana, and every result value is emptied before the dialog
    ''' opens. This button is enabled only when pat_bank.csv is found at load time.
    ''' </summary>
    Private Sub cmdSansyo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSansyo.Click
        Dim objSansyo As frmKozaSansyo
        Dim wrtn As Integer = 0
        Dim wrow As Integer = 0
        Dim wBankName As String = ""

        If dgvData.Rows.Count = 0 Then
            Exit Sub
        End If

        With dgvData
            wrow = .CurrentCellAddress.Y
            ' The cell value is assigned as it is, with no conversion call.
            strSearchKanjaKana = .Rows(wrow).Cells(2).Value
        End With

        strSearchKanjaBankCode = ""
        strSearchKanjaBankCode2 = ""
        strSearchKanjaBankName = ""
        strSearchKanjaBankName2 = ""
        strSearchKanjaBankType = ""
        strSearchKanjaBankNumber = ""
        strSearchKanjaBankKana = ""
        strSearchKanjaUserNum = ""
        strSearchKanjaKasan = ""

        objSansyo = New frmKozaSansyo
        objSansyo.ShowInTaskbar = False
        objSansyo.ShowDialog(Me)
        objSansyo.Dispose()

        ' strSearchKanjaKana was set from the grid before the dialog opened. The fields are
        ' therefore overwritten, possibly with the emptied values, unless the dialog itself
        ' empties it.
        If strSearchKanjaKana.Length > 0 Then
            txtBankCode.Text = strSearchKanjaBankCode
            txtShitenCode.Text = strSearchKanjaBankCode2
            lbBank.Text = strSearchKanjaBankName & " " & strSearchKanjaBankName2
            ' Any account type other than "1", including an empty one, is shown as 当座.
            If strSearchKanjaBankType = "1" Then
                cmbKoza.Text = "普通"
            Else
                cmbKoza.Text = "当座"
            End If

            txtKozaNumber.Text = strSearchKanjaBankNumber
            txtKozaName.Text = strSearchKanjaBankKana
            txtUserNumber.Text = strSearchKanjaUserNum
            txtKasanMoney.Text = strSearchKanjaKasan

            ' If either name came back empty, the label is rebuilt from a lookup on bank code plus
            ' branch code. A result such as "A-B" is shown as "A B", which keeps the
            ' space-separated form cmdSave expects.
            If strSearchKanjaBankName.Length = 0 OrElse strSearchKanjaBankName2.Length = 0 Then
                wBankName = basBankData.Get_BankName_Compact(strSearchKanjaBankCode & strSearchKanjaBankCode2)
                If wBankName.Length > 0 Then
                    lbBank.Text = wBankName.Replace("-"c, " "c)
                Else
                    lbBank.Text = ""
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Checks the inputs in a fixed order; the first failure shows a message and leaves without
    ''' writing anything. Each text value becomes a SQL literal in single quotes with embedded
    ''' quotes doubled. The INSERT or UPDATE is chosen by txtUpdate and keyed on strNowkanjyaID.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Dim wrtn As Integer
        Dim wCSF1() As String
        Dim wPTNUMBER As String = ""
        Dim wCode As String
        Dim wName As String
        Dim wKana As String
        Dim whikibi As String
        Dim whikibank As String
        Dim whikishiten As String
        Dim whikisyumoku As String
        Dim whikikouza As String
        Dim whikimei As String
        Dim whikikasan As String
        Dim whikistart As String
        Dim whikiuser As String
        Dim wBank As String
        Dim wShiten As String
        Dim wOomoji As String = ""
        Dim wSql As String

        wCode = ""
        wName = ""
        wKana = ""
        whikibi = ""
        whikibank = ""
        whikishiten = ""
        whikisyumoku = ""
        whikikouza = ""
        whikimei = ""
        whikikasan = ""
        whikistart = ""
        whikiuser = ""
        wBank = ""
        wShiten = ""

        Try
            wPTNUMBER = strNowkanjyaID

            ' Code, name and kana come from the shared values set when a patient row was chosen.
            ' An empty value becomes NULL rather than ''. For example, O'Neil becomes 'O''Neil'.
            If strNowkanjyaCode.Length > 0 Then
                wCode = "'" & strNowkanjyaCode.Replace("'", "''") & "'"
            Else
                wCode = "NULL"
            End If

            If strNowKanjyaName.Length > 0 Then
                wName = "'" & strNowKanjyaName.Replace("'", "''") & "'"
            Else
                wName = "NULL"
            End If

            If strNowKanjyaKana.Length > 0 Then
                wKana = "'" & strNowKanjyaKana.Replace("'", "''") & "'"
            Else
                wKana = "NULL"
            End If

            '入力チェック
            If txtHikiotoshiDay.Text.Length = 0 Then
                MessageBox.Show("引落し日を指定して下さい。", "入力エラー", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If

            ' Is_Numeric must pass before the withdrawal day is quoted and used.
            If basNetKyoutuu.Is_Numeric(txtHikiotoshiDay.Text) = False Then
                MessageBox.Show("引落し日は数字で指定して下さい。", "入力エラー", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
            whikibi = "'" & txtHikiotoshiDay.Text.Replace("'", "''") & "'"

            ' Only the length is tested: exactly 4 characters for the bank code, and 3 for the
            ' branch code below. Whether they are digits is not checked here.
            If txtBankCode.Text.Length <> 4 Then
                MessageBox.Show("銀行コードを４桁で指定して下さい。", "入力エラー", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
            whikibank = "'" & txtBankCode.Text.Replace("'", "''") & "'"

            If txtShitenCode.Text.Length <> 3 Then
                MessageBox.Show("支店コードを３桁指定して下さい。", "入力エラー", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
            whikishiten = "'" & txtShitenCode.Text.Replace("'", "''") & "'"

            If cmbKoza.Text = "普通" Then
                whikisyumoku = "'1'"
            ElseIf cmbKoza.Text = "当座" Then
                whikisyumoku = "'2'"
            Else
                MessageBox.Show("口座種別を選択して下さい。", "入力エラー", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If

            ' The account number must be exactly 7 characters long.
            If txtKozaNumber.Text.Length <> 7 Then
                MessageBox.Show("口座番号を7桁で指定して下さい。", "入力エラー", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
            whikikouza = "'" & txtKozaNumber.Text.Replace("'", "''") & "'"

            If txtKozaName.Text.Length = 0 Then
                MessageBox.Show("預金者名を指定して下さい。", "入力エラー", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If

            ' Is_KatakanaHalf2 must accept the holder name before the small-kana test is run.
            If basNetKyoutuu.Is_KatakanaHalf2(txtKozaName.Text) = False Then
                MessageBox.Show("預金者名は半角カナで指定して下さい。", "入力エラー", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If

            ' If Convert_KomojiKana changes the text in any way, the name is rejected. Unchanged
            ' text is the only form accepted.
            wOomoji = basBankData.Convert_KomojiKana(txtKozaName.Text)
            If txtKozaName.Text <> wOomoji Then
                MessageBox.Show("預金者名に小文字が含まれています。大文字で指定して下さい。", "入力エラー", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
            whikimei = "'" & txtKozaName.Text.Replace("'", "''") & "'"

            If txtKasanMoney.Text.Length = 0 Then
                MessageBox.Show("加算額を指定して下さい。" & ControlChars.NewLine & _
                    "無い場合は0を指定して下さい", "入力エラー", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If

            If basNetKyoutuu.Is_Numeric(txtKasanMoney.Text) = False Then
                MessageBox.Show("加算額は数値で指定して下さい。" & ControlChars.NewLine & _
                    "無い場合は0を指定して下さい", "入力エラー", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
            ' The amount is used without quotes, as a numeric literal, and relies on the
            ' Is_Numeric check above.
            whikikasan = txtKasanMoney.Text


            ' The start date is taken from the picker's display text, formatted as the control
            ' shows it, and is not escaped.
            whikistart = "'" & txtStartDay.Text & "'"

            If txtUserNumber.Text.Length = 0 Then
                MessageBox.Show("顧客番号を指定して下さい。", "入力エラー", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
            whikiuser = "'" & txtUserNumber.Text.Replace("'", "''") & "'"


            ' Splits the label back into bank and branch names. "A B" gives bank 'A' and branch
            ' 'B'. "A " gives 'A' and NULL. "A" alone gives 'A' and NULL. Any parts after the
            ' second are dropped. An empty label makes both NULL.
            If lbBank.Text.Length > 0 Then
                wCSF1 = lbBank.Text.Split(CChar(" "))
                If wCSF1.Length > 1 Then
                    wBank = "'" & wCSF1(0).Replace("'", "''") & "'"
                    If wCSF1(1).Length > 0 Then
                        wShiten = "'" & wCSF1(1).Replace("'", "''") & "'"
                    Else
                        wShiten = "NULL"
                    End If
                Else
                    wBank = "'" & wCSF1(0).Replace("'", "''") & "'"
                    wShiten = "NULL"
                End If
            Else
                wBank = "NULL"
                wShiten = "NULL"
            End If


            ' txtUpdate is "0" when Get_Data_Kouza found no account row, and "1" when it found one
            ' or after a successful save.
            If txtUpdate.Text = "0" Then
                '新規
                wSql = "INSERT INTO 利用者口座 (利用者ID,顧客番号,銀行番号,支店番号,預金種目,口座番号,預金者名,加算額,開始日,引落し日,利用者番号,利用者名,利用者カナ,銀行名,支店名)"
                wSql = wSql & " VALUES (" & wPTNUMBER & "," & whikiuser & "," & whikibank & "," & whikishiten & "," & _
                    whikisyumoku & "," & whikikouza & "," & whikimei & "," & whikikasan & "," & whikistart & "," & _
                    whikibi & "," & wCode & "," & wName & "," & wKana & "," & wBank & "," & wShiten & ")"
            Else
                '修正
                wSql = "UPDATE 利用者口座 SET " & _
                    "顧客番号=" & whikiuser & "," & _
                    "銀行番号=" & whikibank & "," & _
                    "支店番号=" & whikishiten & "," & _
                    "預金種目=" & whikisyumoku & "," & _
                    "口座番号=" & whikikouza & "," & _
                    "預金者名=" & whikimei & "," & _
                    "加算額=" & whikikasan & "," & _
                    "開始日=" & whikistart & "," & _
                    "引落し日=" & whikibi & "," & _
                    "利用者番号=" & wCode & "," & _
                    "利用者名=" & wName & "," & _
                    "利用者カナ=" & wKana & "," & _
                    "銀行名=" & wBank & "," & _
                    "支店名=" & wShiten
                wSql = wSql & " WHERE 利用者ID=" & wPTNUMBER
            End If

            wrtn = basADOdotNet.Execute_Query_Compact(wSql, 0)

            If wrtn = 0 Then
                ' Switching to update mode means a second press of Save updates the row just
                ' inserted instead of inserting it again.
                txtUpdate.Text = "1"
                MessageBox.Show("データを保存しました。", "正常終了", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            Else
                MessageBox.Show("保存できませんでした。", "エラー", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "エラー発生", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

        End Try
    End Sub

    ''' <summary>
    ''' Builds a query on m_insd from the name, the birth date and the validity checkbox. intPlace
    ''' records whether a WHERE clause already exists, so later conditions are added with AND. After
    ''' loading the grid, the first row becomes the current patient and its account is loaded.
    ''' </summary>
    Private Sub cmdSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSearch.Click
        Dim wrtn As Integer
        Dim wSQL As String = ""
        Dim wCSF As String = ""
        Dim intPlace As Integer = 0

        '生年月日チェック
        If txtSBirth.Text.Length > 0 AndAlso IsDate(txtSBirth.Text) = False Then
            MessageBox.Show("生年月日の指定形式が誤りです。", "生年月日エラー", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        ' The Access connection is opened here and closed at the end of this handler.
        wrtn = basADOdotNet.DB_Open_ACCESS2007()

        intPlace = 0
        wSQL = "SELECT * FROM m_insd"
        wCSF = ""

        If txtSName.Text.Length > 0 Then
            ' When Check_CharacterSet returns 3, the name is matched as a prefix against pat_nm;
            ' any other result matches against pat_knm.
            wrtn = basNetKyoutuu.Check_CharacterSet(txtSName.Text)
            If wrtn = 3 Then
                wCSF = " WHERE " & "pat_nm" & " Like '" & txtSName.Text.Replace("'", "''") & "%'"
                intPlace = 1
            Else
                wCSF = " WHERE " & "pat_knm" & " Like '" & txtSName.Text.Replace("'", "''") & "%'"
                intPlace = 1
            End If
        End If

        If txtSBirth.Text.Length > 0 Then
            If intPlace = 0 Then
                ' The parsed date is joined into the string using its default culture-dependent
                ' text form, which includes the time part.
                wCSF = " WHERE pat_birthday='" & DateTime.Parse(txtSBirth.Text) & "'"
                intPlace = 1
            Else
                wCSF = wCSF & " AND pat_birthday='" & DateTime.Parse(txtSBirth.Text) & "'"
            End If
        End If

        ' With the checkbox cleared, only rows with hidden_pat='1' are returned.
        If chkYuko.Checked = False Then
            If intPlace = 0 Then
                wCSF = " WHERE " & "hidden_pat" & "='1'"
                intPlace = 1
            Else
                wCSF = wCSF & " AND hidden_pat='1'"
            End If
        End If

        ' While intWSearch is 1, dgvData_RowEnter returns at once for every row Get_Data adds.
        intWSearch = 1     '検索中

        strNowkanjyaID = ""
        strNowkanjyaCode = ""
        strNowKanjyaName = ""
        strNowKanjyaKana = ""

        wrtn = Get_Data(wSQL & wCSF & " ORDER BY pat_knm")

        intWSearch = 0     '検索終了

        ' The first row becomes the current patient automatically. Because sorting is disabled,
        ' that row is the first one by pat_knm.
        If dgvData.Rows.Count > 0 Then
            strNowkanjyaID = CStr(dgvData.Rows(0).Cells(0).Value)
            strNowkanjyaCode = CStr(dgvData.Rows(0).Cells(6).Value)
            strNowKanjyaName = CStr(dgvData.Rows(0).Cells(1).Value)
            strNowKanjyaKana = CStr(dgvData.Rows(0).Cells(2).Value)

            wrtn = Get_Data_Kouza(strNowkanjyaID)
        End If

        wrtn = basADOdotNet.DB_Close_OLEDB()
    End Sub

    ''' <summary>
    ''' A click on the grid makes the clicked row the current patient and reloads its account. Grid
    ''' columns 0, 6, 1 and 2 hold the ID, code, name and kana, as laid out by Set_Grid. Exceptions
    ''' are ignored.
    ''' </summary>
    Private Sub dgvData_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvData.Click
        Dim wrtn As Integer
        Dim wrow As Integer

        Try

        If dgvData.Rows.Count = 0 Then
            Exit Sub
        End If
        strNowkanjyaID = ""
        strNowkanjyaCode = ""
        strNowKanjyaName = ""
        strNowKanjyaKana = ""

        With dgvData
            wrow = .CurrentCellAddress.Y
            strNowkanjyaID = CStr(.Rows(wrow).Cells(0).Value)
            strNowkanjyaCode = CStr(.Rows(wrow).Cells(6).Value)
            strNowKanjyaName = CStr(.Rows(wrow).Cells(1).Value)
            strNowKanjyaKana = CStr(.Rows(wrow).Cells(2).Value)

            wrtn = Get_Data_Kouza(strNowkanjyaID)
        End With

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Apart from the early exit during a search, this handler does nothing. Moving between rows
    ''' with the keyboard therefore does not reload the account; only dgvData_Click does.
    ''' </summary>
    Private Sub dgvData_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvData.RowEnter
        Dim wrtn As Integer
        Dim wCSF(20) As String
        Dim wPTNUMBER As String

        Try

        If intWSearch = 1 Then
            Exit Sub
        End If

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Closes the OLEDB connection when the form closes; any error while closing is ignored.
    ''' </summary>
    Private Sub frmPatientInfo_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Dim wrtn As Integer

        Try

            wrtn = basADOdotNet.DB_Close_OLEDB()

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Uses the main form's icon and enables the reference button only when pat_bank.csv exists in
    ''' the application path. It then opens both databases, builds the grid columns, wires the kana
    ''' buttons and fills default values.
    ''' </summary>
    Private Sub frmPatientInfo_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Dim wrtn As Integer
        Dim i As Integer

        Me.Icon = My.Forms.frmMain.Icon

        '参照ボタンの制御
        If basNetKyoutuu.File_Found(basNetKyoutuu.Get_AppPath2() & "\pat_bank.csv") = True Then
            cmdSansyo.Enabled = True
        Else
            cmdSansyo.Enabled = False
        End If


        '初期処理
        wrtn = basADOdotNet.DB_Open_ACCESS2007()
        wrtn = basADOdotNet.DB_Open_Compact()
        wrtn = Set_Grid()

        ' ReDim with an upper bound of 43 gives 44 slots, indexes 0 to 43. Adding a button means
        ' raising this bound as well.
        ReDim kanaButtons(43)
        kanaButtons(0) = Me.cmdA
        kanaButtons(1) = Me.cmdI
        kanaButtons(2) = Me.cmdU
        kanaButtons(3) = Me.cmdE
        kanaButtons(4) = Me.cmdO

        kanaButtons(5) = Me.cmdKA
        kanaButtons(6) = Me.cmdKI
        kanaButtons(7) = Me.cmdKU
        kanaButtons(8) = Me.cmdKE
        kanaButtons(9) = Me.cmdKO

        kanaButtons(10) = Me.cmdSA
        kanaButtons(11) = Me.cmdSI
        kanaButtons(12) = Me.cmdSU
        kanaButtons(13) = Me.cmdSE
        kanaButtons(14) = Me.cmdSO

        kanaButtons(15) = Me.cmdTA
        kanaButtons(16) = Me.cmdTI
        kanaButtons(17) = Me.cmdTU
        kanaButtons(18) = Me.cmdTE
        kanaButtons(19) = Me.cmdTO

        kanaButtons(20) = Me.cmdNA
        kanaButtons(21) = Me.cmdNI
        kanaButtons(22) = Me.cmdNU
        kanaButtons(23) = Me.cmdNE
        kanaButtons(24) = Me.cmdNO

        kanaButtons(25) = Me.cmdHA
        kanaButtons(26) = Me.cmdHI
        kanaButtons(27) = Me.cmdHU
        kanaButtons(28) = Me.cmdHE
        kanaButtons(29) = Me.cmdHO

        kanaButtons(30) = Me.cmdMA
        kanaButtons(31) = Me.cmdMI
        kanaButtons(32) = Me.cmdMU
        kanaButtons(33) = Me.cmdME
        kanaButtons(34) = Me.cmdMO

        kanaButtons(35) = Me.cmdYA
        kanaButtons(36) = Me.cmdYU
        kanaButtons(37) = Me.cmdYO

        kanaButtons(38) = Me.cmdRA
        kanaButtons(39) = Me.cmdRI
        kanaButtons(40) = Me.cmdRU
        kanaButtons(41) = Me.cmdRE
        kanaButtons(42) = Me.cmdRO

        kanaButtons(43) = Me.cmdWA

        ' Every button in the array is given the same Click handler, which reads the button's Text
        ' to decide what to search for.
        For i = 0 To kanaButtons.Length - 1
            AddHandler kanaButtons(i).Click, AddressOf Me.kanaButtons_Click
        Next

        ' Default start date, added amount and withdrawal day come from today and from the shared
        ' intKasanKingaku and strHikiotoshi values.
        Me.txtStartDay.Value = Date.Today
        Me.txtKasanMoney.Text = intKasanKingaku.ToString
        Me.txtHikiotoshiDay.Text = strHikiotoshi
        Me.lbBank.Text = ""
    End Sub

    ''' <summary>
    ''' Updates the bank label only when the codes are 4 and 3 characters long; otherwise the label
    ''' is left as it was. Hyphens in the lookup result become spaces, in the same way as
    ''' cmdSansyo_Click.
    ''' </summary>
    Private Sub txtShitenCode_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtShitenCode.LostFocus
        Dim wBankName As String = ""

        Try
            If txtBankCode.Text.Length = 4 AndAlso txtShitenCode.Text.Length = 3 Then
                wBankName = basBankData.Get_BankName_Compact(txtBankCode.Text & txtShitenCode.Text)
                If wBankName.Length > 0 Then
                    lbBank.Text = wBankName.Replace("-"c, " "c)
                Else
                    lbBank.Text = ""
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub


    ''' <summary>
    ''' Empties the grid, runs strWSQL through Execute_Query_OleDB, and adds one grid row per
    ''' record. Columns are filled in the order Set_Grid created them. It returns 0 when the query
    ''' runs, even with no rows, and -1 if an exception occurs.
    ''' </summary>
    Private Function Get_Data(ByVal strWSQL As String) As Integer

        Dim rtn As Integer
        Dim ii As Integer = 0
        Dim jj As Integer = 0
        Dim i As Integer = 0

        rtn = -1

        Cursor.Current = Cursors.WaitCursor
        ' No kana button or second search while the rows are read.
        Me.Enabled = False

        Try
            '前のデータ
            With dgvData
                ' The grid is hidden while rows are removed, so it is not redrawn after each
                ' removal.
                .Visible = False
                If .Rows.Count > 0 Then
                    ' The loop bound is evaluated once, and row 0 is removed that many times,
                    ' which empties the grid.
                    For i = 1 To .Rows.Count
                        .Rows.RemoveAt(0)
                    Next
                End If
                .Visible = True
            End With

            rtn = basADOdotNet.Execute_Query_OleDB(strWSQL, 1)

            If basADOdotNet.OledbDataRdr IsNot Nothing AndAlso _
                basADOdotNet.OledbDataRdr.HasRows = True Then
                ' ii is the index of the row just added, so it starts at -1 and the first row is
                ' 0. This works because the grid was emptied above.
                ii = -1
                jj = 0
                With dgvData
                    .Visible = False
                    Do While basADOdotNet.OledbDataRdr.Read
                        ii = ii + 1
                        .Rows.Add()
                        .Rows(ii).Cells(0).Value = basADOdotNet.OledbDataRdr("pat_id").ToString
                        .Rows(ii).Cells(1).Value = basADOdotNet.OledbDataRdr("pat_nm").ToString
                        .Rows(ii).Cells(2).Value = basADOdotNet.OledbDataRdr("pat_knm").ToString
                        ' A pat_sex of "1" shows 男; any other value, empty included, shows 女.
                        If basADOdotNet.OledbDataRdr("pat_sex").ToString = "1" Then
                            .Rows(ii).Cells(3).Value = "男"
                        Else
                            .Rows(ii).Cells(3).Value = "女"
                        End If

                        ' A null birthday leaves the cell empty. Otherwise the date is formatted
                        ' by Convert_Date_Wareki with mode 3.
                        If Not IsDBNull(basADOdotNet.OledbDataRdr("pat_birthday")) Then .Rows(ii).Cells(4).Value = basNetKyoutuu.Convert_Date_Wareki(CDate(basADOdotNet.OledbDataRdr("pat_birthday")), 3)
                        .Rows(ii).Cells(5).Value = basADOdotNet.OledbDataRdr("pat_tel").ToString
                        .Rows(ii).Cells(6).Value = basADOdotNet.OledbDataRdr("pat_cd").ToString
                        jj = jj + 1
                        ' DoEvents lets pending window messages run while the rows are being read.
                        Application.DoEvents()
                    Loop
                    .Visible = True
                End With

                ' The reader is closed here only when it had rows.
                basADOdotNet.OledbDataRdr.Close()
            End If

            rtn = 0

        Catch ex As Exception
            ' On error the grid and cursor are restored. The form is re-enabled after the Try
            ' block in both cases.
            dgvData.Visible = True
            Cursor.Current = Cursors.Default
            MessageBox.Show(ex.Message, "エラー発生", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
        Me.Enabled = True

    End Function

    ''' <summary>
    ''' Resets every account field to its default and sets txtUpdate to "0", then reads the
    ''' patient's 利用者口座 row. A row found fills the fields and sets txtUpdate to "1". There is no
    ''' explicit return value, so the function returns 0.
    ''' </summary>
    Private Function Get_Data_Kouza(ByVal strWPTID As String) As Integer

        Dim wrtn As Integer
        Dim wSQL As String

        Try
            wSQL = "select 利用者ID,顧客番号,銀行番号,支店番号,預金種目,口座番号,預金者名,加算額,開始日,引落し日,利用者番号,利用者名,利用者カナ,銀行名,支店名" & _
             " FROM 利用者口座 WHERE 利用者ID=" & strWPTID

            Cursor.Current = Cursors.WaitCursor
            Me.txtHikiotoshiDay.Text = ""
            Me.txtBankCode.Text = ""
            Me.txtShitenCode.Text = ""
            Me.lbBank.Text = ""
            Me.cmbKoza.Text = ""
            Me.txtKozaNumber.Text = ""
            Me.txtKozaName.Text = ""
            Me.txtUserNumber.Text = ""
            Me.txtStartDay.Value = Date.Today
            Me.txtKasanMoney.Text = intKasanKingaku.ToString
            Me.txtUpdate.Text = "0"

            If intKokyakuNumber = 1 Then
                ' When intKokyakuNumber is 1, the customer number defaults to the patient ID
                ' padded to 20 digits; for example, "123" becomes "00000000000000000123". A
                ' non-numeric ID makes Integer.Parse throw, and the Catch shows the message.
                Me.txtUserNumber.Text = Integer.Parse(strNowkanjyaID).ToString("00000000000000000000")
            End If

            wrtn = basADOdotNet.Execute_Query_Compact2(wSQL, 1)

            If basADOdotNet.SqlCeResultSet IsNot Nothing AndAlso _
                basADOdotNet.SqlCeResultSet.HasRows = True Then

                ' If more than one row matches, each overwrites the fields, so the last row read
                ' is the one shown.
                While basADOdotNet.SqlCeResultSet.Read

                    Me.txtHikiotoshiDay.Text = basADOdotNet.SqlCeResultSet("引落し日").ToString.Trim
                    Me.txtBankCode.Text = basADOdotNet.SqlCeResultSet("銀行番号").ToString.Trim
                    Me.txtShitenCode.Text = basADOdotNet.SqlCeResultSet("支店番号").ToString.Trim
                    Me.lbBank.Text = basADOdotNet.SqlCeResultSet("銀行名").ToString.Trim & " " & _
                        basADOdotNet.SqlCeResultSet("支店名").ToString.Trim

                    ' An account type other than "1" or "2" leaves the combo box empty, as set by
                    ' the reset above.
                    If basADOdotNet.SqlCeResultSet("預金種目").ToString.Trim = "1" Then
                        Me.cmbKoza.Text = "普通"
                    ElseIf basADOdotNet.SqlCeResultSet("預金種目").ToString.Trim = "2" Then
                        Me.cmbKoza.Text = "当座"
                    End If

                    Me.txtKozaNumber.Text = basADOdotNet.SqlCeResultSet("口座番号").ToString.Trim
                    Me.txtKozaName.Text = basADOdotNet.SqlCeResultSet("預金者名").ToString.Trim
                    Me.txtUserNumber.Text = basADOdotNet.SqlCeResultSet("顧客番号").ToString.Trim
                    ' A null added amount keeps the default intKasanKingaku; a null start date
                    ' falls back to today.
                    If Not IsDBNull(basADOdotNet.SqlCeResultSet("加算額")) Then Me.txtKasanMoney.Text = basADOdotNet.SqlCeResultSet("加算額").ToString.Trim
                    If Not IsDBNull(basADOdotNet.SqlCeResultSet("開始日")) Then
                        Me.txtStartDay.Value = basADOdotNet.SqlCeResultSet("開始日")
                    Else
                        Me.txtStartDay.Value = Date.Today
                    End If
                    Me.txtUpdate.Text = "1"

                End While

            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "エラー", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Function

    ''' <summary>
    ''' Searches by kana initial: the clicked button's Text is used as a prefix of pat_knm, with the
    ''' same validity filter as cmdSearch. Name and birth-date inputs are ignored. The first row
    ''' found becomes the current patient, and its account is loaded.
    ''' </summary>
    Private Sub kanaButtons_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim wkey As String
        Dim wrtn As Integer

        wkey = CType(sender, Button).Text
        ' The button text goes straight into the LIKE pattern; for example, "ア" matches every
        ' pat_knm that starts with ア.
        Dim wSQL As String = "SELECT * FROM m_insd " & " WHERE " & "pat_knm" & " Like '" & wkey & "%'"

        If chkYuko.Checked = False Then
            wSQL = wSQL & " AND hidden_pat='1'"
        End If

        strNowkanjyaID = ""
        strNowkanjyaCode = ""
        strNowKanjyaName = ""
        strNowKanjyaKana = ""

        wrtn = Get_Data(wSQL & " ORDER BY pat_knm")

        If dgvData.Rows.Count > 0 Then
            strNowkanjyaID = CStr(dgvData.Rows(0).Cells(0).Value)
            strNowkanjyaCode = CStr(dgvData.Rows(0).Cells(6).Value)
            strNowKanjyaName = CStr(dgvData.Rows(0).Cells(1).Value)
            strNowKanjyaKana = CStr(dgvData.Rows(0).Cells(2).Value)

            wrtn = Get_Data_Kouza(strNowkanjyaID)
        End If
    End Sub

    ''' <summary>
    ''' Creates the seven grid columns at indexes 0 to 6. The other methods read and write cells by
    ''' these indexes: 0 for the ID, 1 for the name, 2 for the kana and 6 for the code. It returns 0
    ''' on success and -1 if an exception occurs.
    ''' </summary>
    Private Function Set_Grid() As Integer

        Dim cl As DataGridViewColumn

        Set_Grid = 0

        Cursor.Current = Cursors.WaitCursor
        Try
            With dgvData
                .Visible = False
                .RowHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

                .Columns.Add("column1", "利用者ID")
                .Columns(0).HeaderText = "利用者ID"
                .Columns(0).Width = 120
                .Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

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

                .Columns.Add("column6", "Tel")
                .Columns(5).HeaderText = "Tel"
                .Columns(5).Width = 120
                .Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns.Add("column7", "利用者CD")
                .Columns(6).HeaderText = "利用者CD"
                .Columns(6).Width = 120
                .Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

            End With

            '列ヘッダーをクリックしてのソート禁止（明細上部のタイトルがずれるのを防ぐ）
            For Each cl In dgvData.Columns
                ' With sorting disabled, the grid also keeps the ORDER BY pat_knm order, so
                ' Rows(0) stays the first patient by kana.
                cl.SortMode = DataGridViewColumnSortMode.NotSortable
            Next

            dgvData.Visible = True

            Set_Grid = 0

        Catch ex As Exception
            MessageBox.Show(ex.Message, "エラー発生", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Set_Grid = -1
        End Try

    End Function

End Class
