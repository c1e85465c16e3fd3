#Region "IO&Ports"
#End Region
