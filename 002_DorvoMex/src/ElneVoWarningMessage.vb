''' <summary>
''' A warning line shown on the setup wizard's steps.
''' </summary>
Public Class ElneVoWarningMessage
    Public Property Message() As String
        Get
            Return lblMessage.Text
        End Get
        Set(ByVal value As String)
            lblMessage.Text = value
        End Set
    End Property
End Class
