''' <summary>
''' Three buttons each open a web address through the shell: a fixed password-recovery page, the
''' support address read from AppSettings.SupportUrl, and a fixed help site. Any failure to start
''' the browser is discarded, so a click may silently do nothing.
''' </summary>
Public Class QuaneVoSupportLinks
    Private Sub btnForgotPassword_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnForgotPassword.Click
        Try
            Process.Start("http://www.provider.example/members/index.php?do=recover")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnLiveSupportLauncher_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLiveSupportLauncher.Click
        Try
            Process.Start(AppSettings.SupportUrl)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnHelpMe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelpMe.Click
        Try
            Process.Start("http://support.provider.example")
        Catch ex As Exception
        End Try
    End Sub

End Class
