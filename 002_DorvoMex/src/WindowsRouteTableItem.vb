Imports System.Management
''' <summary>
''' One row of the IPv4 route table as filled by WindowsRouteTableList.LoadAll, with each WMI value
''' kept as its ToString text.
''' </summary>
Public Class WindowsRouteTableItem
    Private _Caption As String
    Private _Description As String
    Private _Destination As String
    Private _Information As String
    ''' <summary>
    ''' Numeric WMI values such as the interface index and metric are stored as text, so comparing
    ''' them directly is ordinal: "10" sorts before "9".
    ''' </summary>
    Private _InterfaceIndex As String
    Private _Mask As String
    Private _Metric1 As String
    ''' <summary>
    ''' These are plain pass-through properties with no validation; a property that was never set
    ''' reads as Nothing.
    ''' </summary>
    Public Property Caption() As String
        Get
            Return _Caption
        End Get
        Set(ByVal value As String)
            _Caption = value
        End Set
    End Property
    Public Property Description() As String
        Get
            Return _Description
        End Get
        Set(ByVal value As String)
            _Description = value
        End Set
    End Property
    ''' <summary>
    ''' ExistsPredicate in the list compares this value with its gateway argument and compares
    ''' Caption with its ipAddress argument.
    ''' </summary>
    Public Property Destination() As String
        Get
            Return _Destination
        End Get
        Set(ByVal value As String)
            _Destination = value
        End Set
    End Property
    Public Property Information() As String
        Get
            Return _Information
        End Get
        Set(ByVal value As String)
            _Information = value
        End Set
    End Property
    Public Property InterfaceIndex() As String
        Get
            Return _InterfaceIndex
        End Get
        Set(ByVal value As String)
            _InterfaceIndex = value
        End Set
    End Property
    Public Property Mask() As String
        Get
            Return _Mask
        End Get
        Set(ByVal value As String)
            _Mask = value
        End Set
    End Property
    Public Property Metric1() As String
        Get
            Return _Metric1
        End Get
        Set(ByVal value As String)
            _Metric1 = value
        End Set
    End Property
    Private _Gateway As String
    ''' <summary>
    ''' LoadAll fills this from the NextHop property; there is no WMI property named Gateway behind
    ''' it.
    ''' </summary>
    Public Property Gateway() As String
        Get
            Return _Gateway
        End Get
        Set(ByVal value As String)
            _Gateway = value
        End Set
    End Property
End Class
