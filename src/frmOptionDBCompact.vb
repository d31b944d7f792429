' Edits the .sdf database path and password held in shared variables. On load the form copies
' those variables into its text boxes, and the browse button can replace the path. Test swaps the
' typed values into the shared variables, tries a connection, then restores the saved ones. Save
' writes the typed values permanently, sets intDBType to 2, calls Put_Sys_Compact and rebuilds the
' connection string.
Option Strict On
Option Explicit On


Imports VB = Microsoft.VisualBasic
Imports System.Data.SqlClient
Imports System.Text
Public Class frmOptionDBCompact

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    Private Sub cmdSansyo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSansyo.Click
        Dim strYobidasi As String

        strYobidasi = Get_FileName(strDefaultFileName, Get_AppPath2(), "データファイル(*.sdf)|*.sdf|すべてのファイル(*.*)|*.*", "データベースファイル")

        ' An empty result from the file dialog leaves the current path unchanged.
        If strYobidasi.Length > 0 Then
            txtDB.Text = strYobidasi
        End If
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Dim SaveCheck As Integer


        ' The shared values are set first so that the argument-less Put_Sys_Compact and
        ' Create_Connection_Compact calls below run after the new path and password are in place.
        strDBFileNameCE = txtDB.Text

        strSQLCEPassword = txtPass.Text


        intDBType = 2
        SaveCheck = Put_Sys_Compact()

        strConnectionStringCE = Create_Connection_Compact()

        Me.Close()

    End Sub

    Private Sub cmdTest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTest.Click
        ' 接続確認処理を行う

        Dim cnFolist As Integer ' 戻り値
        Dim strTmpConnectionStringCE As String = ""
        Dim strTmpDBFileNameCE As String = ""
        Dim strTmpStrSQLCEPassword As String = ""


        '   カーソルをビジー状態にする
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

        ' Keep the current settings so that a test with the typed values does not change them.
        strTmpConnectionStringCE = strConnectionStringCE
        strTmpDBFileNameCE = strDBFileNameCE
        strTmpStrSQLCEPassword = strSQLCEPassword


        strDBFileNameCE = txtDB.Text
        strSQLCEPassword = txtPass.Text

        strConnectionStringCE = Create_Connection_Compact()


        ' DB接続
        cnFolist = DB_Open_Compact()


        If cnFolist = 0 Then ' 正常に接続できた場合

            '   カーソルをビジー状態を解除する
            System.Windows.Forms.Cursor.Current = Cursors.Arrow

            MessageBox.Show("正常に接続できました。", "接続テスト", _
                                MessageBoxButtons.OK, _
                                MessageBoxIcon.Information)
        Else ' 接続できなかった場合

            '   カーソルをビジー状態を解除する
            System.Windows.Forms.Cursor.Current = Cursors.Arrow

            MessageBox.Show("接続できません", "接続テスト", _
                            MessageBoxButtons.OK, _
                            MessageBoxIcon.Warning)
        End If


        ' Close runs whether or not the open succeeded, and then the saved settings are put back.
        cnFolist = DB_Close_Compact()

        strConnectionStringCE = strTmpConnectionStringCE
        strDBFileNameCE = strTmpDBFileNameCE
        strSQLCEPassword = strTmpStrSQLCEPassword

    End Sub

    Private Sub frmOptionDBCompact_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = frmMain.Icon

        cmdSansyo.Enabled = True

        ' Show the current shared settings, so an unchanged Save keeps them as they are.
        txtDB.Text = strDBFileNameCE
        txtPass.Text = strSQLCEPassword


    End Sub


End Class
