' Stand-in for the FTP client library EnterpriseDT.Net.Ftp (not served): the connection type that 011's
' pages declare. No member of it is called.
Namespace EnterpriseDT.Net.Ftp
    Public Class FTPConnection
        Inherits System.ComponentModel.Component
    End Class
End Namespace
