Imports System.IO
Imports System.Reflection
Public Class RoutesSchema

    Public Shared Function Schema() As String
        Try

            Dim _assembly As Assembly = Reflection.Assembly.GetExecutingAssembly

            ' If the resource name is not found, GetManifestResourceStream returns Nothing, the
            ' StreamReader constructor throws, and the catch turns that into Nothing.
            Using _textstream As StreamReader = New StreamReader(_assembly.GetManifestResourceStream("DorvoMex.RoutesSchema.xsd"))

                Return _textstream.ReadToEnd
            End Using
        Catch ex As Exception
            Return Nothing
        End Try

    End Function

    Public Shared Function SchemaStream() As IO.Stream
        Try

            Dim _assembly As Assembly = Reflection.Assembly.GetExecutingAssembly
            ' Returns the open resource stream itself, which the caller must dispose; a missing
            ' resource gives Nothing.
            Return _assembly.GetManifestResourceStream("DorvoMex.RoutesSchema.xsd")
        Catch ex As Exception
            Return Nothing
        End Try

    End Function

End Class
