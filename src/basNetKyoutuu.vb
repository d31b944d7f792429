''' <summary>
''' Shared helpers for the whole program: program-folder paths and command-line text, common file
''' and folder dialogs that return "" on cancel or error, and character checks used by the Zengin
''' formatting. It also provides Japanese era and month date helpers and printer listing. The dialog
''' helpers show exceptions in a message box themselves, while the file and printer helpers report
''' failure as -1.
''' </summary>
Module basNetKyoutuu

    Public strMyMachineName As String = ""                          '作業用データのマシン名
    Public strViewCaption As String = "印刷プレビュー"               '印刷プレビューの表題

    'プログラムのフォルダー（末尾の区切りなし）
    Public Function Get_AppPath2() As String
        Return System.IO.Path.GetDirectoryName(Get_AppExeName2())
    End Function

    'プログラム自身のパス
    Public Function Get_AppExeName2() As String
        Return System.Reflection.Assembly.GetExecutingAssembly().Location
    End Function

    'プログラム名の後の引数
    Public Function Get_CommandLine() As String
        ' Arguments are joined with single spaces after their original quoting is removed, so an
        ' argument that contained spaces can no longer be told apart.
        Return String.Join(" ", Environment.GetCommandLineArgs().Skip(1))
    End Function

    'ファイルを開くダイアログ（キャンセル時は""）
    Public Function Get_FileName(ByVal strDefaultName As String, ByVal strForder As String, ByVal strFilter As String, ByVal strTitle As String) As String
        Return Show_FileDialog(New OpenFileDialog, strDefaultName, strForder, strFilter, strTitle)
    End Function

    '名前を付けて保存ダイアログ（キャンセル時は""）
    Public Function Save_FileName(ByVal strDefaultName As String, ByVal strForder As String, ByVal strFilter As String, ByVal strTitle As String) As String
        Return Show_FileDialog(New SaveFileDialog, strDefaultName, strForder, strFilter, strTitle)
    End Function

    'フォルダーにファイルのパスが来たら、そのファイルのフォルダーから始める
    Private Function Show_FileDialog(ByVal dlg As FileDialog, ByVal strDefaultName As String, ByVal strForder As String, ByVal strFilter As String, ByVal strTitle As String) As String
        Dim strRet As String = ""
        Try
            ' The Using block disposes the dialog object passed in, so callers hand over a new
            ' instance each time, as Get_FileName and Save_FileName do.
            Using dlg
                dlg.FileName = strDefaultName
                dlg.Filter = strFilter
                dlg.Title = strTitle
                ' A path naming a file is reduced to its folder; a folder that does not exist
                ' leaves InitialDirectory unset, so the dialog picks its own start.
                If System.IO.File.Exists(strForder) Then strForder = System.IO.Path.GetDirectoryName(strForder)
                If System.IO.Directory.Exists(strForder) Then dlg.InitialDirectory = strForder
                If dlg.ShowDialog() = DialogResult.OK Then strRet = dlg.FileName
            End Using
        Catch ex As Exception
            MessageBox.Show(ex.Message, "エラー発生", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
        Return strRet
    End Function

    'フォルダー選択ダイアログ（キャンセル時は""）
    Public Function Get_Forder(ByVal strDescription As String, ByVal strForder As String) As String
        Dim strRet As String = ""
        Try
            Using dlg As New FolderBrowserDialog
                dlg.Description = strDescription
                If System.IO.Directory.Exists(strForder) Then dlg.SelectedPath = strForder
                If dlg.ShowDialog() = DialogResult.OK Then strRet = dlg.SelectedPath
            End Using
        Catch ex As Exception
            MessageBox.Show(ex.Message, "エラー発生", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
        Return strRet
    End Function

    Public Function File_Found(ByVal strFile As String) As Boolean
        Return System.IO.File.Exists(strFile)
    End Function

    'ファイルのコピー（上書き）　0=正常、-1=エラー
    Public Function File_Copy(ByVal strSource As String, ByVal strDest As String) As Integer
        Try
            ' Passing True overwrites an existing destination file.
            System.IO.File.Copy(strSource, strDest, True)
            Return 0
        Catch ex As Exception
            Return -1
        End Try
    End Function

    '整数として読めるか（呼出し側は Integer.Parse で読む）
    Public Function Is_Numeric(ByVal strText As String) As Boolean
        Dim intWork As Integer
        ' Default integer parsing allows surrounding spaces and a sign, so " -5 " is accepted,
        ' while "", "1.5" and values beyond Integer range are rejected.
        Return Integer.TryParse(strText, intWork)
    End Function

    '全銀データに使える文字（半角カナ・数字・英大文字・空白・()．-/）だけか
    Public Function Is_KatakanaHalf2(ByVal strText As String) As Boolean
        For Each c As Char In strText
            ' The ｦ to ﾟ range covers all half-width kana, including small letters and sound
            ' marks; lowercase letters fail, and an empty string returns True.
            If Not ((c >= "ｦ"c AndAlso c <= "ﾟ"c) OrElse (c >= "0"c AndAlso c <= "9"c) OrElse (c >= "A"c AndAlso c <= "Z"c) OrElse " ().-/".IndexOf(c) >= 0) Then
                Return False
            End If
        Next
        Return True
    End Function

    '3=全て全角、1=全て半角、2=混在
    Public Function Check_CharacterSet(ByVal strText As String) As Integer
        Dim intByte As Integer = basVBString.GARROLIO_LenB(strText)
        If intByte = strText.Length * 2 Then
            Return 3
        ElseIf intByte = strText.Length Then
            Return 1
        End If
        Return 2
    End Function

    '和暦　intType 3="S25.04.01"
    Public Function Convert_Date_Wareki(ByVal dtDate As Date, ByVal intType As Integer) As String
        Dim dtStart() As Date = {#5/1/2019#, #1/8/1989#, #12/25/1926#, #7/30/1912#, #1/25/1868#}
        Dim strGengo() As String = {"R", "H", "S", "T", "M"}
        Dim i As Integer = 0
        If intType <> 3 Then Return ""
        ' Start dates run newest first, and the loop stops at the first era starting on or before
        ' the date. The cap of 4 makes any earlier date use "M".
        Do While i < 4 AndAlso dtDate < dtStart(i)
            i = i + 1
        Loop
        ' The era year is the calendar year minus the era's start year plus 1, written in two
        ' digits, so the era's first year prints as "01".
        Return strGengo(i) & (dtDate.Year - dtStart(i).Year + 1).ToString("00") & dtDate.ToString(".MM.dd")
    End Function

    '月の加算（月末は短い月の末日になる）
    Public Function Add_Month(ByVal strDate As String, ByVal intMonth As Integer) As String
        ' Parse and ToString both use the current culture, and an unreadable string throws to the
        ' caller because there is no Try here.
        Return DateTime.Parse(strDate).AddMonths(intMonth).ToString
    End Function

    '曜日の英字（Mon～Sun）
    Public Function Get_Yobi_Alph(ByVal dtDate As Date) As String
        ' The invariant culture gives English abbreviations whatever the Windows language is.
        Return dtDate.ToString("ddd", System.Globalization.CultureInfo.InvariantCulture)
    End Function

    'インストール済みプリンター一覧をコンボに入れる　0=正常、-1=エラー
    Public Function Add_PrinterName2WAKOComb(ByVal cmbWako As WakoCombBoxEx.WakoComboBoxEx) As Integer
        Try
            ' Clearing first means calling again refreshes the list instead of adding duplicate
            ' names.
            cmbWako.Items.Clear()
            For Each strPrinter As String In System.Drawing.Printing.PrinterSettings.InstalledPrinters
                cmbWako.Items.Add(strPrinter)
            Next
            Return 0
        Catch ex As Exception
            Return -1
        End Try
    End Function

End Module
