''' <summary>
''' Page class whose only member is one Object placeholder field.
''' </summary>
Public Class CopyFilesToLocalServer
    Inherits System.Web.UI.Page

    Private designerPlaceholderDeclaration As System.Object

End Class
