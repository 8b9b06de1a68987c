Imports FennoTor.Support.Services.Web

''' <summary>Helpers that several test classes share: temporary folders, the stand-in services, the application data folder.</summary>
Public Module SharedTestSupport

    Public Const Product As String = "FennoTor Log Detective"

    Private _applicationData As String

    Public Function TempFolder() As String
        Return IO.Path.Combine(IO.Path.GetTempPath(), "fennotor-tests-" & Guid.NewGuid().ToString("N"))
    End Function

    Public Function FreePort() As Integer
        Dim probe As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        probe.Start()
        FreePort = CType(probe.LocalEndpoint, Net.IPEndPoint).Port
        probe.Stop()
    End Function

    ''' <summary>Starts the stand-in services on a free 127.0.0.1 port; gives back its base address.</summary>
    Public Function StartServices(ByVal folder As String, ByRef services As SoapServices) As String
        Dim port As Integer = FreePort()
        IO.Directory.CreateDirectory(folder)
        IO.File.WriteAllText(IO.Path.Combine(folder, "versions.txt"), Product & vbTab & "2.0.0.0" & vbTab & "<b>2.0 is out</b>")
        services = New SoapServices(port, IO.Path.Combine(folder, "reports"), IO.Path.Combine(folder, "versions.txt"))
        services.Start()
        Return "http://127.0.0.1:" & port & "/Fennotor.Support.Services.Web/2009.07/"
    End Function

    ''' <summary>The agents keep one proxy, made from the configured address; the test puts in one with its own Url.</summary>
    Public Sub PointAgent(ByVal agent As Type, ByVal proxy As Object)
        agent.GetField("_manager", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).SetValue(Nothing, proxy)
    End Sub

    ''' <summary>
    ''' Points Environment.SpecialFolder.ApplicationData (under Mono: $XDG_CONFIG_HOME, read at each call) at a
    ''' temporary folder for the rest of the test process, so that no test writes a real user's preferences.
    ''' Gives back the program's own folder in it. The desktop folder named there (user-dirs.dirs) is made too: Mono's
    ''' file dialogs fall back to it (when the last folder they used is gone) and refuse to save from a folder that
    ''' does not exist.
    ''' </summary>
    Public Function UseTempApplicationData() As String
        If _applicationData Is Nothing Then
            _applicationData = TempFolder()
            Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", _applicationData)
            Dim desktop As String = IO.Directory.CreateDirectory(IO.Path.Combine(_applicationData, "Desktop")).FullName
            IO.File.WriteAllText(IO.Path.Combine(_applicationData, "user-dirs.dirs"), "XDG_DESKTOP_DIR=""" & desktop & """" & vbLf)
        End If
        Return IO.Path.Combine(_applicationData, "WebLogAnalyzer")
    End Function

End Module
