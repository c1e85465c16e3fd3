''' <summary>
''' Moves settings between A's controls and the PublicParam and ChannelParam arrays, in both
''' directions. ControlToData stores each frequency as four bytes of its value times 100000, and
''' each tone as a type byte plus two value bytes. ReadToLoad reverses this, using FreqToString and
''' CTCDCSToString to decode each row. The index mappings in the two directions mirror each other,
''' so a change to one needs the same change to the other. ReadToLoad indexes into the grid's column
''' lists, so LangChanged must have filled them first.
''' </summary>
Module G_ReadToLoad
    ''' <summary>
    ''' Copies the form back into PublicParam and ChannelParam. Per row: 4 channel number, 5 to 8
    ''' receive and 9 to 12 transmit frequency, 13 to 15 and 16 to 18 the two tone slots (type byte,
    ''' then two value bytes), 19 to 24 option list positions.
    ''' </summary>
    Public Sub ControlToData()
        With A
            PublicParam(4) = .ComboBox2.SelectedIndex
            PublicParam(5) = .ComboBox3.SelectedIndex
            PublicParam(6) = .ComboBox4.SelectedIndex
            PublicParam(7) = .ComboBox5.SelectedIndex
            PublicParam(8) = .ComboBox7.SelectedIndex '语言
            ' Any position above 0 is saved as 2, and ReadToLoad shows both 1 and 2 as position 1.
            ' With no selection (-1), neither case matches and PublicParam(9) keeps its old value.
            Select Case .ComboBox8.SelectedIndex
                Case 0
                    PublicParam(9) = 0
                Case Is > 0
                    PublicParam(9) = 2
            End Select
            PublicParam(10) = 0
            PublicParam(11) = If(.CheckBox1.Checked, 1, 0)
            ' Position 3 becomes 5, not 4. A value ReadToLoad does not expect comes back as
            ' position 0.
            Select Case .ComboBox9.SelectedIndex
                Case 0
                    PublicParam(12) = 0 '关闭
                Case 1
                    PublicParam(12) = 2 '25
                Case 2
                    PublicParam(12) = 3 '50
                Case 3
                    PublicParam(12) = 5 '100
            End Select
            Select Case .ComboBox10.SelectedIndex
                Case 0
                    PublicParam(13) = 0 '关闭
                Case 1
                    PublicParam(13) = 2 '25
                Case 2
                    PublicParam(13) = 3 '50
                Case 3
                    PublicParam(13) = 5 '100
            End Select
            PublicParam(14) = .ComboBox11.SelectedIndex
            PublicParam(19) = .ComboBox14.SelectedIndex
            Dim Freq As Double
            Dim FreqStr1 As String
            Dim CTC As String
            Dim CTCdata As String
            Dim Slot As Integer
            For i As Integer = 0 To .DGV.Rows.Count - 1
                ChannelParam(i, 4) = Val(.DGV.Item(0, i).Value) '信道号
                '接收频率
                Freq = Val(Replace(.DGV.Item(1, i).Value, ",", "."))
                ' Multiplying by 100000 keeps five decimals as a whole number. For example, 145.5
                ' gives 14550000, hex 00DE03F0, and the loop stores 00, DE, 03, F0 at bytes 5 to
                ' 8, first pair first.
                FreqStr1 = Z_SUB.NUMtoHEX(Freq * 100000).PadLeft(8, "0")
                For j As Integer = 0 To 3
                    ChannelParam(i, 4 + j + 1) = Val("&H" & FreqStr1.Substring(j * 2, 2))
                Next
                '发射频率
                Freq = Val(Replace(.DGV.Item(3, i).Value, ",", "."))
                FreqStr1 = Z_SUB.NUMtoHEX(Freq * 100000).PadLeft(8, "0")
                For j As Integer = 0 To 3
                    ChannelParam(i, 4 + j + 5) = Val("&H" & FreqStr1.Substring(j * 2, 2))
                Next
                'CTCDCS
                For j As Integer = 1 To 2
                    CTC = .DGV.Item(j * 2, i).Value
                    Slot = 4 + (j - 1) * 3 + 9
                    Select Case CTC
                        ' An empty cell gives Nothing, which VB compares equal to "", so blank
                        ' cells also clear all three bytes.
                        Case "", "OFF", "关闭" '关闭
                            For k As Integer = 0 To 2
                                ChannelParam(i, Slot + k) = 0
                            Next
                        ' The encrypted texts leave the slot's three bytes as they were.
                        Case "加密", "Encrypted" '加密
                        Case Else
                            Select Case Right(CTC, 1)
                                ' A DCS text such as D023N reads the three characters after the
                                ' first as octal, so 023 gives 19. The type byte is 2 for N and 3
                                ' for I.
                                Case "N", "I"
                                    ChannelParam(i, Slot) = If(Right(CTC, 1) = "N", 2, 3)
                                    CTCdata = Val("&O" & CTC.Substring(1, 3)).ToString
                                Case Else
                                    ChannelParam(i, Slot) = 1
                                    ' A CTCSS tone is kept in tenths by dropping the separator, so
                                    ' 88.5 or 88,5 becomes 885.
                                    CTCdata = Replace(CTC, ".", "")
                                    CTCdata = Replace(CTCdata, ",", "")
                            End Select
                            ' Hex turns the decimal string into four hex digits, split into two
                            ' bytes: 885 gives 0375 (bytes 03 and 75), and 19 gives 0013.
                            CTCdata = Hex(CTCdata).PadLeft(4, "0")
                            For k As Integer = 0 To 1
                                ChannelParam(i, Slot + k + 1) = Val("&H" & CTCdata.Substring(k * 2, 2))
                            Next
                    End Select
                Next
                ' Stores the position in the column list, or -1 (FF, integer checks being off) when
                ' the cell text is not in it.
                ChannelParam(i, 19) = .Column8.Items.IndexOf(.DGV.Item(8, i).Value)
                ChannelParam(i, 20) = .Column7.Items.IndexOf(.DGV.Item(7, i).Value)
                ChannelParam(i, 21) = .Column6.Items.IndexOf(.DGV.Item(6, i).Value)
                ChannelParam(i, 22) = .Column5.Items.IndexOf(.DGV.Item(5, i).Value)
                ChannelParam(i, 23) = .Column10.Items.IndexOf(.DGV.Item(10, i).Value)
                ChannelParam(i, 24) = .Column11.Items.IndexOf(.DGV.Item(11, i).Value)
            Next
        End With
    End Sub
    Public Sub ReadToLoad()
        With A
            'Setting
            Try
                .ComboBox2.SelectedIndex = PublicParam(4)
            Catch ex As Exception
                .ComboBox2.SelectedIndex = 0
            End Try
            Try
                .ComboBox3.SelectedIndex = PublicParam(5)
            Catch ex As Exception
                .ComboBox3.SelectedIndex = 0
            End Try
            Try
                .ComboBox4.SelectedIndex = PublicParam(6)
            Catch ex As Exception
                .ComboBox4.SelectedIndex = 0
            End Try
            Try
                .ComboBox5.SelectedIndex = PublicParam(7)
            Catch ex As Exception
                .ComboBox5.SelectedIndex = 0
            End Try
            Try
                .ComboBox7.SelectedIndex = PublicParam(8)
            Catch ex As Exception
                .ComboBox7.SelectedIndex = 0
            End Try
            Try
                ' Any value other than 0, 1 or 2 matches no case and leaves the current selection
                ' unchanged.
                Select Case PublicParam(9)
                    Case 0
                        .ComboBox8.SelectedIndex = 0 '关闭
                    Case 1, 2
                        .ComboBox8.SelectedIndex = 1 '开启
                End Select
            Catch ex As Exception
                .ComboBox8.SelectedIndex = 0
            End Try
            Try
                .CheckBox1.Checked = PublicParam(11) <> 0
            Catch ex As Exception
                .CheckBox1.Checked = False
            End Try
            Try
                ' Reverses the 0, 2, 3, 5 mapping of ControlToData. Any other value, including 1
                ' or 4, shows as position 0.
                Select Case PublicParam(12)
                    Case 0
                        .ComboBox9.SelectedIndex = 0
                    Case 2
                        .ComboBox9.SelectedIndex = 1
                    Case 3
                        .ComboBox9.SelectedIndex = 2
                    Case 5
                        .ComboBox9.SelectedIndex = 3
                    Case Else
                        .ComboBox9.SelectedIndex = 0
                End Select
            Catch ex As Exception
                .ComboBox9.SelectedIndex = 0
            End Try
            Try
                Select Case PublicParam(13)
                    Case 0
                        .ComboBox10.SelectedIndex = 0
                    Case 2
                        .ComboBox10.SelectedIndex = 1
                    Case 3
                        .ComboBox10.SelectedIndex = 2
                    Case 5
                        .ComboBox10.SelectedIndex = 3
                    Case Else
                        .ComboBox10.SelectedIndex = 0
                End Select
            Catch ex As Exception
                .ComboBox10.SelectedIndex = 0
            End Try
            Try
                .ComboBox11.SelectedIndex = PublicParam(14)
            Catch ex As Exception
                .ComboBox11.SelectedIndex = 0
            End Try
            Try
                .ComboBox14.SelectedIndex = PublicParam(19)
            Catch ex As Exception
                .ComboBox14.SelectedIndex = 0
            End Try
            Dim FreqStr1 As String
            Dim FreqStr2 As String
            Dim FreqNum As Double
            For i As Integer = 0 To .DGV.Rows.Count - 1
                '接收频率
                FreqStr1 = FreqToString(i, 1)
                FreqStr2 = FreqToString(i, 5)
                If FreqStr1 = "FFFFFFFF" Or FreqStr1 = "00000000" Then
                    .DGV.Item(1, i).Value = Nothing
                Else
                    FreqNum = Val(FreqStr1) / 100000
                    If (RXFQMin <= FreqNum And FreqNum <= RXFQMax) = False Then
                        '不在范围内，则进行调整。
                        For j As Integer = 0 To CB1Max - 1
                            .CB1index = j
                            .ComboBox1.SelectedIndex = j
                            If (RXFQMin <= FreqNum And FreqNum <= RXFQMax) Then
                                Exit For
                            End If
                        Next
                    End If
                    ' 14550000 shows as 145.5. CStr follows the current culture, so the decimal
                    ' may appear as a comma, which ControlToData converts back.
                    .DGV.Item(1, i).Value = CStr(Val(FreqStr1) / 100000)
                End If
                '发射频率
                If FreqStr2 = "FFFFFFFF" Or FreqStr2 = "00000000" Then
                    .DGV.Item(3, i).Value = Nothing
                Else
                    .DGV.Item(3, i).Value = CStr(Val(FreqStr2) / 100000)
                End If
                ' Rows without a receive frequency skip the tone and option cells, which keep
                ' whatever they held before.
                If .DGV.Item(1, i).Value = Nothing Then Continue For
                .DGV.Item(2, i).Value = CTCDCSToString(i, 0)
                .DGV.Item(4, i).Value = CTCDCSToString(i, 1)
                ' Bytes 19 to 24 are used directly as list positions with no fallback, so each
                ' must be a valid position in the lists LangChanged fills.
                .DGV.Item(5, i).Value = .Column5.Items.Item(ChannelParam(i, 22))
                .DGV.Item(6, i).Value = .Column6.Items.Item(ChannelParam(i, 21))
                .DGV.Item(7, i).Value = .Column7.Items.Item(ChannelParam(i, 20))
                .DGV.Item(8, i).Value = .Column8.Items.Item(ChannelParam(i, 19))
                .DGV.Item(10, i).Value = .Column10.Items.Item(ChannelParam(i, 23))
                .DGV.Item(11, i).Value = .Column11.Items.Item(ChannelParam(i, 24))
            Next
        End With
    End Sub
    ''' <summary>
    ''' Joins the bytes at 4+P to 7+P, most significant first, and returns the value as decimal
    ''' digits padded to 8. This reverses ControlToData: 02, 9D, 19, 10 gives "43850000", shown as
    ''' 438.5. Four FF bytes, erased memory, give the marker "FFFFFFFF". On any exception the partly
    ''' built string is returned.
    ''' </summary>
    Public Function FreqToString(ByVal L As Integer, ByVal P As Integer) As String
        Dim HexStr As String = ""
        Try
            For i As Integer = 0 To 3
                HexStr &= Z_SUB.NUMtoHEX(ChannelParam(L, 4 + P + i))
            Next
            ' All-zero bytes give 0, which the padding turns into 00000000, the other value
            ' ReadToLoad shows as empty.
            If HexStr <> "FFFFFFFF" Then HexStr = Val("&H" & HexStr).ToString.PadLeft(8, "0")
        Catch ex As Exception
        End Try
        Return HexStr
    End Function
    ''' <summary>
    ''' P = 0 reads bytes 13 to 15 and P = 1 reads bytes 16 to 18, matching ControlToData. The two
    ''' value bytes are joined as four hex digits before the type byte is checked.
    ''' </summary>
    Public Function CTCDCSToString(ByVal L As Integer, ByVal P As Integer) As String
        Dim Tone As String
        Dim Slot As Integer = 4 + P * 3 + 9
        Tone = Z_SUB.NUMtoHEX(ChannelParam(L, Slot + 1)) & Z_SUB.NUMtoHEX(ChannelParam(L, Slot + 2)) '记录CTCDCS值,统一放到“Tone”中
        Select Case ChannelParam(L, Slot)
            Case 0
                ' Type 0 and any unknown type both show the text from LangStr(1322).
                Tone = LangStr(1322) '关闭
            Case 1
                ' Type 1 holds tenths: 0375 is 885, shown as 88.5. Format follows the current
                ' culture, so the separator may be a comma, which ControlToData also strips.
                Tone = Format(Val("&H" & Tone) / 10, "0.0")
            Case 2, 3
                Tone = "D" & Oct("&H" & Tone).PadLeft(3, "0") & If(ChannelParam(L, Slot) = 2, "N", "I")
            Case Else
                Tone = LangStr(1322) '关闭
        End Select
        CTCDCSToString = Tone
    End Function

    ''' <summary>
    ''' A value above MX is reset to 0 in ReadData itself, and 0 is returned. With MX = 3, a stored
    ''' 7 becomes 0, while a stored 3 is returned unchanged.
    ''' </summary>
    Public Function ReadDataCheckB(ByVal L As Integer, ByVal P As Integer, ByVal MX As Byte) As Byte
        If ReadData(L, P) > MX Then ReadData(L, P) = 0
        Return ReadData(L, P)
    End Function
End Module
