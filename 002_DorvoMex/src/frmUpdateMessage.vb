Public Class frmUpdateMessage

    ''' <summary>
    ''' Tells the user that a new version is out; the link opens its download address.
    ''' </summary>
    Public Overloads Sub ShowDialog(ByVal Version As String, ByVal DownloadUrl As String)
        lblMessage.Text = "Version " & Version & " of the ElneVo.me Client is available."
        lnkDownload.Text = DownloadUrl
        Me.ShowDialog()
    End Sub

    Private Sub lnkDownload_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkDownload.LinkClicked
        Try
            Process.Start(lnkDownload.Text)
        Catch ex As Exception

        End Try
    End Sub
End Class
