''' <summary>
''' Generates streams for different schema used by this application
''' </summary>
Public Class SchemaStreamFactory
    ''' <summary>
    ''' Returns a reference to the underlaying stream that represents the embedded schema XSD data.
    ''' </summary>
    ''' <param name="schemaName">Name of the schema stream to return</param>
    ''' <returns>Reference to the underlaying stream that represents
    ''' the embedded schema XSD data or nothing if schemaName is invalid
    ''' </returns>
    Public Shared Function SchemaStream(ByVal schemaName As String) As System.IO.Stream
        Select Case schemaName
            Case "RoutesSchema"
                ' Only this name yields a stream. Validate returns False for any name that gets
                ' Nothing.
                Return RoutesSchema.SchemaStream
            ' These names are recognised but have no schema stream, so files checked against them
            ' always fail.
            Case "QuickListSchema"
                Return Nothing
            Case "AdaptersSchema"
                Return Nothing
            Case Else
                Return Nothing
        End Select
    End Function
End Class
