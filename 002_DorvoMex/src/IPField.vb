''' <summary>
''' An IPv4 address has four fields
''' </summary>
Public Enum IPField
    ''' <summary>
    ''' Zero-based: the four octets take values 0 through 3, in order.
    ''' </summary>
    OctetOne = 0
    OctetTwo = 1
    OctetThree = 2
    OctetFour = 3
End Enum
