Imports Microsoft.VisualBasic
Imports System
Imports System.Management
Imports System.Net
Imports System.Windows.Forms

Public Class Update
    Private _UpdateVersion As String = ""
    Private _UpdateDownloadURL As String = ""
    Public Property UpdateVersion() As String
        Get
            Return _UpdateVersion
        End Get
        Set(ByVal value As String)
            _UpdateVersion = value
        End Set
    End Property
    Public Property UpdateDownloadURL() As String
        Get
            Return _UpdateDownloadURL
        End Get
        Set(ByVal value As String)
            _UpdateDownloadURL = value
        End Set
    End Property

    ''' <summary>
    ''' Downloads version.txt from AppSettings.APILocationUrl and returns True only when it names a
    ''' version newer than the running application; in that case it also sets UpdateVersion and
    ''' UpdateDownloadURL. Only WebException is caught around the download.
    ''' </summary>
    Public Function RequiresUpdate() As Boolean
        Dim WebVersion As String = "False"
        Try
            Using httpClient As New Net.WebClient()
                Dim VersionURL As String = AppSettings.APILocationUrl & "version.txt"
                WebVersion = httpClient.DownloadString(VersionURL)
            End Using
        Catch ex As WebException
            WebVersion = "False"
            Return False
        End Try
        ' All carriage returns, line feeds and spaces are removed, so 1.2.3 followed by a line
        ' break parses as 1.2.3.
        WebVersion = WebVersion.Replace(vbCr, "")
        WebVersion = WebVersion.Replace(vbLf, "")
        WebVersion = Trim(WebVersion.Replace(" ", ""))
        Try
            Dim VersionCompare As Version = New Version(WebVersion)
            If My.Application.Info.Version < VersionCompare Then
                ' Web Version is Newer than Current Widnows Version
                UpdateVersion = WebVersion
                ' The download address is built from the cleaned version text.
                UpdateDownloadURL = "http://www.downloads.example/files/Setup_" & UpdateVersion & ".exe"
                Return True
            ElseIf My.Application.Info.Version >= VersionCompare Then
                ' Web Version is either the same or older than the current Windows Version
                Return False
            Else
                Return False
            End If
        Catch ex As Exception
            Return False
        End Try
    End Function

End Class
