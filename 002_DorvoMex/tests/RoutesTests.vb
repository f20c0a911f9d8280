Imports System.Windows.Forms
Imports DorvoMex

' D10: the routes window and the program's start and exit, against the route.exe and WMI
' stand-ins, which share one route table.
Public Class RoutesTests
    Private Shared ReadOnly Table As String = Path.Combine(Path.GetTempPath(), "elnevo-route-table")

    Public Sub New()
        EnterRunFolder()
        File.Delete("Routes.xml")
        File.Delete(Table)
    End Sub

    Private Shared Function TableHolds(ByVal Ip As String) As Boolean
        Return File.Exists(Table) AndAlso File.ReadAllLines(Table).Any(Function(Line) Line.StartsWith(Ip & " "))
    End Function

    Private Shared Function Active(ByVal Form As frmRoutes, ByVal Index As Integer) As String
        Return Form.lstRoutes.Items(Index).SubItems(6).Text
    End Function

    Private Shared Sub Choose(ByVal Form As frmRoutes, ByVal Index As Integer, ByVal Menu As ToolStripMenuItem)
        Form.lstRoutes.Items(Index).Selected = True
        Menu.PerformClick()
    End Sub

    <Fact>
    Public Sub AddActivateAndDeactivateFollowTheTable()
        Using Form As New frmRoutes
            Form.Show()
            CloseDialog(Of frmRoutesAdd)(Sub() Click(Form.btnAdd),
                                         Sub(Add)
                                             Add.txtDomain.Text = "local.example"
                                             Add.txtIp.Text = "127.0.9.0"
                                             Add.txtGateway.Text = "127.0.0.1"
                                             Add.txtNetmask.Text = "255.255.255.0"
                                             Click(Add.btnAdd)
                                         End Sub)
            Assert.True(WaitFor(Function() Form.lstRoutes.Items.Count = 1))
            Assert.Equal("No", Active(Form, 0))

            Choose(Form, 0, Form.ActivateToolStripMenuItem)
            Assert.True(TableHolds("127.0.9.0 255.255.255.0"))
            Assert.True(WaitFor(Function() Active(Form, 0) = "Yes"))
            Assert.False(Form.RoutesSettings.Activate("127.0.9.0", "255.255.255.0", "127.0.0.1"))

            Choose(Form, 0, Form.DeactivateToolStripMenuItem)
            Assert.False(TableHolds("127.0.9.0"))
            Assert.True(WaitFor(Function() Active(Form, 0) = "No"))
        End Using
    End Sub

    <Fact>
    Public Sub TogglesAndDeleteChangeRoutesFile()
        XMLFileCreator.CreateRoutesXmlFile()
        Dim Routes As New RoutesSettings
        Routes.Add("one.example", "127.0.0.5", "127.0.0.1", "255.255.255.255", False, False)
        Routes.Add("two.example", "127.0.0.6", "127.0.0.1", "255.255.255.255", False, False)
        Using Form As New frmRoutes
            Form.Show()
            Assert.True(WaitFor(Function() Form.lstRoutes.Items.Count = 2))

            Choose(Form, 0, Form.ToggleStartupActivationToolStripMenuItem)
            Assert.True(WaitFor(Function() Form.lstRoutes.Items.Count = 2 AndAlso Form.lstRoutes.Items(0).SubItems(4).Text = "Yes"))
            Choose(Form, 0, Form.ToggleExitDeactivationToolStripMenuItem)
            Assert.True(WaitFor(Function() Form.lstRoutes.Items.Count = 2 AndAlso Form.lstRoutes.Items(0).SubItems(5).Text = "Yes"))
            Choose(Form, 1, Form.DeleteToolStripMenuItem)
            Assert.True(WaitFor(Function() Form.lstRoutes.Items.Count = 1))
        End Using

        Dim Saved As New RoutesSettingsList
        Saved.Load()
        Dim Kept As RoutesSettingsItem = Assert.Single(Saved)
        Assert.Equal("one.example", Kept.DomainName)
        Assert.True(Kept.ActiveOnStartup)
        Assert.True(Kept.DeactivateOnExit)
    End Sub

    <Fact>
    Public Sub ProgramStartActivatesAndExitDeactivatesMarkedRoutes()
        XMLFileCreator.CreateRoutesXmlFile()
        Dim Routes As New RoutesSettings
        Routes.Add("startup.example", "127.0.0.7", "127.0.0.1", "255.255.255.255", True, True)
        Routes.Add("manual.example", "127.0.0.8", "127.0.0.1", "255.255.255.255", False, True)
        File.Delete("openvpn/config/alice.key")

        RunProgram(Sub(Program)
                       Assert.True(WaitFor(Function() TableHolds("127.0.0.7")))
                       Assert.False(TableHolds("127.0.0.8"))

                       ' A fresh install: the update message, then the setup wizard, then the dashboard.
                       Dim Wizard As String = PressUntil(Xdotool("search --sync --onlyvisible --name ""Update Available"""), "Return", "VPN Secure.me Client")
                       Threading.Thread.Sleep(2000)
                       Xdotool("windowfocus --sync " & Wizard)
                       Xdotool("type --delay 20 alice")
                       Xdotool("key Tab")
                       Xdotool("type --delay 20 alice-secret")
                       Xdotool("key Return")
                       Assert.True(WaitFor(Function() File.Exists("openvpn/config/alice.key"), 30))
                       Dim Dashboard As String = PressUntil(Wizard, "Return", "ElneVo.me Client")
                       Assert.True(TableHolds("127.0.0.7"))

                       Xdotool("mousemove --window " & Dashboard & " 359 547 click 1")
                       Assert.True(Program.WaitForExit(20000))
                       Assert.False(TableHolds("127.0.0.7"))
                   End Sub)
    End Sub
End Class
