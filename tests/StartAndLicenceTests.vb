Imports Xunit
Imports System.Runtime.InteropServices
Imports FennoTor.WebLogAnalyzer.ServiceAgents
Imports FennoTor.WebLogAnalyzer.Types.Enumerations
Imports FennoTor.WebLogAnalyzer.UI
Imports FennoTor.WebLogAnalyzer.UI.Forms
Imports FennoTor.Support.Services.Web

' The start, the licence dialogs, the Help menu and the unhandled-exception report work on the licence store and
' application-wide handlers, so these tests run apart from all others.
<CollectionDefinition("StartAndHelp", DisableParallelization:=True)>
Public Class StartAndHelpCollection
End Class

''' <summary>Helpers of the start, licence and Help menu tests.</summary>
Public Module StartAndHelpSupport

    ''' <summary>Sets an appSettings value for this process (the program reads them at each use); gives back the old one.</summary>
    Public Function SetAppSetting(ByVal key As String, ByVal value As String) As String
        Dim settings As Specialized.NameValueCollection = Configuration.ConfigurationManager.AppSettings
        Dim readOnlyFlag As Reflection.PropertyInfo = GetType(Specialized.NameObjectCollectionBase).GetProperty("IsReadOnly", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        SetAppSetting = settings(key)
        readOnlyFlag.SetValue(settings, False, Nothing)
        settings(key) = value
        readOnlyFlag.SetValue(settings, True, Nothing)
    End Function

    ''' <summary>Clicks a link label as the user does.</summary>
    Public Sub ClickLink(ByVal form As Form, ByVal name As String)
        Dim link As LinkLabel = DirectCast(GetField(form, name), LinkLabel)
        CallMethod(link, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(link.Links(0)))
    End Sub

    <DllImport("libX11.so.6")> Private Function XOpenDisplay(ByVal name As IntPtr) As IntPtr
    End Function
    <DllImport("libX11.so.6")> Private Function XDefaultRootWindow(ByVal display As IntPtr) As IntPtr
    End Function
    <DllImport("libX11.so.6")> Private Function XQueryTree(ByVal display As IntPtr, ByVal window As IntPtr, ByRef root As IntPtr, ByRef parent As IntPtr, ByRef children As IntPtr, ByRef count As Integer) As Integer
    End Function
    <DllImport("libX11.so.6")> Private Function XFetchName(ByVal display As IntPtr, ByVal window As IntPtr, ByRef name As IntPtr) As Integer
    End Function
    <DllImport("libX11.so.6")> Private Function XGetWindowAttributes(ByVal display As IntPtr, ByVal window As IntPtr, ByVal attributes As IntPtr) As Integer
    End Function
    <DllImport("libX11.so.6")> Private Function XFree(ByVal data As IntPtr) As Integer
    End Function
    <DllImport("libX11.so.6")> Private Function XCloseDisplay(ByVal display As IntPtr) As Integer
    End Function

    ''' <summary>The names of the windows on show on the X display (the program's forms and controls name theirs).</summary>
    Public Function WindowNames() As List(Of String)
        Dim display As IntPtr = XOpenDisplay(IntPtr.Zero)
        Dim names As New List(Of String)
        If display = IntPtr.Zero Then Return names
        Try
            AddWindowNames(display, XDefaultRootWindow(display), names)
        Finally
            XCloseDisplay(display)
        End Try
        Return names
    End Function

    Private Sub AddWindowNames(ByVal display As IntPtr, ByVal window As IntPtr, ByVal names As List(Of String))
        Dim root, parent, children, name As IntPtr, count As Integer
        Dim attributes As IntPtr = Marshal.AllocHGlobal(256)
        Dim viewable As Boolean = XGetWindowAttributes(display, window, attributes) <> 0 AndAlso Marshal.ReadInt32(attributes, 92) = 2 ' map_state IsViewable
        Marshal.FreeHGlobal(attributes)
        If viewable AndAlso XFetchName(display, window, name) <> 0 AndAlso name <> IntPtr.Zero Then
            names.Add(Marshal.PtrToStringAnsi(name))
            XFree(name)
        End If
        If XQueryTree(display, window, root, parent, children, count) = 0 Then Return
        For i As Integer = 0 To count - 1
            AddWindowNames(display, Marshal.ReadIntPtr(children, i * IntPtr.Size), names)
        Next
        If children <> IntPtr.Zero Then XFree(children)
    End Sub

End Module

' The program starts into the licence check, and the licence dialog's trial key, trial request, permanent key
' wizard, Buy Now and Exit, as FormMain.ValidateLicense shows FormInvalidLicense (no key: LicenseStatus.Invalid).
<Collection("StartAndHelp")>
Public Class StartAndLicenceTests

    ' The built program, started as the README starts it (with its own application data folder): ModuleMain runs
    ' FormMain, the preferences load (and are written on first use), and the licence check shows the licence dialog
    ' over the main window, with no error dialog.
    <Fact>
    Public Sub ProgramStartsIntoTheLicenceCheck()
        Dim folder As String = IO.Directory.CreateDirectory(TempFolder()).FullName
        Dim start As New ProcessStartInfo("mono", """" & New Uri(GetType(FormMain).Assembly.CodeBase).LocalPath & """") With {.UseShellExecute = False}
        start.EnvironmentVariables("XDG_CONFIG_HOME") = folder
        start.EnvironmentVariables("MONO_IOMAP") = "all"
        Using program As Process = Process.Start(start)
            Try
                Dim deadline As Date = Date.Now.AddSeconds(60)
                Do Until (WindowNames().Contains("Validating License...") AndAlso WindowNames().Contains("FennoTor Log Detective - Untitled")) OrElse program.HasExited OrElse Date.Now > deadline
                    Threading.Thread.Sleep(500)
                Loop
                Dim names As List(Of String) = WindowNames()
                Assert.False(program.HasExited)
                Assert.Contains("Validating License...", names)
                Assert.Contains("FennoTor Log Detective - Untitled", names)
                Assert.DoesNotContain("Send Report", names)
                Assert.True(IO.File.Exists(IO.Path.Combine(folder, "WebLogAnalyzer", "Preferences.xml")))
            Finally
                program.Kill()
                program.WaitForExit()
                IO.Directory.Delete(folder, True)
            End Try
        End Using
    End Sub

    ' The dialog tells that no key was found; a trial key is refused with the program's message and the key dialog
    ' stays open, and is disposed once closed; Exit closes with Abort, on which ValidateLicense ends the program.
    <Fact>
    Public Sub TrialKeyIsRefusedAndExitAborts()
        Dim shownText As String = Nothing
        Dim keyDialog As Form = Nothing
        Using d As New ModalDialogs(
            New Action(Of Form)(Sub(f)
                      shownText = DirectCast(GetField(f, "RichTextBox1"), RichTextBox).Text
                      ModalDialogs.Click(f, "Activate Trial License Key")
                      ModalDialogs.Click(f, "Exit")
                  End Sub),
            New Action(Of Form)(Sub(f)
                      keyDialog = f
                      DirectCast(GetField(f, "MaskedTextBoxLicenseKey"), Control).Text = "ABCDE-FGHIJ-KLMNO-PQRST-UVWXY-ZABCD-EFGHI-JKLMN-OPQRST"
                      ModalDialogs.Click(f, "OK")
                      ModalDialogs.Click(f, "Cancel")
                  End Sub), "OK"),
              form As New FormInvalidLicense(LicenseStatus.Invalid, Nothing)
            Assert.Equal(DialogResult.Abort, form.ShowDialog())
            Assert.Equal({"Validating License...", "Enter Trial Key", "Trial License Key provided is not valid.  Please verify that you entered the correct Trial License Key value."}, d.Shown)
        End Using
        Assert.StartsWith("No license key was found on this computer.", shownText)
        Assert.True(keyDialog.IsDisposed)
    End Sub

    ' The registration form checks its fields in order, then the licence service refuses and its message is shown;
    ' the form stays open for another try, and nothing is saved once it is cancelled (and the form disposed).
    <Fact>
    Public Sub TrialRequestChecksTheFieldsAndShowsTheServiceRefusal()
        Dim services As SoapServices = Nothing
        Dim requestDialog As Form = Nothing
        Dim baseUrl As String = StartServices(TempFolder(), services)
        Dim folder As String = UseTempApplicationData()
        If IO.File.Exists(IO.Path.Combine(folder, "RegInfo.xml")) Then IO.File.Delete(IO.Path.Combine(folder, "RegInfo.xml"))
        Try
            PointAgent(GetType(LicenseManagerServiceAgent), New Global.LicenseManager.LicenseManager With {.Url = baseUrl & "LicenseManager.asmx"})
            Using d As New ModalDialogs(
                New Action(Of Form)(Sub(f)
                          ClickLink(f, "LinkLabelRequestTrial")
                          ModalDialogs.Click(f, "Exit")
                      End Sub),
                New Action(Of Form)(Sub(f)
                          requestDialog = f
                          Dim info As Object = GetField(f, "UserControlRegistrationInformation1")
                          ModalDialogs.Click(f, "OK")
                          DirectCast(GetField(info, "TextBoxCompanyName"), TextBox).Text = "Shop Ltd"
                          ModalDialogs.Click(f, "OK")
                          DirectCast(GetField(info, "TextBoxEmail"), TextBox).Text = "ann@example.org"
                          DirectCast(GetField(info, "TextBoxConfirmEmail"), TextBox).Text = "bob@example.org"
                          ModalDialogs.Click(f, "OK")
                          DirectCast(GetField(info, "TextBoxConfirmEmail"), TextBox).Text = "ANN@example.org"
                          ModalDialogs.Click(f, "OK")
                          ModalDialogs.Click(f, "Cancel")
                      End Sub)),
                  form As New FormInvalidLicense(LicenseStatus.Invalid, Nothing)
                form.ShowDialog()
                Assert.Equal({"Validating License...", "Register for Trial License", "Please enter either company name or first/last name.",
                              "Please enter email address.", "E-Mail and Confirm E-Mail addresses are not the same.",
                              "This license server issues no license: the request is refused."}, d.Shown)
            End Using
            Assert.False(IO.File.Exists(IO.Path.Combine(folder, "RegInfo.xml")))
            Assert.True(requestDialog.IsDisposed)
        Finally
            services.Stop()
        End Try
    End Sub

    ' No key passes the licence-key page (Next stays off). Behind it (the wizard moved on as that page does when a
    ' key validates), the customer page checks its fields, the licence service refuses the activation, its message
    ' is shown and the wizard steps back to the customer page; Cancel asks first, and the wizard is disposed.
    <Fact>
    Public Sub PermanentKeyWizardIsRefusedAtActivationAndStepsBack()
        Dim services As SoapServices = Nothing
        Dim wizardDialog As Form = Nothing
        Dim baseUrl As String = StartServices(TempFolder(), services)
        Dim nextOnKeyPage As Boolean = True, backOnCustomerPage As Boolean = False
        Try
            PointAgent(GetType(LicenseManagerServiceAgent), New Global.LicenseManager.LicenseManager With {.Url = baseUrl & "LicenseManager.asmx"})
            Using d As New ModalDialogs(
                New Action(Of Form)(Sub(f)
                          ModalDialogs.Click(f, "Activate Permanent License Key")
                          ModalDialogs.Click(f, "Exit")
                      End Sub),
                New Action(Of Form)(Sub(f)
                          wizardDialog = f
                          Dim wizard As FennoTor.Foundation.UI.Forms.UserControls.Wizard = DirectCast(GetField(f, "Wizard1"), FennoTor.Foundation.UI.Forms.UserControls.Wizard)
                          Dim info As Object = GetField(f, "UserControlRegistrationInfo1")
                          ModalDialogs.Click(f, "Next >")
                          DirectCast(GetField(f, "UserControlLicenseKey1"), Forms.UserControls.UserControlLicenseKey).Value = "A1234-56789-ABCDE-FGHIJ-KLMNO-PQRST-UVWXYZ"
                          nextOnKeyPage = wizard.NextEnabled
                          wizard.Next()
                          ModalDialogs.Click(f, "Next >")
                          DirectCast(GetField(info, "TextBoxFirstName"), TextBox).Text = "Ann"
                          DirectCast(GetField(info, "TextBoxLastName"), TextBox).Text = "Smith"
                          DirectCast(GetField(info, "TextBoxEmail"), TextBox).Text = "ann@example.org"
                          DirectCast(GetField(info, "TextBoxConfirmEmail"), TextBox).Text = "ann@example.org"
                          ModalDialogs.Click(f, "Next >")
                          backOnCustomerPage = DirectCast(GetField(f, "WizardPageCustomerInfo"), Control).Visible
                          ModalDialogs.Click(f, "Cancel")
                      End Sub), "OK", "OK", "Yes"),
                  form As New FormInvalidLicense(LicenseStatus.Invalid, Nothing)
                Assert.Equal(DialogResult.Abort, form.ShowDialog())
                Assert.Equal({"Validating License...", "Activate License Key", "Please enter either company name or first/last name.",
                              "This license server issues no license: the request is refused.", "Are you sure you want to cancel"}, d.Shown)
            End Using
            Assert.False(nextOnKeyPage)
            Assert.True(backOnCustomerPage)
            Assert.True(wizardDialog.IsDisposed)
            Assert.True(String.IsNullOrEmpty(FennoTor.Foundation.LicenseManager.LicenseHelper.GetLicenseKey()))
        Finally
            services.Stop()
        End Try
    End Sub

    ' Buy Now hands the configured address to Process.Start. (Mono 6.8 refuses a web address there with "Cannot find
    ' the specified file"; an executable file at the configured address shows that it is started.)
    <Fact>
    Public Sub BuyNowStartsTheConfiguredAddress()
        Dim folder As String = IO.Directory.CreateDirectory(TempFolder()).FullName
        Dim opener As String = IO.Path.Combine(folder, "buy-now")
        Dim marker As String = IO.Path.Combine(folder, "opened")
        IO.File.WriteAllText(opener, "#!/bin/sh" & vbLf & "touch '" & marker & "'" & vbLf)
        Process.Start("chmod", "+x " & opener).WaitForExit()
        Dim configured As String = SetAppSetting("FennoTor_LogDetective_BuyNowURL", opener)
        Try
            Using form As New FormInvalidLicense(LicenseStatus.Invalid, Nothing)
                ClickLink(form, "LinkLabelBuyNow")
            End Using
            Dim deadline As Date = Date.Now.AddSeconds(10)
            Do Until IO.File.Exists(marker) OrElse Date.Now > deadline
                Threading.Thread.Sleep(100)
            Loop
            Assert.True(IO.File.Exists(marker))
        Finally
            SetAppSetting("FennoTor_LogDetective_BuyNowURL", configured)
            IO.Directory.Delete(folder, True)
        End Try
    End Sub

End Class
