Imports System.Threading
Imports System.IO
Imports System.Configuration
Imports System.Management
Imports System.Diagnostics
Imports System.Xml.Serialization
Imports System.Security.Principal

Friend Class Startup
    ''' <summary>
    ''' Held in a shared field so the named mutex handle stays referenced for the whole run, which
    ''' lets a second launch find it through OpenExisting.
    ''' </summary>
    Private Shared ThisMutex As Mutex

    <STAThread()>
    Public Shared Sub Main()
        ' Name our Mutex.
        Dim MutexName As String = "ElneVo.0Mutex"

        ' OpenExisting succeeds only while another process still has the name open, so success
        ' means a running copy and this process exits with code 1; a missing mutex throws, and the
        ' catch creates it.
        Try
            ' Open our Mutex.
            ThisMutex = Mutex.OpenExisting(MutexName)

            ' If the mutex exists then we cannot run another instance.
            MessageBox.Show("A copy of the ElneVo.me Client is already running.")

            ' Kill this instance.
            Environment.Exit(1)
        Catch ex As Exception
            ' Mutex doesn't exist. Create it.
            ThisMutex = New Mutex(True, MutexName)
        End Try
        ' Ownership is released at once. The named object still exists while the handle is open,
        ' and OpenExisting tests existence, not ownership.
        ThisMutex.ReleaseMutex()

       
        If New Version(My.Settings.SettingsVersion) < My.Application.Info.Version Then
            ' Run the upgrade 
            My.Settings.Upgrade()
            My.Settings.SettingsVersion = My.Application.Info.Version.ToString
            My.Settings.Save()
        End If

        ' Create a startup form that will save time while the app loads hidden forms
        Dim startform As New frmStartup
        ' No message loop runs yet, so Update forces the splash to paint before the blocking sleep
        ' and the checks below.
        startform.Show()
        startform.BringToFront()
        startform.Update()
        Thread.Sleep(1500)

        ' Every process named vpndaemon is killed before any check, including when startup later
        ' stops on an error.
        Dim processes As Process() = System.Diagnostics.Process.GetProcessesByName("vpndaemon")
        For Each process As Process In processes
            process.Kill()
        Next

        ' Check for administrator privileges.
        Try
            ' A failure while querying the identity is swallowed by the empty catch, and startup
            ' carries on past this check.
            Dim wi As WindowsIdentity = WindowsIdentity.GetCurrent
            Dim wp As WindowsPrincipal = New WindowsPrincipal(wi)
            Dim IsAdmin As Boolean = wp.IsInRole(WindowsBuiltInRole.Administrator)
            If IsAdmin = False Then
                Dim administrationerrormessage As New frmErrorMessage
                administrationerrormessage.ShowDialog("Error", "This application must be run 'As Administrator'.", "Try opening the software again by right clicking the application and selecting 'Run as Administrator'.", True, False)
                ' Whichever button closes the dialog, the app exits, and Exit Sub leaves Main
                ' before Application.Run is reached.
                If administrationerrormessage.DialogResult = Windows.Forms.DialogResult.OK Then
                    Application.Exit()
                Else
                    Application.Exit()
                End If
                Exit Sub
            End If
        Catch ex As Exception

        End Try

        ' Check for OpenVPN.
        Dim foundOpenVPN As Boolean = System.IO.File.Exists(AppSettings.OpenVPNExecutablePath)
        Dim foundOpenSSL As Boolean = System.IO.File.Exists(AppSettings.OpenSSLExecutablePath)

        ' Check for QuaneVo adapters.
        Dim networkStuff As New Networking
        Dim TelmeRioCount As Integer = networkStuff.CountTelmeRios()
        ' The adapter check runs before the OpenVPN/OpenSSL result is used, so a missing adapter
        ' is reported first even when both executables are also missing.
        If TelmeRioCount <= 0 Then
            ' No adapters.
            Dim adaptererrormessage As New frmErrorMessage
            adaptererrormessage.ShowDialog("Error", "We cannot find an installed QuaneVo network adapter. This adapter should appear in your list of Network Adapters.", "It is possible that this adapter was not installed correctly. Please uninstall QuaneVo and install it again.", True, False)
            If adaptererrormessage.DialogResult = Windows.Forms.DialogResult.OK Then
                Application.Exit()
            Else
                Application.Exit()
            End If
            Exit Sub
        End If

        If foundOpenVPN = True And foundOpenSSL = True Then
            Try
                ' register routes before showing the dashboard form
                startform.lblStatus.Text = "Activating Startup Routes..."
                Application.DoEvents()
                ' Routes.xml is looked up in the current directory, and only items flagged
                ' ActiveOnStartup are activated; any exception while loading or activating is
                ' swallowed, so the dashboard still opens.
                If IO.File.Exists("Routes.xml") Then
                    Dim RoutesSettingsListFile As New RoutesSettingsList
                    RoutesSettingsListFile.Load()
                    If RoutesSettingsListFile IsNot Nothing Then
                        Dim ActivateRoutes As New RoutesSettings
                        For Each RoutesSettingsItem As RoutesSettingsItem In RoutesSettingsListFile
                            If RoutesSettingsItem.ActiveOnStartup = True Then
                                ActivateRoutes.Activate(RoutesSettingsItem.IpAddress, RoutesSettingsItem.NetmaskAddress, RoutesSettingsItem.GatewayAddress)
                            End If
                        Next
                    End If

                End If
            Catch ex As Exception

            End Try
            Application.DoEvents()
            startform.Close()
            ' Hide the splash before showing the dashboard
            Application.Run(frmDashboard)
        Else
            Dim configerrormessage As New frmErrorMessage
            configerrormessage.ShowDialog("Error", "Your configuration is corrupt. We cannot find OpenVPN and OpenSSL.", "Try running VPN Secure Me again or re install the software. Check www.ElneVo.me for the latest version.", True, False)
            If configerrormessage.DialogResult = Windows.Forms.DialogResult.OK Then
                Application.Exit()
            Else
                Application.Exit()
            End If
        End If

    End Sub
End Class
