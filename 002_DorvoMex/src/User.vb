Imports System.Net
Imports System.Management
''' <summary>
''' Holds login details and account data for one user and calls the remote API through WebClient GET
''' requests; GetUserInformation fetches nothing until AuthenticateUser has succeeded, because only
''' AuthenticateUser sets _authenticated.
''' </summary>
Public Class User
    Dim _username As String
    Dim _password As String
    Dim _keypassword As String
    Dim _authenticated As Boolean
    Dim _plan As String
    Dim _expirydays As Integer
    Dim _lastpayment As Decimal
    Dim _lastconnectedcountry As Country
    Dim NetworkingTools As New Networking
    ''' <summary>
    ''' Leaves every string field Nothing, so AuthenticateUser and GetUserInformation throw on
    ''' Length and return their failure values until the fields are set or loaded.
    ''' </summary>
    Public Sub New()
        'NOP
    End Sub
    Public Sub New(ByVal Username As String, ByVal Password As String)
        ' The fields keep the Crypto.Encrypt output, not the plain text. The Username and Password
        ' getters return that encrypted form, and AuthenticateUser applies EncryptToUrl on top of
        ' it.
        _username = Crypto.Encrypt(Username)
        _password = Crypto.Encrypt(Password)
    End Sub

    ''' <summary>
    ''' Members take values from 0 in declaration order (Afghanistan = 0, Åland_Islands = 1), so
    ''' inserting a member renumbers everything after it for any stored integer; an unset
    ''' LastConnectedCountry reads as Afghanistan.
    ''' </summary>
    Public Enum Country
        Afghanistan

        ''' <summary>
        ''' Åland Islands
        ''' </summary>
        Åland_Islands

        Albania
        Algeria
        American_Samoa
        Andorra
        Angola
        Anguilla
        Antarctica
        Antigua_And_Barbuda
        Argentina
        Armenia
        Aruba
        Australia
        Austria
        Azerbaijan
        Bahamas
        Bahrain
        Bangladesh
        Barbados
        Belarus
        Belgium
        Belize
        Benin
        Bermuda
        Bhutan
        Bolivia
        Bosnia_And_Herzegovina
        Botswana
        Bouvet_Island
        Brazil
        British_Indian_Ocean_Territory
        Brunei_Darussalam
        Bulgaria
        Burkina_Faso
        Burundi
        Cambodia
        Cameroon
        Canada
        Cape_Verde
        Cayman_Islands
        Central_African_Republic
        Chad
        Chile
        China
        Christmas_Island
        Colombia
        Comoros
        Congo
        Cook_Islands
        Croatia
        Cuba
        Cyprus
        Czech_Republic
        Denmark
        Djibouti
        Dominica
        Dominican_Republic
        Ecuador
        Egypt
        El_Salvador
        Equatorial_Guinea
        Eritrea
        Estonia
        Ethiopia
        Faroe_Islands
        Fiji
        Finland
        France
        French_Guiana
        French_Polynesia
        French_Southern_Territories
        Gabon
        Gambia
        Georgia
        Germany
        Ghana
        Gibraltar
        Greece
        Greenland
        Grenada
        Guadeloupe
        Guam
        Guatemala
        Guernsey
        Guinea
        Guyana
        Haiti
        Heard_Island_And_Mcdonald_Islands
        Honduras
        Hong_Kong
        Hungary
        Iceland
        India
        Indonesia
        Iran
        Iraq
        Ireland
        Isle_Of_Man
        Israel
        Italy
        Jamaica
        Japan
        Jersey
        Jordan
        Kazakhstan
        Kenya
        Kiribati
        Korea
        Kuwait
        Kyrgyzstan
        Latvia
        Lebanon
        Lesotho
        Liberia
        Libyan_Arab_Jamahiriya
        Liechtenstein
        Lithuania
        Luxembourg
        Macao
        Macedonia_The_Former_Yugoslav_Republic_Of
        Madagascar
        Malawi
        Malaysia
        Maldives
        Mali
        Malta
        Marshall_Islands
        Martinique
        Mauritania
        Mauritius
        Mayotte
        Mexico
        Micronesia_Federated_States_Of
        Moldova
        Monaco
        Mongolia
        Montenegro
        Montserrat
        Morocco
        Mozambique
        Myanmar
        Namibia
        Nauru
        Nepal
        Netherlands
        Netherlands_Antilles
        New_Caledonia
        New_Zealand
        Nicaragua
        Niger
        Nigeria
        Niue
        Norfolk_Island
        Northern_Mariana_Islands
        Norway
        Oman
        Pakistan
        Palau
        Palestinian_Territory_Occupied
        Panama
        Papua_New_Guinea
        Paraguay
        Peru
        Philippines
        Pitcairn
        Poland
        Portugal
        Puerto_Rico
        Qatar
        Romania
        Russian_Federation
        Rwanda

        ''' <summary>
        ''' Saint Barthélemy
        ''' </summary>
        Saint_BarthÉlemy

        Saint_Helena
        Saint_Kitts_And_Nevis
        Saint_Lucia
        Saint_Martin
        Saint_Pierre_And_Miquelon
        Saint_Vincent_And_The_Grenadines
        Samoa
        San_Marino
        Sao_Tome_And_Principe
        Saudi_Arabia
        Senegal
        Serbia
        Seychelles
        Sierra_Leone
        Singapore
        Slovakia
        Slovenia
        Solomon_Islands
        Somalia
        South_Africa
        South_Georgia_And_The_South_Sandwich_Islands
        Spain
        Sri_Lanka
        Sudan
        Suriname
        Svalbard_And_Jan_Mayen
        Swaziland
        Sweden
        Switzerland
        Syrian_Arab_Republic
        Taiwan_Province_Of_China
        Tajikistan
        Tanzania_United_Republic_Of
        Thailand
        Timor
        Togo
        Tokelau
        Tonga
        Trinidad_And_Tobago
        Tunisia
        Turkey
        Turkmenistan
        Turks_And_Caicos_Islands
        Tuvalu
        Uganda
        Ukraine
        United_Arab_Emirates
        United_Kingdom
        United_States
        United_States_Minor_Outlying_Islands
        Uruguay
        Uzbekistan
        Vanuatu
        Vatican_City_State
        Venezuela
        Viet_Nam
        Virgin_Islands_British
        Virgin_Islands_US
        Wallis_And_Futuna
        Western_Sahara
        Yemen
        Zambia
        Zimbabwe
    End Enum


    ''' <summary>
    ''' These setters store values exactly as given, without the encryption the two-argument
    ''' constructor applies.
    ''' </summary>
    Public Property Username As String
        Get
            Return _username
        End Get
        Set(value As String)
            _username = value
        End Set
    End Property

    Public Property Password As String
        Get
            Return _password
        End Get
        Set(value As String)
            _password = value
        End Set
    End Property
    Public Property KeyPassword As String
        Set(value As String)
            _keypassword = value
        End Set
        Get
            Return _keypassword
        End Get
    End Property
    ''' <summary>
    ''' Only AuthenticateUser changes this flag.
    ''' </summary>
    Public ReadOnly Property Authenticated As Boolean
        Get
            Return _authenticated
        End Get
    End Property
    Public Property Plan As String
        Set(value As String)
            _plan = value
        End Set
        Get
            Return _plan
        End Get
    End Property
    Public Property ExpiryDays As Integer
        Get
            Return _expirydays
        End Get
        Set(value As Integer)
            _expirydays = value
        End Set
    End Property
    ''' <summary>
    ''' For _expirydays = 30 this yields "30 days (", then today's date moved 30 days forward in the
    ''' current culture's short date format, then ")"; a negative count shows a past date.
    ''' </summary>
    Public ReadOnly Property ExpiryString As String
        Get
            If IsNumeric(_expirydays) Then
                Dim expirydate As Date
                expirydate = Date.Now.AddDays(_expirydays)
                Return _expirydays & " days (" & expirydate.ToShortDateString & ")"
            Else
                Return _expirydays & " days"
            End If
           
        End Get
    End Property
    ''' <summary>
    ''' The Decimal field is narrowed to Integer on read, rounding half to even: a stored 12.5 reads
    ''' as 12 and 13.5 as 14.
    ''' </summary>
    Public Property LastPayment As Integer
        Get
            Return _lastpayment
        End Get
        Set(value As Integer)
            _lastpayment = value
        End Set
    End Property
    Public Property LastConnectedCountry As Country
        Get
            Return _lastconnectedcountry
        End Get
        Set(value As Country)
            _lastconnectedcountry = value
        End Set
    End Property
    ''' <summary>
    ''' Authenticates the User
    ''' </summary>
    ''' <returns>String (True/False/Error). Errors are "Proxy"</returns>
    Public Function AuthenticateUser() As String
        ' The Boolean returns below become the strings "True" and "False". Callers get "Proxy" for
        ' a WebException, and "False" for every other failure, including Nothing credentials
        ' reaching Length.
        Try
            ' And evaluates both sides, so a Nothing password throws even when the username is
            ' empty.
            If _username.Length > 0 And _password.Length > 0 Then
                Dim encryptedUsername As String = Crypto.EncryptToUrl(_username)
                Dim encryptedPassword As String = Crypto.EncryptToUrl(_password)
                Dim response As String = "False"
                Try
                    Using wClient As New WebClient
                        ' Both credentials go in the query string after EncryptToUrl, together
                        ' with the configured API key, and the whole reply body is read as one
                        ' string.
                        response = wClient.DownloadString(AppSettings.APILocationUrl & "authenticateUser.php?938c8374=" & encryptedUsername & "&938x2387=" & encryptedPassword & "&key=" & AppSettings.APIKey)
                    End Using
                Catch ex As WebException
                    response = "False"
                    ' A network failure leaves _authenticated as it was and reports "Proxy"
                    ' instead of "False".
                    Return "Proxy"
                End Try
                ' CR, LF and spaces are stripped, so a body of " True " followed by a line break
                ' becomes exactly "True".
                response = response.Replace(vbCr, "")
                response = response.Replace(vbLf, "")
                response = response.Replace(" ", "")
                If response.Contains("True") Or response.Contains("False") Then
                    ' The string-to-Boolean conversion accepts only a whole True or False in any
                    ' case. A body like "TrueFalse" passes the Contains test but throws here, and
                    ' the outer catch returns "False".
                    Dim success As Boolean = response
                    If success = True Then
                        ' GetUserInformation requires this flag before it sends any request.
                        _authenticated = True
                        _username = Username
                        _password = Password
                        Return True
                    Else
                        _authenticated = False
                        Return False
                    End If
                Else
                    _authenticated = False
                    Return False
                End If
            End If
            ' Reached when either credential is empty; the result is "False", and _authenticated
            ' is not touched.
            Return False
        Catch ex As Exception
            Return False
        End Try

    End Function
    Public Function SaveToSettings() As Boolean
        Try
            ' Each field is encrypted before it is stored. Any exception skips My.Settings.Save,
            ' leaving the settings assigned so far changed in memory but unsaved.
            My.Settings.Password = Crypto.Encrypt(_password).ToString
            My.Settings.Username = Crypto.Encrypt(_username).ToString
            My.Settings.KeyPassword = Crypto.Encrypt(_keypassword).ToString
            My.Settings.Save()
            Return True
        Catch ex As Exception
            Return False
        End Try
       
    End Function

    Public Function LoadFromSettings() As Boolean
        Try
            ' Fields are replaced in order: password, username, key password. If a later Decrypt
            ' throws, the earlier fields already hold their new values while the method returns
            ' False.
            _password = Crypto.Decrypt(My.Settings.Password).ToString
            _username = Crypto.Decrypt(My.Settings.Username).ToString
            _keypassword = Crypto.Decrypt(My.Settings.KeyPassword).ToString
            Return True
        Catch ex As Exception
            Return False
        End Try
       
    End Function

    Public Function GetUserInformation() As Boolean
        Try
            ' Sends a request only after a successful AuthenticateUser; otherwise it returns False
            ' at once.
            If _authenticated And _username.Length > 0 And _password.Length > 0 Then
                Dim encryptedUsername As String = Crypto.EncryptToUrl(_username)
                Dim encryptedPassword As String = Crypto.EncryptToUrl(_password)
                Dim response As String = "False"
                Try
                    Dim wClient As New WebClient
                    ' Uses the same query-string form as AuthenticateUser, but a WebException here
                    ' returns False rather than "Proxy".
                    response = wClient.DownloadString(AppSettings.APILocationUrl & "accountInfo.php?938c8374=" & encryptedUsername & "&938x2387=" & encryptedPassword & "&key=" & AppSettings.APIKey)
                    wClient.Dispose()
                Catch ex As WebException
                    response = "False"
                    Return False
                End Try
                response = response.Replace(vbCr, "")
                response = response.Replace(vbLf, "")
                ' A body containing False anywhere counts as a refusal.
                If response.Contains("False") = False Then
                    ' The expected layout is days|payment|plan: "30|9.99|Basic" gives 30 days, a
                    ' 9.99 last payment and plan "Basic". Fewer than three fields throw on
                    ' indexing, and non-numeric days or payment fail conversion; both are caught
                    ' as False, and fields set before the error keep their new values.
                    Dim UserInformationArray() As String = response.Split("|"c)
                    If UserInformationArray.Length > 0 Then
                        ' We have user information. Get it.

                        _expirydays = UserInformationArray(0).ToString
                        _lastpayment = UserInformationArray(1).ToString
                        _plan = UserInformationArray(2).ToString
                        Return True
                    Else
                        UserInformationArray = Nothing
                        Return False
                    End If
                Else
                    Return False
                End If
            End If
            Return False
        Catch ex As Exception
            Return False
        End Try

    End Function

End Class
