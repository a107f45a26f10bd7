Namespace LANwriter
Public Class Abandon
    Inherits System.Web.UI.Page

    Protected WithEvents literalJavaScript As System.Web.UI.WebControls.Literal

    Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Put user code to initialize the page here

        Dim strOperation As String
        Dim arrUsers As ArrayList
        Dim structUserInfo As SetupUser

        ' The Action query value picks which session list loses an entry, and any value not
        ' matched below leaves the session unchanged.
        strOperation = Request.QueryString("Action")

        If strOperation = Constants.ABANDON_FROM_NEW Then
            arrUsers = CType(Session("NewUsersInfo"), ArrayList)

            ' HiddenIndex must lie inside the list, or Item and RemoveAt throw; with three new
            ' users and HiddenIndex 2, the last entry is removed.
            structUserInfo = CType(arrUsers.Item(CInt(Session("HiddenIndex"))), SetupUser)

            arrUsers.RemoveAt(CInt(Session("HiddenIndex")))
            ' The list is stored back under the same session key, so later pages see it without
            ' the abandoned user.
            Session("NewUsersInfo") = arrUsers
        ElseIf strOperation = "PENDING" Then
            arrUsers = CType(Session("PendingUsersInfo"), ArrayList)

            structUserInfo = CType(arrUsers.Item(CInt(Session("HiddenIndex"))), SetupUser)

            arrUsers.RemoveAt(CInt(Session("HiddenIndex")))
            Session("PendingUsersInfo") = arrUsers

        ElseIf strOperation = Constants.ABANDON_SAVE_SCRIPTS Then
            ' This branch changes no session list; it only sends a script that closes the browser
            ' window.
            Response.Write("<script language = 'JavaScript'>self.close();</script>")
        End If

    End Sub

End Class

End Namespace
