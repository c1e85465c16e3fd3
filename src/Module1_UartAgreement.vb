' Configures the shared serial port, lists the machine's COM ports in a list box, and builds the
' table of outgoing commands. Each command is first written as text: hex byte pairs separated by
' spaces. StrData then turns that text into bytes in row P of WriteBuf and stores the byte count
' in ComD(P). CommandLoad fills rows 1–4 and then rows RDstartline to RDstopline, in rising row
' order.
Imports System.IO.Ports

Module Module1_UartAgreement
#Region "  UART   "
    Public Password As String
    Public TIMEREAD As Long
    Public MSCOMMFlag As Boolean
    Public APt As RadioButton
    Public ComListID() As Integer
    Public ComList() As String

    Public Sub UART_Init()
        With A.SerialPort1
            .BaudRate = 9600
            .Parity = Parity.None    '无校验""
            .DataBits = 8
            .StopBits = StopBits.One
            .DtrEnable = True
            .RtsEnable = True

        End With
    End Sub

    Public Sub Get_PortName()
        Dim ssList() As String
        Dim jj As Integer
        Dim i As Integer
        ' Both arrays are reset so that a rescan with fewer ports leaves no stale entries, since
        ' ReDim Preserve below grows them from empty.
        ComListID = Nothing
        ComList = Nothing
        ssList = SerialPort.GetPortNames
        jj = UBound(ssList)
        With AFcom.ListBox1
            .Items.Clear() '  add name to ListBox 
            ' UBound of an empty array is -1, so when there are no ports the list box stays empty
            ' and both arrays stay Nothing.
            If jj = -1 Then
                Exit Sub
            End If
            'get com  ID []
            jj = -1
            For Each aa As String In ssList
                i = aa.IndexOf("COM")
                If i > -1 Then
                    jj = jj + 1
                    ReDim Preserve ComListID(jj)
                    ' The number is whatever is left after "COM" is removed, so "COM12" gives 12;
                    ' any other leftover characters make CInt throw.
                    ComListID(jj) = CInt(aa.Replace("COM", ""))
                End If
            Next
            If ComListID Is Nothing Then
                Exit Sub
            Else
                ' Sorting the numbers rather than the names puts COM2 before COM10.
                Array.Sort(ComListID)
                jj = -1
                For Each aa As Integer In ComListID
                    jj = jj + 1
                    ReDim Preserve ComList(jj)
                    ComList(jj) = "COM" & aa
                    .Items.Add(ComList(jj))
                Next
            End If
        End With
    End Sub

    ''' <summary>
    ''' Slot 1 holds "02" followed by the hex ASCII code of each character of Greeting. Slots 2–4
    ''' hold single bytes, and slots 5–130 hold 126 read frames.
    ''' </summary>
    Public Sub CommandLoad()
        Dim Greeting As String
        Dim Add As Integer
        TIMEREAD = 50
        Dim TXss(7) As String
        Dim dd As String
        Dim AddStr As String
        Dim FLASHADD As Integer
        Greeting = "F1OGRAM"
        ' Hex(Asc) of each of the 7 characters fills TXss(1) to TXss(7), so the joined text is an
        ' 8-byte frame that starts with "02".
        For Add = 0 To 6
            TXss(Add + 1) = Hex(Asc(Greeting.Substring(Add, 1)))
        Next
        TXss(0) = "02"
        dd = String.Join(Space(1), TXss)
        StrData(1, dd)

        StrData(2, "02")
        StrData(3, "06")
        StrData(4, "05")

        ' NUMtoHEX(8) gives "08", the last byte of every read frame.
        AddStr = NUMtoHEX(8)
        For Add = 0 To RDstopline - RDstartline
            ' Addresses go up in steps of 8. For Add = 3, FLASHADD = 24, which gives the text "52
            ' 00 18 08".
            FLASHADD = Add * &H8
            dd = "52 " & HEXss(CByte(FLASHADD \ 256)) & Space(1) & HEXss(CByte(FLASHADD Mod 256)) & Space(1) & AddStr
            StrData(Add + RDstartline, dd)
        Next
    End Sub

    Public Sub StrData(P As Integer, S As String)

        Dim sss() As String = S.Trim.Split({Space(1)}, StringSplitOptions.RemoveEmptyEntries)
        For Add = 0 To sss.Length - 1
            ' Val with the "&H" prefix reads each token as hex, so "52" becomes 82; a value above
            ' 255 makes CByte throw.
            Dim sin As Integer = CInt(Val("&H" & sss(Add)))
            WriteBuf(P, Add) = CByte(sin)
        Next
        ' ComD is resized to exactly P+1 entries, so a later call with a smaller P cuts off the
        ' higher rows; CommandLoad avoids this by going in rising order.
        ReDim Preserve ComD(P)
        ComD(P) = CByte(sss.Length)
    End Sub

#End Region

End Module
