''' <summary>
''' The rules and error paths that the jobs rest on.
''' </summary>
Public Class RuleTests
    <Fact>
    Public Sub AFrequencyOutsideTheBandIsRefused()
        Load()
        Run(Sub()
                With MainForm.DGV
                    .CurrentCell = .Item(1, 0)
                    .BeginEdit(True)
                    .EditingControl.Text = "520"
                    ' EndEdit returns False because the cell refuses 520, outside 400 to 480, and
                    ' CancelEdit brings back the earlier value, 435.
                    Assert.False(.EndEdit())
                    .CancelEdit()
                    Assert.Equal("435", CStr(.Item(1, 0).Value))
                End With
            End Sub)
        ' The refusal shows one AFmsg box, whose text Reply keeps in Said.
        Assert.Equal({"RX freq (MHz): 400 - 480"}, Said)
    End Sub

    <Fact>
    Public Sub HandshakeRefusesAWrongPasswordAndReadsWithTheRightOne()
        ' Setting.ini has Communication and ReadWriteSave switched from 0 to 1 before the program
        ' starts.
        Load(Function(Ini) Ini.Replace("Communication = 0", "Communication = 1").Replace("ReadWriteSave = 0", "ReadWriteSave = 1"))
        WithRadio("TwoChannels.dat", "06 05 04 03 02 01", Sub()
                                                              MainForm.TextBox1.Text = "654321"
                                                              MainForm.ReadMenu.PerformClick()
                                                              ' A read with the wrong password leaves channel row
                                                              ' 1 empty.
                                                              Assert.Equal("", MainForm.DGV.Item(1, 1).FormattedValue)
                                                              MainForm.TextBox1.Text = "123456"
                                                              MainForm.ReadMenu.PerformClick()
                                                              Assert.Equal("440.125", CStr(MainForm.DGV.Item(1, 1).Value))
                                                          End Sub)
        ' Each click on Read shows AFRW, then an AFmsg with the outcome.
        Assert.Equal({"AFRW", "Read failed.", "AFRW", "Read done."}, Said)
        ' The first line of RWTime.txt must begin with this byte sequence.
        Assert.StartsWith("02 46 31 4F 47 52 41 4D ", File.ReadAllLines("RWTime.txt")(0))
    End Sub

    <Fact>
    Public Sub NoRadioAnsweringShowsTheFailureAndGoesOn()
        Load()
        ' With Nothing as Dat only the cable is set up, so no radio answers the read.
        WithRadio(Nothing, "", Sub() MainForm.ReadMenu.PerformClick())
        Assert.Equal({"AFRW", "Read failed."}, Said)
        ' The main form still being visible shows the program carried on after the failed read.
        Assert.True(Run(Function() MainForm.Visible))
    End Sub

    <Fact>
    Public Sub AFileOfAnotherRadioIsNotLoaded()
        Load()
        ' The copy keeps the channel lines of TwoChannels.dat, but its first line is no longer the
        ' radio name.
        File.WriteAllLines("Other.dat", {"[OTHER]"}.Concat(File.ReadAllLines("TwoChannels.dat").Skip(1)))
        Run(Sub()
                Assert.False(File_Open("Other.dat"))
                ' Nothing from the refused file reaches ChannelParam, so entry (1, 5) is 0.
                Assert.Equal(&H0, ChannelParam(1, 5))
            End Sub)
        Assert.Equal({"The first line of the file is not the radio name."}, Said)
    End Sub
End Class
