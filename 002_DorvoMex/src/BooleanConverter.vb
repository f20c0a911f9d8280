''' <summary>
''' Converts loose text to a Boolean and a Boolean back to Yes/No text by substring search rather
''' than exact parsing; input that matches nothing gives False, and so does any exception, such as a
''' Nothing argument reaching Trim.
''' </summary>
Public Class BooleanConverter
    Shared Function ToBoolean(ByVal input As String) As Boolean
        Try
            input = input.Trim.ToLower
            ' The match is on a substring after lowering, so "TRUE " and "untrue" both give True,
            ' and "true/false" gives True because true is tested first.
            If input.Contains("true") Then
                Return True
            ElseIf input.Contains("false") Then
                Return False
            Else
                Return False
            End If
        Catch ex As Exception
            Return False
        End Try
    End Function

    Shared Function FromYesNo(ByVal input As String) As Boolean
        Try
            input = input.Trim.ToLower
            If input.Contains("yes") Then
                Return True
            ElseIf input.Contains("no") Then
                Return False
            Else
                Return False
            End If
        Catch ex As Exception
            Return False
        End Try
    End Function
    Shared Function FromBooleanToYesNo(ByVal input As Boolean) As String
        Try
            If input = True Then
                If input = True Then
                    Return "Yes"
                ElseIf input = False Then
                    Return "No"
                Else
                    Return "No"
                End If
            Else
                Return "No"
            End If

        Catch ex As Exception
            Return "No"
        End Try
    End Function

End Class
