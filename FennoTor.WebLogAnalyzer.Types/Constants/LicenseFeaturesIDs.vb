Namespace Constants
	''' <summary>
	''' Identifiers used to represent the different features of this product.
	''' </summary>
	Public Class LicenseFeaturesIDs
		''' <summary>
		''' Each identifier is a distinct power of two, so features can be combined and tested as
		''' bit flags.
		''' </summary>
		Public Const ANALYSIS_REPORTS_BASIC As Integer = 1
		Public Const ANALYSIS_REPORTS_ADVANCED As Integer = 2
		Public Const LOG_FILE_SEARCH As Integer = 4
		Public Const PERFORMANCE_REPORTS As Integer = 8
		Public Const LOG_FILE_COMPARISON As Integer = 16

	End Class
End Namespace
