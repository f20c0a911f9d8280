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

    ' The program runs on a display of its own, where nothing of the test host takes its focus.
    Public Const ProgramDisplay As String = ":95"

    ' Types and clicks into the program's windows, as its user does.
    Public Function Xdotool(ByVal Arguments As String) As String
        Dim Start As New ProcessStartInfo("xdotool", Arguments) With {.UseShellExecute = False, .RedirectStandardOutput = True}
        Start.EnvironmentVariables("DISPLAY") = ProgramDisplay
        Using Tool As Process = Process.Start(Start)
            If Not Tool.WaitForExit(30000) Then
                Tool.Kill()
            End If
            Dim Output As String = Tool.StandardOutput.ReadToEnd()
            Return Output.Split({vbLf}, StringSplitOptions.RemoveEmptyEntries).FirstOrDefault()
        End Using
    End Function

    ' Presses a key in a window, again each second, until a window of the given name shows.
    Public Function PressUntil(ByVal Window As String, ByVal Key As String, ByVal Name As String) As String
        Dim Found As String = Nothing
        Assert.True(WaitFor(Function()
                                Xdotool("windowfocus " & Window)
                                Xdotool("key " & Key)
                                Threading.Thread.Sleep(1000)
                                Found = Xdotool("search --onlyvisible --name """ & Name & """")
                                Return Found IsNot Nothing
                            End Function, 60))
        Return Found
    End Function

    ' Starts the program as its user does, with fresh settings (a folder it makes), on its own
    ' display, and hands it to Use; ends the program if it is still running after. Given a User
    ' id, it runs as that user, without administrator rights, from a copy of the run folder and
    ' the fonts' settings in the temporary folder, which that user can read wherever the project
    ' lies.
    Public Sub RunProgram(ByVal Use As Action(Of Process), Optional ByVal User As String = Nothing)
        Dim Start As New ProcessStartInfo("mono", "DorvoMex.exe") With {.UseShellExecute = False}
        If User IsNot Nothing Then
            Dim Copy As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N"))).FullName
            Process.Start("cp", "-r . " & Environment.GetEnvironmentVariable("FONTCONFIG_FILE") & " " & Copy).WaitForExit()
            Start.FileName = "setpriv"
            Start.Arguments = String.Format("--reuid={0} --regid={0} --clear-groups mono DorvoMex.exe", User)
            Start.WorkingDirectory = Copy
            Start.EnvironmentVariables("FONTCONFIG_FILE") = Path.Combine(Copy, "fonts.conf")
        End If
        Start.EnvironmentVariables("DISPLAY") = ProgramDisplay
        Start.EnvironmentVariables("XDG_DATA_HOME") = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N"))
        ' Kill leaves the display's lock and socket behind; the pid in the lock may be taken by then.
        File.Delete("/tmp/.X95-lock")
        File.Delete("/tmp/.X11-unix/X95")
        Using Screen As Process = Process.Start("Xvfb", ProgramDisplay & " -screen 0 1280x1024x24")
            WaitFor(Function() File.Exists("/tmp/.X11-unix/X95"))
            Dim Program As Process = Process.Start(Start)
            Try
                Use(Program)
            Finally
                If Not Program.HasExited Then Program.Kill()
                Screen.Kill()
                Screen.WaitForExit()
            End Try
        End Using
    End Sub
End Module
