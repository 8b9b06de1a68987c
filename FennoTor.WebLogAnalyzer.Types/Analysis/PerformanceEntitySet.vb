Namespace Analysis

	''' <summary>
	''' Set of entities linked to the perofrmance analysis.
	''' </summary>
	Public Class PerformanceEntitySet

		''' <summary>
		''' Each field gets its own new DataEntity at construction, so none starts as Nothing.
		''' </summary>
		Public URLs As New DataEntity

		Public Visitors As New DataEntity

		Public Servers As New DataEntity

	End Class

End Namespace
