''' <summary>
''' Maps each of three exact schema names to a fixed XML namespace string; any other name, including
''' Nothing, falls to Case Else and gets String.Empty.
''' </summary>
Public Class SchemaNamespaceFactory
    Public Shared Function SchemaNamespace(ByVal schemaName As String) As String
        Select Case schemaName
            Case "RoutesSchema"
                Return "http://www.elnevo.me/Routes"
            Case "QuickListSchema"
                Return "http://www.elnevo.me/QuickList"
            Case "AdaptersSchema"
                Return "http://www.elnevo.me/Adapters"
            Case Else
                Return String.Empty
        End Select

    End Function

End Class
