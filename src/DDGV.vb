''' <summary>
''' Resets the grid to show N numbered rows, blanking and locking columns from 2 onward.
''' </summary>
Module DDGV
    Public Sub DGV_clear(ByVal N As Integer)
        With A
            Dim mc As Integer = .DGV.Rows.Count
            If mc < N Then .DGV.Rows.Add(N - mc)
            For i As Integer = 0 To N - 1
                .DGV.Rows(i).Height = 21
                .DGV.Item(0, i).Value = i + 1
                For j As Integer = 2 To .DGV.Columns.Count - 1
                    .DGV.Item(j, i).Value = ""
                    .DGV.Item(j, i).ReadOnly = True
                Next
            Next
            ' Rows are 21 pixels plus 2 for the border, so N = 16 gives header height + 338.
            .DGV.Height = .DGV.ColumnHeadersHeight + N * 21 + 2
        End With
    End Sub

End Module
