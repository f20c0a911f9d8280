Imports System.IO
Imports System.Text
Public Class XMLFileCreator
    ''' <summary>
    ''' Writes an empty routes root, with the xsi prefix bound to the routes namespace, to
    ''' Routes.xml in the current directory, but only when that file is absent. An existing file or
    ''' any I/O error returns False, and nothing is overwritten.
    ''' </summary>
    Public Shared Function CreateRoutesXmlFile() As Boolean
        Try
            Dim fileContents As New StringBuilder
            fileContents.AppendLine("<?xml version=""1.0""?>")
            fileContents.AppendLine("<routes xmlns:xsi=""http://www.elnevo.me/Routes"">")
            fileContents.AppendLine("</routes>")
            If File.Exists("Routes.xml") = False Then
                Dim fileHandle As StreamWriter = File.CreateText("Routes.xml")
                fileHandle.Write(fileContents.ToString)
                fileHandle.Flush()
                fileHandle.Dispose()
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            Return False
        End Try
    End Function

End Class
