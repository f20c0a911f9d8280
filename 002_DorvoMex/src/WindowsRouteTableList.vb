Imports System.Management

Public Class WindowsRouteTableList
    Inherits List(Of WindowsRouteTableItem)

    Private Function ExistsPredicate(ByVal searchItem As WindowsRouteTableItem, ByVal ipAddress As String, ByVal gateway As String) As Boolean
        If searchItem.Caption.Trim = ipAddress.Trim AndAlso searchItem.Destination.Trim = gateway.Trim Then
            Return True
        End If
        Return False
    End Function
    Public Sub LoadAll()
        Try
            Dim searcher As New ManagementObjectSearcher("root\CIMV2", _
            "SELECT * FROM Win32_IP4RouteTable")
            For Each machine As ManagementObject In searcher.Get
                Dim data As New WindowsRouteTableItem
                data.Caption = machine.Item("Caption").ToString
                data.Description = machine.Item("Description").ToString
                data.Destination = machine.Item("Destination").ToString
                data.Information = machine.Item("Information").ToString
                data.Gateway = machine.Item("NextHop").ToString
                data.InterfaceIndex = machine.Item("InterfaceIndex").ToString
                data.Mask = machine.Item("Mask").ToString
                data.Metric1 = machine.Item("Metric1").ToString
                If data.Caption <> "255.255.255.255" AndAlso data.Caption <> "0.0.0.0" Then
                    Me.Add(data)
                End If

                data = Nothing
            Next
        Catch WMIEx As ManagementException
            Throw
        End Try
    End Sub
End Class
