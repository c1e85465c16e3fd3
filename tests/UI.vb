Imports System.Threading

''' <summary>
''' Runs the program's code on one UI thread, as the program runs it, from the folder of its files.
''' Modal dialogs are answered as a user would: AFmsg with OK, its message kept in Said; AFRW with
''' OK; any other by Answer when a test gives one, else closed, its name kept in Said.
''' </summary>
Module UI
    Public Said As New List(Of String)
    Public Answer As Action(Of Form)
    Private Host As Control
    Private ReadOnly Seen As New HashSet(Of Form)
    Private ReadOnly Shipped As New Dictionary(Of String, Byte())

    Public ReadOnly Property MainForm As A
        Get
            Return Global.Analog1.My.MyProject.Forms.A
        End Get
    End Property

    Public Function Run(Of T)(ByVal Job As Func(Of T)) As T
        If Host Is Nothing Then Start()
        Dim Result As T, Fault As Exception = Nothing
        Host.Invoke(New Action(Sub()
                                   Try
                                       Result = Job()
                                   Catch ex As Exception
                                       Fault = ex
                                   End Try
                               End Sub))
        If Fault IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(Fault).Throw()
        Return Result
    End Function

    Public Sub Run(ByVal Job As Action)
        Run(Function()
                Job()
                Return 0
            End Function)
    End Sub

    ''' <summary>
    ''' Puts the shipped files back, Setting.ini changed by Edit when given, and starts the program.
    ''' </summary>
    Public Sub Load(Optional ByVal Edit As Func(Of String, String) = Nothing)
        If Host Is Nothing Then Start()
        Run(Sub() MainForm.Dispose())
        For Each F In Shipped
            File.WriteAllBytes(F.Key, F.Value)
        Next
        If Edit IsNot Nothing Then File.WriteAllText("Setting.ini", Edit(File.ReadAllText("Setting.ini")))
        LSid = 0
        Said.Clear()
        Answer = Nothing
        Run(AddressOf FormLoad)
    End Sub

    Private Sub Start()
        For Each F As String In {"Setting.ini", "DataLoad.dat", "LRT.log"}
            Shipped(F) = File.ReadAllBytes(F)
        Next
        Dim Ready As New ManualResetEvent(False)
        Dim UIThread As New Thread(Sub()
                                       Host = New Control()
                                       Dim Handle As IntPtr = Host.Handle
                                       Dim Looker As New Windows.Forms.Timer With {.Interval = 100, .Enabled = True}
                                       AddHandler Looker.Tick, AddressOf Look
                                       Ready.Set()
                                       Application.Run()
                                   End Sub)
        UIThread.IsBackground = True
        UIThread.SetApartmentState(ApartmentState.STA)
        UIThread.Start()
        Ready.WaitOne()
        ' Ends the UI thread at exit: Mono would abort it, maybe in a paint, whose leftovers then throw.
        AddHandler AppDomain.CurrentDomain.ProcessExit, Sub()
                                                            Host.BeginInvoke(New MethodInvoker(AddressOf Application.ExitThread))
                                                            UIThread.Join(5000)
                                                        End Sub
    End Sub

    Private Sub Look(ByVal sender As Object, ByVal e As EventArgs)
        For Each F As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If F.Modal AndAlso F.Visible AndAlso Seen.Add(F) Then Host.BeginInvoke(New Action(Of Form)(AddressOf Reply), F)
        Next
        Seen.RemoveWhere(Function(F) Not F.Visible)
    End Sub

    Private Sub Reply(ByVal F As Form)
        If TypeOf F Is AFmsg Then
            Said.Add(CType(F, AFmsg).Label1.Text.Trim())
            CType(F, AFmsg).Button1.PerformClick()
        ElseIf TypeOf F Is AFRW Then
            Said.Add(F.Name)
            CType(F, AFRW).Button1.PerformClick()
        ElseIf Answer IsNot Nothing Then
            Answer(F)
        Else
            Said.Add(F.Name)
            F.Close()
        End If
        If Not F.Visible Then Seen.Remove(F)
    End Sub

    ''' <summary>
    ''' Runs Job with stubs/radio.sh started here: the radio stand-in serving a copy of Dat (kept as
    ''' Radio.dat) with Password, or only the cable when Dat is Nothing.
    ''' </summary>
    Public Sub WithRadio(ByVal Dat As String, ByVal Password As String, ByVal Job As Action)
        If Dat IsNot Nothing Then File.Copy(Dat, "Radio.dat", True)
        Dim Script As New Diagnostics.ProcessStartInfo("bash", String.Format("../../../../stubs/radio.sh . ""{0}"" ""{1}""", If(Dat Is Nothing, "", "Radio.dat"), Password))
        Script.UseShellExecute = False
        Script.RedirectStandardOutput = True
        Dim P As Diagnostics.Process = Diagnostics.Process.Start(Script)
        Try
            If Dat IsNot Nothing Then P.StandardOutput.ReadLine()
            Do Until File.Exists("COM3")
                Thread.Sleep(50)
            Loop
            Run(Job)
        Finally
            Diagnostics.Process.Start("kill", "-TERM " & P.Id).WaitForExit()
            P.WaitForExit()
        End Try
    End Sub
End Module
