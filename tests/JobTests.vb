''' <summary>
''' One test a job, each run as the user runs it, through A's menus and the program's own code.
''' </summary>
Public Class JobTests
    ''' <summary>
    ''' At start, in English, the menus, band, 16 grid rows, first channel and port come from the
    ''' shipped files, and no message appears.
    ''' </summary>
    <Fact>
    Public Sub StartShowsTheShippedFilesInEnglish()
        Load()
        Run(Sub()
                With MainForm
                    Assert.True(.Visible)
                    Assert.Equal({"&File", "&Edit", "&Set", "&About"}, { .FileMenu.Text, .EditMenu.Text, .SetMenu.Text, .AboutMenu.Text})
                    Assert.Equal("400-480MHz", .ComboBox1.Text)
                    Assert.Equal(16, .DGV.Rows.Count)
                    ' Columns 1 to 6 of row 0 are expected to read 435, OFF, 435, OFF, OFF and
                    ' Wide.
                    Assert.Equal({"435", "OFF", "435", "OFF", "OFF", "Wide"}, Enumerable.Range(1, 6).Select(Function(j) CStr(.DGV.Item(j, 0).Value)))
                    Assert.Equal("", .DGV.Item(1, 1).FormattedValue)
                    ' The 259 entries are the off entry, the 50 CTCSS tones, and the 104 DCS codes
                    ' twice, once ending N and once ending I.
                    Assert.Equal(259, .CTCDCS.Items.Count)
                    Assert.Equal("COM3", .COMStatus.Text)
                    ' Dopen stays hidden while no debug.txt exists; the debug-window test creates
                    ' that file and expects Dopen to be visible.
                    Assert.False(.Dopen.Visible)
                End With
            End Sub)
        Assert.Empty(Said)
    End Sub

    ''' <summary>
    ''' With the Comport line removed from Setting.ini, the port dialog opens at load; choosing COM7
    ''' must show it in COMStatus and save "Comport = 7" as the third line.
    ''' </summary>
    <Fact>
    Public Sub ComportIsAskedForAtStartAndSaved()
        SaveComport = Nothing
        Load(Function(Ini) Ini.Replace("Comport = 3", ""))
        Assert.Equal({"AFcom"}, Said)
        Answer = Sub(F)
                     With CType(F, AFcom)
                         .ListBox1.Items.Add("COM7")
                         .ListBox1.SelectedIndex = .ListBox1.Items.Count - 1
                         .BNok.PerformClick()
                     End With
                 End Sub
        Run(Sub() MainForm.ComportMenu.PerformClick())
        Assert.Equal("COM7", Run(Function() MainForm.COMStatus.Text))
        Assert.Equal("Comport = 7", File.ReadAllLines("Setting.ini")(2))
        ' FileShare.None holds Setting.ini, so the save from the second menu click fails and the
        ' failure message is expected after the dialog.
        Using Editor As New FileStream("Setting.ini", FileMode.Open, FileAccess.Read, FileShare.None)
            Run(Sub() MainForm.ComportMenu.PerformClick())
        End Using
        Assert.Equal({"AFcom", "The operation failed."}, Said)
    End Sub

    ''' <summary>
    ''' A read through WithRadio, given TwoChannels.dat, fills rows 1 and 4 and sets ComboBox3 to
    ''' 30.
    ''' </summary>
    <Fact>
    Public Sub ReadFillsTheGridFromTheRadio()
        Load()
        WithRadio("TwoChannels.dat", "", Sub() MainForm.ToolStripButton2.PerformClick())
        Assert.Equal({"AFRW", "Read done."}, Said)
        Run(Sub()
                With MainForm
                    Assert.Equal({"", "440.125", "", "", "462"}, Enumerable.Range(0, 5).Select(Function(i) .DGV.Item(1, i).FormattedValue))
                    Assert.Equal({"88.5", "D023N", "Begin"}, { .DGV.Item(2, 4).Value, .DGV.Item(4, 4).Value, .DGV.Item(10, 4).Value})
                    Assert.Equal("30", .ComboBox3.Text)
                End With
            End Sub)
    End Sub

    <Fact>
    Public Sub WriteSendsTheEditedGridToTheRadio()
        Load()
        WithRadio("TwoChannels.dat", "", Sub()
                                             MainForm.ToolStripButton2.PerformClick()
                                             MainForm.DGV.Item(1, 1).Value = "441.5"
                                             MainForm.DGV.Item(11, 1).Value = "OFF"
                                             MainForm.WriteMenu.PerformClick()
                                         End Sub)
        Assert.Equal({"AFRW", "Read done.", "AFRW", "Write done."}, Said)
        Assert.StartsWith("00 00 00 00 02 02 A1 AC F0 02 9F 93 D4 01 03 75 00 00 00 01 01 01 01 02 00 ", File.ReadAllLines("Radio.dat")(3))
    End Sub

    ''' <summary>
    ''' Typing a frequency into an empty row fills in default values and unlocks the row; clearing
    ''' it, directly or through the editor, locks and blanks the row again.
    ''' </summary>
    <Fact>
    Public Sub EditingAFrequencyMakesAChannelAndClearingItFreesIt()
        Load()
        Run(Sub()
                With MainForm
                    .DGV.Item(1, 2).Value = "450.5"
                    Assert.Equal({"OFF", "450.5", "OFF", "OFF", "Wide", "High", "OFF", "Normal", "None", "OFF"}, Enumerable.Range(2, 10).Select(Function(j) CStr(.DGV.Item(j, 2).Value)))
                    Assert.False(.DGV.Item(5, 2).ReadOnly)
                    .DGV.CurrentCell = .DGV.Item(2, 2)
                    ' Index 60 is the tenth DCS code: entry 51 is D023N, and nine codes further on
                    ' comes 053, giving D053N.
                    .CTCDCS.SelectedIndex = 60
                    ' OnClick is protected, so reflection is used to raise the click a user would
                    ' make on the tone list.
                    GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(.CTCDCS, {EventArgs.Empty})
                    Assert.Equal("D053N", .DGV.Item(2, 2).Value)
                    .DGV.Item(1, 2).Value = ""
                    Assert.True(.DGV.Item(2, 2).ReadOnly)
                    Assert.Equal("", .DGV.Item(2, 2).Value)
                    .DGV.CurrentCell = .DGV.Item(1, 0)
                    .DGV.BeginEdit(False)
                    .DGV.EditingControl.Text = ""
                    .DGV.EndEdit()
                    Assert.True(.DGV.Item(2, 0).ReadOnly)
                    Assert.Equal("", .DGV.Item(3, 0).Value)
                End With
            End Sub)
    End Sub

    ''' <summary>
    ''' New must restore the shipped data: row 0 goes back to 435 and the edited row 3 becomes
    ''' blank.
    ''' </summary>
    <Fact>
    Public Sub NewLoadsTheDefaultData()
        Load()
        Run(Sub()
                MainForm.DGV.Item(1, 0).Value = "470"
                MainForm.DGV.Item(1, 3).Value = "410"
                MainForm.NewToolStripButton.PerformClick()
                Assert.Equal({"435", "", "", ""}, Enumerable.Range(0, 4).Select(Function(i) MainForm.DGV.Item(1, i).FormattedValue))
            End Sub)
    End Sub

    ''' <summary>
    ''' A file that is saved and opened again must rebuild the same cells and settings, including
    ''' D754I, the last tone entry, and the combo choices made by index.
    ''' </summary>
    <Fact>
    Public Sub SavedFileOpensBackToTheSameGrid()
        Load()
        Run(Sub()
                With MainForm
                    .DGV.Item(1, 6).Value = "455.25"
                    .DGV.Item(4, 6).Value = "D754I"
                    .DGV.Item(10, 6).Value = "End"
                    .ComboBox9.SelectedIndex = 3
                    .ComboBox11.SelectedIndex = 2
                    .ComboBox14.SelectedIndex = 7
                    ControlToData()
                    File_Save("Saved.dat")
                    NewLoad()
                    Assert.True(File_Open("Saved.dat"))
                    ReadToLoad()
                    Assert.Equal({"455.25", "OFF", "455.25", "D754I", "End"}, { .DGV.Item(1, 6).Value, .DGV.Item(2, 6).Value, .DGV.Item(3, 6).Value, .DGV.Item(4, 6).Value, .DGV.Item(10, 6).Value}.Select(Function(v) CStr(v)))
                    ' ComboBox14 lists 0 to 255, so index 7 reads "7".
                    Assert.Equal({"100KHz", "50KHz", "7"}, { .ComboBox9.Text, .ComboBox11.Text, .ComboBox14.Text})
                End With
            End Sub)
    End Sub

    ''' <summary>
    ''' Print, preview and print run in turn; each print must add a file to the profile's PDF folder
    ''' within 300 checks of 100 ms, and the single preview must have between 2 and 200 pixel rows
    ''' darker than brightness 0.3.
    ''' </summary>
    <Fact>
    Public Sub PrintAndPreviewEachDoTheirJobOneAfterTheOther()
        Load()
        Dim Printed As String = Environment.GetFolderPath(Environment.SpecialFolder.UserProfile) & "/PDF"
        Dim Inked As New List(Of Integer)
        Answer = Sub(F)
                     If TypeOf F Is PrintPreviewDialog Then
                         Dim Shown As PrintPreviewControl = CType(F, PrintPreviewDialog).PrintPreviewControl
                         Shown.Zoom = 1
                         Dim Shot As New Drawing.Bitmap(Shown.Width, Shown.Height)
                         Shown.DrawToBitmap(Shot, New Drawing.Rectangle(0, 0, Shot.Width, Shot.Height))
                         Inked.Add(Enumerable.Range(0, Shot.Height).Count(Function(y) Enumerable.Range(0, Shot.Width).Any(Function(x) Shot.GetPixel(x, y).GetBrightness() < 0.3)))
                         F.Close()
                     Else
                         ' Every other form is accepted through its AcceptButton.
                         F.AcceptButton.PerformClick()
                     End If
                 End Sub
        Dim Count As Func(Of Integer) = Function() If(Directory.Exists(Printed), Directory.GetFiles(Printed).Length, 0)
        For Each Preview As Boolean In {False, True, False}
            Dim Before As Integer = Count()
            Run(Sub() CType(If(Preview, MainForm.PrintPreviewToolStripButton, MainForm.PrintToolStripButton), ToolStripButton).PerformClick())
            ' A preview produces no file, so only a print waits for the folder count to rise.
            If Preview Then Continue For
            For Waited As Integer = 1 To 300
                If Count() > Before Then Exit For
                Threading.Thread.Sleep(100)
            Next
            Assert.True(Count() > Before, "The print did not reach the printer.")
        Next
        Assert.Single(Inked)
        Assert.InRange(Inked(0), 2, 200)
    End Sub

    ''' <summary>
    ''' Picking entry 1 in AFLang must turn the menu and grid texts into Chinese and save the choice
    ''' as the second line of Setting.ini.
    ''' </summary>
    <Fact>
    Public Sub LanguageChangesEveryTextAndIsSaved()
        Load()
        Answer = Sub(F)
                     CType(F, AFLang).ListBox1.SelectedIndex = 1
                     CType(F, AFLang).Button1.PerformClick()
                 End Sub
        Run(Sub() MainForm.LanguageMenu.PerformClick())
        Run(Sub()
                Assert.Equal("文件(&F)", MainForm.FileMenu.Text)
                Assert.Equal({"关闭", "宽带", "高"}, {MainForm.DGV.Item(2, 0).Value, MainForm.DGV.Item(6, 0).Value, MainForm.DGV.Item(7, 0).Value})
            End Sub)
        Assert.Equal("Language = Chinese", File.ReadAllLines("Setting.ini")(1))
    End Sub

    <Fact>
    Public Sub AboutShowsTheNameAndVersion()
        Load()
        Dim Shown As String = Nothing
        Answer = Sub(F)
                     Shown = CType(F, AFabout).Label1.Text
                     F.Close()
                 End Sub
        Run(Sub() MainForm.AboutMenu.PerformClick())
        Assert.Equal(ProgName & " V1.0", Shown)
    End Sub

    ''' <summary>
    ''' Exit must dispose the main form and write the current SaveComport into Setting.ini.
    ''' </summary>
    <Fact>
    Public Sub ExitSavesTheSettings()
        Load()
        Run(Sub()
                Dim Main As A = MainForm
                SaveComport = "5"
                Main.ExitToolStripMenuItem.PerformClick()
                Assert.True(Main.IsDisposed)
            End Sub)
        Assert.Equal("Comport = 5", File.ReadAllLines("Setting.ini")(2))
    End Sub

    ''' <summary>
    ''' A debug.txt under C: makes Dopen visible, and the debug window must open showing the last
    ''' frame text held in WWss.
    ''' </summary>
    <Fact>
    Public Sub DebugWindowShowsTheLastFrames()
        Directory.CreateDirectory("C:")
        File.WriteAllText("C:/debug.txt", "")
        Try
            Load()
            Run(Sub()
                    Assert.True(MainForm.Dopen.Visible)
                    WWss = "AA 34 00 00"
                    MainForm.Dopen.PerformClick()
                    Assert.StartsWith("AA 34 00 00", Global.Analog1.My.MyProject.Forms.AFdebug.ResText.Text)
                    Global.Analog1.My.MyProject.Forms.AFdebug.Close()
                End Sub)
        Finally
            Directory.Delete("C:", True)
        End Try
    End Sub
End Class
