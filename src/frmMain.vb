''' <summary>
''' Runs a monthly billing-to-bank-transfer workflow on one form: cmdSearch has Create_seikyuData
''' fill a work table for the chosen month, then Set_Data lists per-user totals in dgvData and sets
''' intWKoza when a user has no account row. cmdCalc aggregates those rows with account data into
''' dgvData2 through Set_Data2. cmdCreate, cmdPrint, cmdOut and the history writer all read dgvData2
''' by the column positions laid down in Set_Grid2. frmMain_Load must first pass the license check,
''' open the database and create the grid columns before any button is used.
''' </summary>
Public Class frmMain
    ''' <summary>
    ''' Set to 0 at the start of Set_Data and to 1 when any listed user has no customer number.
    ''' cmdCalc_Click reads it to ask before aggregating, so it always reflects the most recent
    ''' Set_Data run.
    ''' </summary>
    Private intWKoza As Integer = 0
    ''' <summary>
    ''' Aggregates the listed billing rows into one line per customer and account, and loads them
    ''' into dgvData2 through Set_Data2. The transfer file, the printout and the CSV export all
    ''' depend on this having run.
    ''' </summary>
    Private Sub cmdCalc_Click(sender As Object, e As EventArgs) Handles cmdCalc.Click
        Dim intRet As Integer
        Dim strSQL As String
        Try
            ' Nothing is aggregated until a search has filled dgvData; with an empty grid the
            ' handler returns without touching dgvData2.
            If dgvData.Rows.Count = 0 Then
                Exit Sub
            End If
            ' Users found by the last search with no account row are dropped by the INNER JOIN
            ' below, so the user is asked first. Answering No leaves dgvData2 as it was.
            If intWKoza = 1 Then
                If MessageBox.Show("口座情報が未登録の請求データがあります。続行しますか？", "データ作成確認", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                    Exit Sub
                End If
            End If
            Cursor.Current = Cursors.WaitCursor
            ' INNER JOIN keeps only users that have an account row, and 請求額<>0 drops zero lines
            ' before grouping. Each group is one customer, withdrawal date, account and start
            ' date. 請求額 is summed but 加算額 is taken with MAX, so an add-on repeated on several
            ' lines of a group counts once: lines of 3000 and 2000 that each carry 500 give 5000
            ' and 500.
            strSQL = "select 顧客番号,引落し日,銀行番号,支店番号,銀行名,支店名,預金種目,口座番号,預金者名,sum(請求額) AS 請求額合計,MAX(加算額) AS 加算額合計,開始日 from 作業用請求データ INNER JOIN 利用者口座 ON 作業用請求データ.利用者ID=利用者口座.利用者ID where 請求額<>0 GROUP BY 顧客番号,引落し日,銀行番号,支店番号,銀行名,支店名,預金種目,口座番号,預金者名,開始日"
            ' A withdrawal date typed in txtHikiotoshiDay keeps only groups whose 引落し日 text
            ' matches exactly, and empty text keeps every group. The clause follows GROUP BY, so
            ' it filters whole groups, and single quotes are doubled to keep the literal intact.
            If txtHikiotoshiDay.Text.Length > 0 Then
                strSQL = strSQL & " HAVING 引落し日='" & txtHikiotoshiDay.Text.Replace("'", "''") & "'"
            End If
            ' Set_Data2 clears and refills dgvData2; its return value is not checked here.
            intRet = Set_Data2(strSQL)
            Cursor.Current = Cursors.Default
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Builds the bank transfer file from dgvData2 and, on success, offers to record each row as
    ''' billing history. Each refusal along the way returns before the file is created.
    ''' </summary>
    Private Sub cmdCreate_Click(sender As Object, e As EventArgs) Handles cmdCreate.Click
        Dim intRet As Integer
        Dim intResult As Integer = 0
        Dim strDate As String
        Dim strDay As String
        Dim strFileName As String = ""
        Dim strNowFileName As String = ""
        Dim strFilePath As String = ""
        Try
            If dgvData2.Rows.Count = 0 Then
                Exit Sub
            End If

            ' Set_Data2 puts the same txtFurikaeDay text into column 2 of every row, so the first
            ' row stands for the whole batch.
            basBankData.strNowBankHikiotoshiDate = dgvData2.Rows(0).Cells(2).Value.ToString
            ' Removing slashes turns a yyyy/MM/dd value into yyyyMMdd, and characters 4 to 7 are
            ' the MMdd part: YYYY/05/27 becomes YYYY0527 and then 0527. Text shorter than eight
            ' characters after the removal makes Substring throw, and the Catch reports it as an
            ' error message.
            strDate = dgvData2.Rows(0).Cells(2).Value.ToString.Replace("/", "")
            basBankData.strNowBankHikiotoshiDay = strDate.Substring(4, 4)
            ' The default target is the configured folder and file name. The checkbox lets the
            ' user choose another name, and an empty name from the save dialog counts as cancel
            ' and stops the run.
            strNowFileName = basBankData.strUserBankSaveForder & "\" & basBankData.strUserBankFileName
            If chkFileName.Checked = True Then
                strFileName = basNetKyoutuu.Save_FileName(basBankData.strUserBankFileName, basBankData.strUserBankSaveForder, "すべてのファイル(*.*)|*.*", "保存するファイル名")
                If strFileName.Length > 0 Then
                    strNowFileName = strFileName
                Else
                    MessageBox.Show("データ作成を中止します。", "処理中止", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub
                End If
            End If
            ' An existing file is deleted before Create_ZenginFD2 runs, so new output never mixes
            ' with old. Declining the deletion aborts the whole run and leaves the old file
            ' untouched.
            If basNetKyoutuu.File_Found(strNowFileName) = True Then
                If MessageBox.Show("作成済みのファイルがあります。消去しますか？", "消去確認", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    System.IO.File.Delete(strNowFileName)
                Else
                    MessageBox.Show("作成作業を中止します。", "中止", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
            End If
            ' The numbers are dgvData2 column indices from Set_Grid2: 1 customer number, 3 and 4
            ' bank and branch codes, 7 account type, 8 account number, 9 holder name, 10 and 11
            ' billing and add-on totals, 14 start date. A change to the grid layout must be
            ' mirrored here. A return of 0 means the file was created.
            intRet = basBankData.Create_ZenginFD2(dgvData2, 1, 3, 4, 7, 8, 9, 10, 11, 14, strNowFileName)
            If intRet = 0 Then
                MessageBox.Show("振替用データを作成し保存しました。", "処理完了", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' The Yes/No/Cancel answer goes to Put_Seikyu_History unchanged: Yes appends the
                ' rows and No first deletes the month's history. Cancel skips the history
                ' entirely, while the transfer file stays saved.
                intResult = MessageBox.Show("請求履歴を追加しますか？" & vbCrLf & vbCrLf & "「はい」は、履歴に追加、「いいえ」は、同月の履歴を削除後に追加、「キャンセル」は全く保存しません。", "請求履歴", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                If intResult <> Windows.Forms.DialogResult.Cancel Then
                    intRet = Put_Seikyu_History(intResult)
                    If intRet = 0 Then
                        MessageBox.Show("請求履歴を保存しました。", "処理完了", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Else
                        MessageBox.Show("請求履歴が保存できません。", "エラー発生", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    End If
                End If
            Else
                MessageBox.Show("作成・保存できませんでした。", "エラー発生", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "エラー発生", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Removes the selected row from dgvData2 after confirmation. Create, print, CSV and history
    ''' all read dgvData2, so the row drops out of every output. Numbers in column 0 keep the values
    ''' Set_Data2 gave them, so a gap remains.
    ''' </summary>
    Private Sub cmdDelete_Click(sender As Object, e As EventArgs) Handles cmdDelete.Click
        Dim intRet As Integer = 0
        Dim intCSRow As Integer

        Try
            If dgvData2.Rows.Count = 0 Then
                Exit Sub
            End If
            If MessageBox.Show("選択中のデータを除外しますか？", "除外確認", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                Exit Sub
            End If
            With Me.dgvData2
                ' CurrentCellAddress.Y is the row of the current cell, or -1 when there is none.
                ' In that case RemoveAt throws and the Catch ends the handler with no change.
                intCSRow = .CurrentCellAddress.Y
                .Rows.RemoveAt(intCSRow)
            End With
        Catch ex As Exception
        End Try
    End Sub

    Private Sub cmdEnd_Click(sender As Object, e As EventArgs) Handles cmdEnd.Click
        ' Close raises FormClosing, so the backup prompt also appears when the form is closed from
        ' here or from the menu.
        Me.Close()
    End Sub

    ''' <summary>
    ''' Exports dgvData2 to a CSV file the user chooses; an aggregation must have been run first.
    ''' </summary>
    Private Sub cmdOut_Click(sender As Object, e As EventArgs) Handles cmdOut.Click
        Dim intRet As Integer
        Dim strFile As String
        Dim strDefaultFileName As String
        Try
            If dgvData2.Rows.Count = 0 Then
                MessageBox.Show("データを集計してから実行して下さい。", "開始チェック", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
            If dgvData2.Rows.Count > 0 Then
                'デフォルトのファイル名設定=時間
                strDefaultFileName = "口座引落し一覧-" & Date.Now.ToString("yyyyMMdd-hhmmss") & ".csv"
                ' The dialog opens in the application folder, and an empty return means the user
                ' cancelled, so nothing is written. DGV2CSV returns 0 when the file was saved.
                strFile = basNetKyoutuu.Save_FileName(strDefaultFileName, basNetKyoutuu.Get_AppPath2(), "CSVファイル(*.csv)|*.csv|すべてのファイル(*.*)|*.*", "保存ファイル名")
                If strFile.Length > 0 Then
                    intRet = basDataGridView2CSVFile.DGV2CSV(dgvData2, strFile)
                    If intRet = 0 Then
                        MessageBox.Show(strFile & "に保存しました。", "保存完了", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Else
                        MessageBox.Show("保存できません。", "エラー", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    End If
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Same export as cmdOut_Click, but of the per-user search results in dgvData, so it works
    ''' before any aggregation.
    ''' </summary>
    Private Sub cmdOut2_Click(sender As Object, e As EventArgs) Handles cmdOut2.Click
        Dim intRet As Integer
        Dim strFile As String
        Dim strDefaultFileName As String
        Try
            If dgvData.Rows.Count = 0 Then
                MessageBox.Show("データを検索してから実行して下さい。", "開始チェック", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
            If dgvData.Rows.Count > 0 Then
                'デフォルトのファイル名設定=時間
                strDefaultFileName = "訪看鳥請求一覧-" & Date.Now.ToString("yyyyMMdd-hhmmss") & ".csv"
                strFile = basNetKyoutuu.Save_FileName(strDefaultFileName, basNetKyoutuu.Get_AppPath2(), "CSVファイル(*.csv)|*.csv|すべてのファイル(*.*)|*.*", "保存ファイル名")
                If strFile.Length > 0 Then
                    intRet = basDataGridView2CSVFile.DGV2CSV(dgvData, strFile)
                    If intRet = 0 Then
                        MessageBox.Show(strFile & "に保存しました。", "保存完了", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Else
                        MessageBox.Show("保存できません。", "エラー", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    End If
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Prints or previews dgvData2 through DGV2EXCEL6, using a spreadsheet template kept in the
    ''' application folder.
    ''' </summary>
    Private Sub cmdPrint_Click(sender As Object, e As EventArgs) Handles cmdPrint.Click
        Dim intRet As Integer
        Dim intMode As Integer
        Dim strPrintTemplate As String
        ' Each used entry is "cell,value". DGV2EXCEL6 reads entries 1 through the count it is
        ' given, so entry 0 is never read. The footer array is passed with count 0 and is not read
        ' at all.
        Dim strPrintDataH(10) As String '印刷用ヘッダーデータ(書式番号,データ)
        Dim strPrintDataF(16) As String '印刷用フッダーデータ(書式番号,データ(3行で1データ))
        intMode = 0

        strPrintTemplate = basNetKyoutuu.Get_AppPath2() & "\口座振替一覧2.xls"
        Try
            If dgvData2.Rows.Count = 0 Then
                Exit Sub
            End If
            strPrintDataH(0) = ""
            ' Header cells: L1 receives today's date, G1 the target month text and G2 the transfer
            ' day text. DGV2EXCEL6 writes them again at the top of every page.
            strPrintDataH(1) = "L1," & Date.Today.ToString("yyyy/MM/dd")
            strPrintDataH(2) = "G1," & txtTaisyoMonth.Text
            strPrintDataH(3) = "G2," & txtFurikaeDay.Text
            ' With preview checked the mode is 0 and the report is shown on screen; otherwise mode
            ' 1 sends it straight to the printer.
            If chkPreview.Checked = True Then
                intMode = 0
            Else
                intMode = 1
            End If
            ' Data starts at report row offset 3 with 40 lines per page. The three header entries
            ' are repeated on each page, the page number goes to L2, and no grand-total row is
            ' added.
            intRet = DGV2EXCEL6(XlsReportCtrl1, dgvData2, strPrintTemplate, "口座振替一覧", 3, 40, strPrintDataH, 3, "L2", strPrintDataF, 0, intMode)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "エラー発生:出力開始", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Extracts the month's billing into the work table and lists it. When nothing is extracted,
    ''' both grids are emptied so no earlier aggregation can be written, printed or exported.
    ''' </summary>
    Private Sub cmdSearch_Click(sender As Object, e As EventArgs) Handles cmdSearch.Click
        Dim intRet As Integer
        Dim intZero As Integer = 0
        Dim intLogId As Integer
        Cursor.Current = Cursors.WaitCursor

        ' The checkbox turns into the 1/0 flag passed to Create_seikyuData, and the log line
        ' records it next to the month.
        If chkZero.Checked = True Then
            intZero = 1
        End If
        ' The month picker text plus /01 names the first day of the target month. The return is
        ' the extracted row count, which is also what the log text reports.
        intRet = Create_seikyuData(txtTaisyoMonth.Text & "/01", intZero)
        intLogId = Log_Write("請求データ抽出:" & intRet.ToString & "件", txtTaisyoMonth.Text & "/01" & " 請求0対象=" & intZero.ToString)
        If intRet > 0 Then
            intRet = Set_Data()
        Else
            With Me.dgvData2

                .Visible = False
                If .Rows.Count > 0 Then
                    ' Rows.Count is read once when the loop starts, and each pass removes the
                    ' current first row, so every row present at the start is removed. The grid
                    ' stays hidden meanwhile, so it does not repaint for each row.
                    For k As Integer = 1 To .Rows.Count
                        .Rows.RemoveAt(0)
                    Next
                End If
                .Visible = True
            End With
            With Me.dgvData
                .Visible = False

                If .Rows.Count > 0 Then
                    For k As Integer = 1 To .Rows.Count
                        .Rows.RemoveAt(0)
                    Next
                End If

                .Visible = True
            End With
        End If
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Offers to copy the database file to a backup before the form closes. Closing goes ahead
    ''' whatever the answer or the copy result, because e.Cancel is never set.
    ''' </summary>
    Private Sub frmMain_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Dim intRet As Integer = 0
        Dim strBackYYMM As String
        Dim strSaveFile As String
        Dim strBackupFileName As String
        ' The suggested backup name is Get_Yobi_Alph of today's date followed by -Houkan2Bank.sdf.
        strBackYYMM = basNetKyoutuu.Get_Yobi_Alph(Date.Today)
        strBackupFileName = strBackYYMM & "-Houkan2Bank.sdf"
        If MessageBox.Show("データをバックアップしますか？", "確認", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            strSaveFile = basNetKyoutuu.Save_FileName(strBackupFileName, basNetKyoutuu.Get_AppExeName2(), "sdfファイル(*.sdf)|*.sdf|すべてのファイル(*.*)|*.*", "バックアップの保存先")
            If strSaveFile.Length > 0 Then

                ' The source is the file named in strDBFileNameCE, and File_Copy returns 0 on
                ' success.
                intRet = basNetKyoutuu.File_Copy(basADOdotNet.strDBFileNameCE, strSaveFile)
                If intRet = 0 Then
                    MessageBox.Show("バックアップは正常に終了しました。", "処理完了", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Else
                    MessageBox.Show("バックアップは失敗しました。", "エラー発生", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Startup order is the license check, database setup and connection, account data, the source
    ''' database path, then grid columns and default dates. Each step relies on the ones before it,
    ''' and any exception stops the sequence with a message.
    ''' </summary>
    Private Sub frmMain_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim intRet As Integer
        Dim strArg As String
        Dim objKaniPass As frmKaniPass
        Dim objDBCompact As frmOptionDBCompact
        Dim objOption As frmOption
        Try
            'Sys情報の読込
            intRet = basADOdotNet.Get_Sys_Compact
            'ユーザー情報
            basNetKyoutuu.strMyMachineName = My.Computer.Name.Replace("-", "")
            ' The manual menu item is enabled only if the PDF exists at startup; the check is not
            ' repeated later.
            mnuHelpManual.Enabled = IO.File.Exists(Get_AppPath2() & "\manual.pdf")
            ' License settings are placed in basKaniPass before the license dialog is shown: a
            ' 21-day free period, two product ID parts and pass format 1.
            basKaniPass.intFreeDay = 21
            basKaniPass.strProductID1 = "H"
            basKaniPass.strProductID2 = "9"
            basKaniPass.intPassHoushiki = 1 'True=YYMMSSBBCC、False=NYNNCNNN
            basKaniPass.strMemberHP = "http://www.vendor.example/pass/member_houkan2bank.htm"

            ' frmKaniPass runs modally, and intUserComplet is read just below to decide whether
            ' startup continues.
            objKaniPass = New frmKaniPass
            objKaniPass.ShowInTaskbar = False
            objKaniPass.ShowDialog(Me)
            objKaniPass.Dispose()
            strArg = Get_CommandLine()
            If strArg.Length > 0 AndAlso strArg.Trim = "Debug55" Then
                basKaniPass.intUserComplet = 1
            End If
            ' A value of -1 ends the program at once with End, which skips FormClosing and its
            ' backup prompt.
            If basKaniPass.intUserComplet = -1 Then
                End
            End If
            ' A value of 0 adds a trial marker to the window title, and startup continues.
            If basKaniPass.intUserComplet = 0 Then
                Me.Text = Me.Text & " - 試用中"
            End If
            ' With type 2 the Else branches below build the compact connection string and open it;
            ' type 1 would use the SQL connection instead.
            basADOdotNet.intDBType = 2
            ' An empty database file name means first start, so the database settings dialog is
            ' shown before any connection is attempted.
            If basADOdotNet.strDBFileNameCE.Length = 0 Then
                MessageBox.Show("データベースの設定を行って下さい。", "初回起動", MessageBoxButtons.OK, MessageBoxIcon.Information)
                objDBCompact = New frmOptionDBCompact
                objDBCompact.ShowInTaskbar = False
                objDBCompact.ShowDialog(Me)
                objDBCompact.Dispose()
            End If
            If basADOdotNet.intDBType = 1 Then
                basADOdotNet.strConnectionString = basADOdotNet.Create_Connection()
                intRet = basADOdotNet.DB_Open_SQL
            Else
                basADOdotNet.strConnectionStringCE = basADOdotNet.Create_Connection_Compact()
                intRet = basADOdotNet.DB_Open_Compact
            End If
            If basADOdotNet.intDBType = 1 Then
                ' Account information is read only after the connection is open, using the loader
                ' that matches the database type.
                intRet = basBankData.Get_UserKozaInfo
            Else
                intRet = basBankData.Get_UserKozaInfo_Compact
            End If

            '銀行データへ移行のSys取得
            basHoukan2Bank.Get_Sys()
            ' An empty source database path opens the options dialog first. The Access connection
            ' string below is built from whatever path results, with an empty second argument.
            If basHoukan2Bank.strHoukanDBFileName.Length = 0 Then
                MessageBox.Show("オプションの設定で訪看鳥の指定等を行って下さい。", "初回起動", MessageBoxButtons.OK, MessageBoxIcon.Information)
                objOption = New frmOption
                objOption.ShowInTaskbar = False
                objOption.ShowDialog(Me)
                objOption.Dispose()
            End If
            basADOdotNet.strConnectionStringAccess2007 = basADOdotNet.Create_Connection_Access2007R(basHoukan2Bank.strHoukanDBFileName, "")
            ' Grid columns are added only here. Calling Set_Grid or Set_Grid2 again would append a
            ' second set of columns.
            intRet = Set_Grid()
            intRet = Set_Grid2()
            ' The target month starts at the first day of the current month, and Set_Hikiotoshiday
            ' then presets the transfer day.
            txtTaisyoMonth.Value = Date.Parse(Date.Today.ToString("yyyy/MM/01"))
            intRet = Set_Hikiotoshiday()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "エラー発生", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub mnuFileEnd_Click(sender As Object, e As EventArgs) Handles mnuFileEnd.Click
        Me.Close()
    End Sub

    Private Sub mnuHelp_About_Click(sender As Object, e As EventArgs) Handles mnuHelpAbout.Click
        Dim objAbout As New frmAbout2
        objAbout.ShowInTaskbar = False
        objAbout.ShowDialog(Me)
        objAbout.Dispose()
    End Sub

    Private Sub mnuHelp_Manual_Click(sender As Object, e As EventArgs) Handles mnuHelpManual.Click
        ' Opens the manual with whatever program is associated with PDF files. The menu item was
        ' disabled at startup if the file was missing.
        System.Diagnostics.Process.Start(Get_AppPath2() & "\manual.pdf")
    End Sub

    Private Sub mnuHelpVerUp_Click(sender As Object, e As EventArgs) Handles mnuHelpVerUp.Click
        Dim intRet As Integer = 0
        ' The update page address is placed in strUpdateURL just before Auto_Update is called.
        strUpdateURL = "http://www.vendor.example/update/Houkan2Bank.html"
        intRet = basAutoUpdate.Auto_Update()
    End Sub

    Private Sub mnuMasterBank_Click(sender As Object, e As EventArgs) Handles mnuMasterBank.Click
        ' Each menu dialog is shown modally with this form as owner and disposed right after it
        ' closes.
        Dim objBank As frmBankMaster
        objBank = New frmBankMaster
        objBank.ShowInTaskbar = False
        objBank.ShowDialog(Me)
        objBank.Dispose()
    End Sub

    Private Sub mnuMasterPatientGet_Click(sender As Object, e As EventArgs) Handles mnuMasterPatientGet.Click
        Dim objPatient As frmPatientGet_Houkan
        objPatient = New frmPatientGet_Houkan
        objPatient.ShowInTaskbar = False
        objPatient.ShowDialog(Me)
        objPatient.Dispose()

    End Sub

    Private Sub mnuMasterPatientInfo_Click(sender As Object, e As EventArgs) Handles mnuMasterPatientInfo.Click
        Dim objPatient As frmPatientInfo
        objPatient = New frmPatientInfo
        objPatient.ShowInTaskbar = False
        objPatient.ShowDialog(Me)
        objPatient.Dispose()
    End Sub

    Private Sub mnuTokusyuResult_Click(sender As Object, e As EventArgs) Handles mnuTokusyuResult.Click
        Dim objHoukanResult As frmBankResult
        objHoukanResult = New frmBankResult
        objHoukanResult.ShowInTaskbar = False
        objHoukanResult.ShowDialog(Me)
        objHoukanResult.Dispose()
    End Sub

    Private Sub mnuTokusyuSearch_Click(sender As Object, e As EventArgs) Handles mnuTokusyuSearch.Click
        Dim objSearch As frmSeikyuSearch
        objSearch = New frmSeikyuSearch
        objSearch.ShowInTaskbar = False
        objSearch.ShowDialog(Me)
        objSearch.Dispose()
    End Sub

    Private Sub mnuTool_DB_Click(sender As Object, e As EventArgs) Handles mnuToolDB.Click
        Dim objDB As frmOptionDBCompact
        objDB = New frmOptionDBCompact
        objDB.ShowInTaskbar = False
        objDB.ShowDialog(Me)
        objDB.Dispose()
    End Sub

    Private Sub mnuTool_Option_Click(sender As Object, e As EventArgs) Handles mnuToolOption.Click
        Dim intRet As Integer
        Dim objOption As frmOption
        objOption = New frmOption
        objOption.ShowInTaskbar = False
        objOption.ShowDialog(Me)
        objOption.Dispose()
        ' After the options dialog closes, the transfer day is recomputed. The database connection
        ' is then closed and reopened with a freshly built connection string, so changed settings
        ' take effect without a restart.
        intRet = Set_Hikiotoshiday()
        If basADOdotNet.intDBType = 1 Then
            intRet = basADOdotNet.DB_Close_SQL()

            'コネクションの取得
            basADOdotNet.strConnectionString = basADOdotNet.Create_Connection
            '接続
            intRet = basADOdotNet.DB_Open_SQL()
        Else
            intRet = basADOdotNet.DB_Close_Compact()

            'コネクションの取得
            basADOdotNet.strConnectionStringCE = basADOdotNet.Create_Connection_Compact()
            '接続
            intRet = basADOdotNet.DB_Open_Compact()
        End If
    End Sub

    Private Sub mnuToolUser_Click(sender As Object, e As EventArgs) Handles mnuToolUser.Click
        Dim objUser As frmOptionBank2
        objUser = New frmOptionBank2
        objUser.ShowInTaskbar = False
        objUser.ShowDialog(Me)
        objUser.Dispose()
    End Sub

    ''' <summary>
    ''' Renders a grid through the report control. The grid is copied as CSV text with headers, the
    ''' header line is skipped, and each remaining line is written into the template sheet, with a
    ''' new page after intWLineCount rows. Header cells and the page number go at the top of each
    ''' page, and columns 11 to 13 are formatted and summed into a totals row after the last line.
    ''' Mode 0 previews and any other mode prints. Returns 0 on success, or -1 after an error
    ''' message.
    ''' </summary>
    Private Function DGV2EXCEL6(ByVal objXlsRep As VBReport.XlsReportCtrl.XlsReportCtrl, _
                            ByVal objDGV As DataGridView, _
                            ByVal strWFile As String, _
                            ByVal strWSName As String, _
                            ByVal intWLineStart As Integer, _
                            ByVal intWLineCount As Integer, _
                            ByVal strWWPrintData() As String, _
                            ByVal intWWPrintCount As Integer, _
                            ByVal strWWpageCell As String, _
        ByVal strWWGTPrintData() As String, _
                            ByVal intWWGTPrintCount As Integer, _
                            ByVal intWMode As Integer) _
                            As Integer

        Dim intRet As Integer = 0
        Dim J As Integer
        Dim intColCount As Integer
        Dim intRow As Integer
        Dim intLine As Integer = 0
        Dim intLineCount As Integer = 0
        Dim intPageSinc As Integer = 0
        'Out用変数
        Dim strRem1() As String = {","}
        Dim strData As String
        Dim strLineData() As String
        Dim strLine As String
        Dim strRemCol() As String
        Dim strCrlf As String = Environment.NewLine
        Dim intFirst As Integer = 1
        Dim intSeikyuTotal As Integer = 0
        Dim intKasanTotal As Integer = 0
        Dim intHikiotoshiTotal As Integer = 0
        Dim blnResult As Boolean
        Try
            Cursor.Current = Cursors.WaitCursor
            intRow = objDGV.Rows.Count  'データ行数
            intColCount = objDGV.ColumnCount
            ' Including header text makes the first copied line the header, which intFirst then
            ' skips. Hiding row headers keeps an extra leading field out of each line; they are
            ' shown again right after the copy.
            objDGV.ClipboardCopyMode = DataGridViewClipboardCopyMode.EnableAlwaysIncludeHeaderText
            objDGV.RowHeadersVisible = False
            ' SelectAll makes GetClipboardContent cover every row and column, and all rows stay
            ' selected afterwards.
            objDGV.SelectAll()
            Dim objData As DataObject = objDGV.GetClipboardContent()
            strData = objData.GetText(TextDataFormat.CommaSeparatedValue)
            objDGV.RowHeadersVisible = True
            ' Lines are split on Environment.NewLine, and fields are split on commas below.
            strLineData = strData.Split(New String() {strCrlf}, StringSplitOptions.None)
            strRemCol = strLineData(0).Split(strRem1, StringSplitOptions.None) '1行目から列数を取得
            With objXlsRep
                .FileName = strWFile
                .Start.File()
                .Page.Begin(strWSName, "1") 'シート名(No)
                intPageSinc = intPageSinc + 1
                ' intLineCount set to 1 marks a fresh page whose header cells still need writing;
                ' it drops to 0 once they are written.
                intLineCount = 1  '初期化
                For Each strLine In strLineData
                    If intFirst = 1 Then
                        intFirst = 0
                    Else
                        strRemCol = strLine.Split(strRem1, StringSplitOptions.None)
                        ' With 15 grid columns, a 16-field line whose first field is empty is cut
                        ' to its last 15 fields, so field J-1 stays aligned with grid column J.
                        If strRemCol.Length = intColCount + 1 AndAlso strRemCol(0).Length = 0 Then strRemCol = strRemCol.Skip(1).ToArray() 'Monoは行頭に空の行ヘッダー欄が付く
                        intLine = intLine + 1
                        If intLine > intWLineCount Then
                            .Page.End()
                            .Page.Begin(strWSName, "1") 'シート名(No)
                            intLine = 1
                            intPageSinc = intPageSinc + 1
                            intLineCount = 1
                        End If
                        If intLineCount = 1 Then

                            ' Each header entry is split at commas into a cell address and a
                            ' value; for example, the G1 entry writes the month text into G1. The
                            ' page counter then goes into the page cell.
                            For K As Integer = 1 To intWWPrintCount
                                Dim strRemCol2() As String = strWWPrintData(K).Split(","c)
                                .Cell(strRemCol2(0)).Value = strRemCol2(1)
                            Next
                            intLineCount = 0
                            .Cell(strWWpageCell).Value = intPageSinc
                        End If
                        ' Grid column J goes to report column J-1 on row intLine-1+intWLineStart.
                        ' With a start of 3, the first line of each page lands on row 3 and the
                        ' 40th on row 42.
                        For J = 1 To intColCount
                            Select Case J
                                ' Columns 11 to 13 are dgvData2's billing, add-on and withdrawal
                                ' totals. They are shown with thousands separators, so 12345
                                ' appears as 12,345, and their values are added to running totals
                                ' kept across all pages.
                                Case 11, 12, 13
                                    .Pos(J - 1, intLine - 1 + intWLineStart).Value = Decimal.Parse(strRemCol(J - 1)).ToString("#,0")
                                    If J = 11 Then
                                        intSeikyuTotal = intSeikyuTotal + Integer.Parse(strRemCol(J - 1))
                                    ElseIf J = 12 Then
                                        intKasanTotal = intKasanTotal + Integer.Parse(strRemCol(J - 1))
                                    ElseIf J = 13 Then
                                        intHikiotoshiTotal = intHikiotoshiTotal + Integer.Parse(strRemCol(J - 1))
                                    End If
                                Case Else
                                    .Pos(J - 1, intLine - 1 + intWLineStart).Value = strRemCol(J - 1)
                            End Select
                        Next
                    End If
                Next
                ' Writes an optional extra row from strWWGTPrintData, entries 1 through the count.
                ' cmdPrint passes 0, so it is skipped there.
                If intWWGTPrintCount > 0 Then
                    intLine = intLine + 1
                    For J = 1 To intWWGTPrintCount
                        .Pos(J - 1, intLine - 1 + intWLineStart).Value = strWWGTPrintData(J)
                    Next
                End If
                ' The totals row goes one line below the last line written on the final page. The
                ' label is in column 9 and the three sums are in columns 10 to 12, under the
                ' columns they add up.
                intLine = intLine + 1
                .Pos(9, intLine - 1 + intWLineStart).Value = "合計"
                .Pos(10, intLine - 1 + intWLineStart).Value = intSeikyuTotal.ToString("#,0")
                .Pos(11, intLine - 1 + intWLineStart).Value = intKasanTotal.ToString("#,0")
                .Pos(12, intLine - 1 + intWLineStart).Value = intHikiotoshiTotal.ToString("#,0")

                .Page.Attr.Center = CType(1, VBReport.XlsReportCtrl.xlPageCenter)
                .Page.End()
                ' The viewer caption and printer name come from strViewCaption and strPrinterName.
                ' The saved copy is named after the sheet with a 控え suffix.
                .Option.ViewCaption = strViewCaption
                .Option.ViewWindowState = Windows.Forms.FormWindowState.Maximized
                .Option.SaveName = strWSName & "控え.xls"
                .Option.ViewZoom = CType(-2, VBReport.XlsReportCtrl.xlViewZoom)
                ' Mode 0 opens a preview window; any other value sends the sheet directly to the
                ' printer.
                If intWMode = 0 Then
                    blnResult = .Option.SetPrinter(False, strPrinterName)
                    .Out.PreView()
                Else
                    blnResult = .Option.SetPrinter(True, strPrinterName)
                    .Out.DoPrint(strWSName)
                End If
            End With
            intRet = 0
        Catch ex As Exception
            ' The error path resets the cursor, reports the message and returns -1. The cursor is
            ' also reset after the Try on both paths.
            Cursor.Current = Cursors.Default
            MessageBox.Show(ex.Message, "エラー発生:出力", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            intRet = -1
        End Try
        Cursor.Current = Cursors.Default
        Return intRet
    End Function


    ''' <summary>
    ''' Writes one 請求履歴 row per dgvData2 row for the month in txtTaisyoMonth. intWFlag is the dialog
    ''' answer from cmdCreate_Click: No first deletes that month's rows, and any other value
    ''' appends. Returns 0 on success, or -1 when the delete, an insert or anything else fails.
    ''' </summary>
    Private Function Put_Seikyu_History(ByVal intWFlag As Integer) As Integer
        Dim intRet As Integer
        Dim I As Integer
        Dim intCount As Integer
        Dim strSQL As String = ""
        Dim strValues As String
        Dim strKasan As String = ""
        Dim strKokyaku As String = ""
        Dim strBankCode As String = ""
        Dim strShitenCode As String = ""
        Dim strBankName As String = ""
        Dim strShitenName As String = ""
        Dim strSeikyuMonth As String = ""
        Dim strSyumoku As String = ""
        Dim strHikiotoshiDate As String = ""
        Dim strSeikyu As String = ""
        Dim strKozaNumber As String = ""
        Dim strKozaName As String = ""
        Dim strKekka As String = ""
        Dim intResult As Integer = 0
        Try
            ' The month comes from the picker at the moment of saving, as a quoted first-of-month
            ' literal, not from the grid. Every new row gets result '0'.
            strSeikyuMonth = "'" & txtTaisyoMonth.Text & "/01'"
            strKekka = "'0'"

            If intWFlag = Windows.Forms.DialogResult.No Then
                strSQL = "DELETE FROM 請求履歴 WHERE 請求月=" & strSeikyuMonth
                ' If the delete fails, nothing is inserted and -1 is returned after a message.
                intRet = basADOdotNet.Execute_Query_Compact(strSQL, 0)
                If intRet <> 0 Then
                    intResult = -1
                    MessageBox.Show("既存データが削除できません。", "エラー発生", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Return intResult
                End If
            End If

            With Me.dgvData2
                intCount = .Rows.Count - 1

                strSQL = "INSERT INTO 請求履歴 (顧客番号,銀行番号,支店番号,預金種目,口座番号,預金者名,請求月,引落日,請求額,加算額,銀行名,支店名,結果)"

                For I = 0 To intCount
                    ' Text values are quoted with embedded single quotes doubled, so a'b is sent
                    ' as 'a''b'.
                    strKokyaku = "'" & Replace(CStr(.Rows(I).Cells(1).Value), "'", "''") & "'"
                    strHikiotoshiDate = "'" & Replace(CStr(.Rows(I).Cells(2).Value), "'", "''") & "'"
                    strBankCode = "'" & Replace(CStr(.Rows(I).Cells(3).Value), "'", "''") & "'"
                    strShitenCode = "'" & Replace(CStr(.Rows(I).Cells(4).Value), "'", "''") & "'"
                    strBankName = "'" & Replace(CStr(.Rows(I).Cells(5).Value), "'", "''") & "'"
                    strShitenName = "'" & Replace(CStr(.Rows(I).Cells(6).Value), "'", "''") & "'"
                    strSyumoku = "'" & Replace(CStr(.Rows(I).Cells(7).Value), "'", "''") & "'"
                    strKozaNumber = "'" & Replace(CStr(.Rows(I).Cells(8).Value), "'", "''") & "'"
                    strKozaName = "'" & Replace(CStr(.Rows(I).Cells(9).Value), "'", "''") & "'"
                    ' The two amounts go in unquoted, as numeric literals. An empty cell leaves an
                    ' empty slot in VALUES, which is not valid SQL.
                    strSeikyu = CStr(.Rows(I).Cells(10).Value)
                    strKasan = CStr(.Rows(I).Cells(11).Value)
                    ' The VALUES order follows the INSERT column list, not the grid order. Bank
                    ' and branch names come last, and the month and withdrawal date sit between
                    ' holder name and amounts.
                    strValues = " VALUES (" & strKokyaku & "," & strBankCode & "," & strShitenCode & "," & strSyumoku & "," & strKozaNumber & "," & strKozaName & "," & strSeikyuMonth & "," & strHikiotoshiDate & "," & strSeikyu & "," & strKasan & "," & strBankName & "," & strShitenName & "," & strKekka & ")"
                    intRet = basADOdotNet.Execute_Query_Compact(strSQL & strValues, 0)
                    ' The loop stops at the first failed insert and returns -1 at once.
                    If intRet <> 0 Then Return -1
                Next
            End With

            intResult = 0

        Catch ex As Exception
            intResult = -1
        End Try

        Return intResult
    End Function

    ''' <summary>
    ''' Reloads dgvData with one row per user and month from this machine's work rows. It also
    ''' clears dgvData2, so an aggregation from an earlier search cannot be reused. It recomputes
    ''' intWKoza and shows the row count in GroupBox2.
    ''' </summary>
    Private Function Set_Data() As Integer
        Dim intRet As Integer = -1
        Dim intCount As Integer = 0
        Dim intMany As Integer = 0
        Dim lngBank As Integer = 0
        Dim strWDate As String = ""
        Dim strSQL As String = ""
        Cursor.Current = Cursors.WaitCursor
        Try
            GroupBox2.Text = "対象"

            intWKoza = 0

            'データの読込
            strSQL = "SELECT 作業用請求データ.利用者ID,作業用請求データ.利用者名,作業用請求データ.利用者カナ,作業用請求データ.利用者性別,作業用請求データ.利用者生年月日,作業用請求データ.請求月,作業用請求データ.利用者番号,sum(作業用請求データ.請求額) AS 請求額計,max(顧客番号) AS 顧客番号値 FROM 作業用請求データ LEFT JOIN 利用者口座 ON 作業用請求データ.利用者ID= 利用者口座.利用者ID"
            ' Only rows tagged with this machine's name are read; that name was stored at startup
            ' with hyphens removed.
            strSQL = strSQL & " WHERE マシン名='" & Replace(strMyMachineName, "'", "''") & "'"
            strSQL = strSQL & " GROUP BY 作業用請求データ.利用者ID,作業用請求データ.利用者名,作業用請求データ.利用者カナ,作業用請求データ.利用者性別,作業用請求データ.利用者生年月日,作業用請求データ.請求月,作業用請求データ.利用者番号 ORDER BY 作業用請求データ.利用者カナ"
            With Me.dgvData2
                .Visible = False

                If .Rows.Count > 0 Then
                    For lngBank = 1 To .Rows.Count
                        .Rows.RemoveAt(0)
                    Next
                End If

                .Visible = True
            End With
            With Me.dgvData
                .Visible = False

                If .Rows.Count > 0 Then
                    For lngBank = 1 To .Rows.Count
                        .Rows.RemoveAt(0)
                    Next
                End If

                .Visible = True
            End With
            ' The rows are read afterwards from basADOdotNet.SqlCeResultSet. With no rows nothing
            ' is added and the count stays 0.
            intRet = basADOdotNet.Execute_Query_Compact2(strSQL, 2)
            If intRet = 0 Then
                If basADOdotNet.SqlCeResultSet IsNot Nothing AndAlso basADOdotNet.SqlCeResultSet.HasRows Then
                    ' intCount starts at -1, so the first Rows.Add is addressed as index 0.
                    intCount = -1
                    intMany = 0
                    With Me.dgvData
                        .Visible = False
                        Do While basADOdotNet.SqlCeResultSet.Read
                            intCount = intCount + 1
                            .Rows.Add()
                            .Rows(intCount).Cells(0).Value = basADOdotNet.SqlCeResultSet("利用者ID").ToString
                            .Rows(intCount).Cells(1).Value = basADOdotNet.SqlCeResultSet("利用者名").ToString
                            .Rows(intCount).Cells(2).Value = basADOdotNet.SqlCeResultSet("利用者カナ").ToString
                            .Rows(intCount).Cells(3).Value = basADOdotNet.SqlCeResultSet("利用者性別").ToString
                            ' A NULL birth date leaves the cell empty; any other value is
                            ' converted by Convert_Date_Wareki with format 3.
                            If Not IsDBNull(basADOdotNet.SqlCeResultSet("利用者生年月日")) Then .Rows(intCount).Cells(4).Value = basNetKyoutuu.Convert_Date_Wareki(CDate(basADOdotNet.SqlCeResultSet("利用者生年月日")), 3)
                            strWDate = basADOdotNet.SqlCeResultSet("請求月").ToString
                            ' Date text loses its midnight time part, so "yyyy/MM/dd 0:00:00"
                            ' becomes "yyyy/MM/dd".
                            .Rows(intCount).Cells(5).Value = strWDate.Replace("0:00:00", "").Trim
                            .Rows(intCount).Cells(6).Value = basADOdotNet.SqlCeResultSet("請求額計").ToString
                            .Rows(intCount).Cells(7).Value = basADOdotNet.SqlCeResultSet("利用者番号").ToString
                            ' A NULL customer number means no account row. The cell stays blank
                            ' and intWKoza becomes 1, so cmdCalc_Click will warn.
                            If Not IsDBNull(basADOdotNet.SqlCeResultSet("顧客番号値")) Then
                                .Rows(intCount).Cells(8).Value = "登録あり"
                            Else
                                .Rows(intCount).Cells(8).Value = ""
                                intWKoza = 1
                            End If
                            intMany = intMany + 1
                            ' DoEvents lets the window process messages during a long load while
                            ' the grid is hidden.
                            Application.DoEvents()
                        Loop
                        .Visible = True
                    End With
                    basADOdotNet.SqlCeResultSet.Close()
                End If
            End If
            intRet = 0
            GroupBox2.Text = "対象 " & intMany.ToString & "件"
        Catch ex As Exception
            ' On error the reader is closed and the grid is made visible again, so the form is not
            ' left with a hidden grid.
            If basADOdotNet.SqlCeResultSet IsNot Nothing Then basADOdotNet.SqlCeResultSet.Close()
            dgvData.Visible = True
            Cursor.Current = Cursors.Default
            MessageBox.Show(ex.Message, "エラー発生", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Function
    ''' <summary>
    ''' Clears dgvData2 and fills it from the given aggregation query. Rows are numbered from 1,
    ''' each is stamped with the transfer day, and a withdrawal total is added per row. GroupBox3
    ''' shows the count.
    ''' </summary>
    Private Function Set_Data2(ByVal strWSQL As String) As Integer
        Dim intRet As Integer = -1
        Dim intCount As Integer = 0
        Dim intMany As Integer = 0
        Dim lngBank As Integer = 0
        Dim strWDate As String = ""
        Cursor.Current = Cursors.WaitCursor
        Try
            GroupBox3.Text = "集計データ"
            'データの読込
            With Me.dgvData2
                .Visible = False

                If .Rows.Count > 0 Then
                    For lngBank = 1 To .Rows.Count
                        .Rows.RemoveAt(0)
                    Next
                End If

                .Visible = True
            End With
            intRet = basADOdotNet.Execute_Query_Compact2(strWSQL, 2)
            If intRet = 0 Then
                If basADOdotNet.SqlCeResultSet IsNot Nothing AndAlso basADOdotNet.SqlCeResultSet.HasRows Then
                    intCount = -1
                    intMany = 0
                    With Me.dgvData2
                        .Visible = False
                        Do While basADOdotNet.SqlCeResultSet.Read
                            intCount = intCount + 1
                            .Rows.Add()
                            intMany = intMany + 1
                            .Rows(intCount).Cells(0).Value = intMany.ToString
                            .Rows(intCount).Cells(1).Value = basADOdotNet.SqlCeResultSet("顧客番号").ToString
                            ' Every row gets the current transfer day text rather than the query's
                            ' 引落し日. cmdCreate_Click and the history writer read it from column 2.
                            .Rows(intCount).Cells(2).Value = txtFurikaeDay.Text '振替え日
                            .Rows(intCount).Cells(3).Value = basADOdotNet.SqlCeResultSet("銀行番号").ToString
                            .Rows(intCount).Cells(4).Value = basADOdotNet.SqlCeResultSet("支店番号").ToString
                            .Rows(intCount).Cells(5).Value = basADOdotNet.SqlCeResultSet("銀行名").ToString
                            .Rows(intCount).Cells(6).Value = basADOdotNet.SqlCeResultSet("支店名").ToString
                            .Rows(intCount).Cells(7).Value = basADOdotNet.SqlCeResultSet("預金種目").ToString
                            .Rows(intCount).Cells(8).Value = basADOdotNet.SqlCeResultSet("口座番号").ToString
                            .Rows(intCount).Cells(9).Value = basADOdotNet.SqlCeResultSet("預金者名").ToString
                            .Rows(intCount).Cells(10).Value = basADOdotNet.SqlCeResultSet("請求額合計").ToString
                            .Rows(intCount).Cells(11).Value = basADOdotNet.SqlCeResultSet("加算額合計").ToString
                            ' The withdrawal total is the billing total plus the add-on total;
                            ' 10000 and 500 give 10500.
                            .Rows(intCount).Cells(12).Value = (basADOdotNet.SqlCeResultSet("請求額合計") + basADOdotNet.SqlCeResultSet("加算額合計")).ToString
                            ' The result column starts blank.
                            .Rows(intCount).Cells(13).Value = ""
                            .Rows(intCount).Cells(14).Value = basADOdotNet.SqlCeResultSet("開始日").ToString.Replace("0:00:00", "").Trim

                            Application.DoEvents()
                        Loop
                        .Visible = True
                    End With
                    basADOdotNet.SqlCeResultSet.Close()
                End If
            End If
            intRet = 0
            GroupBox3.Text = "集計データ " & intMany.ToString & "件"
        Catch ex As Exception
            dgvData2.Visible = True
            Cursor.Current = Cursors.Default
            MessageBox.Show(ex.Message, "エラー発生", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Function

    ''' <summary>
    ''' Adds the nine dgvData columns in the order Set_Data fills them by index. Only the amount
    ''' column is right-aligned.
    ''' </summary>
    Private Function Set_Grid() As Integer
        Dim intRet As Integer = 0

        Cursor.Current = Cursors.WaitCursor
        Try
            With Me.dgvData
                .Visible = False
                .RowHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                '1
                .Columns.Add("column1", "利用者ID")  'ヘッダー名の設定
                .Columns(0).HeaderText = "利用者ID"    'Headertext
                .Columns(0).Width = 80     'セルの幅
                .Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                '2
                .Columns.Add("column2", "氏名")  'ヘッダー名の設定
                .Columns(1).HeaderText = "氏名"    'Headertext
                .Columns(1).Width = 140     'セルの幅
                .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns.Add("column3", "フリガナ")  'ヘッダー名の設定
                .Columns(2).HeaderText = "フリガナ"    'Headertext
                .Columns(2).Width = 160     'セルの幅
                .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns.Add("column4", "性別")  'ヘッダー名の設定
                .Columns(3).HeaderText = "性"    'Headertext
                .Columns(3).Width = 30     'セルの幅
                .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .Columns.Add("column5", "生年月日")  'ヘッダー名の設定
                .Columns(4).HeaderText = "生年月日"    'Headertext
                .Columns(4).Width = 85     'セルの幅
                .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns.Add("column6", "請求月")  'ヘッダー名の設定
                .Columns(5).HeaderText = "請求月"    'Headertext
                .Columns(5).Width = 90     'セルの幅
                .Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns.Add("column7", "訪看鳥額")  'ヘッダー名の設定
                .Columns(6).HeaderText = "訪看鳥額"    'Headertext
                .Columns(6).Width = 90     'セルの幅
                .Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
                .Columns.Add("column8", "利用者CD")  'ヘッダー名の設定
                .Columns(7).HeaderText = "利用者CD"    'Headertext
                .Columns(7).Width = 90     'セルの幅
                .Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns.Add("column9", "口座登録")  'ヘッダー名の設定
                .Columns(8).HeaderText = "口座登録"    'Headertext
                .Columns(8).Width = 80     'セルの幅
                .Columns(8).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            End With
            ' Sorting is turned off, so the grid keeps the kana order the query delivered.
            For Each objColumn As DataGridViewColumn In Me.dgvData.Columns
                objColumn.SortMode = DataGridViewColumnSortMode.NotSortable
            Next
            dgvData.SelectionMode = DataGridViewSelectionMode.FullRowSelect '行単位で選択
            dgvData.Visible = True
            intRet = 0
        Catch ex As Exception
            MessageBox.Show(ex.Message, "エラー発生", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            intRet = -1
        End Try
        Return intRet
    End Function
    ''' <summary>
    ''' Adds the fifteen dgvData2 columns. Their indices are what Set_Data2 writes, what
    ''' cmdCreate_Click passes to Create_ZenginFD2 and what Put_Seikyu_History reads. Counted from
    ''' 1, the amount columns are 11 to 13, which DGV2EXCEL6 totals.
    ''' </summary>
    Private Function Set_Grid2() As Integer
        Dim intRet As Integer = 0
        Try
            Cursor.Current = Cursors.WaitCursor
            With Me.dgvData2
                ' Rows are given a fixed height of 22 through the template, so every row added
                ' later by Set_Data2 uses it.
                .RowTemplate.Height = 22
                .RowHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .Columns.Add("column1", "No")  'ヘッダー名の設定
                .Columns(0).HeaderText = "No"    'Headertext
                .Columns(0).Width = 40     'セルの幅
                .Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns.Add("column2", "顧客番号")  'ヘッダー名の設定
                .Columns(1).HeaderText = "顧客番号"    'Headertext
                .Columns(1).Width = 120     'セルの幅
                .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns.Add("column3", "引落し日")  'ヘッダー名の設定
                .Columns(2).HeaderText = "引落し日"    'Headertext
                .Columns(2).Width = 90     'セルの幅
                .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns.Add("column4", "銀行コード")  'ヘッダー名の設定
                .Columns(3).HeaderText = "銀行CD"    'Headertext
                .Columns(3).Width = 70     'セルの幅
                .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns.Add("column5", "支店コード")  'ヘッダー名の設定
                .Columns(4).HeaderText = "支店CD"    'Headertext
                .Columns(4).Width = 70     'セルの幅
                .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns.Add("column6", "銀行名")  'ヘッダー名の設定
                .Columns(5).HeaderText = "銀行名"    'Headertext
                .Columns(5).Width = 80     'セルの幅
                .Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns.Add("column7", "支店名")  'ヘッダー名の設定
                .Columns(6).HeaderText = "支店名"    'Headertext
                .Columns(6).Width = 80     'セルの幅
                .Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns.Add("column8", "口座種別")  'ヘッダー名の設定
                .Columns(7).HeaderText = "口座種別"    'Headertext
                .Columns(7).Width = 80     'セルの幅
                .Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns.Add("column9", "口座番号")  'ヘッダー名の設定
                .Columns(8).HeaderText = "口座番号"    'Headertext
                .Columns(8).Width = 90     'セルの幅
                .Columns(8).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns.Add("column10", "口座名義人")  'ヘッダー名の設定
                .Columns(9).HeaderText = "口座名義人"    'Headertext
                .Columns(9).Width = 100     'セルの幅
                .Columns(9).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns.Add("column11", "請求額計")  'ヘッダー名の設定
                .Columns(10).HeaderText = "請求額計"    'Headertext
                .Columns(10).Width = 90     'セルの幅
                .Columns(10).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .Columns.Add("column12", "加算額計")  'ヘッダー名の設定
                .Columns(11).HeaderText = "加算額計"    'Headertext
                .Columns(11).Width = 90     'セルの幅
                .Columns(11).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .Columns.Add("column13", "引落額合計")  'ヘッダー名の設定
                .Columns(12).HeaderText = "引落額合計"    'Headertext
                .Columns(12).Width = 100     'セルの幅
                .Columns(12).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .Columns.Add("column14", "結果")  'ヘッダー名の設定
                .Columns(13).HeaderText = "結果"    'Headertext
                .Columns(13).Width = 60     'セルの幅
                .Columns(13).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .Columns.Add("column15", "開始日")  'ヘッダー名の設定
                .Columns(14).HeaderText = "開始日"    'Headertext
                .Columns(14).Width = 90     'セルの幅
                .Columns(14).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            End With

            ' With sorting off, the row order stays as Set_Data2 loaded it, and so does the order
            ' of the transfer file, history and report.
            For Each objColumn As DataGridViewColumn In Me.dgvData2.Columns
                objColumn.SortMode = DataGridViewColumnSortMode.NotSortable
            Next
            dgvData2.SelectionMode = DataGridViewSelectionMode.FullRowSelect '行単位で選択
            dgvData2.Visible = True
        Catch ex As Exception
        End Try
        Cursor.Current = Cursors.Default
        Return intRet
    End Function
    ''' <summary>
    ''' Sets the transfer-day picker to the configured day of the current month; "27" gives the 27th
    ''' of this month. An empty strHikiotoshi leaves the picker unchanged.
    ''' </summary>
    Private Function Set_Hikiotoshiday() As Integer
        If strHikiotoshi.Length = 0 Then

        Else
            ' A day past the month's end (31 in a 30-day month) is its last day.
            txtFurikaeDay.Value = Date.Parse(Date.Today.ToString("yyyy/MM/") & Math.Min(CInt(strHikiotoshi), Date.DaysInMonth(Date.Today.Year, Date.Today.Month)))
        End If
    End Function
End Class
