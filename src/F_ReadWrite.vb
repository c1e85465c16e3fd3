''' <summary>
''' Runs a full read or write of the radio over the serial port. Read_Comport tries the port in
''' COMStatus first; if that is empty or its run returns False, it walks ComList from Get_PortName,
''' skipping COM1, until a run returns True. RWStart does the handshake when required, moves
''' channels 0 to CHMax0 - 1, shows the outcome and closes the port. Runcode is the shared flag each
''' step leaves behind.
''' </summary>
Module H_读写频
#Region "读写"
    Public Sub Read_Comport(ByVal RorW As Boolean)
        UART_Init()
        If A.COMStatus.Text <> "" Then
            If A.SerialPort1.IsOpen Then A.SerialPort1.Close()
            A.SerialPort1.PortName = A.COMStatus.Text
            If Not Uart.COMopen(True) Then
                AFcom.ShowDialog()
                Exit Sub
            End If
            TnowRW = My.Computer.Clock.TickCount
            ' A True result ends here; False falls through to the port scan below, which may retry
            ' this same port.
            If RWStart(RorW) Then Exit Sub
        End If
        Get_PortName()
        Dim PortIndex As Integer = -1
        For Each ComName As String In If(ComList, New String() {})
            If A.SerialPort1.IsOpen Then A.SerialPort1.Close()
            PortIndex += 1
            If ComName <> "COM1" Then
                AFcom.ListBox1.SelectedIndex = PortIndex
                A.COMStatus.Text = ComName
                A.SerialPort1.PortName = ComName
                SaveComport = ComList(PortIndex).Replace("COM", "")
                UART_Init()
                ' A port that cannot be opened is left to COMopen, which reports it.
                Try
                    A.SerialPort1.Open()
                Catch ex As Exception
                End Try
                ' A port that still fails ends the whole scan with the port dialog instead of
                ' moving on to the next one.
                If Not Uart.COMopen(True) Then
                    AFcom.ShowDialog()
                    Exit Sub
                End If
                TnowRW = My.Computer.Clock.TickCount
                If RWStart(RorW) Then Exit Sub
            End If
        Next
    End Sub

    Public Function RWStart(ByVal RorW As Boolean) As Boolean
        PassWordFlag = True
        If RWLatency > 400 Then RWLatency = 20
        Try
            ' With Communication = 1 the radio must first shake hands and accept the password.
            Dim HandOK As Boolean = HANDSRT <> "1" OrElse (Connect1() AndAlso SendStart1() AndAlso PassWordFlag)
            Select Case RorW
                Case False                  '写
                    ControlToData()
                    If HandOK AndAlso WriteFQData(0, CHMax0) Then
                        FormMsgBox(ProgName, 2, LangStr(1420), 300, 160)
                    Else
                        FormMsgBox(ProgName, 2, LangStr(1421), 300, 160)
                    End If
                Case True                   '读
                    If HandOK AndAlso ReadFQData(0, CHMax0) Then
                        FormMsgBox(ProgName, 2, LangStr(1418), 300, 160)
                        ReadToLoad()
                    Else
                        FormMsgBox(ProgName, 2, LangStr(1419), 300, 160)
                    End If
            End Select
            ' MsgKey holds the button picked in the dialog: Yes, or 8, closes the progress form, No
            ' resets its bar.
            Select Case MsgKey
                Case MFormMsgBoxbuttoncodeNames.YesKey, 8
                    AFRW.Close()
                Case MFormMsgBoxbuttoncodeNames.NoKey
                    AFRW.PG.Value = 0
            End Select
        Catch ex As Exception
            FormMsgBox(ProgName, 2, LangStr(1220), 300, 160)
        End Try
        RWTime_Resave()
        If A.SerialPort1.IsOpen Then A.SerialPort1.Close()
        ' The result is Runcode, not HandOK: SendStart1 leaves Runcode True even after a rejected
        ' password, so Read_Comport stops scanning then.
        Return Runcode
    End Function
#End Region

End Module

Module H_Connect
#Region "握手"
    Public Function Connect1() As Boolean
        PassWordFlag = True
        If RWLatency > 400 Then RWLatency = 20
        For i = 0 To 7
            TX1(i) = WriteBuf(1, i)
        Next
        Dim j As Integer

        ' Up to four attempts with the same frame; the loop stops as soon as Runcode is True, and
        ' each failed send records the reply in Runss.
        For j = 0 To 3
            If Not SCsend1(TX1, 8, RWLatency, RWCycles, 1, "06") Then Runss = "握手命令失败 <" + RRss
            If Runcode Then Exit For
        Next
        Return Runcode
    End Function
#End Region

End Module
