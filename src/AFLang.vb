Public Class AFLang
    Private Sub Button1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button1.Click
        LSid = ListBox1.SelectedIndex
        LangFlag = LSid = 1
        LangChanged()
        Setting_Resave()
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
