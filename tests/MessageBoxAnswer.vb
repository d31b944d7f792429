''' <summary>
''' Answers every message box the program shows while it is in use (a timer that ticks in the box's
''' own loop) and keeps each box's caption, so a test can read which message a handler gave.
''' </summary>
Public Class MessageBoxAnswer
    Implements IDisposable

    Public ReadOnly Captions As New List(Of String)
    Private ReadOnly objAnswer As DialogResult
    Private WithEvents tmrAnswer As New Timer With {.Interval = 50}

    Public Sub New(Optional ByVal objAnswer As DialogResult = DialogResult.Yes)
        Me.objAnswer = objAnswer
        tmrAnswer.Start()
    End Sub

    Private Sub tmrAnswer_Tick(sender As Object, e As EventArgs) Handles tmrAnswer.Tick
        For Each frm As Form In Application.OpenForms.Cast(Of Form).ToArray
            If frm.Modal AndAlso frm.GetType.Name = "MessageBoxForm" Then
                Captions.Add(frm.Text)
                frm.DialogResult = objAnswer
            End If
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        tmrAnswer.Dispose()
    End Sub
End Class
