Public Class A
    Public CB1index As Integer '频段
#Region "IO&Ports"
    Private Sub ReadMenu_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ReadMenu.Click, ToolStripButton2.Click
        ReadOrWrite = "R" : AFRW.Text = ToolStripButton2.Text
        AFRW.ShowDialog()
    End Sub

    Private Sub WriteMenu_Click(ByVal sender As Object, ByVal e As EventArgs) Handles WriteMenu.Click, ToolStripButton1.Click
        ReadOrWrite = "W" : AFRW.Text = ToolStripButton1.Text
        AFRW.ShowDialog()
    End Sub

    Private Sub ComportMenu_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ComportMenu.Click
        AFcom.ShowDialog()
    End Sub

    Private Sub Dopen_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Dopen.Click
        AFdebug.ResText.Text = WWss & vbCrLf & RRss & vbCrLf & Runss
        AFdebug.Show()
    End Sub
#End Region

#Region "File"
    Private Sub NewToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles NewToolStripMenuItem.Click, NewToolStripButton.Click
        NewLoad()
    End Sub

    ''' <summary>
    ''' Shows an open or save dialog in the remembered folder, and remembers the folder picked.
    ''' </summary>
    Private Function PickDat(ByVal D As FileDialog) As Boolean
        GetLoadPath()
        D.InitialDirectory = PathLoad
        If D.ShowDialog() <> DialogResult.OK Then Return False
        PathLoad = IO.Path.GetDirectoryName(D.FileName)
        SetLoadPath()
        Return True
    End Function

    Private Sub OpenToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles OpenToolStripMenuItem.Click, OpenToolStripButton.Click
        If PickDat(OpenFileDialog1) AndAlso File_Open(OpenFileDialog1.FileName) Then ReadToLoad()
    End Sub

    Private Sub SaveToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles SaveToolStripMenuItem.Click, SaveToolStripButton.Click
        If PickDat(SaveFileDialog1) Then ControlToData() : File_Save(SaveFileDialog1.FileName)
    End Sub

    ''' <summary>
    ''' Print and Print preview each put the printer's controller back first: Mono's preview leaves
    ''' its own on PrintDocument1, and takes up the one that a print leaves there.
    ''' </summary>
    Private Sub PrintToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles PrintToolStripMenuItem.Click, PrintToolStripButton.Click
        PrintDocument1.PrintController = New Printing.StandardPrintController()
        If PrintDialog1.ShowDialog() = DialogResult.OK Then PrintDocument1.Print()
    End Sub

    Private Sub PrintPreviewToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles PrintPreviewToolStripMenuItem.Click, PrintPreviewToolStripButton.Click
        PrintDocument1.PrintController = New Printing.StandardPrintController()
        PrintPreviewDialog1.ShowDialog()
    End Sub

    Private Sub PrintSetupToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles PrintSetupToolStripMenuItem.Click
        PageSetupDialog1.ShowDialog()
    End Sub

    ''' <summary>
    ''' Prints the grid's headers, then each used row, one line of cells each. It draws in points,
    ''' since Mono's printer output takes the default hundredths of an inch for points.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        e.Graphics.PageUnit = GraphicsUnit.Point
        Dim CellW As Single = e.MarginBounds.Width * 0.72F / DGV.Columns.Count
        Dim Y As Single = e.MarginBounds.Top * 0.72F
        Dim NoClip As New StringFormat(StringFormatFlags.NoClip) ' Mono's printer output drops clipped text.
        For i As Integer = -1 To DGV.Rows.Count - 1
            If i >= 0 AndAlso CStr(DGV.Item(1, i).Value) = "" Then Continue For
            For j As Integer = 0 To DGV.Columns.Count - 1
                e.Graphics.DrawString(If(i < 0, DGV.Columns(j).HeaderText, CStr(DGV.Item(j, i).Value)), DGV.Font, Brushes.Black,
                                      New RectangleF(e.MarginBounds.Left * 0.72F + j * CellW, Y, CellW, 36), NoClip)
            Next
            Y += 36
        Next
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub A_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        Setting_Resave()
    End Sub
#End Region

    Private Sub LanguageMenu_Click(ByVal sender As Object, ByVal e As EventArgs) Handles LanguageMenu.Click
        AFLang.ListBox1.SelectedIndex = LSid
        AFLang.ShowDialog()
    End Sub

    Private Sub AboutMenu_Click(ByVal sender As Object, ByVal e As EventArgs) Handles AboutMenu.Click, HelpToolStripButton.Click
        AFabout.ShowDialog()
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ComboBox1.SelectedIndexChanged
        CB1index = ComboBox1.SelectedIndex
        RXFQMin = SetRXFQMin(CB1index)
        RXFQMax = SetRXFQMax(CB1index)
    End Sub

#Region "DGV"
    ''' <summary>
    ''' A row is a channel while it has a receive frequency: its other cells are then editable, and
    ''' an unused row that gets one takes the defaults. Without one, they are emptied and locked.
    ''' </summary>
    Private Sub DGV_CellValueChanged(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DGV.CellValueChanged
        If e.ColumnIndex <> 1 OrElse e.RowIndex < 0 Then Exit Sub
        Dim Used As Boolean = CStr(DGV.Item(1, e.RowIndex).Value) <> ""
        For j As Integer = 2 To DGV.Columns.Count - 1
            With DGV.Item(j, e.RowIndex)
                If Not Used Then
                    .Value = ""
                ElseIf .ReadOnly Then
                    .Value = If(j = 3, DGV.Item(1, e.RowIndex).Value, If(j < 5, LangStr(1414), CType(DGV.Columns(j), DataGridViewComboBoxColumn).Items(0)))
                End If
                .ReadOnly = Not Used
            End With
        Next
    End Sub

    Private Sub DGV_CellValidating(ByVal sender As Object, ByVal e As DataGridViewCellValidatingEventArgs) Handles DGV.CellValidating
        Dim Typed As String = CStr(e.FormattedValue)
        If e.ColumnIndex <> 1 OrElse Typed = "" OrElse Typed = CStr(DGV.Item(1, e.RowIndex).Value) Then Exit Sub
        Dim Freq As Double = Val(Replace(Typed, ",", "."))
        If Freq < RXFQMin Or Freq > RXFQMax Then
            FormMsgBox(ProgName, 12, LangStr(1009) & ": " & RXFQMin & " - " & RXFQMax, 300, 160)
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' A list cell may hold a value its list lacks, such as the "" that DGV_clear puts there.
    ''' </summary>
    Private Sub DGV_DataError(ByVal sender As Object, ByVal e As DataGridViewDataErrorEventArgs) Handles DGV.DataError
    End Sub

    Private Sub CTCDCS_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CTCDCS.Click
        Dim Cell As DataGridViewCell = DGV.CurrentCell
        If Cell IsNot Nothing AndAlso (Cell.ColumnIndex = 2 Or Cell.ColumnIndex = 4) AndAlso Not Cell.ReadOnly Then Cell.Value = CTCDCS.Text
    End Sub
#End Region
End Class
