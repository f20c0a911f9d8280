Imports DorvoMex

' D3: the setup wizard against the web API and OpenSSL stand-ins.
Public Class SetupWizardTests
    Public Sub New()
        EnterRunFolder()
    End Sub

    Friend Shared Function Login(ByVal User As String, ByVal Password As String, Optional ByVal Prepare As Action(Of frmSetupWizard) = Nothing) As frmSetupWizard
        Dim Wizard As New frmSetupWizard
        Wizard.Show()
        If Prepare IsNot Nothing Then Prepare(Wizard)
        Wizard.txtUsername.Text = User
        Wizard.txtPassword.Text = Password
        Click(Wizard.btnSetup)
        Return Wizard
    End Function

    <Fact>
    Public Sub GoodAccountDownloadsCheckedKeyAndFinishes()
        File.Delete("openvpn/config/alice.key")
        Dim Wizard As frmSetupWizard = Login("alice", "alice-secret")

        Assert.True(Wizard.pnlStep4.Visible)
        Assert.True(File.Exists("openvpn/config/alice.crt"))
        Dim Saved As New Settings
        Assert.Equal("alice", Saved.Username)
        Assert.Equal("alice-secret", Saved.KeyPassword)
        Click(Wizard.btnFinish)
        Assert.True(Saved.Setup)
        Assert.Equal(Date.Today, Saved.DateSetup.Date)
    End Sub

    <Fact>
    Public Sub InvalidLoginEmptyKeyAndFailedDownloadAreReported()
        Using Wizard As frmSetupWizard = Login("alice", "wrong")
            Assert.True(Wizard.pnlStep1.Visible)
            Assert.Equal("Username or Password Invalid", Wizard.WarningMessageStep1.Message)
        End Using
        Using Wizard As frmSetupWizard = Login("carol", "carol-secret")
            Assert.True(Wizard.pnlStep2.Visible)
            Assert.Equal("Empty Zip", Find(Wizard, "lblDownloadStatus").Text)
        End Using
        ' The network goes down once the login is accepted, before the key archive comes.
        Dim Proxy As Net.IWebProxy = Net.WebRequest.DefaultWebProxy
        Try
            Using Wizard As frmSetupWizard = Login("alice", "alice-secret",
                                                   Sub(Shown) AddHandler Shown.pnlStep2.VisibleChanged, Sub() Net.WebRequest.DefaultWebProxy = New Net.WebProxy("http://127.0.0.1:9/"))
                Assert.True(Wizard.pnlStep2.Visible)
                Assert.Equal("There was a network problem downloading the file.", Wizard.WarningMessageStep2.Message)
            End Using
        Finally
            Net.WebRequest.DefaultWebProxy = Proxy
        End Try
    End Sub

    <Fact>
    Public Sub KeyPasswordStepRejectsWrongPasswordThenFinishes()
        Using Wizard As frmSetupWizard = Login("bob", "bob-secret")
            Assert.True(Wizard.pnlStep3.Visible)
            Wizard.txtKeyPassword.Text = "not-the-key-pass"
            Click(Wizard.btnVerify)
            Assert.Equal("The password did not match. Try again.", Wizard.WarningMessageStep3.Message)

            Wizard.txtKeyPassword.Text = "bob-key-pass"
            Click(Wizard.btnVerify)
            Assert.True(Wizard.pnlStep4.Visible)
            Assert.Equal("bob-key-pass", New Settings().KeyPassword)
        End Using
    End Sub

    <Fact>
    Public Sub ClosingTheWizardOnFirstStartEndsTheProgram()
        RunProgram(Sub(Program)
                       Dim Wizard As String = PressUntil(Xdotool("search --sync --onlyvisible --name ""Update Available"""), "Return", "VPN Secure.me Client")
                       Xdotool("mousemove --window " & Wizard & " 548 11 click 1")
                       Assert.True(Program.WaitForExit(10000))
                   End Sub)
    End Sub
End Class
