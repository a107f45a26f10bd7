''' <summary>
''' Web page class holding one untyped result object per page instance.
''' </summary>
Public Class LWS_DatabaseRecovery
    Inherits System.Web.UI.Page

    Private objResult As Object

End Class
