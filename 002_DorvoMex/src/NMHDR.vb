Imports System.Runtime.InteropServices

''' <summary>
''' User information for some Win API Functions.
''' </summary>
<System.Runtime.InteropServices.StructLayout(LayoutKind.Sequential)> _
Public Structure Nmhdr
    ''' <summary>
    ''' Handle of window that has been sent a message. 
    ''' </summary>
    Public HWndFrom As IntPtr

    ''' <summary>
    ''' Identifier of window that has been sent a message.
    ''' </summary>
    Public IdFrom As UIntPtr

    ''' <summary>
    ''' Code of notification send to window 
    ''' </summary>
    Public Code As Integer

End Structure
