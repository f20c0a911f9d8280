Imports System.Text.RegularExpressions
Imports System.IO
Imports System.Text
Imports System.Threading
Imports System.Net
Imports System.Net.NetworkInformation
Imports System.Xml

Public Class frmDashboard
    Const WM_NCLBUTTONDOWN As Integer = &HA1
    Const HTCAPTION As Integer = 2

    ''' <summary>
    ''' Starts as Unknown, the enum's zero value, until a connect or disconnect sets it.
    ''' </summary>
    Private ConnectionStatus As ConnectionStatusTypes
    Private ExternalIP As String = ""
    Private InternalIP As String = ""
    Private Country As String = ""
    Private QuaneVoSecured As Boolean = False
    Private OpenVPNtapdriverInstalled As Boolean = False
    Private Password As String
    Private Username As String
    Private AllowConnection As Boolean = False
    Private CannotResolveHost As Boolean = False
    Private ConnectingServer As String = ""
    Private PreviousDisconnectedMessage As Boolean = False
    Private CheckConnectionDurationCounter = 0
    Private SecureCheckCounter As Integer = 0
    Private Openvpnpathvalid As Boolean
    Private Openvpnconfigvalid As Boolean
    Private AdapterName As String
    Private AdapterGUID As String
    Private AdapterStatus As String

    ' Output RegexDateStamp
    '   Thu Nov 04 19:46:11 2010 Peer Connection Initiated with 172.29.7.32:1194

    Public Enum ConnectionStatusTypes
        Connected = 1
        Disconnected = 2
        Failed = 3
        Connecting = 4
        Disconnecting = 5
        Unknown = 0
    End Enum
    Dim _log As New StringBuilder
    Dim regexConnectedDate As New Regex("(([a-zA-Z]+) ([a-zA-Z]+) ([0-9]+) ([0-9][0-9]:[0-9][0-9]:[0-9][0-9]) ([0-9]+)) (.*)")
    Dim regexConnectedRemoteIP As New Regex("Peer Connection Initiated with ([0-9]+\.[0-9]+\.[0-9]+\.[0-9]+:[0-9]+)")
    Dim regexConnectedLocalIP As New Regex("Notified TAP-Win32 driver to set a DHCP IP/netmask of ([0-9]+\.[0-9]+\.[0-9]+\.[0-9]+)/([0-9]+\.[0-9]+\.[0-9]+\.[0-9]+)")
    Private Settings As New Settings

    ''' <summary>
    ''' Removes routes flagged DeactivateOnExit in Routes.xml in the current directory. Errors are
    ''' ignored so exit still completes.
    ''' </summary>
    Private Sub OnApplicationExit(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            If File.Exists("Routes.xml") Then
                Dim ListRoutes As New RoutesSettingsList
                ListRoutes.Load()
                If Not (ListRoutes Is Nothing) Then
                    Dim RoutesSettings = New RoutesSettings()
                    For Each Entry In ListRoutes
                        If Entry.DeactivateOnExit Then
                            RoutesSettings.Deactivate(Entry.IpAddress, Entry.NetmaskAddress)
                        End If
                    Next
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Registered after InitializeComponent so route cleanup runs however the application
        ' exits.
        AddHandler Application.ApplicationExit, AddressOf OnApplicationExit
    End Sub

    ''' <summary>
    ''' The form stays hidden while the update and setup dialogs run, because the setup wizard may
    ''' create the settings read below.
    ''' </summary>
    Private Sub frmDashboard_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.Visible = False

        'Check for updates
        Dim Update As New Update
        If Update.RequiresUpdate Then
            Dim frmUpdateMessage As New frmUpdateMessage
            frmUpdateMessage.ShowDialog(Update.UpdateVersion, Update.UpdateDownloadURL)
        End If

        'Run the setup wizard if setup has not been completed
        If Me.Settings.Setup = False Or Me.Settings.DateSetup = Nothing Or Me.Settings.Username = Nothing Then
            Dim frmSetupWizard As New frmSetupWizard
            frmSetupWizard.ShowDialog()
            If Me.IsDisposed Then Exit Sub
        End If

        Control.CheckForIllegalCrossThreadCalls = False

        AddItemToConsole("QuaneVo: Startup " & Date.Now)
        ' At 408 pixels wide only the left part of the 825-pixel layout is visible. The log and
        ' loading panels are parked at x=411, out of view, until moved in.
        Me.Size = New Size(408, 601)
        Me.StartPosition = FormStartPosition.CenterScreen

        ' Places the window in the bottom-right corner of the primary working area. For example, a
        ' 1920x1040 area gives (1512, 439).
        Dim X As Integer = Screen.PrimaryScreen.WorkingArea.Width - 408
        Dim Y As Integer = Screen.PrimaryScreen.WorkingArea.Height - 601
        Me.Location = New System.Drawing.Point(X, Y)
        txtUsername.Focus()
        FillUserSettings()

        UpdateServerList()

        Me.Visible = True

        'Start Network Monitor
        InitializeMonitoringTimer()

        'Initialize Network Interfaces Array
        InitializeNetworkInterface()
    End Sub

    ''' <summary>
    ''' These events are raised from both the UI thread and the reader threads, and their handlers
    ''' run on the raising thread.
    ''' </summary>
    Public Event Connect()
    Public Event Disconnect()
    Public Event Connected()
    Public Event Failed()
    Public Event Disconnected()

#Region "Form Methods"

    Public Sub GracefulExit()
        Try
            RaiseEvent Disconnect()
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' The argument selects the image for the action the button offers; any other status clears the
    ''' image.
    ''' </summary>
    Public Sub ToggleConnectButton(ByVal Status As ConnectionStatusTypes)
        If Status = ConnectionStatusTypes.Connecting Then
            btnConnection.BackgroundImage = My.Resources.btn_connecting
        ElseIf Status = ConnectionStatusTypes.Disconnected Then
            btnConnection.BackgroundImage = My.Resources.disconnect
        ElseIf Status = ConnectionStatusTypes.Connected Then
            btnConnection.BackgroundImage = My.Resources.connect
        Else
            btnConnection.BackgroundImage = Nothing
        End If
    End Sub

    'Fill the main form info box with user settings
    Public Sub FillUserSettings()
        Try
            txtUsername.Text = Me.Settings.Username
            lblKeyPassword.Text = Me.Settings.KeyPassword

            Dim UserInfo As New User
            UserInfo.LoadFromSettings()
            If UserInfo.AuthenticateUser Then
                If UserInfo.GetUserInformation Then
                    lblAccountName.Text = UserInfo.Plan
                    lblExpiry.Text = UserInfo.ExpiryString
                    If Me.Settings.NofityExpiry Then
                        ' Notifies when ExpiryDays is 0 or 1 inclusive.
                        If UserInfo.ExpiryDays <= 1 And UserInfo.ExpiryDays >= 0 Then
                            Dim Notification As New NotificationMessage("Your account will expire within 24 hours...", "Account Expiry", 7, ToolTipIcon.Info)
                        End If
                    End If
                Else
                    'If unable to get user information hide the box
                    pnlAccountDetails.Hide()
                End If
            Else
                'If user not authenticated hide the account details box
                pnlAccountDetails.Hide()
            End If
        Catch ex As Exception
            ' Any failure loading account data hides the account box rather than showing stale
            ' text.
            pnlAccountDetails.Hide()
        End Try
    End Sub

    Private Sub OpenVPNProcess_ErrorDataReceived()
        ' The buffer is 22 characters because both prompts tested below are exactly 22 characters
        ' long. A prompt is only recognised when it starts at the beginning of a block.
        Dim Buffer(21) As Char
        Dim Count As Integer = 0
        Count = OpenVPNProcess.StandardError.ReadBlock(Buffer, 0, 22)

        'Count contains the amount of characters read.
        Do While Not (OpenVPNProcess Is Nothing) AndAlso Not OpenVPNProcess.HasExited AndAlso Count > 0
            If Not OpenVPNProcess.HasExited Then
                Dim txt As StringBuilder = New StringBuilder()
                txt.Append(Buffer, 0, Count)
                LogMessage(txt.ToString())
                If txt.ToString = "Enter PEM pass phrase:" OrElse txt.ToString = "Enter Private Key Pass" Then
                    ' Answers the key prompt on stdin with the hidden key password that
                    ' btnConnection_Click loaded from settings.
                    OpenVPNProcess.StandardInput.WriteLine(Trim(lblKeyPassword.Text))
                End If
            End If
            Count = OpenVPNProcess.StandardError.ReadBlock(Buffer, 0, 22)
            Application.DoEvents()
        Loop
    End Sub

    Private Sub OpenVPNProcess_OutputDataReceived()
        Dim txt = OpenVPNProcess.StandardOutput.ReadLine()
        Do While Not (OpenVPNProcess Is Nothing) AndAlso Not txt Is Nothing
            ' This reader runs on its own thread. RaiseEvent runs the Disconnect handlers
            ' synchronously on that thread.
            If txt.Contains("Exiting") Then
                If Not (ConnectionStatus = ConnectionStatusTypes.Disconnected) Or Not (ConnectionStatus = ConnectionStatusTypes.Disconnecting) Then
                    If CannotResolveHost = False Then
                        ToggleControlEnabled(btnConnection, True)
                        RaiseEvent Disconnect()
                    End If
                End If
            ElseIf txt.Contains("Cannot resolve") Then
                If Not (ConnectionStatus = ConnectionStatusTypes.Disconnected) Or Not (ConnectionStatus = ConnectionStatusTypes.Disconnecting) Then
                    If CannotResolveHost = False Then
                        Try
                            OpenVPNProcess.Kill()
                            CannotResolveHost = True
                            ToggleControlEnabled(btnConnection, True)
                            RaiseEvent Disconnect()
                        Catch ex As Exception
                            ' If Kill throws, the flag is cleared so a later "Exiting" line can
                            ' still disconnect.
                            CannotResolveHost = False
                        End Try
                    End If
                End If

            End If

            LogMessage(txt)
            txt = OpenVPNProcess.StandardOutput.ReadLine()
        Loop
    End Sub

    Private Sub LogMessage(ByVal txt As String)
        Dim m As Match = regexConnectedRemoteIP.Match(txt)
        If (m.Success) Then
            ExternalIP = m.Groups(1).Value
        End If
        m = regexConnectedLocalIP.Match(txt)
        If (m.Success) Then
            ' Group 1 is the address only; the netmask in group 2 is dropped.
            InternalIP = m.Groups(1).Value
        End If

        ' Stripping CR and LF drops lines that were blank apart from their line ending.
        txt = txt.Trim(vbCr, vbLf)
        If txt <> "" Then
            If Me.InvokeRequired Then
                Dim d As New LogMessageCallBack(AddressOf LogMessageShim)
                MyBase.Invoke(d, [txt])
            Else
                LogMessageShim(txt)
            End If
            _log.AppendLine(txt)
            Application.DoEvents()

            ' This is the only place ConnectionStatus becomes Connected from process output. The
            ' nested call cannot recurse again, because "Connected!" does not contain the marker
            ' text.
            If txt.IndexOf("Initialization Sequence Completed") >= 0 Then
                ConnectionStatus = ConnectionStatusTypes.Connected
                LogMessage("Connected!")
                RaiseEvent Connected()
            End If
        End If
    End Sub

    Private Sub OpenVPNProcess_Exited(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenVPNProcess.Exited
        Try
            If Not OpenVPNProcess.HasExited Then
                OpenVPNProcess.Kill()
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub Connect_Event() Handles Me.Connect
        AddItemToListbox(lstConsole, "Event: Connect")

        ConnectingServer = lstConnections.Items(lstConnections.SelectedIndex).Name

        If Not (ConnectionStatus = ConnectionStatusTypes.Connected) Then
            ConnectionStatus = ConnectionStatusTypes.Connecting

            ' Needs the adapter found by InitializeNetworkInterface. When this test fails, nothing
            ' is launched and the status stays Connecting until CheckConnectionDurationTimer
            ' disconnects after 90 seconds.
            If (AdapterGUID.Length > 1) And OpenVPNtapdriverInstalled Then

                'Start Monitoring Network Interface
                StartNetworkMonitor()


                ExternalIP = ""
                InternalIP = ""
                Country = ""
                QuaneVoSecured = False
                RefreshThreadedValues.Enabled = True
                RefreshThreadedValues.Start()
                CheckSecureConnectionTimer.Enabled = True
                CheckSecureConnectionTimer.Start()
                AddItemToListbox(lstConsole, "QuaneVo: Creating Process")
                ' Assigning a new instance to the WithEvents field moves the Handles clauses to
                ' it. As a result, OpenVPNProcess_Exited and Disconnected_Event both run on exit.
                ' This instance has no SynchronizingObject, so its Exited and Disposed handlers
                ' run on a thread-pool thread.
                OpenVPNProcess = New Process
                AddHandler OpenVPNProcess.Disposed, AddressOf Disconnected_Event
                AddHandler OpenVPNProcess.Exited, AddressOf Disconnected_Event
                OpenVPNProcess.StartInfo.Verb = "runas"
                OpenVPNProcess.StartInfo.UseShellExecute = False
                OpenVPNProcess.StartInfo.RedirectStandardOutput = True
                OpenVPNProcess.StartInfo.RedirectStandardError = True
                OpenVPNProcess.StartInfo.RedirectStandardInput = True
                OpenVPNProcess.StartInfo.CreateNoWindow = True
                OpenVPNProcess.EnableRaisingEvents = True

                OpenVPNProcess.StartInfo.FileName = AppSettings.OpenVPNExecutablePath

                'Set settings up
                Dim Config As New StringBuilder
                ' The certificate and key are named after the username label. This is the same
                ' text btnConnection_Click passes to FileHelper.UserFilesExist.
                Dim CertFile As String = Path.GetFullPath(AppSettings.OpenVPNConfigDirectory & "\" & txtUsername.Text & ".crt")
                Dim KeyFile As String = Path.GetFullPath(AppSettings.OpenVPNConfigDirectory & "\" & txtUsername.Text & ".key")
                Dim ConfigFile As String = Path.GetFullPath(AppSettings.OpenVPNConfigDirectory & "\default.ovpn")
                Config.Append("--script-security 2 ")
                Config.Append("--cert " & QuoteArgument(CertFile) & " ")
                Config.Append("--key " & QuoteArgument(KeyFile) & " ")
                Config.Append("--remote " & QuoteArgument(CStr(lstConnections.Items(lstConnections.SelectedIndex).Address)) & " " & QuoteArgument(CStr(lstConnections.Items(lstConnections.SelectedIndex).Port)) & " ")
                Config.Append("--proto " & QuoteArgument(CStr(lstConnections.Items(lstConnections.SelectedIndex).Type)) & " ")
                Config.Append("--config " & QuoteArgument(ConfigFile) & " ")
                ' AdapterGUID comes from NetworkInterface.Id.
                Config.Append("--dev-node " & AdapterGUID & " ")
                Config.Append("--route-method exe --route-delay 2")

                OpenVPNProcess.StartInfo.Arguments = Config.ToString()
                OpenVPNProcess.StartInfo.WorkingDirectory = AppSettings.OpenVPNConfigDirectory
                AddItemToListbox(lstConsole, "QuaneVo: Starting Process")
                'Start Process
                OpenVPNProcess.Start()

                AddItemToListbox(lstConsole, "QuaneVo: Attaching Process Handles")
                ' Assign Output PipeLine
                Dim LogThread As New Threading.Thread(AddressOf OpenVPNProcess_OutputDataReceived)
                LogThread.Start()

                ' Assign Error PipeLine
                Dim ErrorThread As New Threading.Thread(AddressOf OpenVPNProcess_ErrorDataReceived)
                ErrorThread.Start()
            End If
        End If
    End Sub

    'Wraps a value as a single command line argument so that it is passed on as one parameter
    Private Shared Function QuoteArgument(ByVal Value As String) As String
        Dim sb As New StringBuilder("""")
        Dim backslashes As Integer = 0
        For Each c As Char In If(Value, "")
            ' Count the backslash but don't write it yet; whether it must be doubled depends on
            ' what follows.
            If c = "\"c Then
                backslashes += 1
            ElseIf c = """"c Then
                ' n backslashes before a quote become 2n+1 backslashes and then the quote, so the
                ' receiver sees n literal backslashes and a literal quote. For example, a"b
                ' becomes "a\"b", and a\"b becomes "a\\\"b".
                sb.Append("\"c, backslashes * 2 + 1)
                sb.Append(c)
                backslashes = 0
            Else
                ' Backslashes before an ordinary character are literal to the parser, so they are
                ' written unchanged.
                sb.Append("\"c, backslashes)
                sb.Append(c)
                backslashes = 0
            End If
        Next
        ' Trailing backslashes are doubled so the closing quote is not escaped. For example,
        ' C:\cfg\ becomes "C:\cfg\\".
        sb.Append("\"c, backslashes * 2)
        sb.Append(""""c)
        Return sb.ToString()
    End Function

    Private Sub Disconnect_Event() Handles Me.Disconnect
        ' Disconnected_Event runs synchronously at the end of this handler. It can also run again
        ' from the process Exited and Disposed handlers.
        ConnectionStatus = ConnectionStatusTypes.Disconnecting
        AddItemToListbox(lstConsole, "Event: Disconnecting")

        Try
            AddItemToListbox(lstConsole, "Event: OpenVPNProcess Killed")
            ' Kill throws when the process was never started or has already exited; that case is
            ' ignored.
            OpenVPNProcess.Kill()
        Catch ex As Exception

        End Try

        RaiseEvent Disconnected()
    End Sub

    Private Sub Connected_Event() Handles Me.Connected
        AddItemToListbox(lstConsole, "Event: Connected")
        ConnectionStatus = ConnectionStatusTypes.Connected
    End Sub

    Private Sub Disconnected_Event() Handles Me.Disconnected
        AddItemToListbox(lstConsole, "Event: Disconnected")
        ' ToggleConnectButton takes the state the button should offer, so Connected shows the
        ' "connect" image.
        ToggleConnectButton(ConnectionStatusTypes.Connected)
        StopNetworkMonitor()
        ResetUI()
        CheckConnectionDurationTimer.Stop()
        SecureCheckCounter = 0
        pnlLoading.Hide()
        pnlConnectionDetails.Hide()
        ToggleControlEnabled(btnConnection, True)
        btnConnection.BackgroundImage = My.Resources.connect
        btnConnection.Text = "Connect"
        lstConnections.Enabled = True
        ConnectionStatus = ConnectionStatusTypes.Disconnected

        ' Disconnected_Event can fire several times for one disconnect. The flag limits the
        ' notification to once per connection attempt, and btnConnection_Click resets it.
        If Me.Settings.NotifyLostConnection And PreviousDisconnectedMessage = False Then
            PreviousDisconnectedMessage = True
            Dim Notification As New NotificationMessage("You have been disconnected from ElneVo.Me", "Disconnected", 4, ToolTipIcon.Error)
        End If
    End Sub

#End Region

    Private Sub Failed_Event() Handles Me.Failed
        AddItemToListbox(lstConsole, "Event: Failed")
        ConnectionStatus = ConnectionStatusTypes.Failed
    End Sub

    Private Sub AutoDetect()
        ' Sets the executable path only when both openvpn.exe and openssl.exe exist under the
        ' current directory.
        If Directory.Exists(Environment.CurrentDirectory & "\openvpn") AndAlso Directory.Exists(Environment.CurrentDirectory & "\openvpn\bin") AndAlso (File.Exists(Environment.CurrentDirectory & "\openvpn\bin\openvpn.exe") And File.Exists(Environment.CurrentDirectory & "\openvpn\bin\openssl.exe")) Then
            AppSettings.OpenVPNExecutablePath = Environment.CurrentDirectory & "\openvpn\bin\openvpn.exe"
        End If
    End Sub

#Region "Monitoring Counters"
    Private NetworkInterfaceArray() As NetworkInterface
    Private NetworkMonitorTimer As New System.Windows.Forms.Timer
    Private BytesSent As Int64
    Private BytesReceived As Int64
    Private NInterface As String
    Private NInterfaceIndex As Integer
    Const TimerUpdateInterval As Double = 1000

#End Region

    Private Function CheckForTAPAdapters() As Boolean
        Try
            Dim interfaces As NetworkInterface() = NetworkInterface.GetAllNetworkInterfaces()
            If interfaces Is Nothing OrElse interfaces.Length < 1 Then
                OpenVPNtapdriverInstalled = False
                AllowConnection = False
                Return False
            End If
            Dim NIEntry As NetworkInterface
            For Each NIEntry In interfaces
                If NIEntry.Description.Contains("ElneVo") Then
                    AllowConnection = True
                    Return True
                End If
            Next
            Return False
        Catch ex As Exception
            Return False
        End Try
    End Function

#Region "Monitoring Timer"

    Private Sub StartNetworkMonitor()
        AddItemToListbox(lstConsole, "QuaneVo: Starting Network Monitor")
        NetworkMonitorTimer.Enabled = True
        NetworkMonitorTimer.Start()
    End Sub

    Private Sub StopNetworkMonitor()
        NetworkMonitorTimer.Stop()
        NetworkMonitorTimer.Enabled = False
        BytesReceived = 0
        BytesSent = 0
    End Sub

    Private Sub InitializeNetworkInterface()
        Dim NumberTelmeRios As Integer = 0
        AddItemToListbox(lstConsole, "QuaneVo: Collecting Network Adapter Information")
        'Get available Network Interfaces
        NetworkInterfaceArray = NetworkInterface.GetAllNetworkInterfaces
        For i As Integer = 0 To NetworkInterfaceArray.Length - 1
            ' Only the first adapter whose description contains the marker is used, so the count
            ' is 0 or 1.
            If NetworkInterfaceArray(i).Description.Contains("ElneVo") Then
                NInterface = NetworkInterfaceArray(i).Name
                NInterfaceIndex = i
                AdapterGUID = NetworkInterfaceArray(i).Id
                AdapterName = NetworkInterfaceArray(i).Name
                OpenVPNtapdriverInstalled = True
                NumberTelmeRios = NumberTelmeRios + 1
                Exit For
            End If
        Next
        ' Without a matching adapter, connecting stays disabled for the life of the form.
        If NumberTelmeRios < 1 Then
            btnConnection.Enabled = False
            AllowConnection = False
        End If

    End Sub

    Private Sub InitializeMonitoringTimer()
        AddItemToListbox(lstConsole, "QuaneVo: Initialize Network Monitor")
        NetworkMonitorTimer = New System.Windows.Forms.Timer
        NetworkMonitorTimer.Interval = Fix(TimerUpdateInterval)
        AddHandler NetworkMonitorTimer.Tick, AddressOf NetworkMonitorTimer_Tick
    End Sub

    Private Sub UpdateNetworkInterface()
        Try
            If Not ConnectionStatus = ConnectionStatusTypes.Connected Then
                AddItemToListbox(lstConsole, "-- Update from Network Interface")
            End If


            ' Indexes the adapter snapshot taken in InitializeNetworkInterface. GetIPv4Statistics
            ' still returns current figures for it.
            Dim MonitoredInterface As NetworkInterface = NetworkInterfaceArray(NInterfaceIndex)

            Dim InterfaceStats As IPv4InterfaceStatistics = MonitoredInterface.GetIPv4Statistics
            ' Counters are cumulative, so speed is the difference between ticks divided by 1024.
            ' With the 1000 ms interval this is KB/s. For example, 5,242,880 to 5,345,280 received
            ' is 102,400 bytes, shown as 100 KB/s.
            Dim SentBytes As Long = CLng((InterfaceStats.BytesSent - BytesSent) / 1024)
            Dim ReceivedBytes As Long = CLng((InterfaceStats.BytesReceived - BytesReceived) / 1024)
            ' StopNetworkMonitor zeroes these counters, so the first tick after a restart shows
            ' the whole cumulative count.
            BytesReceived = InterfaceStats.BytesReceived
            BytesSent = InterfaceStats.BytesSent

            lblSpeed.Text = ReceivedBytes.ToString & " KB/s"

        Catch ex As Exception

        End Try
    End Sub

#Region "Timer Events"
    Private Sub NetworkMonitorTimer_Tick(ByVal sender As Object, ByVal e As System.EventArgs)
        UpdateNetworkInterface()
    End Sub

#End Region

    Private Sub btnMonitorToggle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        'Initialize Monitoring Timer
        If NetworkMonitorTimer Is Nothing Then
            InitializeMonitoringTimer()
        End If

        If NetworkMonitorTimer.Enabled = False Then
            StartNetworkMonitor()
        Else
            StopNetworkMonitor()
        End If

    End Sub

#End Region

    Private Sub CheckSecureConnectionTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckSecureConnectionTimer.Tick
        ' The first tick comes after 500 ms and later ticks every second. The geo lookup runs at
        ' most 35 times per connection and stops early once the server reports the connection as
        ' secured.
        CheckSecureConnectionTimer.Interval = 1000
        If SecureCheckCounter < 35 And ConnectionStatus = ConnectionStatusTypes.Connected Then
            ' The lookup runs on a background thread, so the Country shown below is the value from
            ' an earlier tick.
            CheckGetGeoAPI()
            lblCountry.Text = Country
            ' Flags are loaded from flags\<Country>.png under the current directory; an unknown
            ' country leaves the flag unchanged.
            If Country.Length > 1 AndAlso File.Exists(Directory.GetCurrentDirectory & "\flags\" & Trim(Country) & ".png") Then
                picCountry.BackgroundImage = Image.FromFile(Directory.GetCurrentDirectory & "\flags\" & Trim(Country) & ".png")
                picCountry.BackgroundImageLayout = ImageLayout.Center
            End If
            If Me.Settings.NotifyInsecure Then
                lblSecure.Text = CStr(QuaneVoSecured)
                lblSecure.Show()
                lblConnectionDetails6.Show()
            Else
                lblSecure.Hide()
                lblConnectionDetails6.Hide()
            End If
            SecureCheckCounter = SecureCheckCounter + 1
        ElseIf SecureCheckCounter >= 35 And ConnectionStatus = ConnectionStatusTypes.Connected Then
            CheckSecureConnectionTimer.Stop()
            CheckSecureConnectionTimer.Enabled = False
        End If

        If QuaneVoSecured = True And ConnectionStatus = ConnectionStatusTypes.Connected Then
            CheckSecureConnectionTimer.Stop()
            CheckSecureConnectionTimer.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Polls ConnectionStatus once a second, because it is set from the reader threads. On the
    ''' first Connected tick it swaps panels, shows the balloon and stops itself, so this runs once
    ''' per connection; Connect_Event restarts it.
    ''' </summary>
    Private Sub RefreshThreadedValues_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RefreshThreadedValues.Tick
        If ConnectionStatus = ConnectionStatusTypes.Connected Then
            ' Parks the loading panel back outside the visible width.
            pnlLoading.Location = New System.Drawing.Point(411, 346)
            If btnLog.Tag = "Back" Then
                btnLog.Image = My.Resources.footer_grey_log
                btnLog.Tag = "Log"
            End If
            pnlLog.Hide()
            pnlLoading.Hide()
            pnlConnectionDetails.Show()
            pnlConnectionDetails.BringToFront()
            If Me.Settings.NotifyInsecure = False Then
                lblSecure.Visible = False
                lblConnectionDetails6.Visible = False
                lblConnectionDetails6.Hide()
            End If
            lblInternalIP.Text = InternalIP
            lblExternalIP.Text = ExternalIP
            lblConnectionStatus.Text = ConnectionStatus.ToString()

            ' Offers Disconnect now that the link is up.
            ToggleConnectButton(ConnectionStatusTypes.Disconnected)
            btnConnection.Text = "Disconnect"
            btnConnection.Enabled = True
            RefreshThreadedValues.Stop()
            RefreshThreadedValues.Enabled = False
            TrayIcon.BalloonTipIcon = ToolTipIcon.None
            TrayIcon.BalloonTipTitle = "Connected!"
            TrayIcon.BalloonTipText = "Connected to " & ConnectingServer & vbCrLf & "External IP " & ExternalIP
            TrayIcon.ShowBalloonTip(1000)
        ElseIf ConnectionStatus = ConnectionStatusTypes.Connecting Then
            btnConnection.Text = "Connecting..."
            btnConnection.Enabled = False
        ElseIf ConnectionStatus = ConnectionStatusTypes.Disconnected Then
            StopNetworkMonitor()
            ResetUI()
            ToggleControlEnabled(btnConnection, True)
            lblConnectionStatus.Text = ConnectionStatus.ToString
            btnConnection.Text = "Connect"
        ElseIf ConnectionStatus = ConnectionStatusTypes.Unknown Then
            StopNetworkMonitor()
            btnConnection.Text = "Connect"
        End If

        Application.DoEvents()
    End Sub

    Private Sub GetGeoAPIThread()
        Try
            Dim wc As New System.Net.WebClient
            Dim Result As String
            Result = wc.DownloadString(AppSettings.APILocationUrl & "geo.php?key=GEO_API_KEY_PLACEHOLDER")
            ' The response is pipe-separated: field 2 is the country and field 3 is the secured
            ' flag. Fewer than four fields throws here, and the exception is swallowed, leaving
            ' the earlier values.
            Dim Results() As String = Result.Split("|"c)
            Country = Trim(Results(2))
            QuaneVoSecured = Results(3)

            SetLabelText(lblCountry, Results(2))
            SetLabelText(lblSecure, CStr(CBool(Results(3))))

        Catch ex As Exception

        End Try
    End Sub

    Private Sub CheckGetGeoAPI()
        Dim GetGeoAPIThreadVar As New Threading.Thread(AddressOf GetGeoAPIThread)
        ' Background thread, so an unfinished lookup does not keep the application alive on exit.
        GetGeoAPIThreadVar.IsBackground = True
        GetGeoAPIThreadVar.Start()
    End Sub

    'Gets the ServerConfig List
    Public Sub UpdateServerList()
        Try
            lstConnections.Items.Clear()
            Dim Result As String
            Dim EncodedUsername As String = Crypto.EncryptToUrl(Crypto.Decrypt(My.Settings.Username).ToString())
            Dim EncodedPassword As String = Crypto.EncryptToUrl(Crypto.Decrypt(My.Settings.Password).ToString())

            Dim wc As New System.Net.WebClient

            Result = wc.DownloadString(AppSettings.APILocationUrl & "serverList.php?938c8374=" & EncodedUsername & "&938x2387=" & EncodedPassword & "&key=" & AppSettings.APIKey)
            ' After newlines are removed, records are separated by <br/>. Splitting on "<" and
            ' stripping "br/>" leaves one record per entry, in the form name|address|port|type.
            Result = Trim(Replace(Result, vbLf, ""))
            Dim configliststring() As String = Result.Split("<"c)
            Dim configlistcounter As Integer = 0
            Dim configlistdefault As Integer = 0

            For Each config As String In configliststring
                config = config.Replace("br/>", "")
                Dim configstring() As String = config.Split("|"c)
                ' The last record whose name equals DefaultCountry is selected; with no match, the
                ' first entry is selected.
                If configstring(0).ToString = Me.Settings.DefaultCountry Then
                    configlistdefault = configlistcounter
                End If
                lstConnections.Items.Add(New ServerListItem(configstring(0), configstring(1), CInt(configstring(2)), configstring(3)))
                configlistcounter = configlistcounter + 1
            Next

            lstConnections.SelectedIndex = configlistdefault
        Catch ex As WebException
            ' The list was cleared at the top, so a failed download leaves it empty.
            lstConnections.Items.Clear()
        End Try
    End Sub

#Region "Threaded Calls"
    Public Sub SetLabelText(ByVal Control As Control, ByVal Text As String)
        Try
            ' Invoke re-enters this method on the UI thread. The text is only assigned when it
            ' differs, which avoids a repaint.
            If Control.InvokeRequired Then
                Dim d As New SetLabelTextCallBack(AddressOf SetLabelText)
                Me.Invoke(d, New Object() {Control, Text})
            Else
                If Control.Text <> Text Then
                    Control.Text = Text
                End If
            End If
            Application.DoEvents()
        Catch ex As Exception

        End Try
    End Sub

    Public Sub SetTextboxText(ByVal Control As Control, ByVal Text As String)
        Try
            If Control.InvokeRequired Then
                Dim d As New SetTextboxTextCallBack(AddressOf SetTextboxText)
                Me.Invoke(d, New Object() {Control, Text})
            Else
                If Control.Text <> Text Then
                    Control.Text = Text
                End If
            End If
            Application.DoEvents()
        Catch ex As Exception

        End Try
    End Sub

    Public Sub ToggleControlEnabled(ByVal Control As Control, ByVal Toggle As Boolean)
        Try
            If Control.InvokeRequired Then
                Dim d As New ToggleControlEnabledCallBack(AddressOf ToggleControlEnabled)
                Me.Invoke(d, New Object() {Control, Toggle})
            Else
                If Control.Enabled <> Toggle Then
                    Control.Enabled = Toggle
                End If
            End If
            Application.DoEvents()
        Catch ex As Exception

        End Try
    End Sub

    Public Sub AddItemToListbox(ByVal Control As ListBox, ByVal Text As String)
        Try
            If Me.InvokeRequired Then
                Dim d As New AddItemToListboxCallBack(AddressOf AddItemToListbox)
                Me.Invoke(d, New Object() {Control, Text})
            Else
                Control.Items.Add(Text)
            End If
            Application.DoEvents()
        Catch ex As Exception

        End Try
    End Sub

    Public Sub AddItemToConsole(ByVal Text As String)
        Try
            ' Every call empties the console first, so it holds only this message.
            PurgeConsole()
            If lstConsole.InvokeRequired Then
                Dim d As New AddItemToConsoleCallBack(AddressOf AddItemToConsole)
                Me.Invoke(d, New Object() {Text})
            Else
                lstConsole.Items.Add(Text)
            End If
            Application.DoEvents()
        Catch ex As Exception

        End Try
    End Sub

    Private Delegate Sub LogMessageCallBack(ByVal txt As String)
    Private Sub LogMessageShim(ByVal txt As String)
        lstConsole.Items.Add(txt)
    End Sub

    Public Delegate Sub SetTextboxTextCallBack(ByVal Control As Control, ByVal Text As String)
    Public Delegate Sub SetLabelTextCallBack(ByVal Control As Control, ByVal Text As String)
    Public Delegate Sub ToggleControlEnabledCallBack(ByVal Control As Control, ByVal Toggle As Boolean)
    Public Delegate Sub AddItemToListboxCallBack(ByVal Control As ListBox, ByVal text As String)
    Public Delegate Sub AddItemToConsoleCallBack(ByVal text As String)

    Public Sub PurgeConsole()
        Try
            Dim ItemCount As Integer = lstConsole.Items.Count
            For i = ItemCount - 1 To 0 Step -1
                lstConsole.Items.RemoveAt(i)
            Next
        Catch ex As Exception

        End Try
    End Sub

#End Region

    Public Sub ResetUI()
        SetLabelText(lblInternalIP, "")
        SetLabelText(lblExternalIP, "")
        SetLabelText(lblCountry, "")
        SetLabelText(lblSpeed, "")
        picCountry.BackgroundImage = Nothing
    End Sub

    Public Sub PostSettingsChange()
        UpdateServerList()
    End Sub

    Private Sub GoHome()
        pnlLog.Location = New Point(416, 77)
        pnlLog.Hide()
        pnlLog.SendToBack()
    End Sub

#Region "Form Main events"

    Private Sub btnLog_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLog.Click
        ' A Tag of "Back" marks the log panel as open; the hover handlers leave the image alone
        ' while it is set.
        If pnlLog.Visible Then
            btnLog.Tag = "Log"
            btnLog.Image = My.Resources.footer_log
            pnlLog.Location = New Point(411, 8)
            pnlLog.Hide()
            pnlLog.SendToBack()
        Else
            ' Moves the log panel over the main area; closing it parks it back at x=411, outside
            ' the visible width.
            pnlLog.Location = New Point(10, 197)
            pnlLog.Show()
            pnlLog.BringToFront()
            btnLog.Tag = "Back"
            btnLog.Image = My.Resources.footer_back
        End If

    End Sub

    Private Sub PictureBox1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseDown
        ' Releasing capture and sending WM_NCLBUTTONDOWN with HTCAPTION makes Windows drag the
        ' borderless form as if the banner were its title bar.
        PictureBox1.Capture = False
        Dim msg As Message = Message.Create(Me.Handle, WM_NCLBUTTONDOWN, New IntPtr(HTCAPTION), IntPtr.Zero)
        Me.DefWndProc(msg)
    End Sub

#Region "Form Buttons"

#Region "Mouse Events"

    Private Sub btnWindowMin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWindowMin.Click
        Me.WindowState = FormWindowState.Minimized
        ' Hidden after minimising so only the tray icon remains; double-clicking the tray icon
        ' restores the window.
        Me.Hide()
    End Sub

    Private Sub btnSettings_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSettings.MouseHover
        btnSettings.Image = My.Resources.footer_settings
    End Sub
    Private Sub btnSettings_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSettings.MouseLeave
        btnSettings.Image = My.Resources.footer_grey_settings
    End Sub
    Private Sub btnSupport_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSupport.MouseHover
        btnSupport.Image = My.Resources.footer_support1
    End Sub

    Private Sub btnSupport_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSupport.MouseLeave
        btnSupport.Image = My.Resources.footer_grey_support
    End Sub

    Private Sub btnSpeedTest_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSpeedTest.MouseHover
        If Not btnSpeedTest.Tag = "Back" Then
            btnSpeedTest.Image = My.Resources.footer_test
        End If
    End Sub

    Private Sub btnSpeedTest_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSpeedTest.MouseLeave
        If Not btnSpeedTest.Tag = "Back" Then
            btnSpeedTest.Image = My.Resources.footer_grey_test
        End If
    End Sub

    Private Sub btnLog_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLog.MouseHover
        If Not btnLog.Tag = "Back" Then
            btnLog.Image = My.Resources.footer_log1
        End If
    End Sub

    Private Sub btnLog_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLog.MouseLeave
        If Not btnLog.Tag = "Back" Then
            btnLog.Image = My.Resources.footer_grey_log
        End If
    End Sub

    Private Sub btnExit_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.MouseHover
        btnExit.Image = My.Resources.footer_exit
    End Sub

    Private Sub btnExit_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.MouseLeave
        btnExit.Image = My.Resources.footer_grey_exit
    End Sub

#End Region

    Private Sub btnConnection_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConnection.Click

        Dim FileHelper As New FileHelper
        If Not ConnectionStatus = ConnectionStatusTypes.Connected Then
            PurgeConsole()
            If FileHelper.UserFilesExist(txtUsername.Text) Then
                ToggleConnectButton(ConnectionStatusTypes.Connecting)
                AddItemToListbox(lstConsole, "QuaneVo: Attempting Connection")
                lblKeyPassword.Text = Me.Settings.KeyPassword
                lstConnections.Enabled = False

                pnlLoading.Location = New Point(11, 200)
                pnlLoading.Show()

                CannotResolveHost = False
                PreviousDisconnectedMessage = False

                If Me.Settings.NotifyInsecure = False Then
                    lblSecure.Visible = False
                    lblConnectionDetails6.Visible = False
                End If

                QuaneVoQuickLaunch1.LoadCountry(lstConnections.Items(lstConnections.SelectedIndex).Name())
                ' Starts the timeout before Connect is raised, so a connect that never reaches
                ' Connected is still torn down.
                CheckConnectionDurationTimer.Start()

                RaiseEvent Connect()
            Else
                Dim frmErrorMessage As New frmErrorMessage
                frmErrorMessage.ShowDialog("Error", "Could not find your .key or .cert file.", "It is possible that setup wizard did not download the files correctly. Please press 'Settings' and run the 'Setup Wizard' again.", True, False)
            End If
        ElseIf ConnectionStatus = ConnectionStatusTypes.Connecting Or ConnectionStatus = ConnectionStatusTypes.Disconnecting Then
            lstConnections.Enabled = False
        Else
            AddItemToListbox(lstConsole, "QuaneVo: Attempting to Disconnect")
            btnConnection.Enabled = False
            lstConnections.Enabled = False
            pnlConnectionDetails.Hide()
            RaiseEvent Disconnect()

        End If
    End Sub

    Private Sub btnWindowExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWindowExit.Click
        Try
            GracefulExit()
            Application.Exit()
        Catch ex As Exception
            Application.Exit()
        End Try
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Try
            GracefulExit()
            Application.Exit()
        Catch ex As Exception
            Application.Exit()
        End Try
    End Sub

    Private Sub btnSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSettings.Click

        Dim Form As New frmSettings
        Form.ShowDialog()
        PostSettingsChange()

    End Sub

    Private Sub lstConnections_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstConnections.SelectedIndexChanged
        btnConnection.Focus()
    End Sub

    Private Sub btnSpeedTest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSpeedTest.Click
        If Not btnSpeedTest.Tag = "Back" Then
            Dim frmSpeedTest As New frmSpeedTest
            frmSpeedTest.Show()
        End If
    End Sub

    Private Sub btnSupport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSupport.Click
        Try
            System.Diagnostics.Process.Start("https://www.provider.example/support/")
        Catch ex As Exception

        End Try
    End Sub

    Private Sub CheckConnectionDurationTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckConnectionDurationTimer.Tick
        CheckConnectionDurationCounter = CheckConnectionDurationCounter + 1
        ' The timer ticks every 45 seconds, so the second tick gives the 90-second connection
        ' timeout. The timer stops after that tick whatever the state.
        If CheckConnectionDurationCounter = 2 Then
            CheckConnectionDurationCounter = 0
            If Not ConnectionStatus = ConnectionStatusTypes.Connected Then
                AddItemToListbox(lstConsole, "QuaneVo: 90 second connection timeout")
                AddItemToListbox(lstConsole, "QuaneVo: Attempting to Disconnect")
                btnConnection.Enabled = False
                lstConnections.Enabled = False
                pnlConnectionDetails.Hide()
                RaiseEvent Disconnect()
                ResetUI()
            End If
            CheckConnectionDurationTimer.Stop()
        End If
    End Sub

#End Region

#Region "Double Click TrayIcon"

    Private Sub TrayIcon_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TrayIcon.MouseDoubleClick
        Me.Show()
        Me.WindowState = FormWindowState.Normal
        Me.Focus()
        Me.BringToFront()
    End Sub

#End Region

    Private Sub btnSubmitLog_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSubmitLog.Click
        Dim Form As New frmSubmitLog()
        Form.ShowDialog()

    End Sub

#End Region

End Class
