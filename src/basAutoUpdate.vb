Option Strict Off
Option Explicit On

Module basAutoUpdate
    Public strUpdateURL As String = ""

    Public Function Auto_Update() As Integer
        Dim strPage As String
        Dim objNewVer As Version
        Try
            strPage = Get_Page(strUpdateURL)
        Catch ex As Exception
            MessageBox.Show("バージョンアップ情報に接続できませんでした。" & vbCrLf & ex.Message, "接続エラー", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return -1
        End Try
        objNewVer = Get_NewVersion(strPage)
        If objNewVer Is Nothing Then
            MessageBox.Show("バージョンアップ情報が読み取れませんでした。", "バージョンアップ確認", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return -1
        End If
        If objNewVer > My.Application.Info.Version Then
            If MessageBox.Show("新しいバージョン " & objNewVer.ToString & " が公開されています。（現在 " & My.Application.Info.Version.ToString & "）" & vbCrLf & _
                               "ダウンロードページを開きますか？", "バージョンアップ確認", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                Try
                    ' Opens the same update URL through the shell, normally in the default
                    ' browser, rather than downloading anything here.
                    System.Diagnostics.Process.Start(strUpdateURL)
                Catch ex As Exception
                    MessageBox.Show(ex.Message, "エラー発生", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Return -1
                End Try
            End If
        Else
            MessageBox.Show("お使いのバージョン " & My.Application.Info.Version.ToString & " は最新です。", "バージョンアップ確認", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        Return 0
    End Function

    ' ページは UTF-8、そうでなければ Shift_JIS として読む
    Private Function Get_Page(ByVal strURL As String) As String
        Dim bytPage As Byte()
        Using objWeb As New System.Net.WebClient
            bytPage = objWeb.DownloadData(strURL)
        End Using
        Try
            ' The decoder is built with throwOnInvalidBytes set, so any byte sequence that is not
            ' valid UTF-8 raises DecoderFallbackException and sends the page to the Shift_JIS
            ' fallback.
            Return New System.Text.UTF8Encoding(False, True).GetString(bytPage)
        Catch ex As System.Text.DecoderFallbackException
            Return System.Text.Encoding.GetEncoding("Shift_JIS").GetString(bytPage)
        End Try
    End Function

    ' ページに最初に書かれた 1.2.3 / 1.2.3.4 の形の番号（無ければ Nothing）
    Friend Function Get_NewVersion(ByVal strPage As String) As Version
        Dim objVer As Version = Nothing
        ' With no match, Match.Value is "" and TryParse fails, leaving objVer Nothing; in "Ver
        ' 2.1.3 / 2.2.0" only 2.1.3 is taken.
        Version.TryParse(System.Text.RegularExpressions.Regex.Match(strPage, "[0-9]+\.[0-9]+\.[0-9]+(\.[0-9]+)?").Value, objVer)
        Return objVer
    End Function
End Module
