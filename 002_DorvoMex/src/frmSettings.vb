Imports System.Runtime.InteropServices

''' <summary>
''' Lets the user pick a default server and set three notification toggles, then saves them and
''' closes. On load, UpdateServerList fills the list: it copies names from the dashboard's list if
''' that has entries, and otherwise downloads a list from the API and parses it. Load then appends
''' the stored default country if no entry matches it, and sets each toggle from a fresh Settings
''' object. SaveAndClose runs from the save button or from Return or Escape. It copies the list text
''' and toggle states back into Settings and calls My.Settings.Save. It closes the form even when
''' saving fails.
''' </summary>
Public Class frmSettings
    Const WM_NCLBUTTONDOWN = &HA1
    Const HTCAPTION = 2

    Private Sub PictureBox1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseDown
        PictureBox1.Capture = False
        ' Releasing capture and sending WM_NCLBUTTONDOWN with HTCAPTION makes Windows treat the
        ' press as a click on the title bar, so dragging the picture box moves the window.
        Dim msg As Message = Message.Create(Me.Handle, WM_NCLBUTTONDOWN, CType(HTCAPTION, IntPtr), IntPtr.Zero)
        Me.DefWndProc(msg)
    End Sub

    Public Sub UpdateServerList()

        Try
            ' This branch adds only names as strings, while the download branch adds
            ' ServerListItem objects, so the list's item type depends on which path ran.
            If frmDashboard.lstConnections.Items.Count > 0 Then
                Dim userSettings As New Settings
                Dim DefaultIndex As Integer = 0
                Dim Counter As Integer = 0
                For Each SvrItem As ServerListItem In frmDashboard.lstConnections.Items
                    ' Keeps the position of the last matching name. For example, three items with
                    ' the default second gives DefaultIndex 1; with no match, index 0 stays
                    ' selected.
                    If SvrItem.Name = userSettings.DefaultCountry Then DefaultIndex = Counter
                    lstConnections.Items.Add(SvrItem.Name)
                    Counter += 1
                Next
                lstConnections.SelectedIndex = DefaultIndex
                userSettings = Nothing
            Else
                lstConnections.Items.Clear()

                ' The stored credentials are decrypted and then re-encrypted in URL form before
                ' they go into the query string.
                Dim EncodedUsername As String = Crypto.EncryptToUrl(Crypto.Decrypt(My.Settings.Username).ToString)
                Dim EncodedPassword As String = Crypto.EncryptToUrl(Crypto.Decrypt(My.Settings.Password).ToString)

                'Get server list from API
                Dim s As String
                Using client = New Net.WebClient()
                    s = client.DownloadString(AppSettings.APILocationUrl & "serverList.php?938c8374=" & EncodedUsername & "&938x2387=" & EncodedPassword & "&key=" & AppSettings.APIKey)
                End Using
                ' Line feeds are removed, and splitting on "<" cuts the response at each "<br/>"
                ' tag. Removing "br/>" then cleans each piece, so "A|h|1|x<br/>B|..." gives
                ' "A|h|1|x" and "B|...". Each piece must have at least four "|" fields and an
                ' integer third field, or an exception reaches the catch blocks.
                s = Trim(Replace(s, vbLf, ""))
                Dim ServerLine As String() = s.Split("<"c)

                For Each Svr As String In ServerLine
                    Svr = Svr.Replace("br/>", "")
                    Dim ServerList As String() = Svr.Split("|"c)
                    lstConnections.Items.Add(New ServerListItem(ServerList(0), ServerList(1), CInt(ServerList(2)), ServerList(3)))
                Next
                lstConnections.SelectedIndex = 0
            End If
        Catch We As Net.WebException
            ' Any network or parsing failure clears and hides the list, its label and two images,
            ' so the form still works without a server choice.
            lstConnections.Items.Clear()
            lstConnections.Hide()
            Label4.Hide()
            PictureBox7.Hide()
            PictureBox2.Hide()
        Catch Ex As Exception
            lstConnections.Items.Clear()
            lstConnections.Hide()
            Label4.Hide()
            PictureBox7.Hide()
            PictureBox2.Hide()
        End Try

    End Sub


    Private Sub btnWindowMin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub btnWindowExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWindowExit.Click
        Me.Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        tglNotifyConnection.SetValue(QuaneVoYesNoToggle.ButtonToggleState.Yes)
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        MsgBox(tglNotifyConnection.Value)
        MsgBox(tglNotifyConnection.ToggleState)
    End Sub

    Private Sub lstConnections_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstConnections.SelectedIndexChanged
        btnSetup.Focus()
    End Sub

    Private Sub frmSettings_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = ChrW(Keys.Return) Then
            SaveAndClose()
        ElseIf e.KeyChar = ChrW(Keys.Escape) Then
            SaveAndClose()
        End If
    End Sub

    Private Sub frmSettings_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        UpdateServerList()
        lblVersion.Text = "v" & My.Application.Info.Version.ToString
        Dim userSettings As New Settings
        ' A stored default longer than two characters that FindString cannot prefix-match is
        ' appended as a plain entry, so it stays visible and is saved back unchanged.
        If Not userSettings.DefaultCountry Is Nothing AndAlso userSettings.DefaultCountry.Length > 2 Then
            If lstConnections.FindString(userSettings.DefaultCountry) >= 0 Then
            Else
                lstConnections.Items.Add(userSettings.DefaultCountry)
            End If
        End If

        'Load Preferences toggles here
        If userSettings.NofityExpiry Then
            tglNotifyExpiry.SetValue(QuaneVoYesNoToggle.ButtonToggleState.Yes)
        Else
            tglNotifyExpiry.SetValue(QuaneVoYesNoToggle.ButtonToggleState.No)
        End If
        If userSettings.NotifyInsecure Then
            tglNotifySecure.SetValue(QuaneVoYesNoToggle.ButtonToggleState.Yes)
        Else
            tglNotifySecure.SetValue(QuaneVoYesNoToggle.ButtonToggleState.No)
        End If
        If userSettings.NotifyLostConnection Then
            tglNotifyConnection.SetValue(QuaneVoYesNoToggle.ButtonToggleState.Yes)
        Else
            tglNotifyConnection.SetValue(QuaneVoYesNoToggle.ButtonToggleState.No)
        End If
        userSettings = Nothing
    End Sub

    Private Sub btnSetup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetup.Click
        ' The wizard is modal, so this form waits until it closes.
        Dim Wizard As New frmSetupWizard
        Wizard.ShowDialog()
    End Sub

    Private Sub SaveAndClose()
        ' Hiding the button blocks a second click while the save runs.
        btnSaveAndClose.Visible = False
        Try

            Dim userSettings As New Settings
            userSettings.DefaultCountry = lstConnections.Text
            'Set settings tglNotifyExpiry
            If tglNotifyExpiry.Value = QuaneVoYesNoToggle.ButtonToggleState.Yes.ToString Then
                userSettings.NofityExpiry = True
            Else
                userSettings.NofityExpiry = False
            End If
            'Set settings tglNotifyConnection
            If tglNotifyConnection.Value = QuaneVoYesNoToggle.ButtonToggleState.Yes.ToString Then
                userSettings.NotifyLostConnection = True
            Else
                userSettings.NotifyLostConnection = False
            End If
            'Set tglNotifySecure
            If tglNotifySecure.Value = QuaneVoYesNoToggle.ButtonToggleState.Yes.ToString Then
                userSettings.NotifyInsecure = True
            Else
                userSettings.NotifyInsecure = False
            End If

            ' Any exception from here or above shows an administrator message instead of
            ' rethrowing, and the form closes either way.
            My.Settings.Save()
            userSettings = Nothing

        Catch Ex As Exception
            Dim ErrMessage As New frmErrorMessage
            ErrMessage.ShowDialog("Error", "This application must be run 'As Administrator'.", "We couldn't save your settings. Please ensure you are running this application 'As Administrator'.", False, False)
        End Try
        Me.Close()
    End Sub

    Private Sub btnSaveAndClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveAndClose.Click
        SaveAndClose()
    End Sub

    Private Sub btnShowRoutes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim routes As New frmRoutes
        routes.ShowDialog()
    End Sub

    Private Sub btnRoutes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRoutes.Click
        ' Show rather than ShowDialog leaves the routes window modeless, so the settings form
        ' stays usable beside it.
        Dim routes As New frmRoutes
        routes.Show()
    End Sub

End Class
