Module AppSettings
    Public OpenVPNDirectory As String = Environment.CurrentDirectory & "\openvpn"
    Public OpenVPNConfigDirectory As String = Environment.CurrentDirectory & "\openvpn\config"
    Public OpenVPNExecutablePath As String = OpenVPNDirectory & "\bin\vpndaemon.exe"
    Public OpenSSLExecutablePath As String = OpenVPNDirectory & "\bin\openssl.exe"
    Public APILocationUrl As String = "http://www.service.example/api/"
    Public AlternativeAPILocationUrl As String = "http://mirror.service.example/api/"
    Public LogSubmitUrl As String = "http://www.service.example/api/upload.php"
    Public AlternativeLogSubmitUrl As String = "http://mirror.service.example/api/upload.php"
    Public SupportUrl As String = "https://www.service.example/support/"
    Public APIKey As String = "YOUR_API_KEY"
End Module
