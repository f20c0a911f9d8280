Public Class Networking
    ''' <summary>
    ''' Counts the installed adapters as the adapter installer lists them (description holds
    ''' "ElneVo").
    ''' </summary>
    Public Function CountTelmeRios() As Integer
        Return New TelmeRio.NetworkAdapterList().AdapterList.Count
    End Function
End Class
