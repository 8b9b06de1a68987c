Namespace Constants
	''' <summary>
	''' Hold constants for this proejct.
	''' </summary>
	Public Class ProductLicenseInformation

		''' <summary>
		''' Constants are compiled into every assembly that reads them, so a changed value only
		''' takes effect where those assemblies are rebuilt.
		''' </summary>
		Public Const COMPANY_NAME As String = "Fabrikam Software, Ltd."

		''' <summary>
		''' Use in the Licensing DAL to identify this product.
		''' </summary>
		Public Const PRODUCT_NAME As String = "Fabrikam Log Detective"

		''' <summary>
		''' Key used to encrypt the license information on the hard drive.
		''' </summary>
		''' <remarks>
		''' Changing this value will invalidate all existing licenses.
		''' </remarks>
		Public Const ENCRYPTION_KEY As String = "YOUR_ENCRYPTION_KEY"

		''' <summary>
		''' ID to identify this product in the Licensing DAL.
		''' </summary>
		Public Const PRODUCT_ID As Integer = 1

		''' <summary>
		''' Major version of the application.
		''' </summary>
		Public Const MAJOR_VERSION As Integer = 1

		''' <summary>
		''' Minor version of the application.
		''' </summary>
		Public Const MINOR_VERSION As Integer = 0

		''' <summary>
		''' GUID Value used to persist settings for this porduct.
		''' </summary>
		Public Const PERSISTENCE_KEY As String = "{E280D3C1-44B4-441F-AF55-1A4D9CD5BA37}"

	End Class
End Namespace
