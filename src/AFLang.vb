Public Class AFLang
    Private Sub Button1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button1.Click
        LSid = ListBox1.SelectedIndex
        LangFlag = LSid = 1
        ControlToData() ' The lists are rebuilt in the new language: keep the grid, then show it again.
        LangChanged()
        ReadToLoad()
        Setting_Resave()
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
