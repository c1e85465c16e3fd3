''' <summary>
''' The read or write dialog: OK runs Read_Comport for the job ReadOrWrite names, Cancel stops it.
''' </summary>
Public Class AFRW
    Private Sub Button1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button1.Click
        RWCancel = False
        Read_Comport(ReadOrWrite = "R")
    End Sub

    Private Sub Button2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button2.Click
        RWCancel = True
        Me.Close()
    End Sub
End Class
