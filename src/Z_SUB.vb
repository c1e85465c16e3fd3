Imports Analog1.Module1_DataPublic
Imports System.IO.Ports


Module Z_SUB


    Public Sub Sleep(ByVal ms As Integer)
        Dim t1 As DateTime
        t1 = DateTime.Now
        ' Busy-waits while Application.DoEvents keeps processing window messages, so handlers can
        ' set RWCancel to end the wait early.
        Do While (DateTime.Now - t1).TotalMilliseconds < ms
            Application.DoEvents()
            If RWCancel = True Then
                Exit Do
            End If
        Loop
    End Sub

    Public Function NUMtoHEX(num As Integer) As String
        Dim ss As String
        ss = Hex(num).PadLeft(2, "0"c)
        Return ss
    End Function


    ''' <summary>
    ''' Always pads to at least two digits, so 10 gives "0A".
    ''' </summary>
    Public Function HEXss(n As Byte) As String
        Dim ss As String
        ss = Hex(n).PadLeft(2, "0"c)
        Return ss
    End Function

    ''' <summary>
    ''' p2 is included, which is why callers pass N-1 or Count-1; Trim removes the leading space
    ''' left by the first join.
    ''' </summary>
    Public Function Array_string(Bytes() As Byte, p1 As Integer, p2 As Integer) As String
        ' 数组 Bytes , 区间 p1 –p2 内的数据 ，转换成 Textbox 显示字符串
        Dim ss As String = ""
        For i = p1 To p2
            ss = ss & " " & HEXss(Bytes(i))
        Next
        Return Trim(ss)
    End Function


End Module
