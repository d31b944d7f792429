Imports System.Reflection
Imports Houkan2Bank

<Collection("basADOdotNet")>
Public Class UserIchiranTests
    Inherits AdoTestBase

    ''' <summary>
    ''' This runs a private event handler by name through reflection, with the form as sender and
    ''' empty event arguments.
    ''' </summary>
    Private Shared Sub Run_Handler(ByVal frm As frmUserIchiran, ByVal strName As String)
        GetType(frmUserIchiran).GetMethod(strName, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(frm, {frm, EventArgs.Empty})
    End Sub

    Private Shared Function Search(ByVal frm As frmUserIchiran, ByVal strName As String, ByVal strDay As String) As String()
        frm.txtSName.Text = strName
        frm.txtSBirth.Text = strDay
        Run_Handler(frm, "cmdSearch_Click")
        ' It returns the first column of each grid row in display order, which is the account ID.
        Return frm.dgvData.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(0).Value)).ToArray
    End Function

    <Fact>
    Public Sub SearchListsAccountsByNameOrKanaPrefixAndDebitDay()
        basADOdotNet.DB_Open_Compact()
        For Each strValues In {"1,'山田太郎','ﾔﾏﾀﾞ ﾀﾛｳ','5','2017/12/01'", "2,'山田花子','ﾔﾏﾀﾞ ﾊﾅｺ','27',NULL", "3,'佐藤次郎','ｻﾄｳ ｼﾞﾛｳ','27',NULL"}
            ' The three seeded accounts share debit day 27 only for IDs 2 and 3, and only ID 1 has
            ' a start date.
            Assert.Equal(0, basADOdotNet.Execute_Query_Compact("INSERT INTO 利用者口座 (利用者ID,利用者名,利用者カナ,引落し日,開始日) VALUES (" & strValues & ")", 0))
        Next

        Using frm As New frmUserIchiran
            Run_Handler(frm, "frmUserIchiran_Load")
            Assert.Equal(14, frm.dgvData.Columns.Count)

            ' With both filters empty, every account is listed, and the order 3, 1, 2 follows the
            ' kana column.
            Assert.Equal({"3", "1", "2"}, Search(frm, "", ""))
            Assert.Equal({"1", "2"}, Search(frm, "ﾔﾏﾀﾞ", ""))
            ' A kanji name prefix matches as well as a kana one.
            Assert.Equal({"2"}, Search(frm, "山田花", ""))
            Assert.Equal({"3", "2"}, Search(frm, "", "27"))
            Assert.Equal({"2"}, Search(frm, "ﾔﾏ", "27"))
            ' A quote in the search text gives an empty list, not an error.
            Assert.Empty(Search(frm, "ﾔﾏ'", ""))

            Search(frm, "ﾔﾏﾀﾞ ﾀ", "5")
            ' Cell 12 of the only match holds account 1's start date.
            Assert.Equal("2017/12/01", frm.dgvData.Rows(0).Cells(12).Value)
        End Using
    End Sub

End Class
