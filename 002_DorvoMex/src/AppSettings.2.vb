Public Class AppSettings
    Public Shared ThisInstance As String = "DashboardFormInstance123"
    Public Shared APILocationUrl As String = "https://elnevo.me/api/"
    Public Shared APIKey As String = "YOUR_API_KEY"
    Public Shared OpenVPNExecutablePath As String = System.Environment.CurrentDirectory & "\openvpn\bin\openvpn.exe"
    Public Shared OpenSSLExecutablePath As String = System.Environment.CurrentDirectory & "\openvpn\bin\openssl.exe"
    Public Shared OpenVPNWorkingDirectory As String = System.Environment.CurrentDirectory & "\openvpn\bin"
    Public Shared OpenVPNConfigFileTemplateLocation As String = System.Environment.CurrentDirectory & "\openvpn\bin\FileTemplates"
End Class
