' Code-behind for MainFrame that exposes a Guid and a frame source string as public fields.
Namespace LANwriter
Public Class MainFrame
    Inherits System.Web.UI.Page
    Public browserg As Guid
    Public framesource As String

End Class
End Namespace
