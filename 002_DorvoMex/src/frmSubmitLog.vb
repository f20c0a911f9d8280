Imports System.Collections.Specialized
Imports System.Net

Public Class frmSubmitLog

    Private Sub frmSubmitLog_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Application.DoEvents()
        If SubmitLog() Then
            lblStatus.Text = "Your log has been sent to ElneVo.me support."
        Else
            lblStatus.Text = "Your log could not be sent. Please try again later."
        End If
    End Sub

    ''' <summary>
    ''' Sends the dashboard's console lines with the user name; the mirror is tried when the main
    ''' address fails.
    ''' </summary>
    Public Function SubmitLog() As Boolean
        Dim Log As New System.Text.StringBuilder
        For Index As Integer = 0 To frmDashboard.lstConsole.Items.Count - 1
            Log.AppendLine(frmDashboard.lstConsole.Items(Index).ToString)
        Next
        Dim Values As New NameValueCollection
        Values.Add("938c8374", My.Settings.Username)
        Values.Add("log", Log.ToString)
        For Each Url As String In {AppSettings.LogSubmitUrl, AppSettings.AlternativeLogSubmitUrl}
            Try
                Using wClient As New WebClient
                    wClient.UploadValues(Url, Values)
                End Using
                Return True
            Catch ex As WebException

            End Try
        Next
        Return False
    End Function
End Class
