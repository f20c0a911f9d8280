''' <summary>
''' Event data carrying two integers, a field and a value, which the constructor sets once and which
''' are exposed only through read-only properties, so handlers cannot change them.
''' </summary>
Public Class FieldChangedEventArgs
    Inherits EventArgs

    Private _field As Integer

    Public ReadOnly Property Field() As Integer
        Get
            Return _field
        End Get
    End Property
    
    Private _value As Integer


    Public ReadOnly Property Value() As Integer
        Get
            Return _value
        End Get
    End Property

    Public Sub New(field As Integer, value As Integer)
        _field = field
        _value = value
    End Sub

End Class
