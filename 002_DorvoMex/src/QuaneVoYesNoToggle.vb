''' <summary>
''' A Yes/No switch: a click flips it, and it shows the state it holds.
''' </summary>
Public Class QuaneVoYesNoToggle
    Public Enum ButtonToggleState
        Yes
        No
    End Enum

    Private _ToggleState As ButtonToggleState = ButtonToggleState.Yes
    Public Property ToggleState() As ButtonToggleState
        Get
            Return _ToggleState
        End Get
        Set(ByVal value As ButtonToggleState)
            _ToggleState = value
            lblToggle.Text = value.ToString
        End Set
    End Property

    ''' <summary>
    ''' The state's name, "Yes" or "No".
    ''' </summary>
    Public ReadOnly Property Value() As String
        Get
            Return _ToggleState.ToString
        End Get
    End Property

    Public Sub SetValue(ByVal State As ButtonToggleState)
        ToggleState = State
    End Sub

    Private Sub lblToggle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblToggle.Click
        If ToggleState = ButtonToggleState.Yes Then
            SetValue(ButtonToggleState.No)
        Else
            SetValue(ButtonToggleState.Yes)
        End If
    End Sub
End Class
