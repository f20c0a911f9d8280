' Maps a server name to five shortcut buttons, each showing an icon and holding a target address
' in its Tag. LoadCountry normalises the name, asks GetQuickLaunchList for that server's entries
' in QuickLaunch.xml, and applies them only when every listed icon exists in the icons folder;
' otherwise ResetControl restores built-in defaults. The XML file and the icons folder are both
' resolved against the current directory, and the click handlers open whatever address each Tag
' holds.
Imports System.Xml
Imports System.IO

Public Class QuaneVoQuickLaunch

    ''' <summary>
    ''' Sets the built-in images and addresses; LoadCountry also falls back to this whenever a
    ''' lookup fails or is unusable.
    ''' </summary>
    Public Sub ResetControl()
        btnLink1.BackgroundImage = My.Resources.netflix
        btnLink1.Tag = "http://www.netflix.com"

        btnLink2.BackgroundImage = My.Resources.hulu
        btnLink2.Tag = "http://www.hulu.com"

        btnLink3.BackgroundImage = My.Resources.pandora
        btnLink3.Tag = "http://www.pandora.com"

        btnLink4.BackgroundImage = My.Resources.bbciplayer
        btnLink4.Tag = "http://www.bbc.co.uk/iplayer/"

        btnLink5.BackgroundImage = My.Resources.abc
        btnLink5.Tag = "http://www.abc.net.au/iview/"
    End Sub

    Public Sub LoadCountry(ByVal Server As String)
        Try

            ' Strips the numbers 0 through 10 as text, then spaces, so "UK 3" becomes "UK " and
            ' then "UK", matching the list's server attribute.
            Dim idx As Integer = 0
            Do
                Server = Server.Replace(idx, "")
                idx = idx + 1
            Loop While (idx <= 10)
            Server = Server.Replace(" ", "")

            Server = Trim(Server)

            ' Check File First
            Dim QuickLaunchList As List(Of QuickLaunchLinkItem) = GetQuickLaunchList(Server)
            If Not QuickLaunchList Is Nothing Then
                Dim AllowDownloads As Boolean = True

                ' Every entry's icon must already be on disk; one missing file sends the whole
                ' list to the defaults rather than mixing sources.
                For Each l As QuickLaunchLinkItem In QuickLaunchList
                    If Not File.Exists(LocalFileName(l.ImageLocation)) Then
                        AllowDownloads = False
                    End If
                Next
                If AllowDownloads Then
                    ' Only the first five entries are used; with fewer than five, the Exit Sub
                    ' below leaves the buttons as they already were.
                    If QuickLaunchList.Count() >= 5 Then
                        btnLink1.BackgroundImage = Image.FromFile(Me.LocalFileName(QuickLaunchList(0).ImageLocation))
                        btnLink1.Tag = QuickLaunchList(0).URL

                        btnLink2.BackgroundImage = Image.FromFile(Me.LocalFileName(QuickLaunchList(1).ImageLocation))
                        btnLink2.Tag = QuickLaunchList(1).URL

                        btnLink3.BackgroundImage = Image.FromFile(Me.LocalFileName(QuickLaunchList(2).ImageLocation))
                        btnLink3.Tag = QuickLaunchList(2).URL

                        btnLink4.BackgroundImage = Image.FromFile(Me.LocalFileName(QuickLaunchList(3).ImageLocation))
                        btnLink4.Tag = QuickLaunchList(3).URL

                        btnLink5.BackgroundImage = Image.FromFile(Me.LocalFileName(QuickLaunchList(4).ImageLocation))
                        btnLink5.Tag = QuickLaunchList(4).URL
                        Exit Sub
                    End If
                Else
                    ResetControl()
                End If
                Exit Sub
            End If

            ResetControl()
        Catch ex As Exception
            ResetControl()
        End Try
    End Sub


    ''' <summary>
    ''' Builds the icon path under the icons folder of the current directory, not the executable's
    ''' folder.
    ''' </summary>
    Private Function LocalFileName(ByVal Filename As String)
        Return Environment.CurrentDirectory() & "\icons\" & Filename
    End Function

    ''' <summary>
    ''' Returns Nothing when the file is absent, the server name is empty, no link matches, or
    ''' reading fails, so callers see either Nothing or a non-empty list.
    ''' </summary>
    Private Function GetQuickLaunchList(ByVal Server As String) As List(Of QuickLaunchLinkItem)
        Try
            If File.Exists("QuickLaunch.xml") Then
                If Server.Length() > 0 Then
                    Dim ReturnList As New List(Of QuickLaunchLinkItem)

                    Dim QuickLaunchDoc As XmlDocument = New XmlDocument
                    QuickLaunchDoc.Load("QuickLaunch.xml")

                    ' Each matching link's text is its address and its name and image attributes
                    ' fill the rest; a link lacking either attribute throws, making the whole
                    ' result Nothing.
                    For Each x As XmlNode In QuickLaunchDoc.SelectNodes("/quicklaunch/list[@server='" + Server + "']/links/link")
                        Dim Q As New QuickLaunchLinkItem

                        Q.URL = x.InnerText()
                        Q.Name = x.Attributes("name").InnerText()
                        Q.ImageLocation = x.Attributes("image").InnerText()
                        ReturnList.Add(Q)
                    Next

                    If ReturnList.Count > 0 Then
                        Return ReturnList
                    End If
                    Return Nothing
                End If
                Return Nothing
            End If
            Return Nothing

        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Shows the defaults until LoadCountry is called.
    ''' </summary>
    Private Sub QuaneVoQuickLaunch_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        BackColor = Color.White
        ResetControl()
    End Sub

    ''' <summary>
    ''' Opens the Tag's address through the shell; any failure to start it is ignored, as in the
    ''' other four handlers.
    ''' </summary>
    Private Sub btnLink1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLink1.Click
        Try
            Process.Start(btnLink1.Tag)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnLink2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLink2.Click
        Try
            Process.Start(btnLink2.Tag)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnLink3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLink3.Click
        Try
            Process.Start(btnLink3.Tag)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnLink4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLink4.Click
        Try
            Process.Start(btnLink4.Tag)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnLink5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLink5.Click
        Try
            Process.Start(btnLink5.Tag)
        Catch ex As Exception

        End Try
    End Sub
End Class
