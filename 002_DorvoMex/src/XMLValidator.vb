Imports System.IO
Imports System.Xml
Imports System.Xml.Schema

''' <summary>
''' Validates an XML file against an XSD schema
''' </summary>
Public Class XMLValidator
    ''' <summary>
    ''' Validates the selected file against the selected schema
    ''' </summary>
    ''' <param name="path">Path to the file</param>
    ''' <returns>true if schema is valid; false if schema is not valid</returns>
    Public Shared Function Validate(ByVal path As String, ByVal schemaName As String) As Boolean
        Try
            If (IO.File.Exists(path)) Then
                Dim ns As String = SchemaNamespaceFactory.SchemaNamespace(schemaName)
                Dim s As Stream = SchemaStreamFactory.SchemaStream(schemaName)

                If Not (s Is Nothing) Then
                    Dim schemaReader As XmlReader = XmlReader.Create(s)

                    Dim settings As New XmlReaderSettings
                    settings.Schemas.Add(ns, schemaReader)
                    settings.ValidationType = ValidationType.Schema
                    ' With no handler on settings, this reader throws on the first schema error
                    ' while Load reads the file.
                    Dim doc As New XmlDocument
                    Using reader As XmlReader = XmlReader.Create(path, settings)
                        doc.Load(reader)
                    End Using

                    Dim veh As New ValidationEventHandler(AddressOf ValidationEventHandler)

                    ' start the validation process
                    doc.Validate(veh)
                    ' Reached only if both Load and Validate raised nothing.
                    Return True
                Else
                    Return False
                End If
            Else
                Return False
            End If
        Catch ex As Exception
            ' Unreadable or malformed files and any validation failure end here as False instead
            ' of propagating.
            Return False
        End Try
    End Function

    Private Shared Sub ValidationEventHandler(ByVal sender As Object, ByVal e As System.Xml.Schema.ValidationEventArgs)
        ' Throwing stops validation at the first event, error or warning, and the Catch then
        ' returns False.
        Throw New XmlSchemaValidationException("The schema is not valid")
    End Sub
End Class
