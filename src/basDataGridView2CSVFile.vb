''' <summary>
''' Writes the grid's column headers and then every row except the new-row placeholder as
''' comma-separated Shift_JIS text, replacing any existing file. Fields containing a comma or double
''' quote are wrapped in quotes with inner quotes doubled; empty cells become empty fields. Returns
''' 0, or -1 when any exception occurs.
''' </summary>
Module basDataGridView2CSVFile

    'DataGridViewの見出しと全行をShift_JISのCSVに書く　0=正常、-1=エラー
    Public Function DGV2CSV(ByVal dgvData As DataGridView, ByVal strFile As String) As Integer
        'カンマか"を含む項目は""で囲み、"は二重にする
        Dim fncLine As Func(Of IEnumerable(Of String), String) =
            Function(strFields) String.Join(",", strFields.Select(Function(s) If(s.Contains(",") OrElse s.Contains(""""), """" & s.Replace("""", """""") & """", s)))
        Try
            Using sw As New System.IO.StreamWriter(strFile, False, System.Text.Encoding.GetEncoding("Shift_JIS"))
                sw.WriteLine(fncLine(dgvData.Columns.Cast(Of DataGridViewColumn).Select(Function(col) col.HeaderText)))
                For Each dgvRow As DataGridViewRow In dgvData.Rows
                    If Not dgvRow.IsNewRow Then
                        sw.WriteLine(fncLine(dgvRow.Cells.Cast(Of DataGridViewCell).Select(Function(cell) Convert.ToString(cell.Value))))
                    End If
                Next
            End Using
            Return 0
        Catch ex As Exception
            Return -1
        End Try
    End Function

End Module
