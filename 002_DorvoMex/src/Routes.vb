Imports System
Imports System.Xml
Imports System.IO
Imports System.Management
Imports System.Net

Public Class RoutesSettings
    Public Function Delete(domain As String, ip As String, gateway As String) As Boolean
        Try
            If File.Exists("Routes.xml") Then
                Dim documnt As New XmlDocument
                Dim xmlRoutes As XmlNodeList
                Dim routes As XmlNode
                Dim routeAttributesTemp As XmlNode
                Dim xPath As String

                documnt.LoadXml(File.ReadAllText("Routes.xml"))
                routes = documnt.SelectSingleNode("routes")
                xPath = String.Format("descendant::route[@domain='{0}' and @ip='{1}' and @gateway='{2}']",
                                      domain.ToString, ip.ToString, gateway.ToString)
                xmlRoutes = documnt.SelectNodes(xPath)
                For Each routeAttributesTemp In xmlRoutes
                    routes.RemoveChild(routeAttributesTemp)

                Next
                documnt.Save("Routes.xml")
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function Edit(domain As String, ip As String, gateway As String, netmask As String,
                         activeOnStartup As Boolean, deactivateOnExit As Boolean) As Boolean
        Try
            If File.Exists("Routes.xml") Then
                Dim documnt As New XmlDocument
                Dim xmlRoutes As XmlNodeList
                Dim routes As XmlNode
                Dim routeAttributesTemp As XmlNode
                Dim xPath As String

                documnt.LoadXml(File.ReadAllText("Routes.xml"))
                routes = documnt.SelectSingleNode("routes")
                xPath = String.Format("descendant::route[@domain='{0}' and @ip='{1}' and @gateway='{2}']",
                                      domain.ToString, ip.ToString, gateway.ToString)
                xmlRoutes = documnt.SelectNodes(xPath)
                For Each routeAttributesTemp In xmlRoutes
                    routeAttributesTemp.Attributes("domain").Value = domain
                    routeAttributesTemp.Attributes("ip").Value = ip
                    routeAttributesTemp.Attributes("gateway").Value = gateway
                    routeAttributesTemp.Attributes("netmask").Value = netmask
                    routeAttributesTemp.Attributes("activeOnStartup").Value = activeOnStartup
                    routeAttributesTemp.Attributes("deactivateOnExit").Value = deactivateOnExit

                Next
                documnt.Save("Routes.xml")
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function Add(domain As String, ip As String, gateway As String, netmask As String,
                         activeOnStartup As Boolean, deactivateOnExit As Boolean) As Boolean
        Try
            If File.Exists("Routes.xml") Then
                Dim documnt As New XmlDocument
                Dim routes As XmlNode
                Dim newElement As XmlNode
                Dim domainAttribute, ipAttribute, gatewayAttribute, netmaskAttribute, exitAttribute, startupAttribute As XmlAttribute

                documnt.LoadXml(File.ReadAllText("Routes.xml"))
                routes = documnt.SelectSingleNode("routes")
                newElement = documnt.CreateNode(XmlNodeType.Element, "route", Nothing)
                domainAttribute = documnt.CreateAttribute("domain")
                domainAttribute.Value = domain.ToString
                ipAttribute = documnt.CreateAttribute("ip")
                ipAttribute.Value = ip.ToString
                gatewayAttribute = documnt.CreateAttribute("gateway")
                gatewayAttribute.Value = gateway.ToString
                netmaskAttribute = documnt.CreateAttribute("netmask")
                netmaskAttribute.Value = netmask.ToString
                startupAttribute = documnt.CreateAttribute("activeOnStartup")
                startupAttribute.Value = activeOnStartup.ToString
                exitAttribute = documnt.CreateAttribute("deactivateOnExit")
                exitAttribute.Value = deactivateOnExit.ToString
                newElement.Attributes.Append(domainAttribute)
                newElement.Attributes.Append(ipAttribute)
                newElement.Attributes.Append(gatewayAttribute)
                newElement.Attributes.Append(netmaskAttribute)
                newElement.Attributes.Append(startupAttribute)
                newElement.Attributes.Append(exitAttribute)
                routes.AppendChild(newElement)

                documnt.Save("Routes.xml")
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function Activate(ip As String, netmask As String, gateway As String) As Boolean
        Dim action As String
        Dim output As String
        Dim parsedAddress As IPAddress = Nothing
        If Not IPAddress.TryParse(ip, parsedAddress) OrElse Not IPAddress.TryParse(gateway, parsedAddress) Then
            Return False
        End If
        action = String.Format("add {0} mask {1} {2}",
                               ip.ToString, netmask.ToString, gateway.ToString)

        Dim pruning As New Process
        pruning.StartInfo.Verb = "runas"
        pruning.StartInfo.CreateNoWindow = True
        pruning.StartInfo.Arguments = action
        pruning.StartInfo.FileName = "route.exe"
        pruning.StartInfo.RedirectStandardOutput = True
        pruning.StartInfo.UseShellExecute = False
        pruning.StartInfo.WindowStyle = ProcessWindowStyle.Hidden
        pruning.Start()

        pruning.WaitForExit()
        output = pruning.StandardOutput.ReadToEnd
        pruning.Close()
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

        Dim pruning As New Process
        pruning.StartInfo.Verb = "runas"
        pruning.StartInfo.CreateNoWindow = True
        pruning.StartInfo.Arguments = action
        pruning.StartInfo.FileName = "route.exe"
        pruning.StartInfo.RedirectStandardOutput = True
        pruning.StartInfo.UseShellExecute = False
        pruning.StartInfo.WindowStyle = ProcessWindowStyle.Hidden
        pruning.Start()

        pruning.WaitForExit()
        output = pruning.StandardOutput.ReadToEnd
        pruning.Close()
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

Public Class RoutesSettingsItem
    Inherits ListViewItem
    Private _GatewayAddress As String
    Private _IpAddress As String
    Private _NetmaskAddress As String
    Private _DomainName As String
    Private _Active As Boolean
    Private _DeactivateOnExit As Boolean
    Private _ActiveOnStartup As Boolean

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

Public Class RoutesSettingsList
    Inherits Generic.List(Of RoutesSettingsItem)

    Public Sub Load()
        Try
            If File.Exists("Routes.xml") Then
                Dim documnt As New XmlDocument
                Dim routeItems As XmlNode
                Dim routeItem As RoutesSettingsItem

                documnt.LoadXml(File.ReadAllText("Routes.xml"))
                For Each routeItems In documnt.SelectNodes("routes/route")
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
