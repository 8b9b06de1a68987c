Option Compare Text
Imports Fennotor.WebLogAnalyzer.Business
Imports FennoTor.Foundation.LicenseManager.LicenseHelper
Public Class FormHelpAbout

#Region "Control Event Handlers"
    Private Sub ButtonOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonOK.Click
        Me.Close()
    End Sub
#End Region

#Region "Load Method"

    Private Sub LoadProductInformationBox()
        Me.RichTextBoxProductInformation.Text = "FennoTor Log DetectiveTM" & Environment.NewLine _
            & Environment.NewLine _
            & "Copyright (C) 2008 FennoTor Consulting Services, Inc." & Environment.NewLine _
            & Environment.NewLine _
            & "Version: " & Application.ProductVersion & Environment.NewLine & "License Key: " & FormatLicenseKey(GetLicenseKey("FennoTor Consulting Services, Inc.", "FennoTor Log Detective"), 5)

        ' The whole text gets the base font first, because later selections only override parts of
        ' it. Reversing the order would wipe out the bold and superscript runs.
        Me.RichTextBoxProductInformation.SelectAll()
        Me.RichTextBoxProductInformation.SelectionFont = New Font("Tahoma", 10, FontStyle.Regular)
        Me.RichTextBoxProductInformation.Select(Me.RichTextBoxProductInformation.Find("FennoTor Log Detective", RichTextBoxFinds.MatchCase), "FennoTor Log Detective".Length)
        Me.RichTextBoxProductInformation.SelectionFont = New Font("Tahoma", 10, FontStyle.Bold)

        ' A case-sensitive search finds the first "TM", which is the suffix on the product name,
        ' because no earlier capital T is followed by a capital M.
        Me.RichTextBoxProductInformation.Select(Me.RichTextBoxProductInformation.Find("TM", RichTextBoxFinds.MatchCase), "TM".Length)
        Me.RichTextBoxProductInformation.SelectionFont = New Font("Tahoma", 6, FontStyle.Bold)
        ' A positive character offset raises the small "TM" above the baseline, like a
        ' superscript.
        Me.RichTextBoxProductInformation.SelectionCharOffset = 5

        ' The search includes the trailing space to anchor on the label, but the selection length
        ' leaves it out, so only "Version:" is bolded.
        Me.RichTextBoxProductInformation.Select(Me.RichTextBoxProductInformation.Find("Version: ", RichTextBoxFinds.MatchCase), "Version:".Length)
        Me.RichTextBoxProductInformation.SelectionFont = New Font("Tahoma", 10, FontStyle.Bold)

        Me.RichTextBoxProductInformation.Select(Me.RichTextBoxProductInformation.Find("License Key: ", RichTextBoxFinds.MatchCase), "License Key:".Length)
        Me.RichTextBoxProductInformation.SelectionFont = New Font("Tahoma", 10, FontStyle.Bold)

    End Sub

    Private Sub LoadCopyRightInformationBox()
        Me.RichTextBoxCopyRightWarning.Text = "Warning: This computer program is protected by copyright law and international treaties.  Unauthorized reprodution or distribution of this program, or any portion of it, may result in severe civil and criminal penalties, and will be prosecuted to the maximum extent of the law."
        Me.RichTextBoxCopyRightWarning.Select(Me.RichTextBoxCopyRightWarning.Find("Warning: ", RichTextBoxFinds.MatchCase), "Warning:".Length)
        Me.RichTextBoxCopyRightWarning.SelectionFont = New Font("Tahoma", 10, FontStyle.Bold)

    End Sub

    Private Sub FormHelpAbout_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadProductInformationBox()
        LoadCopyRightInformationBox()

        ShowLocalInformation()
    End Sub
#End Region

#Region " System Information Methods"

    Private Sub ButtonSystemInformation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSystemInformation.Click
        ' Using disposes the dialog after ShowDialog returns, because a modal form is hidden
        ' rather than disposed when it closes.
        Using frm As New FormSystemInformation
            frm.ShowDialog(Me)
        End Using
    End Sub

    Private Sub ShowLocalInformation()
        ' A missing setting compares as an empty string, so it falls to Case Else and the button
        ' stays hidden.
        Select Case System.Configuration.ConfigurationManager.AppSettings("Environment")
            Case Is = "Local"
                Me.ButtonGenerateException.Visible = True
            Case Else
                Me.ButtonGenerateException.Visible = False
        End Select

    End Sub

#End Region

#Region " Generate Exception Method "
    Private Sub ButtonGenerateException_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGenerateException.Click
        Dim intZero As Integer = 0
        Dim intResult As Integer = 0
        Dim intCrash As Integer

        ' The / operator divides as Double, so 0/0 gives NaN. The exception is then raised by the
        ' implicit conversion to Integer, as an OverflowException rather than a
        ' DivideByZeroException.
        intCrash = intResult / intZero

    End Sub
#End Region


End Class
