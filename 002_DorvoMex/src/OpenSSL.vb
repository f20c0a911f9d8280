Imports System.IO
Imports System.Diagnostics

Public Class OpenSSL
    ''' <summary>
    ''' Both paths are built from the current directory when the object is created, so File.Exists
    ''' fails whenever the process started from a folder without openvpn\bin beneath it.
    ''' </summary>
    Dim OpenSSLExePath As String = System.Environment.CurrentDirectory & "\openvpn\bin\openssl.exe"
    Dim OpenSSLWorkingDirectory As String = System.Environment.CurrentDirectory & "\openvpn\bin"

    Public Function CheckRSAKey(ByVal FileName As String, ByVal Password As String) As Boolean
        If File.Exists(OpenSSLExePath) Then
            If File.Exists(FileName) Then
                Dim fi As New IO.FileInfo(FileName)
                Dim p As New Process
                p.StartInfo.Verb = "runas"
                p.StartInfo.UseShellExecute = False
                p.StartInfo.RedirectStandardOutput = True
                p.StartInfo.RedirectStandardError = True
                p.StartInfo.RedirectStandardInput = True
                p.StartInfo.CreateNoWindow = True
                p.EnableRaisingEvents = True
                p.StartInfo.FileName = OpenSSLExePath
                ' The password reaches openssl through the child process environment and -passin
                ' env:, not through the argument list; Nothing becomes an empty string.
                p.StartInfo.EnvironmentVariables("RSA_KEY_PASSWORD") = If(Password, "")
                p.StartInfo.Arguments = "rsa -in """ & FileName & """ -passin env:RSA_KEY_PASSWORD -check -noout"
                p.StartInfo.WorkingDirectory = fi.Directory.FullName
                p.Start()
                ' Read the output streams.
                Dim stext As String = p.StandardOutput.ReadToEnd() & " " & p.StandardError.ReadToEnd()
                p.WaitForExit()
                p.Close()
                ' The verdict comes from the combined output text. "RSA key ok" gives True and
                ' text containing "unable" gives False. Output with neither reaches the end of the
                ' function without a Return, which yields the default False.
                If stext.Contains("RSA key ok") Then
                    Return True
                Else
                    If stext.Contains("unable") Then
                        Return False
                    End If
                End If
            Else
                Return False
            End If
        Else
            Return False
        End If

    End Function
End Class
