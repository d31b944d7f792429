''' <summary>
''' Lets the user view and change settings kept in shared fields of basHoukan2Bank. On load those
''' fields fill the form's controls. Save checks the amount, copies the controls back, stores them
''' with Put_Sys and rebuilds the Access connection string from the chosen database path. Cancel
''' closes the form without copying anything back.
''' </summary>
Public Class frmOption

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    Private Sub cmdSansyo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSansyo.Click
        Dim strFilter As String
        Dim strFName As String

        strFilter = "訪看鳥データ(*.hkn)|*.hkn|すべてのファイル(*.*)|*.*"
        strFName = basNetKyoutuu.Get_FileName("data.hkn", "c:\houkan5", strFilter, "訪看鳥のデータは？")
        ' An empty name from the file dialog leaves the current path as it was.
        If (strFName.Length > 0) Then

            Me.txtHoukanDB.Text = strFName
        End If
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click

        ' Only the amount is checked; the other fields are copied as typed.
        If basNetKyoutuu.Is_Numeric(Me.txtKasanMoney.Text) = False Then
            MessageBox.Show("数値を指定して下さい。", "入力チェック", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Else

            '画面の値をSYSに入れる
            basHoukan2Bank.intKasanKingaku = Integer.Parse(Me.txtKasanMoney.Text)
            basHoukan2Bank.strPrinterName = Me.cmbPrinter.Text
            basHoukan2Bank.strHoukanDBFileName = Me.txtHoukanDB.Text
            '2010/4/23追加
            basHoukan2Bank.strHikiotoshi = Me.txtHikiotoshiDay.Text
            ' The checkbox is stored as a 1/0 flag.
            If Me.chkKokyakuNumber.Checked = True Then
                basHoukan2Bank.intKokyakuNumber = 1
            Else
                basHoukan2Bank.intKokyakuNumber = 0
            End If
            'SYSにPUTする
            basHoukan2Bank.Put_Sys()

            '接続文字列を更新する 2009/9/29
            basADOdotNet.strConnectionStringAccess2007 = basADOdotNet.Create_Connection_Access2007R(basHoukan2Bank.strHoukanDBFileName, "")


            Me.Close()
        End If

    End Sub

    Private Sub frmOption_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim intResult As Integer

        Me.Icon = frmMain.Icon
        '一覧を出す
        intResult = basNetKyoutuu.Add_PrinterName2WAKOComb(Me.cmbPrinter)

        Me.txtKasanMoney.Text = basHoukan2Bank.intKasanKingaku.ToString.Trim
        Me.cmbPrinter.Text = basHoukan2Bank.strPrinterName
        Me.txtHoukanDB.Text = basHoukan2Bank.strHoukanDBFileName
        '2010/4/23追加
        Me.txtHikiotoshiDay.Text = basHoukan2Bank.strHikiotoshi
        ' Any value other than 1 shows as unchecked.
        If basHoukan2Bank.intKokyakuNumber = 1 Then
            Me.chkKokyakuNumber.Checked = True
        Else
            Me.chkKokyakuNumber.Checked = False
        End If
    End Sub
End Class
