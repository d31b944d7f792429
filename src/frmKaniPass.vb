''' <summary>
''' Trial-period gate. On load it works out the remaining trial days from a first-start date kept in
''' the Visual Basic application settings, shows them, and enables 試用を続ける only while days remain.
''' The form's result goes out through the shared intUserComplet: load sets it to -1, and only
''' 試用を続ける with days still left sets 0. Pass_Check returns -1 for every input, so 登録 only shows an
''' error and leaves the form open. The link starts strMemberHP and shows any failure as a message.
''' </summary>
Public Class frmKaniPass

    Private Sub frmKaniPass_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim intNokori As Integer
        Me.Icon = frmMain.Icon
        ' Every close except 試用を続ける ends the program.
        intUserComplet = -1
        ' Get_Nokori also writes today's date on the very first call, so showing this form is what
        ' starts the trial clock.
        intNokori = Get_Nokori()
        If intNokori > 0 Then
            lblNokori.Text = "試用期間は、あと " & intNokori & " 日です。"
        Else
            lblNokori.Text = "試用期間は終了しました。パスワードを登録して下さい。"
        End If
        ' A count of zero, whether the trial has expired or the date could not be read, leaves
        ' only 登録 and 終了.
        cmdTrial.Enabled = intNokori > 0
    End Sub

    ' 試用の残り日数。初回起動の日をここで記録する。
    Friend Function Get_Nokori() As Integer
        Dim strFirstDay As String
        Dim intDays As Integer
        Try
            ' The stored text is empty only before the first start, and that run writes today.
            strFirstDay = GetSetting(strProductID1, strProductID2, "FirstDay", "")
            If strFirstDay.Length = 0 Then
                ' A "/" in a custom format is the current culture's date separator, and Date.Parse
                ' below also uses the current culture. A date stored under one culture may
                ' therefore fail to parse under another, which ends in the Catch and 0 days.
                strFirstDay = Date.Today.ToString("yyyy/MM/dd")
                SaveSetting(strProductID1, strProductID2, "FirstDay", strFirstDay)
            End If
            ' For example, a first day of 2017/12/01 and a today of 2017/12/11 give intDays = 10.
            ' With an intFreeDay of 30, that leaves 20 days.
            intDays = CInt(DateDiff(DateInterval.Day, Date.Parse(strFirstDay), Date.Today))
            ' A first-start date after today is no real one.
            If intDays < 0 Then Return 0
            ' Past the trial length the difference is negative, and Math.Max turns it into 0.
            Return Math.Max(intFreeDay - intDays, 0)
        Catch ex As Exception
            ' A stored date that cannot be parsed, or a settings read that fails, counts as an
            ' ended trial rather than a crash.
            Return 0
        End Try
    End Function

    ' パスワードの確認はメーカーで行うため、ここでは受け付けない。
    Friend Function Pass_Check(ByVal strPass As String) As Integer
        Return -1
    End Function

    Private Sub cmdRegist_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRegist.Click
        ' Pass_Check gives -1 for every password, so each click ends here and intUserComplet keeps
        ' the -1 set on load.
        If Pass_Check(txtPass.Text) <> 0 Then
            MessageBox.Show("パスワードが正しくありません。" & vbCrLf & "登録はメーカーにお問い合わせ下さい。", "登録エラー", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub

    Private Sub cmdTrial_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTrial.Click
        ' The days are counted again instead of relying on the button state, so a trial that ended
        ' after the form loaded still leaves -1.
        If Get_Nokori() > 0 Then
            intUserComplet = 0
        End If
        Me.Close()
    End Sub

    Private Sub cmdEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEnd.Click
        intUserComplet = -1
        Me.Close()
    End Sub

    Private Sub lnkMember_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkMember.LinkClicked
        Try
            ' Any failure to start the link target is shown in a message box rather than thrown.
            System.Diagnostics.Process.Start(strMemberHP)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "エラー発生", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

End Class
