''' <summary>
''' Starts the program: FormLoad prepares settings, languages, the grid and data on the main form A,
''' and Application.Run then keeps A as the main window. The serial-port and debug checks run last.
''' </summary>
Module B_FormLoad
    Public Sub Main()
        FormLoad()
        Application.Run(A)
    End Sub
    Public Sub FormLoad()
        '******************程序加载***************
        ProgName = Application.ProductName
        AFabout.Label1.Text = ProgName & " V1.0"
        AFabout.Label2.Text = My.Application.Info.Copyright

        ' An empty language resource is skipped, and LSid 0 then selects the first pack loaded.
        If My.Resources.LS1 <> "" Then Lang_Load(My.Resources.LS1)
        If My.Resources.LS2 <> "" Then Lang_Load(My.Resources.LS2)
        LSid = 0 '第一个语言包
        CommandLoad()

        SettingINI_set() '默认参数  
        A.ComboBox1.SelectedIndex = 0  '器件默认
        A_Asetup()

        ' With CHMax at 16, this gives (16 + 1) * 2 + 5 = 39.
        UnUStart = (CHMax + 1) * 2 + 5
        UnUsedRow = 0

        CHnum = CHMax
        DGV_clear(CHnum)
        File_Open(Application.StartupPath & "\DataLoad.dat")
        A.Show() '显示主窗体
        LangChanged() '多语言
        ReadToLoad() '数据加载
        FormLoad_ComStatus() '串口状态
        Debug_init() '调试模式

    End Sub
    Public Sub FormLoad_ComStatus()
        With A
            If SaveComport <> "" Then
                .COMStatus.Text = "COM" & SaveComport '状态栏
                Get_PortName()
                ' The check runs after Get_PortName, so any change that call makes to the status
                ' text counts; COM1 or blank clears the choice and asks for a port.
                If .COMStatus.Text = "COM1" Or .COMStatus.Text.Trim = "" Then
                    AFcom.ListBox1.SelectedIndex = -1 '串口
                    .COMStatus.Text = " "
                    AFcom.ShowDialog()
                End If
            Else
                AFcom.ShowDialog()
            End If
        End With
    End Sub ' 串口状态初始化 
    Public Sub Debug_init()
        Dim myfile As String = "C:\debug.txt"

        If Dir(myfile) <> Nothing Then
            Debug = True
            A.Dopen.Visible = True
        End If
    End Sub  '打开调试模式

End Module
