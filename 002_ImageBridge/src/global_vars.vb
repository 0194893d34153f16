''' <summary>
''' Holds the program-wide StopLoading flag, which starts as False.
''' </summary>
Module global_vars
#Region "Load / Close Definitions"
	Public StopLoading As Boolean = False
#End Region

End Module
