Imports Microsoft.VisualBasic
Imports System

''' <summary>
''' Holds one server entry's name, address, port and type. ToString returns only the name, so a list
''' control displaying these items shows the name.
''' </summary>
Public Class ServerListItem

    Private _ServerName As String
    Private _ServerType As String
    Private _ServerPort As Integer
    Private _ServerAddress As String

    ''' <summary>
    ''' Arguments are stored without checks, so an empty name shows as a blank entry and any port
    ''' value, including zero or a negative number, is kept.
    ''' </summary>
    Public Sub New(Name As String, Address As String, Port As Integer, Type As String)
        _ServerName = Name
        _ServerPort = Port
        _ServerType = Type
        _ServerAddress = Address
    End Sub

    Public Property Type() As String
        Get
            Return _ServerType
        End Get
        Set(value As String)
            _ServerType = value
        End Set
    End Property

    Public Property Port() As Integer
        Get
            Return _ServerPort
        End Get
        Set(value As Integer)
            _ServerPort = value
        End Set
    End Property

    Public Property Address() As String
        Get
            Return _ServerAddress
        End Get
        Set(value As String)
            _ServerAddress = value
        End Set
    End Property

    Public Property Name() As String
        Get
            Return _ServerName
        End Get
        Set(value As String)
            _ServerName = value
        End Set
    End Property

    Public Overrides Function ToString() As String
        Return _ServerName
    End Function
End Class
