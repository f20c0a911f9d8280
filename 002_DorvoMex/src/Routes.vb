Imports System
Imports System.Xml
Imports System.IO
Imports System.Management
Imports System.Net

''' <summary>
''' Keeps route entries in Routes.xml, which is resolved against the current working directory, and
''' adds or removes routes in the Windows routing table by running route.exe. The XML methods load
''' the whole file, change it and save it back, and they return False instead of throwing when the
''' file is absent or any step fails. Activate and Deactivate work only on the live table and never
''' touch the file.
''' </summary>
Public Class RoutesSettings
    ''' <summary>
    ''' Removes route elements whose domain, ip and gateway attributes all equal the arguments. With
    ''' no match the file is still saved unchanged and True is returned, so True means the file was
    ''' written, not that anything was removed.
    ''' </summary>
    Public Function Delete(domain As String, ip As String, gateway As String) As Boolean
        Try
            If File.Exists("Routes.xml") Then
                Dim document As New XmlDocument
                Dim xmlRoutes As XmlNodeList
                Dim routes As XmlNode
                Dim routeAttributesTemp As XmlNode
                Dim xPath As String

                document.LoadXml(File.ReadAllText("Routes.xml"))
                routes = document.SelectSingleNode("routes")
                xPath = String.Format("descendant::route[@domain='{0}' and @ip='{1}' and @gateway='{2}']",
                                      domain.ToString, ip.ToString, gateway.ToString)
                xmlRoutes = document.SelectNodes(xPath)
                For Each routeAttributesTemp In xmlRoutes
                    ' RemoveChild accepts only direct children of the routes root. A matched route
                    ' nested deeper throws, which skips the save and returns False.
                    routes.RemoveChild(routeAttributesTemp)

                Next
                document.Save("Routes.xml")
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Looks up routes by the same domain, ip and gateway that it then writes back, so those three
    ''' stay as they were. Only netmask, activeOnStartup and deactivateOnExit actually change. As
    ''' with Delete, no match still saves the file and returns True.
    ''' </summary>
    Public Function Edit(domain As String, ip As String, gateway As String, netmask As String,
                         activeOnStartup As Boolean, deactivateOnExit As Boolean) As Boolean
        Try
            If File.Exists("Routes.xml") Then
                Dim document As New XmlDocument
                Dim xmlRoutes As XmlNodeList
                Dim routes As XmlNode
                Dim routeAttributesTemp As XmlNode
                Dim xPath As String

                document.LoadXml(File.ReadAllText("Routes.xml"))
                routes = document.SelectSingleNode("routes")
                xPath = String.Format("descendant::route[@domain='{0}' and @ip='{1}' and @gateway='{2}']",
                                      domain.ToString, ip.ToString, gateway.ToString)
                xmlRoutes = document.SelectNodes(xPath)
                For Each routeAttributesTemp In xmlRoutes
                    ' Each matched route must already carry all six attributes. A missing one
                    ' gives Nothing here, the assignment throws, and the method returns False
                    ' without saving.
                    routeAttributesTemp.Attributes("domain").Value = domain
                    routeAttributesTemp.Attributes("ip").Value = ip
                    routeAttributesTemp.Attributes("gateway").Value = gateway
                    routeAttributesTemp.Attributes("netmask").Value = netmask
                    ' The Boolean is converted implicitly to the text True or False, the same text
                    ' Add writes with ToString.
                    routeAttributesTemp.Attributes("activeOnStartup").Value = activeOnStartup
                    routeAttributesTemp.Attributes("deactivateOnExit").Value = deactivateOnExit

                Next
                document.Save("Routes.xml")
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Appends a route element with all six attributes under the routes root. There is no duplicate
    ''' check, so two identical calls store two entries, and Delete and Edit later match both
    ''' together. Routes.xml must already exist, because this method never creates it.
    ''' </summary>
    Public Function Add(domain As String, ip As String, gateway As String, netmask As String,
                         activeOnStartup As Boolean, deactivateOnExit As Boolean) As Boolean
        Try
            If File.Exists("Routes.xml") Then
                Dim document As New XmlDocument
                Dim routes As XmlNode
                Dim newElement As XmlNode
                Dim domainAttribute, ipAttribute, gatewayAttribute, netmaskAttribute, exitAttribute, startupAttribute As XmlAttribute

                document.LoadXml(File.ReadAllText("Routes.xml"))
                ' If the file has no routes root, routes is Nothing, AppendChild throws and the
                ' method returns False.
                routes = document.SelectSingleNode("routes")
                newElement = document.CreateNode(XmlNodeType.Element, "route", Nothing)
                domainAttribute = document.CreateAttribute("domain")
                domainAttribute.Value = domain.ToString
                ipAttribute = document.CreateAttribute("ip")
                ipAttribute.Value = ip.ToString
                gatewayAttribute = document.CreateAttribute("gateway")
                gatewayAttribute.Value = gateway.ToString
                netmaskAttribute = document.CreateAttribute("netmask")
                netmaskAttribute.Value = netmask.ToString
                startupAttribute = document.CreateAttribute("activeOnStartup")
                startupAttribute.Value = activeOnStartup.ToString
                exitAttribute = document.CreateAttribute("deactivateOnExit")
                exitAttribute.Value = deactivateOnExit.ToString
                newElement.Attributes.Append(domainAttribute)
                newElement.Attributes.Append(ipAttribute)
                newElement.Attributes.Append(gatewayAttribute)
                newElement.Attributes.Append(netmaskAttribute)
                newElement.Attributes.Append(startupAttribute)
                newElement.Attributes.Append(exitAttribute)
                routes.AppendChild(newElement)

                document.Save("Routes.xml")
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Adds a non-persistent route to the live table and reads nothing from Routes.xml. Errors from
    ''' starting the process are not caught and reach the caller.
    ''' </summary>
    Public Function Activate(ip As String, netmask As String, gateway As String) As Boolean
        Dim action As String
        Dim output As String
        Dim parsedAddress As IPAddress = Nothing
        ' Only ip and gateway must parse as IP addresses; netmask is passed on unchecked, and
        ' parsedAddress is never read.
        If Not IPAddress.TryParse(ip, parsedAddress) OrElse Not IPAddress.TryParse(gateway, parsedAddress) Then
            Return False
        End If
        action = String.Format("add {0} mask {1} {2}",
                               ip.ToString, netmask.ToString, gateway.ToString)

        Dim routeProcess As New Process
        routeProcess.StartInfo.Verb = "runas"
        routeProcess.StartInfo.CreateNoWindow = True
        routeProcess.StartInfo.Arguments = action
        routeProcess.StartInfo.FileName = "route.exe"
        routeProcess.StartInfo.RedirectStandardOutput = True
        routeProcess.StartInfo.UseShellExecute = False
        routeProcess.StartInfo.WindowStyle = ProcessWindowStyle.Hidden
        routeProcess.Start()

        routeProcess.WaitForExit()
        output = routeProcess.StandardOutput.ReadToEnd
        routeProcess.Close()
        ' Success is decided only by the text OK! in the output. Every other branch returns False,
        ' so the named messages separate cases without changing the result.
        If output.Contains("OK!") Then
            Return True
        ElseIf output.Contains("The object already exists") Then
            Return False
        ElseIf output.Contains("The parameter is incorrect") Then
            Return False
        ElseIf output.Contains("The route addition failed") Then
            Return False
        Else
            Return False
        End If
    End Function

    Public Function Deactivate(ip As String, netmask As String) As Boolean
        Dim action As String
        Dim output As String
        Dim parsedAddress As IPAddress = Nothing
        If Not IPAddress.TryParse(ip, parsedAddress) Then
            Return False
        End If
        action = String.Format("-p delete {0} mask {1}",
                            ip.ToString, netmask.ToString)

        Dim routeProcess As New Process
        routeProcess.StartInfo.Verb = "runas"
        routeProcess.StartInfo.CreateNoWindow = True
        routeProcess.StartInfo.Arguments = action
        routeProcess.StartInfo.FileName = "route.exe"
        routeProcess.StartInfo.RedirectStandardOutput = True
        routeProcess.StartInfo.UseShellExecute = False
        routeProcess.StartInfo.WindowStyle = ProcessWindowStyle.Hidden
        routeProcess.Start()

        routeProcess.WaitForExit()
        output = routeProcess.StandardOutput.ReadToEnd
        routeProcess.Close()
        If output.Contains("OK!") Then
            Return True
        ElseIf output.Contains("Element not found") Then
            Return False
        ElseIf output.Contains("The route deletion failed") Then
            Return False
        Else
            Return False
        End If
    End Function
End Class

''' <summary>
''' A ListView row for one route. The properties keep the raw values, while the constructor copies
''' them into the visible columns once, so setting a property later does not change what the row
''' shows.
''' </summary>
Public Class RoutesSettingsItem
    Inherits ListViewItem
    Private _GatewayAddress As String
    Private _IpAddress As String
    Private _NetmaskAddress As String
    Private _DomainName As String
    Private _Active As Boolean
    Private _DeactivateOnExit As Boolean
    Private _ActiveOnStartup As Boolean

    ''' <summary>
    ''' The parameter order is domainName, gateway, ipAddress, netmask, active, deactivateExit,
    ''' activateStartup. This differs from the domain, ip, gateway order used by RoutesSettings.
    ''' </summary>
    Public Sub New(domainName As String, gateway As String, ipAddress As String, netmask As String,
                   active As Boolean, deactivateExit As Boolean, activateStartup As Boolean)
        MyBase.New()
        Me.GatewayAddress = gateway
        Me.IpAddress = ipAddress
        Me.NetmaskAddress = netmask
        Me.DomainName = domainName
        Me.Active = active
        Me.ActiveOnStartup = activateStartup
        Me.DeactivateOnExit = deactivateExit
        ' The columns run: domain as the item text, then ip, gateway, netmask, active on startup,
        ' deactivate on exit and active. The three flags are rendered through
        ' BooleanConverter.FromBooleanToYesNo.
        Text = domainName
        Me.SubItems.Add(ipAddress)
        Me.SubItems.Add(gateway)
        Me.SubItems.Add(netmask)
        Me.SubItems.Add(BooleanConverter.FromBooleanToYesNo(activateStartup))
        Me.SubItems.Add(BooleanConverter.FromBooleanToYesNo(deactivateExit))
        Me.SubItems.Add(BooleanConverter.FromBooleanToYesNo(active))
    End Sub

    Public Property GatewayAddress() As String
        Get
            Return _GatewayAddress
        End Get
        Set(value As String)
            _GatewayAddress = value
        End Set
    End Property

    Public Property IpAddress() As String
        Get
            Return _IpAddress
        End Get
        Set(value As String)
            _IpAddress = value
        End Set
    End Property

    Public Property NetmaskAddress() As String
        Get
            Return _NetmaskAddress
        End Get
        Set(value As String)
            _NetmaskAddress = value
        End Set
    End Property

    Public Property DomainName() As String
        Get
            Return _DomainName
        End Get
        Set(value As String)
            _DomainName = value
        End Set
    End Property

    Public Property Active() As Boolean
        Get
            Return _Active
        End Get
        Set(value As Boolean)
            _Active = value
        End Set
    End Property

    Public Property DeactivateOnExit() As Boolean
        Get
            Return _DeactivateOnExit
        End Get
        Set(value As Boolean)
            _DeactivateOnExit = value
        End Set
    End Property

    Public Property ActiveOnStartup() As Boolean
        Get
            Return _ActiveOnStartup
        End Get
        Set(value As Boolean)
            _ActiveOnStartup = value
        End Set
    End Property
End Class

''' <summary>
''' Load appends to whatever the list already holds, so calling it twice without clearing lists
''' every route twice.
''' </summary>
Public Class RoutesSettingsList
    Inherits Generic.List(Of RoutesSettingsItem)

    Public Sub Load()
        Try
            If File.Exists("Routes.xml") Then
                Dim document As New XmlDocument
                Dim routeItems As XmlNode
                Dim routeItem As RoutesSettingsItem

                document.LoadXml(File.ReadAllText("Routes.xml"))
                ' Reads only route elements directly under a routes root. Active is always passed
                ' as False, because Load reads no such attribute from the file.
                For Each routeItems In document.SelectNodes("routes/route")
                    ' A route that lacks any of the six attributes, or whose flag conversion
                    ' throws, is skipped on its own while the rest still load.
                    Try
                        routeItem = New RoutesSettingsItem(routeItems.Attributes("domain").InnerText, _
                                                           routeItems.Attributes("gateway").InnerText, _
                                                           routeItems.Attributes("ip").InnerText, _
                                                           routeItems.Attributes("netmask").InnerText, False, _
                                                           BooleanConverter.ToBoolean(routeItems.Attributes("deactivateOnExit").InnerText), _
                                                           BooleanConverter.ToBoolean(routeItems.Attributes("activeOnStartup").InnerText))
                        Me.Add(routeItem)
                        routeItem = Nothing
                    Catch ex As Exception
                    End Try
                Next
            End If
        Catch ex As Exception
        End Try
    End Sub
End Class
