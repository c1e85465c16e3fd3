''' <summary>
''' Speaks the radio's transfer protocol. SendStart1 runs the start sequence, ReadFQData and
''' WriteFQData move a 16-byte settings block and then one 41-byte block per channel, and ReadCheck
''' merges several reads with a bitwise And. Frames start with &amp;HAA, a command byte, 0 and a
''' payload length, and data sits at index 4 onward both ways, so PublicParam(4..19) and
''' ChannelParam(j, 4..44) hold what a read fetched and a write sends. The transfers stop at the
''' first failed exchange, keeping what came before.
''' </summary>
Module H_SendStart
#Region "启动停止"
    Public Function SendStart1() As Boolean
        Try
            ' Three exchanges must succeed in order; a failure only names the step in Runss.
            If Not SCsend1(TX2, 1, RWLatency, RWCycles, 8, "53") Then
                Runss = "02 返回失败" + RRss + " ,[" + CStr(TT1) + "]"
            ElseIf Not SCsend1(TX6, 1, RWLatency, RWCycles, 1, "06") Then
                Runss = "命令失败 " + RRss
            ElseIf Not SCsend1(TX5, 1, RWLatency, RWCycles, 6, "") Then
                Runss = "05 返回失败 " + RRss
            Else '06密码 获取

                Dim bbm As String = ""  '密码
                ' The password is built from every byte of the last reply, each masked with &H77
                ' before lookup in MCodeREAD, so &HFF and &H77 find the same entry.
                For i As Integer = 0 To UBound(ReadOD)
                    bbm = Replace(bbm + MCodeREAD(ReadOD(i) And &H77), " ", "")
                Next
                Password = bbm
                Select Case A.TextBox1.Text
                    Case SuperKey
                        PassWordFlag = True

                    Case bbm
                        PassWordFlag = True

                    Case Else
                        PassWordFlag = False
                End Select
                ' Set even for a wrong password, which is reported only through PassWordFlag.
                Runcode = True
            End If
        Catch ex As Exception
            Runcode = False
        End Try
        Return Runcode
    End Function

#End Region

End Module

Module H_ReadFQData
#Region "读反馈参数"
    Public Function ReadFQData(ByVal rStart As Integer, ByVal rStop As Integer) As Boolean
        Dim Sb(4) As Byte
        ' One step for the settings block plus one per channel, less UnUsedRow: rStart 0, rStop 16
        ' and no unused rows give 17.
        AFRW.PG.Maximum = (rStop - rStart + 1) - UnUsedRow
        AFRW.PG.Value = 0

        Sb(0) = &HAA          '发送
        Sb(1) = &H34          '读设定
        Sb(2) = 0
        Sb(3) = 0
        Runcode = SCsend1(Sb, 4, RWLatency, RWCycles, 20, "")
        If Not Runcode Then
            Return False
        End If

        For i As Integer = 4 To 19
            PublicParam(i) = ReadOD(i)
        Next
        AFRW.PG.Value += 1
        Sb(0) = &HAA          '发送
        Sb(1) = &H23          '读参数
        Sb(2) = 0
        Sb(3) = 1             '1 字节
        For j As Integer = rStart To rStop - 1     '通道读取
            ' Channel rows are sent 1-based, so row 0 is requested as 1; a 45-byte reply is
            ' expected.
            Sb(4) = j + 1
            Runcode = SCsend1(Sb, 5, RWLatency + 25, RWCycles, 45, "")
            If Not Runcode Then
                Return False
            End If
            For i As Integer = 4 To 44
                ChannelParam(j, i) = ReadOD(i)
            Next
            AFRW.PG.Value += 1
        Next
        Return True
    End Function

    Public Function ReadCheck(ByVal cStart As Integer, ByVal cStop As Integer, ByVal Check() As Object, ByVal cCount As Integer) As Object
        For i As Integer = cStart To cStop
            If i >= UnUStart And i < 121 Then Continue For
            For j As Integer = 0 To 11
                ' A bit survives only if every one of the cCount reads had it there: &H3C And &H38
                ' gives &H38.
                CopyReadData(i, j) = Check(0)(i, j)
                For k As Integer = 1 To cCount - 1
                    CopyReadData(i, j) = CopyReadData(i, j) And Check(k)(i, j)
                Next
            Next
        Next
        Return True
    End Function
#End Region

End Module

Module H_WriteData
#Region "写反馈参数"
    Public Function WriteFQData(ByVal wStart As Integer, ByVal wStop As Integer) As Boolean
        Dim Sb(44) As Byte
        AFRW.PG.Maximum = (wStop - wStart + 1) - UnUsedRow
        AFRW.PG.Value = 0

        Sb(0) = &HAA          '发送
        Sb(1) = &H36          '写设定
        Sb(2) = 0
        Sb(3) = 16            '16字节

        For i As Integer = 4 To 19
            Sb(i) = PublicParam(i)
        Next
        Runcode = SCsend1(Sb, 20, RWLatency, RWCycles, 0, "")   '写1帧
        ' The pause follows every frame, even a failed one, before the result is checked.
        Sleep(100)

        If Not Runcode Then
            Return False
        End If

        AFRW.PG.Value += 1
        Sb(0) = &HAA          '发送
        Sb(1) = &H24          '写参数
        Sb(2) = 0
        Sb(3) = 41            '41 字节
        For j As Integer = wStart To wStop - 1     '通道写入
            For i As Integer = 4 To 44
                Sb(i) = ChannelParam(j, i)
            Next
            Runcode = SCsend1(Sb, 45, RWLatency, RWCycles, 0, "")
            Sleep(100)

            If Not Runcode Then
                Return False
            Else
                AFRW.PG.Value += 1
            End If
        Next
        Return True
    End Function

#End Region

End Module
