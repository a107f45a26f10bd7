' Declares the Win32 shell call that fills an SHFILEINFO structure with file details, including an
' icon handle, and the flag constants that are Or-ed into its uFlags argument.
Option Explicit On 

Imports System.Runtime.InteropServices
Public Class IconExtractor

    'Shell information structure
    Private Structure SHFILEINFO
        ''' <summary>
        ''' Filled when SHGFI_ICON is in uFlags, and under Win32 rules the caller releases it with
        ''' DestroyIcon.
        ''' </summary>
        Dim hicon As IntPtr    'handle to the icon
        Dim iIcon As Int32    'index of icon
        Dim dwAttributes As Int32 'SFGAO flags
        ''' <summary>
        ''' ByValTStr embeds a fixed character buffer in the structure, so these sizes must match
        ''' the native layout.
        ''' </summary>
        <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=260), VBFixedString(260)> _
         Dim szDisplayName As String 'display name
        <MarshalAs(UnmanagedType.ByValTStr, _
                   SizeConst:=80), VBFixedString(80)> _
         Dim szTypeName As String  'type name
    End Structure

    'Win32 API Declarations
    Private Declare Function SHGetFileInfo Lib "shell32" _
                             Alias "SHGetFileInfoA" _
                             (ByVal pszPath As String, _
                              ByVal dwFileAttributes As Int32, _
                              ByRef psfi As SHFILEINFO, _
                              ByVal cbFileInfo As Int32, _
                              ByVal uFlags As Int32) As Int32

    'SHGetFileInfo flags
    Private Const SHGFI_ICON As Int32 = &H100
    ''' <summary>
    ''' Or-ed with SHGFI_ICON: &amp;H100 Or &amp;H1 gives &amp;H101, which asks for a small icon.
    ''' </summary>
    Private Const SHGFI_SMALLICON As Int32 = &H1
    ''' <summary>
    ''' This is zero, so Or-ing it changes nothing, and large is the default size.
    ''' </summary>
    Private Const SHGFI_LARGEICON As Int32 = &H0

End Class
