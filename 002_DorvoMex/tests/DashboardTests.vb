Imports DorvoMex

' D2, D4-D9: the dashboard as the program runs it (its default instance), against the web API,
' OpenVPN and OpenSSL stand-ins. The account is set up through the wizard first.
Public Class DashboardTests
    Private Shared ReadOnly Dashboard As frmDashboard
    Private Shared ReadOnly UpdateMessage As frmUpdateMessage
    Private Shared ReadOnly SelectedAtStart As String

    Shared Sub New()
        EnterRunFolder()
        SetupWizardTests.Login("alice", "alice-secret").Close()
        Dim Saved As New Settings
        Saved.Setup = True
        Saved.DateSetup = Date.Now
        Saved.DefaultCountry = "Germany"
        Dashboard = DorvoMex.My.MyProject.Forms.frmDashboard
        UpdateMessage = CloseDialog(Of frmUpdateMessage)(Sub() Dashboard.Show())
        SelectedAtStart = Dashboard.lstConnections.Text
    End Sub

    Public Sub New()
        EnterRunFolder()
    End Sub

    Private Shared Function Label(ByVal Name As String) As String
        Return Find(Dashboard, Name).Text
    End Function

    Private Shared Sub Connect(ByVal Server As String)
        Dashboard.lstConnections.SelectedIndex = Dashboard.lstConnections.FindStringExact(Server)
        Click(Dashboard.btnConnection)
    End Sub

    ' The OpenVPN process's exit reaches the dashboard once more, from another thread that waits
    ' for the dashboard's thread; it is let through before the test ends, or it would wait for ever.
    Private Shared Sub Settle()
        Assert.True(WaitFor(Function() Dashboard.OpenVPNProcess.HasExited))
        WaitFor(Function() False, 1)
    End Sub

    <Fact>
    Public Sub UpdateCheckShowsNewerVersion()
        Assert.NotNull(UpdateMessage)
        Assert.Contains("1.1.0.0", UpdateMessage.lblMessage.Text)
        Assert.Contains("Setup_1.1.0.0.exe", UpdateMessage.lnkDownload.Text)
    End Sub

    <Fact>
    Public Sub AccountBoxAndServerListComeFromTheApi()
        Assert.Equal("Premium", Label("lblAccountName"))
        Assert.StartsWith("30 days (", Label("lblExpiry"))
        Assert.Equal(3, Dashboard.lstConnections.Items.Count)
        Assert.Equal("Germany", SelectedAtStart)
    End Sub

    <Fact>
    Public Sub ConnectReachesConnectedThenDisconnects()
        Connect("United States")

        Assert.True(WaitFor(Function() Label("lblExternalIP") = "127.0.0.2:1194" AndAlso Label("lblCountry") = "United States"))
        Assert.Equal("10.8.0.6", Label("lblInternalIP"))
        Assert.Equal("Disconnect", Dashboard.btnConnection.Text)

        Click(Dashboard.btnConnection)
        Assert.True(WaitFor(Function() Dashboard.btnConnection.Text = "Connect"))
        Assert.Equal("", Label("lblExternalIP"))
        Assert.True(Dashboard.lstConnections.Enabled)
        Settle()
    End Sub

    <Fact>
    Public Sub UnresolvableServerDisconnects()
        Connect("Atlantis")

        Assert.True(WaitFor(Function() Dashboard.lstConsole.Items.Cast(Of String)().Any(Function(Line) Line.Contains("Cannot resolve host address"))))
        Assert.True(WaitFor(Function() Dashboard.lstConsole.Items.Contains("Event: Disconnected")))
        Assert.True(WaitFor(Function() Dashboard.btnConnection.Text = "Connect" AndAlso Dashboard.lstConnections.Enabled))
        Settle()
    End Sub

    <Fact>
    Public Sub SubmitLogIsStoredByTheApi()
        Dim Uploads As String = Environment.GetEnvironmentVariable("ELNEVO_UPLOADS")
        Dim Before As Integer = Directory.GetFiles(Uploads, "alice-*").Length
        Dashboard.AddItemToListbox(Dashboard.lstConsole, "line for support")

        Dim Sent As frmSubmitLog = CloseDialog(Of frmSubmitLog)(Sub() Click(Find(Dashboard, "btnSubmitLog")))

        Assert.Contains("has been sent", Sent.lblStatus.Text)
        Dim Stored As String() = Directory.GetFiles(Uploads, "alice-*")
        Assert.Equal(Before + 1, Stored.Length)
        Assert.Contains("line for support", File.ReadAllText(Stored.OrderBy(Function(f) File.GetLastWriteTime(f)).Last()))
    End Sub

    <Fact>
    Public Sub SettingsTogglesAreSavedAndReadBack()
        Dim Form As New frmSettings
        Form.Show()
        Form.tglNotifyExpiry.SetValue(QuaneVoYesNoToggle.ButtonToggleState.No)
        Click(Form.btnSaveAndClose)
        Assert.False(CBool(New Settings().NofityExpiry))

        Using Again As New frmSettings
            Again.Show()
            Assert.Equal("No", Again.tglNotifyExpiry.Value)
            Assert.Equal("Yes", Again.tglNotifyConnection.Value)
            Click(Again.tglNotifyExpiry.lblToggle)
            Click(Again.btnSaveAndClose)
        End Using
        Assert.True(CBool(New Settings().NofityExpiry))
    End Sub

    <Fact>
    Public Sub ProgramStartEndsAnOpenVpnLeftRunning()
        Dim Adapter As String = Path.GetFileName(Directory.GetDirectories("/sys/class/net", "ElneVo*").First())
        Dim Files As String = Path.GetTempFileName()
        Dim Arguments As String = String.Format("--config {0} --cert {0} --key {0} --dev-node {1} --remote 127.0.0.1 1194", Files, Adapter)
        Using Left As Process = Process.Start(New ProcessStartInfo("openvpn/bin/vpndaemon.exe", Arguments) With {.UseShellExecute = False, .RedirectStandardOutput = True})
            Do Until Left.StandardOutput.ReadLine().EndsWith("Initialization Sequence Completed")
            Loop
            RunProgram(Sub(Program)
                           Xdotool("search --sync --onlyvisible --name ""Update Available""")
                           Assert.True(Left.WaitForExit(5000))
                       End Sub)
        End Using
        File.Delete(Files)
    End Sub

    <Fact>
    Public Sub ProgramStartWithoutAdministratorRightsEndsAfterItsMessage()
        RunProgram(Sub(Program)
                       Dim Message As String = Xdotool("search --sync --onlyvisible --name ""^Error$""")
                       Assert.NotNull(Message)
                       Xdotool("mousemove --window " & Message & " 495 156 click 1")
                       Assert.True(Program.WaitForExit(10000))
                   End Sub, "65534")
    End Sub
End Class
