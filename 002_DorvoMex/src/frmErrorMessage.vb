''' <summary>
''' Shows a modal error dialog: the ShowDialog overload sets the title, message and resolution text,
''' sizes the form, chooses between the resolution label and the support links, then blocks until OK
''' closes it.
''' </summary>
Public Class frmErrorMessage

    Public Overloads Sub ShowDialog(ByVal Title As String, ByVal ErrorMessage As String, ByVal PossibleResolution As String, ByVal ShowResolution As Boolean, ByVal ShowSupport As Boolean)
        Me.Text = Title
        lblErrorMessage.Text = ErrorMessage
        lblResolution.Text = PossibleResolution

        ' A height of 236 leaves room for the resolution area, and 175 hides it.
        If ShowResolution = True Then
            Me.Size = New Size(533, 236)
        Else
            Me.Size = New Size(533, 175)
        End If
        Application.DoEvents()

        Me.StartPosition = FormStartPosition.CenterScreen

        ' Exactly one of these two controls is visible.
        If ShowSupport = True Then
            lblResolution.Visible = False
            QuaneVoSupportLinks.Visible = True
        Else
            lblResolution.Visible = True
            QuaneVoSupportLinks.Visible = False
        End If

        Application.DoEvents()

        ' Calls the parameterless Form.ShowDialog and ignores its result.
        Me.ShowDialog()

    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        DialogResult = Windows.Forms.DialogResult.OK
        Close()
    End Sub


End Class
