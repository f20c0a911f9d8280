''' <summary>
''' Its Load handler is empty, so loading the form adds no behaviour.
''' </summary>
Public Class frmStartup

    Private Sub frmStartup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

    End Sub
End Class
