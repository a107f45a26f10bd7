' Empty class that imports the principal, WMI and interop marshalling namespaces.
Imports System.Security.Principal
Imports System.Management
Imports System.Runtime.InteropServices.Marshal
Public Class VWAuthenticate
End Class
