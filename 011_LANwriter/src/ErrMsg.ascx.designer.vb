Option Strict On
Option Explicit On


Public MustInherit Class ErrMsg
    Inherits System.Web.UI.UserControl

    Protected WithEvents Panel1 As System.Web.UI.WebControls.Panel
    Protected WithEvents imageAlert As System.Web.UI.WebControls.Image
    Protected WithEvents labelError As System.Web.UI.WebControls.Label
    Protected WithEvents trControls As System.Web.UI.HtmlControls.HtmlTableRow

    Public Shared strHeigthForControl As System.Web.UI.WebControls.Unit
    Private intErrorCount As Integer
    Private blnShowAlert As Boolean
    Private workerThread As System.Threading.Thread
End Class
