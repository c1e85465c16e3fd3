' Reads settings from key = value lines into shared module fields, form controls and the indexed
' frequency arrays, then writes chosen values back into fixed line slots of the same SettingLines
' array on exit. GetLoadPath and SetLoadPath do the same for the load path in LRT.log.
' RWTime_Resave flushes the read/write log. The save routines reuse arrays filled by the loaders,
' so loading has to run first.
Imports System.IO

Module C_Setting
    Public DatFirstName As String = "[U186_Analog_Redio]"

    ''' <summary>
    ''' Raw lines of the settings file and of LRT.log, kept so the save routines can rewrite them in
    ''' place.
    ''' </summary>
    Private SettingLines() As String, LRTLines() As String
    Public FileLong As Integer
    Public PathLong As Integer
    Public FREQSELECT() As String
    Public SetRXFQMax() As Double
    Public SetRXFQMin() As Double ' 频率范围
    Public AllKey As String 'MASTER_KEY
    Public HANDSRT As String  '1=>握手，0=>没握手
    Public SaveComport As String '保存的COM号
    Public PathLoad As String '装载路径
    Public RWLog() As String
    Public Sub SettingINI_set()
        DAT_Load(SettingPath, SettingLines, C_Setting.FileLong, True, False)
        For i As Integer = 0 To C_Setting.FileLong
            If SettingLines(i).IndexOf("=") > -1 Then
                ' Only the text between the first and second '=' becomes the value; anything after
                ' a second '=' is dropped.
                Dim s() As String = SettingLines(i).Trim.Split("="c)
                If UBound(s) >= 1 Then
                    s(0) = s(0).Trim
                    s(1) = s(1).Trim
                    Select Case s(0).ToLower
                        Case "path"
                            PathLoad = s(1) '装载路径
                        Case "language"
                            If s(1).ToLower = "chinese" Then
                                LangFlag = True : LSid = 1
                            Else
                                LangFlag = False : LSid = 0
                            End If
                            AFLang.ListBox1.SelectedIndex = LSid
                        Case "comport"
                            Try
                                If s(1) <> "" Then
                                    SaveComport = s(1)
                                    ' Val of "3" gives 3 and port name COM3; text with no leading
                                    ' number gives 0, and "0" is stored instead.
                                    If Val(C_Setting.SaveComport) > 0 Then
                                        A.COMStatus.Text = "COM" + SaveComport
                                        A.SerialPort1.PortName = "COM" + SaveComport
                                    Else
                                        SaveComport = "0" : A.COMStatus.Text = "   "
                                    End If
                                Else
                                    SaveComport = "0"
                                End If
                            Catch ex As Exception
                            End Try
                        Case "radioname"  'DataFirstName[U186_Analog_Redio]
                            If s(1).IndexOf("[") <> -1 Then
                                DatFirstName = s(1).Trim.ToUpper ' 数据头
                            End If
                        Case "masterkey"
                            AllKey = s(1)
                        Case "communication"
                            HANDSRT = s(1)
                        Case "channel"
                            Try
                                ' The fallback of 16 applies only when the conversion throws, for
                                ' example on a number too large for an Integer.
                                CHMax = CInt(Val(s(1)))
                            Catch ex As Exception
                                CHMax = 16
                            End Try
                        Case "saveencrypt"
                        Case "readwritelatency" ' 写ms数
                            ' Text that is not a number reads as 0.
                            RWLatency = CInt(Val(s(1)))
                        Case "readwritesave"
                            RWSave = CInt(Val(s(1))) ' 读写读是否存盘 默认保存
                    End Select
                    ' Keys longer than seven characters are also tried as indexed keys: the first
                    ' seven letters pick the array and the rest is the index, so "FQValue3 = x"
                    ' stores x at FREQSELECT(3), and a non-numeric suffix gives index 0.
                    If s(0).Length > 7 Then '>7
                        Dim mc As Integer = CInt(Val(s(0).Substring(7)))
                        Select Case s(0).Substring(0, 7).ToLower
                            Case "fqvalue"
                                SetRXFQ_Get(s(1), mc)
                            Case "datamin"
                                ' The upper bound becomes exactly mc, so entries above it are
                                ' discarded.
                                ReDim Preserve SetRXFQMin(mc)
                                SetRXFQMin(mc) = Val(s(1))
                            Case "datamax"
                                ReDim Preserve SetRXFQMax(mc)
                                SetRXFQMax(mc) = Val(s(1))
                        End Select
                    End If
                End If
            End If
        Next
    End Sub

    '把一行Freq安排到FREQSELECT(i)
    Public Sub SetRXFQ_Get(ByVal s As String, ByVal Z As Integer)
        ReDim Preserve FREQSELECT(Z)
        FREQSELECT(Z) = s
        Dim mc As Integer
        Try
            With A.ComboBox1
                mc = .Items.Count
                ' Items.Add appends a single placeholder, so Z may pass the last index by at most
                ' one; a larger Z fails at the assignment below, the exception is swallowed, and
                ' only FREQSELECT is updated.
                If mc < (Z + 1) Then .Items.Add(Z + 1 - mc)
                CB1Max = .Items.Count
                .Items(Z) = s
            End With
        Catch ex As Exception
        End Try
    End Sub

    '用户关闭时,重新保存所有设计
    Public Sub Setting_Resave()
        '将全球项目存盘:
        If UBound(SettingLines) < 16 Then ReDim Preserve SettingLines(16)
        ' The line before guarantees at least 17 slots; only slots 0, 1, 2, 5, 6 and 11 are
        ' rewritten, and all other loaded lines are saved unchanged.
        SettingLines(0) = "[Run]"

        If LangFlag = True Then
            ' "Chinese" matches the case-insensitive check in SettingINI_set, so the language
            ' survives a save and reload.
            SettingLines(1) = "Language = Chinese"
        Else
            SettingLines(1) = "Language = English"
        End If

        SettingLines(2) = "Comport = " & C_Setting.SaveComport '串口

        SettingLines(5) = "ReadWriteLatency = " & RWLatency '写ms
        SettingLines(6) = "ReadWriteSave = " & RWSave '读写时，是否存盘

        SettingLines(11) = "Path = " & C_Setting.PathLoad '装载路径

        File.WriteAllLines(SettingPath, SettingLines)
    End Sub
    Public Sub RWTime_Resave()
        Dim st As String = Application.StartupPath & "\RWTime.txt"
        If RWSave <> 0 Then File.WriteAllLines(st, RWLog) '读写时，是否存盘

        ' The counter and log are reset whether or not the file was written.
        RWCount = -1 : RWLog = Nothing
    End Sub

    Public Sub GetLoadPath()
        Dim st As String = Application.StartupPath & "\LRT.log"
        DAT_Load(st, LRTLines, PathLong, False, False)

        For Each s As String In LRTLines
            ' The first "path" line wins.
            If s.Replace(" ", "").ToLower.StartsWith("path") Then
                ' With no '=' IndexOf gives -1, so the whole trimmed line becomes the path.
                PathLoad = s.Substring(s.IndexOf("=") + 1).Trim
                Exit Sub
            End If
        Next
    End Sub
    Public Sub SetLoadPath()
        Dim st As String = Application.StartupPath & "\LRT.log"
        If UBound(LRTLines) < 0 Then ReDim Preserve LRTLines(0)
        LRTLines(0) = "Path = " & C_Setting.PathLoad
        File.WriteAllLines(st, LRTLines)
    End Sub

End Module
