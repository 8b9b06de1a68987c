''' <summary>
''' Shows an unhandled exception and offers Send Report (DialogResult.Yes, the AcceptButton) or
''' Do Not Send Report (DialogResult.No, the CancelButton).
''' </summary>
Friend Class FormUnhandledException

    Private _errorDetails As String

    Public Sub New(ByVal ex As Exception)
        InitializeComponent()
        If ex Is Nothing Then
            _errorDetails = "Unknown error."
        Else
            _errorDetails = ex.ToString
        End If
        TextBoxDetails.Text = _errorDetails
    End Sub

    ''' <summary>
    ''' The exception's type, message and stack trace, as shown and as sent in a report.
    ''' </summary>
    Public ReadOnly Property ErrorDetails() As String
        Get
            Return _errorDetails
        End Get
    End Property

End Class
