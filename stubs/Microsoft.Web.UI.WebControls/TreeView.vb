' Stand-in for the IE WebControls tree (Microsoft.Web.UI.WebControls, not served): the two types that
' 011's pages declare. No member of them is called.
Namespace Microsoft.Web.UI.WebControls
    Public Class TreeView
        Inherits System.Web.UI.WebControls.WebControl
    End Class

    Public Class TreeNode
    End Class
End Namespace
