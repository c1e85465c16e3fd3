Module H_MIMA
#Region "密码转换"
    Public MIMACLEAR As Boolean = False
    Public Sub WRITEMIMA() '写入密码
        Dim MM As String = A.TextBox1.Text
        Dim MMOLD As String = A.TextBox2.Text
        For i As Integer = 1 To PwdLen
            ReadData(PwdAddr, 3 + i) = &HFF
        Next
        MIMACLEAR = False : Select Case MMOLD
            Case ""                  '不需要密码
                MimaToRD(MM)
            Case MM                  '密码输入一样 取消密码
                MIMACLEAR = True
            Case Else
                MimaToRD(MMOLD)
        End Select
    End Sub

    Public Sub MimaToRD(ByVal MM As String)
        For i As Integer = 1 To Len(MM)
            ReadData(PwdAddr, 3 + i) = MCodeWRITE(Mid(MM, i, 1))
        Next
    End Sub
    Public Function MCodeWRITE(ByVal SS As String) As Integer
        Select Case Asc(SS)
            Case 48 To 55
                Return 7 - (Asc(SS) - 48)
            Case 56 To 57
                Return Asc(SS) - 40
            Case 85 To 90
                Return Asc(SS) - 67
            Case 77 To 84
                Return Asc(SS) - 45
            Case 65 To 72
                Return Asc(SS) - 16
            Case 73 To 76
                Return Asc(SS) - 9
            Case 97 To 100
                Return Asc(SS) - 29
            Case 101 To 108
                Return Asc(SS) - 21
            Case 109 To 116
                Return Asc(SS) - 13
            Case 117 To 122
                Return Asc(SS) - 5
            Case Else
                Return 255
        End Select
    End Function

    Public Function MCodeREAD(ByVal SS As Byte) As String
        Select Case SS
            Case 0 To 7
                Return Chr(7 - SS + 48)
            Case 16 To 17
                Return Chr(SS + 40)
            Case 18 To 23
                Return Chr(SS + 67)
            Case 32 To 39
                Return Chr(SS + 45)
            Case 48 To 55
                Return Chr(SS + 16)
            Case 64 To 67
                Return Chr(SS + 9)
            Case 68 To 71
                Return Chr(SS + 29)
            Case 80 To 87
                Return Chr(SS + 21)
            Case 96 To 103
                Return Chr(SS + 13)
            Case 112 To 117
                Return Chr(SS + 5)
            Case Else
                Return ""
        End Select
    End Function
#End Region
End Module
