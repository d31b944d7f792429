''' <summary>
''' Controls are declared in the designer part, and the handlers here bind to them through Handles,
''' so renaming a control there must be matched here.
''' </summary>
Public Class frmUserIchiran


#Region "閉じる"
    ''' <summary>
    ''' 閉じる
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        ' Close raises FormClosing first, so a handler that cancels it keeps the screen open.
        Me.Close()

    End Sub
#End Region

#Region "出力"
    ''' <summary>
    ''' CSV出力
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub cmdOut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOut.Click


    End Sub
#End Region

#Region "印刷"

    ''' <summary>
    ''' 印刷
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub cmdPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrint.Click

    End Sub
#End Region

#Region "検索"
    ''' <summary>
    ''' Bound to cmdSearch by Handles alone.
    ''' </summary>
    Private Sub cmdSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSearch.Click

    End Sub
#End Region

#Region "Formイベント"
    ''' <summary>
    ''' ロード
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub frmUserIchiran_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'アイコン
        Me.Icon = frmMain.Icon

    End Sub
#End Region


End Class
