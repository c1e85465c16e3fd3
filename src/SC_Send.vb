' SCsend1 writes the first N bytes of b and waits DT ms. It then polls about every 10 ms until RN
' bytes are waiting or more than TTN polls have run. It logs the exchange, adjusts the shared
' RWLatency, reads the reply and checks that its hex text starts with Checkss. The result is also
' stored in Runcode.
Imports System.IO.Ports
Imports Analog1.SC
Module SC_Send
    'SC 通信发送
    Function SCsend1(b() As Byte, N As Integer, DT As Long, TTN As Integer, RN As Integer, Checkss As String) As Boolean
        Dim myp As SerialPort = A.SerialPort1
        ReadOD = Nothing
        Runss = ""
        Tnow9 = My.Computer.Clock.TickCount
        Try
            WWss = Array_string(b, 0, N - 1)
            ' Clearing both buffers means the polling counts only bytes from this reply.
            myp.DiscardOutBuffer()
            myp.DiscardInBuffer()
            Sleep(2)
            myp.Write(b, 0, N)
            Sleep(CInt(DT))
            TT1 = 0

            ' The loop always runs at least once; with TTN = 50 it gives up after the 51st poll.
            Do
                TT1 = TT1 + 1
                Sleep(10)

                ReadCount = myp.BytesToRead
            Loop Until TT1 > TTN Or ReadCount >= RN

        Catch ex As Exception
            Runss = WWss & " 异常 [" & TT1 & "]"
            GoTo Exit_ErrorCode
        End Try

        Try
            RWCount = RWCount + 1
            ReDim Preserve C_Setting.RWLog(RWCount)
            C_Setting.RWLog(RWCount) = WWss & " ----》》  Time = " & DT & " Cycles = " & TT1
        Catch ex As Exception
            ' If logging fails, RWCount is set to -1, so the next call starts the log again at
            ' index 0.
            RWCount = -1
        End Try


        If TT1 > TTN Then
            Runss = WWss & " 超时 [" & TT1 & "]"
            ' With TTN = 50 a timeout adds 5. An answer on the first poll lowers the latency by
            ' 10, down to a floor of 5. More than 40 polls adds 20.
            RWLatency = RWLatency + TTN \ 10
        Else
            If TT1 = 1 Then
                RWLatency = RWLatency - 10
                If RWLatency < 5 Then RWLatency = 5
            ElseIf TT1 > 40 Then
                RWLatency = RWLatency + 20
            End If
            RRss = ""
            ReadCount = myp.BytesToRead
            If ReadCount > 0 Then
                Try
                    ReadOD = New Byte(ReadCount - 1) {}
                    myp.Read(ReadOD, 0, ReadCount)
                    RRss = Array_string(ReadOD, 0, ReadCount - 1)
                Catch ex As Exception
                End Try
            End If

            'Checkss
            If Checkss = "" Then
                Runcode = True
                Return Runcode
            Else
                ' The comparison is on spaced uppercase hex text, so Checkss "06" matches a reply
                ' that begins with byte 6.
                If RRss.Length >= Checkss.Length AndAlso RRss.Substring(0, Checkss.Length) = Checkss Then
                    Runcode = True
                    Return Runcode
                End If
            End If
            myp = Nothing
        End If
Exit_ErrorCode:
        Runcode = False
        Return Runcode
    End Function
End Module
