'------------------------------------------------------------------------------
' The project's resources (Resources.resx): the two language packs that FormLoad hands to
' Lang_Load, LS1 in English and LS2 in Chinese.
'------------------------------------------------------------------------------
Namespace My.Resources
    Friend Module Resources
        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then resourceMan = New Global.System.Resources.ResourceManager("Analog1.Resources", GetType(Resources).Assembly)
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property LS1() As String
            Get
                Return ResourceManager.GetString("LS1")
            End Get
        End Property

        Friend ReadOnly Property LS2() As String
            Get
                Return ResourceManager.GetString("LS2")
            End Get
        End Property
    End Module
End Namespace
