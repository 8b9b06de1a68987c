Imports Xunit
Imports FennoTor.Foundation.ExceptionManagement.Windows
Imports FennoTor.Foundation.LicenseManager
Imports FennoTor.WebLogAnalyzer.Business
Imports FennoTor.WebLogAnalyzer.ServiceAgents
Imports FennoTor.WebLogAnalyzer.Types
Imports FennoTor.WebLogAnalyzer.Types.Enumerations
Imports FennoTor.WebLogAnalyzer.UI.Forms
Imports FennoTor.Support.Services.Web

' Behind the licence check: Help › About and System Information, Help › Check for Updates, the unhandled-exception
' report, the Testing menu and Help › Index/Contents, through FormMain's own handlers on a main window that is not
' loaded (its fields set as InitializeApplication sets them).
<Collection("StartAndHelp")>
Public Class HelpMenuTests
    Implements IDisposable

    ''' <summary>
    ''' A new main window for each test, disposed in Dispose.
    ''' </summary>
    Private ReadOnly _main As FormMain = NewMain()

    Private Shared Function NewMain() As FormMain
        ' Called before FormMain is built.
        UseTempApplicationData()
        Dim main As New FormMain()
        ' Fields and methods are named as strings here, so renaming them in FormMain is not caught
        ' by the compiler.
        SetField(main, "_currentProject", New Project)
        SetField(main, "_currentPreferences", PreferencesHelper.GetDefaultPreferences())
        CallMethod(main, "SetUpLicenseProvider")
        Return main
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        _main.Dispose()
    End Sub

    <Fact>
    Public Sub AboutShowsVersionLicenceAndSystemInformation()
        ' throwShown starts True, so the later Assert.False passes only if the About callback ran
        ' and read the button.
        Dim product As String = Nothing, system As String = Nothing, throwShown As Boolean = True
        ' Each action handles the next dialog shown, in order. The first clicks System Information
        ' while About is still open, so the second dialog is nested inside it.
        Using d As New ModalDialogs(
            New Action(Of Form)(Sub(f)
                      product = DirectCast(GetField(f, "RichTextBoxProductInformation"), RichTextBox).Text
                      throwShown = DirectCast(GetField(f, "ButtonGenerateException"), Button).Visible
                      ModalDialogs.Click(f, "System Information")
                      ModalDialogs.Click(f, "OK")
                  End Sub),
            New Action(Of Form)(Sub(f)
                                    system = DirectCast(GetField(f, "RichTextBoxSystemInformation"), RichTextBox).Text
                                    ModalDialogs.Click(f, "OK")
                                End Sub))
            CallMethod(_main, "MenuItemHelpAbout_Click", Nothing, EventArgs.Empty)
            Assert.Equal({"About FennoTor Log Detective", "System Information"}, d.Shown)
        End Using
        ' Carriage returns are stripped so the check does not depend on how the text box stores
        ' line breaks.
        Assert.Contains("Version: " & Application.ProductVersion & vbLf & "License Key: ", product.Replace(vbCr, ""))
        ' The Throw Exception button stays hidden here, whereas the report test below sets
        ' Environment to Local and clicks it.
        Assert.False(throwShown)
        ' Guards against the expected text below being built from empty values.
        Assert.False(String.IsNullOrEmpty(Global.FennoTor.Foundation.Diagnostics.SystemInformation.OperatingSystemName) OrElse String.IsNullOrEmpty(Global.FennoTor.Foundation.Diagnostics.SystemInformation.CpuName))
        Assert.Equal("Operating System:" & vbTab & Global.FennoTor.Foundation.Diagnostics.SystemInformation.OperatingSystemName & vbLf & "Installed RAM: " & vbTab & Global.FennoTor.Foundation.Diagnostics.SystemInformation.RamInstalled & vbLf &
                     "CPU:" & vbTab & vbTab & Global.FennoTor.Foundation.Diagnostics.SystemInformation.CpuName, system.Replace(vbCr, "").TrimEnd())
    End Sub

    ' A newer version shows the update window, whose options go into the preferences; none newer says so; a stopped
    ' service gives the error, then "none"; with "do not check" chosen, the silent check at start asks nothing.
    <Fact>
    Public Sub UpdateCheckShowsTheNewVersionOrNoneOrTheError()
        Dim services As SoapServices = Nothing
        Dim folder As String = TempFolder()
        Dim baseUrl As String = StartServices(folder, services)
        Dim message As String = Nothing, errorTitle As String = Nothing
        Dim prefs As UserPreferences = DirectCast(GetField(_main, "_currentPreferences"), UserPreferences)
        Try
            ' Points the service agent at the local support service, so no outside call is made.
            PointAgent(GetType(SupportManagerServiceAgent), New Global.SupportManager.SupportManager With {.Url = baseUrl & "SupportManager.asmx"})
            ' A line with the product, the version and the message, separated by tabs. The markup
            ' in the message is not in the text shown (see the check below).
            IO.File.WriteAllText(IO.Path.Combine(folder, "versions.txt"), Product & vbTab & "99.0.0.0" & vbTab & "<b>Version 99</b> is out")
            Using d As New ModalDialogs(New Action(Of Form)(Sub(f)
                                                                message = DirectCast(GetField(f, "RichTextBoxUpdateMessage"), RichTextBox).Text
                                                                ' Ticking these boxes before OK is what makes the
                                                                ' check below find both preferences set.
                                                                DirectCast(GetField(f, "CheckBoxDoNotCheckForUpdates"), CheckBox).Checked = True
                                                                DirectCast(GetField(f, "CheckBoxOnlyShowNewUpdates"), CheckBox).Checked = True
                                                                ModalDialogs.Click(f, "OK")
                                                            End Sub))
                CallMethod(_main, "CheckForUpdates", True, True)
                Assert.Equal({"Update Notification"}, d.Shown)
            End Using
            Assert.Equal("Version 99 is out", message.Trim())
            Assert.True(prefs.DoNotCheckForUpdates AndAlso prefs.DoNotNotifyUntilNewVersionAvailable)
            ' The newer version found is stored in the preferences.
            Assert.Equal("99.0.0.0", prefs.LastNewVersionFound)

            ' A version older than the running one means no update.
            IO.File.WriteAllText(IO.Path.Combine(folder, "versions.txt"), Product & vbTab & "0.1" & vbTab & "old")
            Using d As New ModalDialogs()
                CallMethod(_main, "CheckForUpdates", True, True)
                Assert.Equal({"No updates are currently available."}, d.Shown)
            End Using
        Finally
            ' Stopping the service here makes the next check fail to reach it.
            services.Stop()
        End Try

        Using d As New ModalDialogs(New Action(Of Form)(Sub(f)
                                                            errorTitle = f.Text
                                                            ModalDialogs.Click(f, "OK")
                                                        End Sub))
            CallMethod(_main, "CheckForUpdates", True, True)
            ' The error dialog comes first, then the "no updates" message.
            Assert.Equal(2, d.Shown.Count)
            Assert.Equal("No updates are currently available.", d.Shown(1))
        End Using
        Assert.Equal("Unable to check for updates.", errorTitle)

        Using d As New ModalDialogs()
            ' The boxes ticked earlier set DoNotCheckForUpdates, so this call shows nothing.
            CallMethod(_main, "CheckForUpdates", False, False)
            Assert.Empty(d.Shown)
        End Using
    End Sub

    ' With Environment=Local, About's Throw Exception raises an unhandled exception; the exception manager, wired as
    ' ModuleMain wires it, offers to send the report, and the report lands in the support service's folder.
    <Fact>
    Public Sub UnhandledExceptionReportReachesTheSupportService()
        Dim services As SoapServices = Nothing
        Dim folder As String = TempFolder()
        Dim baseUrl As String = StartServices(folder, services)
        Dim configuredEnvironment As String = Nothing
        Dim details As String = Nothing
        UnhandledExceptionManager.AddHandler(False)
        ' Reports go through FormMain.SendErrorReport, which sends them to the support service
        ' pointed at below.
        UnhandledExceptionManager.SendExceptionReportDelegate = AddressOf FormMain.SendErrorReport
        Try
            PointAgent(GetType(SupportManagerServiceAgent), New Global.SupportManager.SupportManager With {.Url = baseUrl & "SupportManager.asmx"})
            ' SetAppSetting hands back the earlier value, which Finally restores.
            configuredEnvironment = SetAppSetting("Environment", "Local")
            Using d As New ModalDialogs(
                New Action(Of Form)(Sub(f)
                          Try
                              ModalDialogs.Click(f, "Throw Exception")
                          Catch ex As OverflowException
                              Application.OnThreadException(ex) ' where the message loop sends an exception from a click
                          End Try
                          ModalDialogs.Click(f, "OK")
                      End Sub),
                New Action(Of Form)(Sub(f)
                                        details = DirectCast(GetField(f, "TextBoxDetails"), TextBox).Text
                                        ModalDialogs.Click(f, "Send Report")
                                    End Sub))
                CallMethod(_main, "MenuItemHelpAbout_Click", Nothing, EventArgs.Empty)
                Assert.Equal({"About FennoTor Log Detective", "Unexpected Error"}, d.Shown)
            End Using
            Dim reports() As String = IO.Directory.GetFiles(IO.Path.Combine(folder, "reports"))
            ' Exactly one report file was written to the service's reports folder.
            Assert.Single(reports)
            Assert.Contains("System.OverflowException", details)
            ' The file holds the very details the dialog showed.
            Assert.Contains(details, IO.File.ReadAllText(reports(0)))
        Finally
            ' RemoveHandler removes a delegate equal to the one given, that is, to the same shared
            ' method. These two lines therefore detach handlers bound to
            ' UnhandledExceptionManager's OnThreadException and OnUnhandledException.
            RemoveHandler Application.ThreadException, DirectCast([Delegate].CreateDelegate(GetType(Threading.ThreadExceptionEventHandler), GetType(UnhandledExceptionManager), "OnThreadException"), Threading.ThreadExceptionEventHandler)
            RemoveHandler AppDomain.CurrentDomain.UnhandledException, DirectCast([Delegate].CreateDelegate(GetType(UnhandledExceptionEventHandler), GetType(UnhandledExceptionManager), "OnUnhandledException"), UnhandledExceptionEventHandler)
            UnhandledExceptionManager.SendExceptionReportDelegate = Nothing
            SetAppSetting("Environment", configuredEnvironment)
            services.Stop()
        End Try
    End Sub

    ' ShowTestMenu=True shows the Testing menu (and the licence dialog's testing button); the keys it sets are still
    ' refused by the licence check, and Delete Saved License Key removes them.
    <Fact>
    Public Sub TestingMenuSetsKeysThatTheLicenceCheckRefuses()
        ' The earlier value is kept so Finally can restore it.
        Dim showTestMenu As String = SetAppSetting("ShowTestMenu", "True")
        Dim message As String = Nothing, testingButton As Boolean = False
        Try
            ' The Testing menu's visibility is set from the ShowTestMenu setting when this runs.
            CallMethod(_main, "EnableDisableMenuItems")
            Assert.True(DirectCast(GetField(_main, "MenuItemTesting"), MenuItem).Visible)
            For Each handler As String In {"MenuItemSetTrialKey_Click", "MenuItemTestingSetPermKey_Click"}
                CallMethod(_main, handler, Nothing, EventArgs.Empty)
                ' After each key is set, the licence check still refuses it.
                Assert.False(LicenseHelper.IsLicenseValid(LicenseHelper.GetLicenseKey("FennoTor Consulting Services, Inc.", Product), message))
            Next
            Assert.Equal("LICENSE_KEY_PLACEHOLDER", LicenseHelper.GetLicenseKey())
            CallMethod(_main, "MenuItemTestingDeleteSavedLicenseKeys_Click", Nothing, EventArgs.Empty)
            ' After the delete there is no saved key at all.
            Assert.Null(LicenseHelper.GetLicenseKey())

            Using d As New ModalDialogs(New Action(Of Form)(Sub(f)
                                                                testingButton = DirectCast(GetField(f, "ButtonSetNewTrialKey"), Button).Visible
                                                                ModalDialogs.Click(f, "Exit")
                                                            End Sub)),
                  form As New FormInvalidLicense(LicenseStatus.Invalid, Nothing)
                ' Shown modally, and the action above closes it with Exit after reading the
                ' testing button.
                form.ShowDialog()
            End Using
            Assert.True(testingButton)
        Finally
            SetAppSetting("ShowTestMenu", showTestMenu)
            ' Removes any key the test left behind.
            LicenseHelper.DeleteLicenseKeys()
        End Try
    End Sub

    ' Help › Index and Contents open <program folder>/Help/LogDetective.chm, which the sources do not hold; under Mono
    ' the framework's Help shows nothing and raises nothing.
    <Fact>
    Public Sub HelpIndexAndContentsOpenTheHelpFile()
        ' This must run first, since it sets up the help provider read below.
        CallMethod(_main, "SetUpHelpProvider")
        ' The help file path is built from the program folder.
        Assert.Equal(IO.Path.Combine(Application.StartupPath, "Help\LogDetective.chm"), DirectCast(GetField(_main, "_helpProvider"), HelpProvider).HelpNamespace)
        Using d As New ModalDialogs()
            CallMethod(_main, "MenuItemHelpIndex_Click", Nothing, EventArgs.Empty)
            CallMethod(_main, "MenuItemHelpContents_Click", Nothing, EventArgs.Empty)
            ' Neither menu item shows a dialog of its own.
            Assert.Empty(d.Shown)
        End Using
    End Sub

End Class
