Imports System.Runtime.InteropServices

''' <summary>
''' Information for loading the common controls of the Win API
''' </summary>
<StructLayout(LayoutKind.Sequential)> _
Public Structure InitCommonControlsEX
    ''' <summary>
    ''' Size must hold the structure's byte size, here 8 for two Integers.
    ''' </summary>
    Public Size As Integer
    Public Icc As Integer

End Structure
