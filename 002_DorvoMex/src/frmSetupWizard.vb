' Runs a setup wizard: the user logs in, a per-user zip archive is downloaded and unpacked into
' the openvpn config folder, the key file inside is checked against a password, and the result is
' saved to settings. ToStep is the central state machine. It swaps which of four panels is visible
' and records CurrentStep. For the Download and VerifyKeyAuto steps it also does the work itself
' and then calls ToStep again, so transitions nest. SetupUser, ExtractedKeyFileName and Settings
' are form fields that carry credentials and the key path from login through download to
' verification. RestartWizard clears that input and returns to login, while Finish marks setup
' complete and saves.
#Region " Imports "

Imports System.Net
Imports System.IO
Imports Ionic.Zip


#End Region

Public Class frmSetupWizard
    ''' <summary>
    ''' These two values let a mouse press on the picture box be passed to Windows as a press on the
    ''' title bar, so the borderless form can be dragged.
    ''' </summary>
    Private Const WM_NCLBUTTONDOWN As Integer = &HA1
    Private Const HTCAPTION As Integer = 2
    'Moving the form...
    Private Sub PictureBox1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseDown
        ' Capture is released first so the window manager can take over the drag started by the
        ' synthetic non-client button-down message.
        PictureBox1.Capture = False
        Dim msg As Message = Message.Create(Handle, WM_NCLBUTTONDOWN, New IntPtr(HTCAPTION), IntPtr.Zero)
        Me.DefWndProc(msg)
    End Sub
    Private Sub btnWindowMin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWindowMin.Click

        Me.WindowState = FormWindowState.Minimized
    End Sub
    ''' <summary>
    ''' Resolved once from the current directory when the form is created; key files are later
    ''' expected here as the username followed by ".key".
    ''' </summary>
    Dim LocalConfigDirectory = Environment.CurrentDirectory & "\openvpn\config"


    ''' <summary>
    ''' Empty means the key path is not yet known; the VerifyKeyAuto and VerifyKey steps rebuild it
    ''' from SetupUser.Username when it is empty.
    ''' </summary>
    Dim ExtractedKeyFileName As String = ""
    Dim SetupUser As New User

    Dim Settings As New Settings
    Public Sub DebugText(ByVal Text As String)
        lblDebug.Text = Text
    End Sub

    Public Sub RunChecks()
        'Internet and VPN Connection Checks
        Dim objNetworking As New Networking
        Dim QuaneVoAccessible As Boolean
        QuaneVoAccessible = True
        If QuaneVoAccessible = True Then
            picInternetConnection.Image = My.Resources.wizard_tick
            lblInternetConnection.Text = "Internet Connection is active"
            picVPNAccessible.Image = My.Resources.wizard_tick
            lblVPNAccessible.Text = "ElneVo.Me is accessible"

        Else
            picInternetConnection.Image = My.Resources.wizard_cross
            lblInternetConnection.Text = "Internet Connection is not active"
            picVPNAccessible.Image = My.Resources.wizard_cross
            lblVPNAccessible.Text = "ElneVo.Me is not accessible"
        End If

        ' The adapter row shows a tick when CountTelmeRios reports at least one adapter and a
        ' cross for zero.
        If objNetworking.CountTelmeRios > 0 Then
            picTelmeRio.Image = My.Resources.wizard_tick
            lblTelmeRio.Text = "ElneVo.Me Adapter is installed"
        Else
            picTelmeRio.Image = My.Resources.wizard_cross
            lblTelmeRio.Text = "ElneVo.Me Adapter is not installed"
        End If

    End Sub

    ''' <summary>
    ''' ToStep maps Start to Login and never stores Start, so this initial value only lasts until
    ''' the form loads.
    ''' </summary>
    Dim CurrentStep As Steps = Steps.Start
    Public Enum Steps
        Start = 0
        Login = 1
        Download = 2
        VerifyKey = 3
        Finished = 4
        VerifyKeyAuto = 5

    End Enum
    Private Function GetCurrentStep() As Steps
        Return CurrentStep
    End Function
    Private Sub HideAllPanels()
        pnlStep1.Hide()

        pnlStep2.Hide()

        pnlStep3.Hide()

        pnlStep4.Hide()
        ' DoEvents lets the hidden panels repaint before the caller shows the next one.
        Application.DoEvents()

    End Sub
    ''' <summary>
    ''' Every branch hides all panels, positions one at the same point and, except the fallback
    ''' branch, records CurrentStep. Download and VerifyKeyAuto then call other steps themselves, so
    ''' one call can run the whole path from download to Finished.
    ''' </summary>
    Private Sub ToStep(ByVal cStep As Steps)

        HideAllPanels()   'Obviously hide all panels first

        'Start the routine
        If cStep = Steps.Start Or cStep = Steps.Login Then
            HideAllPanels()
            pnlStep1.Location = New Point(7, 85)
            pnlStep1.Show()
            pnlStep1.BringToFront()
            CurrentStep = Steps.Login
            Application.DoEvents()
        ElseIf cStep = Steps.Download Then
            'START THE DOWNLOAD STEP

            HideAllPanels()
            pnlStep2.Location = New Point(7, 85)
            pnlStep2.Show()
            pnlStep2.BringToFront()
            CurrentStep = Steps.Download
            Application.DoEvents()
            ' Entered Username and Password is Valid...
            If SetupUser.Authenticated Then
                DownloadProgressBar.Value = 15
                lblDownloadStatus.Text = "Downloading Key file..."

                Dim EncryptedUser, EncryptedPass As String
                EncryptedUser = Crypto.EncryptToUrl(SetupUser.Username)
                EncryptedPass = Crypto.EncryptToUrl(SetupUser.Password)

                ' Username and password each pass through Crypto.EncryptToUrl before going into
                ' the query string, with the API key appended last.
                Dim DownloadURL As String = AppSettings.APILocationUrl & "key.php?938c8374=" & EncryptedUser & "&938x2387=" & EncryptedPass & "&key=" & AppSettings.APIKey

                ' The archive is named after the username in the working directory; the same path
                ' is used for the existence and size checks below.
                Dim DownloadDest As String = Environment.CurrentDirectory & "/" & SetupUser.Username & ".zip"
                DebugText("Download Ready")

                Dim WC As New WebClient

                ' DownloadFile blocks the UI thread until the file is written. A network error
                ' leaves no file, so it reaches the "Failed" branch below.
                Try
                    WC.DownloadFile(DownloadURL, DownloadDest)
                Catch ex As WebException
                End Try
                DebugText("File Downloading")

                If File.Exists(DownloadDest) Then
                    DebugText("File Exists")
                    Dim FI As New FileInfo(DownloadDest)
                    Dim fsize As Long = FI.Length
                    ' Only files over 1000 bytes count as a real archive. For example, a 200-byte
                    ' reply goes to the "Empty Zip" branch and is deleted.
                    If (fsize > 1000) Then
                        lblDownloadStatus.Text = "Extracting..."

                        Using zip As ZipFile = ZipFile.Read(DownloadDest)
                            ExtractArchiveInto(zip, LocalConfigDirectory)
                        End Using

                        ' The key path is derived, not read from the archive. A user "demo" gives
                        ' LocalConfigDirectory\demo.key.
                        ExtractedKeyFileName = LocalConfigDirectory & "\" & SetupUser.Username & ".key"

                        DownloadProgressBar.Value = 100

                        lblDownloadStatus.Text = "Completed"
                        Application.DoEvents()
                        ' The login password is tried as the key password first. Exit Sub follows
                        ' because VerifyKeyAuto has already moved the wizard to Finished or
                        ' VerifyKey.
                        VerifyKeyAuto(SetupUser.Password)
                        Exit Sub
                    Else
                        DebugText("File Empty")
                        lblDownloadStatus.Text = "Empty Zip"
                        DownloadProgressBar.Value = 100
                        DeleteZipFile(DownloadDest)
                        Application.DoEvents()
                    End If

                Else
                    lblDownloadStatus.Text = "Failed"
                    DownloadProgressBar.Value = 100
                    DeleteZipFile(DownloadDest)

                    WarningMessageStep2.Show()
                    WarningMessageStep2.Message = "There was a network problem downloading the file."

                End If

            Else
                RestartWizard()
            End If

        ElseIf cStep = Steps.VerifyKeyAuto Then
            HideAllPanels()
            pnlStep3.Location = New Point(7, 85)

            CurrentStep = Steps.VerifyKeyAuto
            Application.DoEvents()
            ' This step only routes onward: an existing key file goes to Finished and a missing
            ' one to the manual key step.
            If ExtractedKeyFileName = "" Then
                ExtractedKeyFileName = LocalConfigDirectory & "\" & SetupUser.Username & ".key"
            End If

            If File.Exists(ExtractedKeyFileName) Then
                ToStep(Steps.Finished)
            Else
                ToStep(Steps.VerifyKey)
            End If


        ElseIf cStep = Steps.VerifyKey Then
            HideAllPanels()
            pnlStep3.Location = New Point(7, 85)
            pnlStep3.Show()
            pnlStep3.BringToFront()
            CurrentStep = Steps.VerifyKey
            ' Focus goes to the key password box so the user can type and press Enter straight
            ' away.
            txtKeyPassword.Focus()
            Application.DoEvents()
            If ExtractedKeyFileName = "" Then
                ExtractedKeyFileName = LocalConfigDirectory & "\" & SetupUser.Username & ".key"
            End If

            If Not File.Exists(ExtractedKeyFileName) Then
                WarningMessageStep3.Show()
                WarningMessageStep3.Message = "Your key file was not correctly downloaded."
            End If

        ElseIf cStep = Steps.Finished Then
            HideAllPanels()
            pnlStep4.Location = New Point(7, 85)
            pnlStep4.Show()
            pnlStep4.BringToFront()
            CurrentStep = Steps.Finished
            ' Once Finished is reached, Enter or Escape on the form also complete setup through
            ' frmSetupWizard_FinishKeyPress.
            AddHandler MyBase.KeyPress, AddressOf frmSetupWizard_FinishKeyPress
            Application.DoEvents()
        Else

            ' Any other step value falls back to the login panel without changing CurrentStep.
            HideAllPanels()
            pnlStep1.Location = New Point(7, 85)
            pnlStep1.Show()
            Application.DoEvents()

        End If


    End Sub
    ''' <summary>
    ''' Each entry path is resolved against the base directory, which ends in a separator, and only
    ''' entries that stay inside it are extracted. An entry like "..\x.ovpn" resolves outside and is
    ''' skipped. The trailing separator keeps a sibling folder such as "config2" from passing the
    ''' prefix test.
    ''' </summary>
    Private Sub ExtractArchiveInto(ByVal zip As ZipFile, ByVal targetDirectory As String)
        Dim baseDir As String = Path.GetFullPath(targetDirectory).TrimEnd(Path.DirectorySeparatorChar, Path.AltDirectorySeparatorChar) & Path.DirectorySeparatorChar
        For Each entry As ZipEntry In zip
            Dim entryPath As String = Path.GetFullPath(Path.Combine(baseDir, entry.FileName))
            If entryPath.StartsWith(baseDir, StringComparison.OrdinalIgnoreCase) Then
                entry.Extract(targetDirectory, ExtractExistingFileAction.OverwriteSilently)
            End If
        Next
    End Sub
    ''' <summary>
    ''' Errors are swallowed, so deleting a missing or locked file does nothing visible.
    ''' </summary>
    Private Sub DeleteZipFile(ByVal Filename As String)
        Try
            File.Delete(Filename)
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Only top-level files are removed; subfolders stay. The first failure ends the loop silently.
    ''' </summary>
    Private Sub DeleteConfigDirectory()
        Try
            Dim ConfigFiles As String()
            ConfigFiles = Directory.GetFiles(LocalConfigDirectory)
            For Each ConfigFile As String In ConfigFiles
                File.Delete(ConfigFile)
            Next

        Catch ex As Exception

        End Try


    End Sub
    ''' <summary>
    ''' pnlKeyPasswordCheck is shown again because VerifyKey hides it when the key file is missing.
    ''' </summary>
    Private Sub RestartWizard()

        txtPassword.Text = ""
        txtUsername.Text = ""
        txtKeyPassword.Text = ""
        pnlKeyPasswordCheck.Show()

        DownloadProgressBar.Reset()
        HideAllPanels()
        Application.DoEvents()
        RunChecks()
        ToStep(Steps.Login)
    End Sub
    ''' <summary>
    ''' Before setup has been completed, closing the wizard exits the whole application; afterwards
    ''' only this form closes.
    ''' </summary>
    Private Sub btnWindowExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWindowExit.Click


        If Settings.Setup = False Then

            Close()
            Application.Exit()
        Else
            Close()

        End If

    End Sub
    Private Sub frmSetupWizard_FinishKeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs)

        ' Enter and Escape both finish, so either key confirms the final panel.
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Return) Then
            Finish()

        ElseIf e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Escape) Then
            Finish()


        End If
    End Sub
    Private Sub frmSetupWizard_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        HideAllPanels()
        RunChecks()

        Application.DoEvents()
        ToStep(Steps.Login)

    End Sub
    Private Sub btnSetup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetup.Click

        TryAuthenticate()

    End Sub

    ''' <summary>
    ''' The setup button is hidden while authentication runs and made visible again on every path,
    ''' including the exception path.
    ''' </summary>
    Private Sub TryAuthenticate()
        Try
            btnSetup.Visible = False

            SetupUser.Username = txtUsername.Text
            SetupUser.Password = txtPassword.Text

            If SetupUser.AuthenticateUser = True Then
                ' Credentials are copied into Settings before the text boxes are cleared.
                ' ToStep(Download) runs the download and key check synchronously before the button
                ' reappears.
                Settings.Username = txtUsername.Text
                Settings.Password = txtPassword.Text
                txtUsername.Text = ""
                txtPassword.Text = ""
                ToStep(Steps.Download)

                btnSetup.Visible = True
            Else
                ' After a failed first call, AuthenticateUser is evaluated again and compared with
                ' "proxy" to tell a proxy problem from bad credentials.
                If SetupUser.AuthenticateUser = "proxy" Then
                    txtUsername.Text = ""
                    txtPassword.Text = ""
                    btnSetup.Visible = True
                    WarningMessageStep1.Show()
                    WarningMessageStep1.Message = "Unable to contact Authentication server Check Proxy Settings in Internet Explorer"
                    Application.DoEvents()
                Else
                    txtUsername.Text = ""
                    txtPassword.Text = ""
                    btnSetup.Visible = True
                    WarningMessageStep1.Show()
                    WarningMessageStep1.Message = "Username or Password Invalid"
                    Application.DoEvents()
                End If

            End If
        Catch ex As Exception
            txtUsername.Text = ""
            txtPassword.Text = ""
            btnSetup.Visible = True
            WarningMessageStep1.Show()
            WarningMessageStep1.Message = "Check IE Proxy Settings"
            Application.DoEvents()
        End Try
    End Sub

    ''' <summary>
    ''' Setup is flagged complete and time-stamped on Settings before My.Settings is saved and the
    ''' form closes.
    ''' </summary>
    Private Sub Finish()
        Settings.Setup = True
        Settings.DateSetup = DateTime.Now
        My.Settings.Save()
        Me.Close()
    End Sub
    ''' <summary>
    ''' The supplied password is tested against the key file with CheckRSAKey. A match stores it as
    ''' the key password and finishes; a mismatch or missing file falls back to the manual key step.
    ''' </summary>
    Private Sub VerifyKeyAuto(ByVal password As String)


        If File.Exists(ExtractedKeyFileName) Then
            Dim openssl As New OpenSSL
            Dim KeyCheck As Boolean
            KeyCheck = openssl.CheckRSAKey(ExtractedKeyFileName, password)
            If KeyCheck = True Then

                Settings.KeyPassword = password
                Application.DoEvents()

                ToStep(Steps.Finished)


            Else
                ToStep(Steps.VerifyKey)

            End If

        Else
            ToStep(Steps.VerifyKey)

        End If
    End Sub


    ''' <summary>
    ''' This is the manual counterpart of VerifyKeyAuto and clears any earlier warning first. A
    ''' wrong password empties the box and stays on the step. A missing file hides the password
    ''' entry, which leaves only the way back to login.
    ''' </summary>
    Private Sub VerifyKey()
        WarningMessageStep3.Hide()

        If File.Exists(ExtractedKeyFileName) Then
            Dim openssl As New OpenSSL
            Dim KeyCheck As Boolean
            KeyCheck = openssl.CheckRSAKey(ExtractedKeyFileName, txtKeyPassword.Text)
            If KeyCheck = True Then
                Settings.KeyPassword = txtKeyPassword.Text
                Application.DoEvents()
                ToStep(Steps.Finished)


            Else
                txtKeyPassword.Text = ""
                WarningMessageStep3.Show()
                WarningMessageStep3.Message = "The password did not match. Try again."
            End If

        Else
            pnlKeyPasswordCheck.Hide()
            WarningMessageStep3.Show()
            WarningMessageStep3.Message = "Your key file was not correctly downloaded. Contact support."
        End If


    End Sub
    Private Sub btnBackToLogin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBackToLogin.Click
        RestartWizard()
    End Sub
    ''' <summary>
    ''' Clicking the debug label shows the current username and jumps straight to the manual key
    ''' step.
    ''' </summary>
    Private Sub lblDebug_Click(sender As Object, e As System.EventArgs) Handles lblDebug.Click
        MsgBox(SetupUser.Username)
        ToStep(Steps.VerifyKey)
    End Sub


    Private Sub btnVerify_Click(sender As System.Object, e As System.EventArgs) Handles btnVerify.Click
        VerifyKey()
    End Sub

    ''' <summary>
    ''' Enter in the key password box runs the same check as the Verify button.
    ''' </summary>
    Private Sub txtKeyPassword_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtKeyPassword.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Return) Then
            VerifyKey()
        End If
    End Sub

    ''' <summary>
    ''' Enter in the password box submits the login, like the setup button.
    ''' </summary>
    Private Sub txtPassword_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtPassword.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Return) Then
            TryAuthenticate()
        End If
    End Sub

    Private Sub btnFinish_Click(sender As System.Object, e As System.EventArgs) Handles btnFinish.Click
        Finish()
    End Sub

    ''' <summary>
    ''' Opens the registration page in the default browser; any failure to start it is ignored.
    ''' </summary>
    Private Sub btnSignup_Click(sender As System.Object, e As System.EventArgs) Handles btnSignup.Click
        Try
            System.Diagnostics.Process.Start("https://www.tunnelprovider.example/members/index.php?do=register")
        Catch ex As Exception

        End Try
    End Sub
End Class
