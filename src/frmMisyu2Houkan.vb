Public Class frmMisyu2Houkan
    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        ' Cancelling empties all three shared values, so anything reading them after the form
        ' closes sees blank strings instead of stale input.
        strHokan2Date = ""
        strHokan2Name = ""
        strHokan2Provider = ""
        Me.Close()
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        ' Each check shows a warning and exits at the first failure, leaving the form open and the
        ' shared values untouched.
        If Not IsDate(txtTaisyoMonth.Value) Then
            MessageBox.Show("作成月を指定して下さい", "開始チェック", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        If txtItemName.Text.Length = 0 Then
            MessageBox.Show("項目名を指定して下さい。", "開始チェック", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        If txtProviderNumber.Text.Length = 0 Then
            MessageBox.Show("自事業所番号を指定して下さい。", "開始チェック", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' The shared values are written only after all three checks pass.
        strHokan2Date = txtTaisyoMonth.Value.ToString
        strHokan2Name = txtItemName.Text
        strHokan2Provider = txtProviderNumber.Text
        Me.Close()
    End Sub

    Private Sub frmMisyu2Houkan_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = frmMain.Icon

        ' The month defaults to Add_Month(strNowSyoriDate, 1), parsed with DateTime.Parse, which
        ' throws during load if that string is not a valid date.
        txtTaisyoMonth.Value = DateTime.Parse(Add_Month(strNowSyoriDate, 1))

        ' The provider number is prefilled but editable; save rejects it if cleared.
        txtProviderNumber.Text = Get_Provider_Code()


    End Sub
End Class
