' Wraps kernel32 QueryDosDevice for private use inside this module.
Imports System.Runtime.InteropServices
Imports LANwriterWrapper
Imports System.Security.Permissions
Imports System.Management

Namespace VolumeTools
Module DeviceQuery

    ''' <summary>
    ''' Returns the count of characters stored in target, or zero on failure, with the error left
    ''' for Marshal.GetLastWin32Error.
    ''' </summary>
    <DllImport("kernel32", EntryPoint:="QueryDosDevice", CharSet:=CharSet.Auto, SetLastError:=True)> _
    Private Function QueryDosDevice( _
     <MarshalAs(UnmanagedType.LPTStr)> ByVal device As String, _
     <MarshalAs(UnmanagedType.LPTStr)> ByVal target As String, _
     ByVal bufferSize As Integer) As Integer
    End Function

End Module
End Namespace
