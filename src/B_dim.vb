Module B_dim
    Public ProgName As String   '程序名
    Public Forminit As Boolean  '窗体初始化
    Public Runcode As Boolean   '程序运行状态
    Public Const Plen As Integer = 12 '串口数据包长度

    Public UnUsedRow As Integer
    Public UnUStart As Integer

    Public Const RDstartline As Integer = 5 '读数据起始行
    Public Const RDstopline As Integer = 130 '读数据止行

    Public Const CH1p As Integer = 7 '通道1行号
    Public Const CHMax0 As Integer = 16  '通道数量
    ''' <summary>
    ''' Unlike CHMax0, this can change at runtime. FormLoad sizes the grid and UnUStart from it.
    ''' </summary>
    Public CHMax As Integer = 16  '通道数量

    Public DGVn As Integer
    Public Const PwdLen As Integer = 6  '密码长度
    Public Const PwdAddr As Integer = 123  '密码地址
    Public PwdAddrV As Integer = 1968
    Public Const RDP As Integer = 125
    Public RDPV As Integer = 1984
    Public Const PHLen As Integer = 4   '页号数据长度
    Public SuperKey As String = "374655" '超级密码
    Public SettingPath As String = Application.StartupPath & "\Setting.ini" '配置文件路径
    Public RWLatency As Integer = 20
    Public RWCycles As Integer = 50
    Public RWSave As Integer = 0
    ''' <summary>
    ''' Starts False; Debug_init sets it True when the debug file is there.
    ''' </summary>
    Public Debug As Boolean = False

End Module
