''' <summary>
''' Exposes My.Settings through typed properties and keeps no fields of its own, so every instance
''' reads and writes the same underlying values. Username, Password and KeyPassword pass through
''' Crypto.Encrypt when set and Crypto.Decrypt when read, so reading them back depends on those two
''' calls round-tripping. Every setter except Setup calls My.Settings.Save right after assigning, so
''' each change is written at once; the Setup setter only assigns the value. NotifyLostConnection,
''' NotifyInsecure and NofityExpiry are typed as strings rather than Booleans.
''' </summary>
Public Class Settings
    Public Property Username As String
        Get
            Return Crypto.Decrypt(My.Settings.Username)
        End Get
        Set(ByVal value As String)
            My.Settings.Username = Crypto.Encrypt(value)
            My.Settings.Save()
        End Set
    End Property
    Public Property Password As String
        Get
            Return Crypto.Decrypt(My.Settings.Password)
        End Get
        Set(ByVal value As String)
            My.Settings.Password = Crypto.Encrypt(value)
            My.Settings.Save()
        End Set
    End Property
    Public Property KeyPassword As String
        Get
            Return Crypto.Decrypt(My.Settings.KeyPassword)
        End Get
        Set(ByVal value As String)
            My.Settings.KeyPassword = Crypto.Encrypt(value)
            My.Settings.Save()
        End Set
    End Property
    Public Property Setup As Boolean
        Get
            Return My.Settings.Setup
        End Get
        Set(ByVal value As Boolean)
            My.Settings.Setup = value
        End Set
    End Property
    Public Property LastLogin As Date
        Get
            Return My.Settings.LastLogin
        End Get
        Set(ByVal value As Date)
            My.Settings.LastLogin = value
            My.Settings.Save()
        End Set
    End Property
    Public Property DateSetup As Date
        Get
            Return My.Settings.DateSetup
        End Get
        Set(ByVal value As Date)
            My.Settings.DateSetup = value
            My.Settings.Save()
        End Set
    End Property
    Public Property DefaultCountry As String
        Get
            Return My.Settings.DefaultCountry
        End Get
        Set(ByVal value As String)
            My.Settings.DefaultCountry = value
            My.Settings.Save()
        End Set
    End Property
    Public Property NotifyLostConnection As String
        Get
            Return My.Settings.NotifyLostConnection
        End Get
        Set(ByVal value As String)
            My.Settings.NotifyLostConnection = value
            My.Settings.Save()
        End Set
    End Property
    Public Property NotifyInsecure As String
        Get
            Return My.Settings.NotifyInsecure
        End Get
        Set(ByVal value As String)
            My.Settings.NotifyInsecure = value
            My.Settings.Save()
        End Set
    End Property
    Public Property NofityExpiry As String
        Get
            Return My.Settings.NofityExpiry
        End Get
        Set(ByVal value As String)
            My.Settings.NofityExpiry = value
            My.Settings.Save()
        End Set
    End Property
End Class
