Option Explicit On 
Option Strict On

Partial Public Class CopyFilesToLocalServer
End Class
