Imports System.IO

Public Class FileHelper
    ''' <summary>
    ''' True when both the user's certificate and key are in the OpenVPN config directory.
    ''' </summary>
    Public Function UserFilesExist(ByVal Username As String) As Boolean
        Return File.Exists(AppSettings.OpenVPNConfigDirectory & "\" & Username & ".crt") AndAlso File.Exists(AppSettings.OpenVPNConfigDirectory & "\" & Username & ".key")
    End Function
End Class
