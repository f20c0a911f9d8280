Imports System.Reflection
Imports System.Windows.Forms

' Drives the client's forms as a user does: clicks raise the controls' own Click events, and
' waiting pumps the forms' message loop. The client's tests run in the run folder that the
' client's start lays (DORVOMEX_RUN), against the stand-ins it starts.
Public Module Ui
    Public Sub EnterRunFolder()
        Environment.CurrentDirectory = Environment.GetEnvironmentVariable("DORVOMEX_RUN")
        ' The program reads SettingsVersion before anything saves My.Settings; under Mono a string
        ' setting that was never read is saved empty.
        Dim Version As String = DorvoMex.My.MySettings.Default.SettingsVersion
    End Sub

    Public Sub Click(ByVal Target As Control)
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Target, {EventArgs.Empty})
        Application.DoEvents()
    End Sub

    Public Function Find(ByVal Owner As Control, ByVal Name As String) As Control
        Return Owner.Controls.Find(Name, True)(0)
    End Function

    Public Function WaitFor(ByVal Condition As Func(Of Boolean), Optional ByVal Seconds As Integer = 20) As Boolean
        Dim Deadline As DateTime = DateTime.Now.AddSeconds(Seconds)
        Do Until Condition() OrElse DateTime.Now > Deadline
            Application.DoEvents()
            Threading.Thread.Sleep(50)
        Loop
        Return Condition()
    End Function

    ' Runs Action and closes the first form of type T that it opens (a modal dialog), or hands it
    ' to Use, and returns it.
    Public Function CloseDialog(Of T As Form)(ByVal Action As Action, Optional ByVal Use As Action(Of T) = Nothing) As T
        Dim Seen As T = Nothing
        Using Watch As New System.Windows.Forms.Timer With {.Interval = 300}
            AddHandler Watch.Tick, Sub()
                                       Dim Open As T = Application.OpenForms.OfType(Of T)().FirstOrDefault(Function(f) f.Visible)
                                       If Open IsNot Nothing AndAlso Seen Is Nothing Then
                                           Seen = Open
                                           If Use Is Nothing Then
                                               Open.Close()
                                           Else
                                               Use(Open)
                                           End If
                                       End If
                                   End Sub
            Watch.Start()
            Action()
        End Using
        Return Seen
    End Function
End Module
