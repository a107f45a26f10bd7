''' <summary>
''' Page with an empty Load handler, so only its markup renders.
''' </summary>
Public Class ccdframe
    Inherits System.Web.UI.Page

    Private designerPlaceholderDeclaration As System.Object

    Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub

End Class
