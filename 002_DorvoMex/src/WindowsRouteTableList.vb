Imports System.Management

Public Class WindowsRouteTableList
    Inherits List(Of WindowsRouteTableItem)

    ''' <summary>
    ''' Matches when trimmed Caption equals trimmed ipAddress and trimmed Destination equals trimmed
    ''' gateway; a Nothing on either side throws on Trim.
    ''' </summary>
    Private Function ExistsPredicate(ByVal searchItem As WindowsRouteTableItem, ByVal ipAddress As String, ByVal gateway As String) As Boolean
        If searchItem.Caption.Trim = ipAddress.Trim AndAlso searchItem.Destination.Trim = gateway.Trim Then
            Return True
        End If
        Return False
    End Function
    ''' <summary>
    ''' Appends to whatever the list already holds, so a second call without Clear adds every row
    ''' again.
    ''' </summary>
    Public Sub LoadAll()
        Try
            Dim searcher As New ManagementObjectSearcher("root\CIMV2", _
            "SELECT * FROM Win32_IP4RouteTable")
            For Each routeEntry As ManagementObject In searcher.Get
                Dim data As New WindowsRouteTableItem
                data.Caption = routeEntry.Item("Caption").ToString
                data.Description = routeEntry.Item("Description").ToString
                data.Destination = routeEntry.Item("Destination").ToString
                data.Information = routeEntry.Item("Information").ToString
                data.Gateway = routeEntry.Item("NextHop").ToString
                data.InterfaceIndex = routeEntry.Item("InterfaceIndex").ToString
                data.Mask = routeEntry.Item("Mask").ToString
                data.Metric1 = routeEntry.Item("Metric1").ToString
                If data.Caption <> "255.255.255.255" AndAlso data.Caption <> "0.0.0.0" Then
                    Me.Add(data)
                End If

                data = Nothing
            Next
        Catch WMIEx As ManagementException
            ' Throw without an argument rethrows the WMI error with its original stack. Other
            ' exceptions also pass through uncaught, such as ToString on a property that is
            ' Nothing.
            Throw
        End Try
    End Sub
End Class
