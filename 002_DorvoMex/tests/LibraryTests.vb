Imports DorvoMex

' The library calls (D14), run in a folder of their own: RoutesSettings works on Routes.xml in
' the current directory.
Public Class LibraryTests
    Implements IDisposable

    Private ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), "dorvomex-" & Guid.NewGuid().ToString("N"))
    Private ReadOnly Previous As String = Environment.CurrentDirectory

    Public Sub New()
        Directory.CreateDirectory(Folder)
        Environment.CurrentDirectory = Folder
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Environment.CurrentDirectory = Previous
        Directory.Delete(Folder, True)
    End Sub

    <Fact>
    Public Sub ValidatorAcceptsRoutesMeetingTheSchemaOnly()
        Dim Route As String = "<route domain=""a.example"" ip=""127.0.0.5"" gateway=""127.0.0.1"" netmask=""255.255.255.255"" activeOnStartup=""True"" deactivateOnExit=""false"" />"
        File.WriteAllText("good.xml", "<routes xmlns=""http://www.elnevo.me/Routes"">" & Route & "</routes>")
        File.WriteAllText("bad.xml", "<routes xmlns=""http://www.elnevo.me/Routes"">" & Route.Replace("activeOnStartup=""True""", "activeOnStartup=""maybe""") & "</routes>")

        Assert.True(XMLValidator.Validate("good.xml", "RoutesSchema"))
        Assert.False(XMLValidator.Validate("bad.xml", "RoutesSchema"))
        Assert.False(XMLValidator.Validate("good.xml", "QuickListSchema"))
        Assert.False(XMLValidator.Validate("missing.xml", "RoutesSchema"))
    End Sub

    <Fact>
    Public Sub CryptoRoundTripsAndReadsEmptyAsEmpty()
        Dim Secret As String = Crypto.Encrypt("p@ss word&=")
        Assert.NotEqual("p@ss word&=", Secret)
        Assert.Equal("p@ss word&=", Crypto.Decrypt(Secret))
        Assert.Equal("p@ss word&=", Crypto.Decrypt(Uri.UnescapeDataString(Crypto.EncryptToUrl("p@ss word&="))))
        Assert.Equal("", Crypto.Decrypt(""))
        Assert.Equal("", Crypto.Decrypt(Nothing))
    End Sub
End Class
