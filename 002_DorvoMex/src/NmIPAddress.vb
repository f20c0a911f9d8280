Imports System.Runtime.InteropServices

''' <summary>
''' Structure with information for an IPv4AddressField when an event occurs.
''' </summary>
<StructLayout(LayoutKind.Sequential)> _
Public Structure NmIPAddress

    ''' <summary>
    ''' Structure with information for the event
    ''' </summary>
    Public Hdr As Nmhdr

    ''' <summary>
    ''' Control of the IPv4AddressField where the event has been trigger
    ''' </summary>
    Public Field As Integer

    ''' <summary>
    ''' Current value of the address.
    ''' </summary>
    Public Value As Integer

End Structure
