Namespace Constants
	''' <summary>
	''' Common regular expressions used with the application.
	''' </summary>
	Public Class RegularExpressionConstants

		''' <summary>
		''' Characters that will be matched with this pattern.
		''' </summary>
		Public Const FILE_NAME_PATTERN As String = "[a-zA-Z0-9\.\*]"

	End Class

	''' <summary>
	''' Names of the sub-reports generated.
	''' </summary>
	Public Class AnalysisSubReports

		''' <summary>
		''' Complete set of the reports.
		''' </summary>
		Public Const COMPLETE_REPORT As String = "ReportOverallAnalysis"

		''' <summary>
		''' Summary of the overall usage.
		''' </summary>
		Public Const SUMMARY As String = "ReportSummary"

		''' <summary>
		''' Top Web Browsers
		''' </summary>
		Public Const TOP_BROWSERS As String = "ReportTopWebBrowsers"

		''' <summary>
		''' Top Web Pages
		''' </summary>
		Public Const TOP_WEB_PAGES As String = "ReportTopWebPages"

		''' <summary>
		''' Top Images
		''' </summary>
		Public Const TOP_IMAGES As String = "ReportMostRequestedImages"

		''' <summary>
		''' Top Documents and other files.
		''' </summary>
		Public Const TOP_OTHER_FILES As String = "ReportMostRequestedFiles"

		''' <summary>
		''' Top Operating Systems
		''' </summary>
		Public Const TOP_OPERATING_SYSTEMS As String = "ReportTopOperatingSystems"

		''' <summary>
		''' Daily activity report.
		''' </summary>
		Public Const DAILY_ACTIVITY As String = "ReportDailyActivity"

		''' <summary>
		''' Day of the week activity report.
		''' </summary>
		Public Const DAY_OF_WEEK_ACTIVITY As String = "ReportDayOfWeekActivity"

		''' <summary>
		''' Hourly activity report.
		''' </summary>
		Public Const HOURLY_ACTIVITY As String = "ReportHourlyActivity"

		''' <summary>
		''' HTTP status codes report.
		''' </summary>
		Public Const HTTP_STATUS_CODES As String = "ReportHttpStatusCodes"

		''' <summary>
		''' Top error hits report.
		''' </summary>
		Public Const TOP_ERROR_HITS As String = "ReportTopErrorHits"

		''' <summary>
		''' Top referral URLs.
		''' </summary>
		Public Const TOP_REFERRAL_URLS As String = "ReportTopReferralURLs"

		''' <summary>
		''' Top referral domains.
		''' </summary>
		Public Const TOP_REFERRAL_DOMAINS As String = "ReportTopReferralDomains"

		''' <summary>
		''' Top transactions.
		''' </summary>
		Public Const TOP_TRANSACTIONS As String = "ReportTopTransactions"

	End Class

	''' <summary>
	''' Sub-reports run for performance analysis.
	''' </summary>
	Public Class PerformanceAnalysisSubReports

		''' <summary>
		''' Run all reports.
		''' </summary>
		Public Const COMPLETE_REPORT As String = "ReportPerformanceSummary"

		''' <summary>
		''' Longest processing pages report.
		''' </summary>
		Public Const LONGEST_PROCESSING_PAGES As String = "ReportPerformanceLongestProcessingPages"

		''' <summary>
		''' Heaviest requesting pages report.
		''' </summary>
		Public Const HEAVIEST_REQUEST_PAGES As String = "ReportPerformanceHeaviestRequestPages"

		''' <summary>
		''' Heaviest response size pages report.
		''' </summary>
		Public Const HEAVIEST_RESPONSE_PAGES As String = "ReportPerformanceHeaviestResponsePages"

		''' <summary>
		''' Typical server load report.
		''' </summary>
		Public Const SERVER_UTILIZATION As String = "ReportPerformanceServerUtilization"

		''' <summary>
		''' Response degradation report.
		''' </summary>
		Public Const RESPONSE_DEGRADATION As String = "ReportPerformanceResponseDegradation"

	End Class

End Namespace
