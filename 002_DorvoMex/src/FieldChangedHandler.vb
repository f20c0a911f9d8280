''' <summary>
''' Handler for the change of a field of an IPv4 address
''' </summary>
Public Delegate Sub FieldChangedHandler(ByVal sender As Object, ByVal e As FieldChangedEventArgs)
