Public Class frmRoutesAdd

    ''' <summary>
    ''' Routes.xml is created when missing; the new route is then written to it.
    ''' </summary>
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        XMLFileCreator.CreateRoutesXmlFile()
        Dim RoutesSettings As New RoutesSettings
        RoutesSettings.Add(txtDomain.Text, txtIp.Text, txtGateway.Text, txtNetmask.Text, chkActivateOnStartup.Checked, chkDeactivateOnExit.Checked)
        Me.Close()
    End Sub
End Class
