#Region "配置"

#End Region
