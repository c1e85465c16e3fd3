''' <summary>
''' Retranslates the interface into the language selected by LSid: LangStr looks each text up by
''' number, and LangChanged writes the results onto the captions of AFcom, AFabout, AFRW, AFLang and
''' A. On A it also retranslates tone cells already in the grid, rebuilds the option lists of the
''' grid columns and several combo boxes, and reloads the tone list from C_CTCSS. LSid must be set
''' before LangChanged runs. The positions of the list entries built here are the values
''' G_ReadToLoad stores and reads back, so their order matters.
''' </summary>
Module G_LangChanged
    Public Function LangStr(ByVal K As Integer) As String
        ' K picks the text and LSid is passed as the second index; the grid loop in LangChanged
        ' instead calls LS with 0 and 1 so it can match text written under either index.
        Return LS(K, LSid)
    End Function
    Public Sub LangChanged()
        With AFcom
            .Text = LangStr(1211)
            .LBcomlist.Text = LangStr(1216)
            .BNok.Text = LangStr(1001)
            .BNrefind.Text = LangStr(1020)
            .BNcancel.Text = LangStr(1002)
        End With
        With AFabout
            .Text = LangStr(1213)
        End With
        With AFRW
            .Button1.Text = LangStr(1001)
            .Button2.Text = LangStr(1002)
        End With
        With AFLang
            .Text = LangStr(1212)
            .Label1.Text = LangStr(1212) '语言选择
            .Button1.Text = LangStr(1001)
            .Button2.Text = LangStr(1002)
        End With
        With A
            .Text = ProgName
            .FileMenu.Text = LangStr(1101)
            .NewToolStripMenuItem.Text = LangStr(1102)
            .OpenToolStripMenuItem.Text = LangStr(1103)
            .SaveToolStripMenuItem.Text = LangStr(1104)
            .PrintToolStripMenuItem.Text = LangStr(1105)
            .PrintPreviewToolStripMenuItem.Text = LangStr(1106)
            .PrintSetupToolStripMenuItem.Text = LangStr(1107)
            .ExitToolStripMenuItem.Text = LangStr(1108)
            .EditMenu.Text = LangStr(1109)
            .ReadMenu.Text = LangStr(1110)
            .WriteMenu.Text = LangStr(1111)
            .SetMenu.Text = LangStr(1112)
            .ComportMenu.Text = LangStr(1113)
            .LanguageMenu.Text = LangStr(1114)
            .AboutMenu.Text = LangStr(1115)
            .NewToolStripButton.Text = LangStr(1201)
            .OpenToolStripButton.Text = LangStr(1202)
            .SaveToolStripButton.Text = LangStr(1203)
            .ToolStripButton2.Text = LangStr(1204)
            .ToolStripButton1.Text = LangStr(1205)
            .PrintToolStripButton.Text = LangStr(1206)
            .PrintPreviewToolStripButton.Text = LangStr(1207)
            .HelpToolStripButton.Text = LangStr(1208)
            '信息性
            .GroupBox1.Text = LangStr(1301)
            .Label1.Text = LangStr(1302)
            .Label2.Text = LangStr(1303)
            .Label3.Text = LangStr(1304)
            .Label4.Text = LangStr(1305)
            .Label5.Text = LangStr(1306)
            .Label6.Text = LangStr(1307)
            .Label7.Text = LangStr(1308)
            .Label8.Text = LangStr(1309)
            .Label9.Text = LangStr(1310)
            .Label10.Text = LangStr(1311)
            .Label15.Text = LangStr(1315)
            .Label16.Text = LangStr(1316)
            .Label17.Text = LangStr(1003)
            .Label18.Text = LangStr(1330)
            .CheckBox1.Text = LangStr(1312)
            .CheckBox2.Text = LangStr(1313)
            .CheckBox3.Text = LangStr(1314)
            .CheckBox4.Text = LangStr(1332)
            .CheckBox5.Text = LangStr(1333)
            '实时信道
            .DGV.Columns(0).HeaderText = LangStr(1008)
            .DGV.Columns(1).HeaderText = LangStr(1009)
            .DGV.Columns(2).HeaderText = LangStr(1010)
            .DGV.Columns(3).HeaderText = LangStr(1011)
            .DGV.Columns(4).HeaderText = LangStr(1012)
            .DGV.Columns(5).HeaderText = LangStr(1013)
            .DGV.Columns(6).HeaderText = LangStr(1015)
            .DGV.Columns(7).HeaderText = LangStr(1014)
            .DGV.Columns(8).HeaderText = LangStr(1016)
            .DGV.Columns(9).HeaderText = LangStr(1017)
            .DGV.Columns(10).HeaderText = LangStr(1021)
            .DGV.Columns(11).HeaderText = LangStr(1019)
            '更新数组
            C_CTCSS.CTCIndex(0) = LangStr(1414) '更新CTCSS第一项
            ' Tone cells in columns 2 and 4 hold plain text, so a cell still showing entry 1414 or
            ' 1429 as written under index 0 or 1 is swapped for the current text. Numeric tones
            ' and other values are left alone, and read-only cells are skipped. The grid must have
            ' at least CHMax rows.
            For i As Integer = 0 To CHMax - 1
                If .DGV.Item(2, i).ReadOnly = False Then
                    Select Case .DGV.Item(2, i).Value
                        Case LS(1414, 0), LS(1414, 1)
                            .DGV.Item(2, i).Value = LangStr(1414)
                        Case LS(1429, 0), LS(1429, 1)
                            .DGV.Item(2, i).Value = LangStr(1429)
                        Case Else
                    End Select
                End If
                If .DGV.Item(4, i).ReadOnly = False Then
                    Select Case .DGV.Item(4, i).Value
                        Case LS(1414, 0), LS(1414, 1)
                            .DGV.Item(4, i).Value = LangStr(1414)
                        Case LS(1429, 0), LS(1429, 1)
                            .DGV.Item(4, i).Value = LangStr(1429)
                        Case Else
                    End Select
                End If
            Next
            ' ControlToData saves each cell's position in its column list, so the entries here
            ' define the stored values: for example, the four entries of Column10 become 0 to 3.
            ' Their order must not change.
            .Column5.Items.Clear()
            .Column5.Items.Add(LangStr(1414))
            .Column5.Items.Add(LangStr(1413))
            .Column6.Items.Clear()
            .Column6.Items.Add(LangStr(1412))
            .Column6.Items.Add(LangStr(1411))
            .Column7.Items.Clear()
            .Column7.Items.Add(LangStr(1415))
            .Column7.Items.Add(LangStr(1416))
            .Column8.Items.Clear()
            .Column8.Items.Add(LangStr(1414))
            .Column8.Items.Add(LangStr(1413))
            .Column9.Items.Clear()
            .Column9.Items.Add(LangStr(1409))
            .Column9.Items.Add(LangStr(1410))
            .Column10.Items.Clear()
            .Column10.Items.Add(LangStr(1433))
            .Column10.Items.Add(LangStr(1434))
            .Column10.Items.Add(LangStr(1435))
            .Column10.Items.Add(LangStr(1436))
            .Column11.Items.Clear()
            .Column11.Items.Add(LangStr(1414))
            .Column11.Items.Add(LangStr(1413))
            'CTCDCS选项
            .CTCDCS.Items.Clear()
            ' Entries 0 to 258 are read, so CTCIndex must hold at least 259 after CTCIndexLoad.
            C_CTCSS.CTCIndexLoad()
            For i As Integer = 0 To 258
                .CTCDCS.Items.Add(C_CTCSS.CTCIndex(i))
            Next
            '高级设置
            .Label11.Text = LangStr(1318) & " 1" & LangStr(1320)
            .Label12.Text = LangStr(1318) & " 2" & LangStr(1320)
            .Label13.Text = LangStr(1318) & " 3" & LangStr(1320)
            .Label14.Text = LangStr(1318) & " 4" & LangStr(1320)
            ' ControlToData turns positions 0 to 3 of ComboBox9 and ComboBox10 into 0, 2, 3 and 5,
            ' and ReadToLoad turns them back, so these four entries keep this order. ComboBox11's
            ' position is stored as it is.
            .ComboBox9.Items.Clear()
            .ComboBox9.Items.Add(LangStr(1322))
            .ComboBox9.Items.Add(LangStr(1325)) '25KHz
            .ComboBox9.Items.Add(LangStr(1324)) '50KHz
            .ComboBox9.Items.Add(LangStr(1334)) '100KHz
            .ComboBox10.Items.Clear()
            .ComboBox10.Items.Add(LangStr(1322))
            .ComboBox10.Items.Add(LangStr(1325)) '25KHz
            .ComboBox10.Items.Add(LangStr(1324)) '50KHz
            .ComboBox10.Items.Add(LangStr(1334)) '100KHz
            .ComboBox11.Items.Clear()
            .ComboBox11.Items.Add(LangStr(1322))
            .ComboBox11.Items.Add(LangStr(1325)) '25KHz
            .ComboBox11.Items.Add(LangStr(1324)) '50KHz
            .ComboBox11.Items.Add(LangStr(1334)) '100KHz
            ' These lists are overwritten in place instead of refilled, so they must already hold
            ' at least the entries being replaced.
            .ComboBox8.Items(0) = LangStr(1401)
            .ComboBox8.Items(1) = LangStr(1403)
            .ComboBox7.Items(0) = LangStr(1404)
            .ComboBox7.Items(1) = LangStr(1405)
            .ComboBox3.Items(0) = LangStr(1414)
        End With
    End Sub
End Module
