Module MMsgBox
    Public FormMsgBoxbuttoncode As Integer = 0
    Public MsgKey, FormMsgBoxStyle, FormMsgBoxbutton1 As Integer
    ' 功能：为表单显示模式对话框。
    ' 入口：标题字符串，样式，提示内容，宽度，高度。
    ' 出口：0,1,2,...按钮号。
    Public Function FormMsgBox(ByVal Title As String, ByVal Style As Integer, ByVal str As String, ByVal Mwidth As Integer, ByVal Mheight As Integer) As Integer
        FormMsgBoxbutton1 = 0
        ' Pending window messages are handled, with a 10 ms pause, before AFmsg is rebuilt for
        ' this call.
        Application.DoEvents() : Sleep(10)
        Dim Elapsed As Double
        With AFmsg
            AFmsg.Text = Title
            FormMsgBoxStyle = Style
            .BNReTry.Text = LS(1434, LSid)   '重试
            ' MsgKey starts at 99 and is returned after ShowDialog; styles 1 and 11 replace it
            ' with YesKey (1) before showing.
            MsgKey = 99
            .Width = 300
            .Height = 160
            .StartPosition = FormStartPosition.CenterScreen
            ' Every button is parked at Top 300, below the 160-pixel default height, so it is out
            ' of sight; each style moves up only the buttons it uses, for example to 84, 88 or 90.
            .BNcancel.Top = 300
            .BNcancel4.Top = 300
            .BNReTry.Top = 300
            .Button1.Top = 300  ' 刷新
            .BNyes.Top = 300 : .BNno.Top = 300
            .BNyes.Text = LangStr(1001)
            .BNno.Text = LangStr(1002)
            .Button1.Text = LangStr(1001)
            ' Only styles 1, 11, 12 and 2 take Mwidth and Mheight; 3, 4 and 5 set their own size,
            ' and 21 and 213 keep 300 by 160.
            Select Case Style
                Case 1
                    .Width = Mwidth
                    .Height = Mheight
                    .StartPosition = FormStartPosition.Manual
                    ' Style 1 sits 70 pixels in from the main form's top-right corner: with A at X
                    ' 100, width 800 and Mwidth 300, the left edge is 100 + 800 - 300 - 70 = 530.
                    .Location = New Point(A.Location.X + A.Width - Mwidth - 70 _
                        , A.Location.Y + 70)
                    .BNno.Top = 88
                    .BNno.Left = 180
                    .BNyes.Top = 88 : .BNyes.Left = 85
                    .BNyes.Text = LangStr(1001)
                    .BNno.Text = LangStr(1002)
                    .Label1.Text = "         " & str
                    .BNyes.Enabled = True : MsgKey = MFormMsgBoxbuttoncodeNames.YesKey
                ' Style 11 matches style 1 but is anchored 70 pixels in from the main form's
                ' top-left corner.
                Case 11
                    .Width = Mwidth
                    .Height = Mheight
                    .StartPosition = FormStartPosition.Manual
                    .Location = New Point(A.Location.X + 70, A.Location.Y + 70)
                    .BNno.Top = 88
                    .BNno.Left = 180
                    .BNyes.Top = 88 : .BNyes.Left = 85
                    .BNyes.Text = LangStr(1001)
                    .BNno.Text = LangStr(1002)
                    .Label1.Text = "         " & str
                    .BNyes.Enabled = True : MsgKey = MFormMsgBoxbuttoncodeNames.YesKey
                Case 12
                    .Width = Mwidth : .Height = Mheight
                    .Button1.Left = 160
                    .Button1.Top = 84
                    .Label1.Text = "         " & str
                ' Style 2 reports read and write results beside the AFRW dialog.
                Case 2
                    .Width = Mwidth
                    .Height = Mheight
                    .StartPosition = FormStartPosition.Manual
                    .Location = New Point(AFRW.Location.X + 70, AFRW.Location.Y + 70)
                    .Button1.Left = 160 : .Button1.Top = 84
                    .Label1.Text = "         " & str
                    ' TnowRW is taken just before RWStart runs, so this is the job's time in
                    ' seconds: 2345 ticks give 2.345, shown as 2.35 in the title when Debug is
                    ' set.
                    Elapsed = (My.Computer.Clock.TickCount - TnowRW) / 1000
                    If Debug = True Then
                        Dim TZ1, TZ2 As String
                        ' A single-line If covers both assignments after Then, and the two
                        ' conditions are opposite, so exactly one pair is set.
                        If LangFlag Then TZ1 = ", 使用" : TZ2 = "秒"
                        If Not LangFlag Then TZ1 = ", in " : TZ2 = " seconds"
                        AFmsg.Text = Title + TZ1 + CStr(Math.Round(Elapsed, 2)) + TZ2
                    End If
                    .Button1.Enabled = True
                ' Style 21 puts Retry on the left and the fourth cancel button on the right, both
                ' at Top 88, near AFRW.
                Case 21
                    .StartPosition = FormStartPosition.Manual
                    .Location = New Point(AFRW.Location.X + 70, AFRW.Location.Y + 70)
                    .Button1.Visible = True
                    .Label1.Text = "         " & str
                    .BNcancel4.Top = 88 : .BNReTry.Top = 88
                    .BNReTry.Left = 85 : .BNcancel4.Left = 180
                Case 213
                    ' A manual start with no new Location leaves the form wherever it was last
                    ' placed.
                    .StartPosition = FormStartPosition.Manual
                    .Button1.Visible = True
                    .Label1.Top = 23 : .Label1.Left = 25
                    .Label1.Text = str
                ' Style 3 offers three choices, texts 1525 to 1527, spaced 80 pixels apart on a
                ' form 320 pixels wide.
                Case 3
                    .BNyes.Text = LangStr(1525)
                    .BNno.Text = LangStr(1526)
                    .BNcancel.Text = LangStr(1527)
                    .Width = 320
                    .Height = 160
                    .Label1.Text = "         " & str
                    .BNyes.Left = 45
                    .BNno.Left = 125
                    .BNcancel.Left = 205
                    .BNyes.Top = 90 : .BNno.Top = 90 : .BNcancel.Top = 90
                Case 4
                    .Width = 300 : .Height = 160
                    .Label1.Text = "         " & str
                    .Label1.Top = 25 : .Label1.Left = 25
                Case 5
                    .Label1.Top = 25
                    .Height = 170
                    .Button1.Visible = True
                    .Button1.Top = 100
                    .Label1.Text = "         " & str

                ' An unknown style, such as 0, returns 0 without showing the dialog, though its
                ' caption and button texts have already been changed.
                Case Else
                    Return 0
            End Select
            .ShowDialog()
            Application.DoEvents() : Sleep(10)
        End With
        ' RWStart compares this value with YesKey, 8 and NoKey.
        Return MsgKey

    End Function
End Module
Module Module1_DataPublic
    ''' <summary>
    ''' Counts sent frames; SCsend1 uses it as the next index into RWLog and sets it to -1 when
    ''' logging fails, so the next entry lands at 0.
    ''' </summary>
    Public RWCount As Integer = 0       '计数
    ''' <summary>
    ''' AFRW's OK button sets this False and its Cancel button sets it True.
    ''' </summary>
    Public RWCancel As Boolean ' 能否点取消
    ''' <summary>
    ''' RWStart and Connect1 set it True before the handshake, and RWStart accepts the handshake
    ''' only if it is still True afterwards.
    ''' </summary>
    Public PassWordFlag As Boolean
    '=====================密码=====================
    Public MiMa As Boolean '读/写密码
    Public PublicParam(19) As Byte
    Public ChannelParam(15, 44) As Byte
    Public ComD() As Byte, RRW() As Byte  '密码

    ''' <summary>
    ''' Row P of WriteBuf holds one command frame of up to 12 bytes, filled by StrData, which stores
    ''' the frame's length in ComD(P).
    ''' </summary>
    Public WriteBuf(RDstopline, 11), ReadData(RDstopline, 11) As Byte

    Public CopyReadData(,) As Byte            '读取所有寄存器拷贝

    ' 握手,
    Public HandSk As String          '握手识别
End Module
Module Module1_ZFile
    ''' <summary>
    ''' DAT keeps the lines of the last loaded file and DATn its last index, for example 17 for an
    ''' 18-line file.
    ''' </summary>
    Public DAT() As String, DATn As Integer
    Public DATpath As String

    Public StrWrite() As String
    Public StrRead() As String


    ''' <summary>
    ''' Returns False only when Dir finds no such file; otherwise D gets every line and N the last
    ''' index.
    ''' </summary>
    Public Function DAT_Load(ByVal FileName As String _
       , ByRef D() As String, ByRef N As Integer _
       , ByVal Disp As Boolean _
       , ByVal Savecode As Boolean) As Boolean
        Try
            If Dir(FileName) = Nothing Then
                Return False
            End If
            D = System.IO.File.ReadAllLines(FileName)
            N = UBound(D)
        Catch ex As Exception

        End Try
        Return True
    End Function

    Public Function File_Open(ByVal FileName As String) As Boolean
        ' Runss starts as the general failure text, so every path that reaches the style 12
        ' message shows it unless the header check replaces it.
        Runss = LangStr(1220)
        Runcode = DAT_Load(FileName, DAT, DATn, False, False)
        If Runcode Then
            If DAT(0).ToUpper <> DatFirstName.ToUpper Then
                Runss = LangStr(1219) '注意DAT文件首行必须为系统名
            Else
                Try
                    Dim AR() As String = DAT(1).Trim.Split(" ")
                    For N As Integer = 0 To 19
                        ' Val reads each space-separated token as hex, so "A1" becomes 161; a
                        ' short line throws into the Catch below and leaves the bytes already
                        ' parsed in place.
                        PublicParam(N) = Val("&H" & AR(N))
                    Next
                    For N As Integer = 2 To DATn
                        AR = DAT(N).Trim.Split(" ")
                        For i As Integer = 0 To 44
                            ChannelParam(N - 2, i) = Val("&H" & AR(i))
                        Next
                    Next
                    Return True
                Catch
                End Try
            End If
        End If
        FormMsgBox(ProgName, 12, Runss, 300, 160)
        Return False
    End Function

    Public Sub FormDataLoad()
        ' The default data is DataLoad.dat in the program's start-up folder; a failed load shows
        ' File_Open's message.
        Dim NM As String = System.Windows.Forms.Application.StartupPath + "\DataLoad.dat"
        File_Open(NM)
    End Sub

    Public Sub File_Save(ByVal FileName As String)
        ' SaveDatachang re-creates StrWrite, so the header has to go into slot 0 after it runs,
        ' not before.
        SaveDatachang(0, CHMax0)
        StrWrite(0) = DatFirstName
        System.IO.File.WriteAllLines(FileName, StrWrite)
    End Sub
    Public Sub SaveDatachang(ByVal L1 As Integer, ByVal L2 As Integer)
        ' The array gets L2 - L1 + 2 slots, slot 0 for the header and slot J - L1 + 1 for row J;
        ' L1 0 and L2 16 give 18 lines.
        ReDim StrWrite(L2 - L1 + 1)
        Dim Line As String
        For J As Integer = L1 To L2
            Line = ""
            ' Row 0 is the settings line and row J above 0 is channel J - 1, each byte passed
            ' through HEXss and followed by one space.
            If J = 0 Then
                For N As Integer = 0 To 19
                    Line += HEXss(PublicParam(N)) + Space(1)
                Next
            Else
                For N As Integer = 0 To 44
                    Line += HEXss(ChannelParam(J - 1, N)) + Space(1)
                Next
            End If
            StrWrite(J - L1 + 1) = Line
        Next
    End Sub
End Module
Module Module1_Setting

    Public CB1Flag As Boolean = False

    Public CHnum As Integer, RXFQMax, RXFQMin As Double, CB1Max As Integer
    ''' <summary>
    ''' AFRW's OK button reads when this is "R" and writes for any other value.
    ''' </summary>
    Public ReadOrWrite As String

    ''' <summary>
    ''' Each list is cleared before it is filled, so repeated calls add no duplicates; ComboBox3
    ''' gets 0, 30, 60, 90 and 120, and ComboBox5 gets "0.5" to "3.0" in halves.
    ''' </summary>
    Public Sub A_Asetup()
        With A
            .ComboBox2.Items.Clear()    'po
            For i As Integer = 0 To 5
                .ComboBox2.Items.Add(i)
            Next
            .ComboBox3.Items.Clear()    'delt
            For i As Integer = 0 To 4
                .ComboBox3.Items.Add(i * 30)
            Next
            .ComboBox4.Items.Clear()    'gain
            For i As Integer = 0 To 3
                .ComboBox4.Items.Add(i)
            Next
            .ComboBox5.Items.Clear()    'Precision
            For i As Integer = 1 To 6
                .ComboBox5.Items.Add(Format(i * 0.5, "0.0"))
            Next
            .ComboBox14.Items.Clear()
            For i As Integer = 0 To 255
                .ComboBox14.Items.Add(i)
            Next
        End With
    End Sub
    '新加载
    Public Sub NewLoad()            ' 全加载
        With A
            Try
                ' Setting index 0 throws when ComboBox1 has no items, and that failure is ignored.
                .ComboBox1.SelectedIndex = 0
            Catch
            End Try
            ' The grid needs at least CHnum rows; column 0 gets the 1-based channel number, every
            ' later column is blanked, and columns from 2 on become read-only.
            For i As Integer = 1 To CHnum
                .DGV.Rows(i - 1).Height = 21
                .DGV(0, i - 1).Value = i
                .DGV(1, i - 1).Value = ""
                For j As Integer = 2 To .DGV.Columns.Count - 1
                    .DGV(j, i - 1).Value = ""
                    .DGV(j, i - 1).ReadOnly = True
                Next
            Next
            .DGV.Rows(0).Cells(0).Selected = True

            ' The default file fills PublicParam and ChannelParam first, then ReadToLoad shows
            ' them, so this order must stay.
            FormDataLoad()
            ReadToLoad()

            A.GroupBox1.Focus()
        End With
    End Sub
    ''' <summary>
    ''' The same reset as NewLoad, except that ComboBox1 keeps its selection.
    ''' </summary>
    Public Sub NewLoad1()            ' 全加载
        With A
            For i As Integer = 1 To CHnum
                .DGV.Rows(i - 1).Height = 21
                .DGV(0, i - 1).Value = i
                .DGV(1, i - 1).Value = ""
                For j As Integer = 2 To .DGV.Columns.Count - 1
                    .DGV(j, i - 1).Value = ""
                    .DGV(j, i - 1).ReadOnly = True
                Next
            Next
            .DGV.Rows(0).Cells(0).Selected = True
            FormDataLoad()
            ReadToLoad()
            A.GroupBox1.Focus()
        End With
    End Sub

End Module
