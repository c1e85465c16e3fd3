' Stand-in for the radio, a device that can't be had here. It sits on the far end of a socat pty
' pair (radio.sh) and answers Analog1's frames from what it holds: the 20 setting bytes and the
' 16 channels of 45 bytes of a .dat file, written back to that file after each write frame.
' Usage: RadioStandIn.exe PORT FILE.dat [PASSWORD], PASSWORD being six hex bytes (FF when none).
Module RadioStandIn
    Private Lines() As String
    Private Setting() As Byte
    Private Channel(15)() As Byte

    Sub Main(ByVal Args() As String)
        Dim Port As New FileStream(Args(0), FileMode.Open, FileAccess.ReadWrite, FileShare.ReadWrite, 1)
        Lines = File.ReadAllLines(Args(1))
        Setting = Bytes(Lines(1))
        For c As Integer = 0 To 15
            Channel(c) = Bytes(Lines(c + 2))
        Next
        Dim Password() As Byte = Bytes(If(Args.Length > 2, Args(2), "FF FF FF FF FF FF"))
        Dim Buf As New List(Of Byte), Chunk(511) As Byte
        Console.WriteLine("Radio stand-in on " & Args(0))
        Do
            Buf.AddRange(Chunk.Take(Port.Read(Chunk, 0, Chunk.Length)))
            Do While Buf.Count > 0
                Dim Size As Integer = FrameSize(Buf)
                If Size > Buf.Count Then Exit Do
                Dim Reply() As Byte = Answer(Buf.Take(Size).ToArray(), Password, Args(1))
                Buf.RemoveRange(0, Size)
                If Reply IsNot Nothing Then Port.Write(Reply, 0, Reply.Length) : Port.Flush()
            Loop
        Loop
    End Sub

    ''' <summary>
    ''' The length of the frame that Buf starts with: AA frames by their command byte (2 for an
    ''' unknown one), 02 with "F1OGRAM" the handshake, any other byte alone.
    ''' </summary>
    Private Function FrameSize(ByVal Buf As List(Of Byte)) As Integer
        If Buf(0) = &H2 AndAlso Buf.Count > 1 Then Return 8
        If Buf(0) <> &HAA Then Return 1
        If Buf.Count < 2 Then Return 2
        Select Case Buf(1)
            Case &H34 : Return 4
            Case &H23 : Return 5
            Case &H36 : Return 20
            Case &H24 : Return 45
            Case Else : Return 2
        End Select
    End Function

    Private Function Answer(ByVal F() As Byte, ByVal Password() As Byte, ByVal DatFile As String) As Byte()
        Select Case F(0)
            Case &H2
                If F.Length = 8 Then Return {&H6}
                Return {&H53, 0, 0, 0, 0, 0, 0, 0}
            Case &H6
                Return {&H6}
            Case &H5
                Return Password
            Case &HAA
                Select Case F(1)
                    Case &H34
                        Return Setting
                    Case &H23
                        Return Channel(F(4) - 1)
                    Case &H36
                        Array.Copy(F, 4, Setting, 4, 16)
                    Case &H24
                        Array.Copy(F, 4, Channel(F(4) - 1), 4, 41)
                    Case Else
                        Return Nothing
                End Select
                Lines(1) = Hexes(Setting)
                For c As Integer = 0 To 15
                    Lines(c + 2) = Hexes(Channel(c))
                Next
                File.WriteAllLines(DatFile, Lines)
        End Select
        Return Nothing
    End Function

    Private Function Bytes(ByVal Line As String) As Byte()
        Return Line.Split({" "c}, StringSplitOptions.RemoveEmptyEntries).Select(Function(h) Convert.ToByte(h, 16)).ToArray()
    End Function

    Private Function Hexes(ByVal B() As Byte) As String
        Return String.Join(" ", B.Select(Function(x) x.ToString("X2"))) & " "
    End Function
End Module
