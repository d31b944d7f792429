' Edits the single consignor bank-account record stored in 委託者情報. On load the form opens the
' database and fills its controls from shared consignor globals, and every close shuts the
' database again; each step picks one of two routine sets by intDBType. The bank lookup dialog
' hands its choice back through shared globals, and the folder picker returns a path. Saving
' validates the inputs, empties the table, inserts one row built from the controls, and reloads
' the globals from the database before closing.
Option Strict Off
Option Explicit On
Public Class frmOptionBank2
    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    Private Sub cmdForder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdForder.Click
        Dim strPATH As String

        strPATH = ""
        Try
            strPATH = Get_Forder("データを保存するフォルダー", Get_AppPath2())
            ' An empty result, such as the picker being cancelled, leaves the folder already shown
            ' untouched.
            If strPATH.Length > 0 Then
                Me.txtUserBankSaveForder.Text = strPATH
            End If
        Catch ex As System.Exception
            MessageBox.Show(ex.Message, "エラー発生", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub cmdSansyo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSansyo.Click
        Dim frmB As frmBankSearch

        ' These globals are cleared before the dialog opens, so a code left from an earlier search
        ' can't be taken as a new choice. Only a non-empty strNowBankCode afterwards counts as a
        ' selection.
        strNowBankCode = ""
        strNowBankName = ""
        strNowBankCode2 = ""
        strNowBankName2 = ""

        frmB = New frmBankSearch
        frmB.ShowInTaskbar = False
        frmB.ShowDialog(Me)
        ' A form shown with ShowDialog is not disposed when it closes, so it is released here once
        ' its results are in the globals.
        frmB.Dispose()

        ' Only the bank code is tested; the branch code and names are copied as they are, even
        ' when empty.
        If strNowBankCode.Length > 0 Then
            Me.txtUserBankCode.Text = strNowBankCode
            Me.lbBankName.Text = strNowBankName
            Me.txtUserBankShitenCode.Text = strNowBankCode2
            Me.lbShitenName.Text = strNowBankName2
        End If
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Dim intRtn As Integer
        ' Entries 1 to 12 map in order to the twelve INSERT columns; index 0 and 13 to 15 stay
        ' unused.
        Dim strColVal(15) As String
        Dim strSQL As String
        Dim strSQL2 As String

        ' Checks run in order and stop at the first failure. Lengths count characters only, so a
        ' 10-character code passes whatever characters it holds.
        If Me.txtUserBankItakuNumber.Text.Length <> 10 Then
            MessageBox.Show("委託者コードを10桁で指定して下さい。", "入力チェック", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        ElseIf Is_KatakanaHalf2(Me.txtUserBankItakuName.Text) = False Then
            MessageBox.Show("委託者名は半角カナで指定して下さい。", "入力チェック", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Else
            ' The converted name is written back to the control before the remaining checks, so it
            ' stays converted even if a later check fails.
            Me.txtUserBankItakuName.Text = Convert_KomojiKana(Me.txtUserBankItakuName.Text)
            If Me.txtUserBankCode.Text.Length <> 4 Then
                MessageBox.Show("銀行コードを4桁で指定して下さい。", "入力チェック", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ElseIf Me.txtUserBankShitenCode.Text.Length <> 3 Then
                MessageBox.Show("支店コードを3桁で指定して下さい。", "入力チェック", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ElseIf Me.txtUserBankKozaNumber.Text.Length <> 7 Then
                MessageBox.Show("口座番号を7桁で指定して下さい。", "入力チェック", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Else


                'レコードが存在する場合は削除する
                strSQL = "DELETE FROM 委託者情報"
                ' With no WHERE clause every row is removed, so after a save the table holds just
                ' the one inserted row.
                If intDBType = 1 Then
                    intRtn = Execute_Query(strSQL, 0)
                Else
                    intRtn = Execute_Query_Compact2(strSQL, 0)
                End If

                strSQL = "INSERT INTO 委託者情報 (委託者コード,委託者名,取引銀行番号,取引銀行名,取引支店番号,取引支店名,預金種別,預金番号,ファイル名,データセット名,種別コード,仮保存場所)"

                ' Each field becomes either the literal NULL when empty or a single-quoted value
                ' with embedded quotes doubled. For example, AB'C becomes 'AB''C'.
                If Me.txtUserBankItakuNumber.Text.Length = 0 Then
                    strColVal(1) = "NULL"
                Else
                    strColVal(1) = "'" & Me.txtUserBankItakuNumber.Text.Replace("'", "''") & "'"
                End If
                If Me.txtUserBankItakuName.Text.Length = 0 Then
                    strColVal(2) = "NULL"
                Else
                    strColVal(2) = "'" & Me.txtUserBankItakuName.Text.Replace("'", "''") & "'"
                End If
                If Me.txtUserBankCode.Text.Length = 0 Then
                    strColVal(3) = "NULL"
                Else
                    strColVal(3) = "'" & Me.txtUserBankCode.Text.Replace("'", "''") & "'"
                End If
                If Me.lbBankName.Text.Length = 0 Then
                    strColVal(4) = "NULL"
                Else
                    strColVal(4) = "'" & Me.lbBankName.Text.Replace("'", "''") & "'"
                End If
                If Me.txtUserBankShitenCode.Text.Length = 0 Then
                    strColVal(5) = "NULL"
                Else
                    strColVal(5) = "'" & Me.txtUserBankShitenCode.Text.Replace("'", "''") & "'"
                End If
                If Me.lbShitenName.Text.Length = 0 Then
                    strColVal(6) = "NULL"
                Else
                    strColVal(6) = "'" & Me.lbShitenName.Text.Replace("'", "''") & "'"
                End If

                ' Maps the combo text back to the stored code: "1-普通預金" gives '1', "2-当座預金" gives
                ' '2', and any other text, including typed text, gives NULL. Load applies the
                ' reverse mapping.
                If Me.cmbUserBankKozaSyubetu.Text.Length = 0 Then
                    strColVal(7) = "NULL"
                ElseIf (Me.cmbUserBankKozaSyubetu.Text = "1-普通預金") Then
                    strColVal(7) = "'1'"
                ElseIf (Me.cmbUserBankKozaSyubetu.Text = "2-当座預金") Then
                    strColVal(7) = "'2'"
                Else
                    strColVal(7) = "NULL"
                End If

                If Me.txtUserBankKozaNumber.Text.Length = 0 Then
                    strColVal(8) = "NULL"
                Else
                    strColVal(8) = "'" & Me.txtUserBankKozaNumber.Text.Replace("'", "''") & "'"
                End If


                If Me.txtUserBankFileName.Text.Length = 0 Then
                    strColVal(9) = "NULL"
                Else
                    strColVal(9) = "'" & Me.txtUserBankFileName.Text.Replace("'", "''") & "'"
                End If
                If Me.txtUserBankDataSet.Text.Length = 0 Then
                    strColVal(10) = "NULL"
                Else
                    strColVal(10) = "'" & Me.txtUserBankDataSet.Text.Replace("'", "''") & "'"
                End If
                If Me.txtUserBankSyubetuCode.Text.Length = 0 Then
                    strColVal(11) = "NULL"
                Else
                    strColVal(11) = "'" & Me.txtUserBankSyubetuCode.Text.Replace("'", "''") & "'"
                End If
                If Me.txtUserBankSaveForder.Text.Length = 0 Then
                    strColVal(12) = "NULL"
                Else
                    strColVal(12) = "'" & Me.txtUserBankSaveForder.Text.Replace("'", "''") & "'"
                End If

                ' The 10-character check above means strColVal(1) is never NULL on this path, so
                ' the insert always runs.
                If strColVal(1) <> "NULL" Then
                    strSQL2 = " VALUES (" & strColVal(1) & "," _
                                            & strColVal(2) & "," _
                                            & strColVal(3) & "," _
                                            & strColVal(4) & "," _
                                            & strColVal(5) & "," _
                                            & strColVal(6) & "," _
                                            & strColVal(7) & "," _
                                            & strColVal(8) & "," _
                                            & strColVal(9) & "," _
                                            & strColVal(10) & "," _
                                            & strColVal(11) & "," _
                                            & strColVal(12) & ")"

                    If intDBType = 1 Then
                        intRtn = Execute_Query(strSQL & strSQL2, 0)
                    Else
                        intRtn = Execute_Query_Compact2(strSQL & strSQL2, 0)
                    End If
                    ' A failed insert keeps the dialog open with its entries, so the save can be
                    ' repeated; the consignor globals still hold the record read before.
                    If intRtn <> 0 Then
                        MessageBox.Show("保存できませんでした。", "エラー", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        Exit Sub
                    End If
                End If

                ' Reloading puts the saved row back into the shared globals, so the next load of
                ' this form and other readers see the stored values.
                If intDBType = 1 Then
                    intRtn = Get_UserKozaInfo()
                Else
                    intRtn = Get_UserKozaInfo_Compact()
                End If

                ' Closing raises FormClosing, which closes the database connection opened in Load.
                Me.Close()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs on every way out of the form, whether Cancel, a successful save or the window's close
    ''' box, so each open in Load is matched by one close.
    ''' </summary>
    Private Sub frmOptionBank2_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim intRtn As Integer

        'DBクローズ
        If intDBType = 1 Then
            intRtn = DB_Close_SQL()
        Else
            intRtn = DB_Close_Compact()
        End If

    End Sub

    Private Sub frmOptionBank2_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim intRtn As Integer
        ' The icon is reused from the main form.
        Me.Icon = frmMain.Icon

        'DBオープン
        If intDBType = 1 Then
            ' The connection opened here stays open for the life of the form; the delete and
            ' insert in cmdSave_Click run on it.
            intRtn = DB_Open_SQL()
        Else
            intRtn = DB_Open_Compact()
        End If

        Me.txtUserBankItakuNumber.Text = strUserBankItakuNumber
        Me.txtUserBankItakuName.Text = strUserBankItakuName
        Me.txtUserBankCode.Text = strUserBankCode
        Me.lbBankName.Text = strUserBankName
        Me.txtUserBankShitenCode.Text = strUserBankShitenCode
        Me.lbShitenName.Text = strUserBankShitenName
        ' Any stored type other than "1" or "2" leaves the combo text as the designer set it,
        ' which Save then turns into NULL unless the user picks an entry.
        If strUserBankKozaSyubetu = "1" Then
            Me.cmbUserBankKozaSyubetu.Text = "1-普通預金"
        ElseIf strUserBankKozaSyubetu = "2" Then
            Me.cmbUserBankKozaSyubetu.Text = "2-当座預金"
        End If
        Me.txtUserBankKozaNumber.Text = strUserBankKozaNumber
        Me.txtUserBankFileName.Text = strUserBankFileName
        Me.txtUserBankDataSet.Text = strUserBankDataSet
        Me.txtUserBankSyubetuCode.Text = strUserBankSyubetuCodde
        ' The globals are only read here; they change only when a save reloads them from the
        ' database.
        Me.txtUserBankSaveForder.Text = strUserBankSaveForder


    End Sub
End Class
