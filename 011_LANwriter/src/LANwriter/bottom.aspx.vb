Imports System.Configuration

Namespace LANwriter
Public Class bottom
    Inherits System.Web.UI.Page

    Protected WithEvents tdCell As System.Web.UI.HtmlControls.HtmlTableCell
    Protected WithEvents labelCompanyName As System.Web.UI.WebControls.Label
    Protected WithEvents labelTitle As System.Web.UI.WebControls.Label

    Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Put user code to initialize the page here

        'Write the code for bottom of every page here
        If ConfigurationSettings.AppSettings("ShowCustomerName") = "true" Then

            Me.labelCompanyName.Text = SoftRuleReader.GetCustomerName(Me)
        End If
        Me.labelTitle.Text = SoftRuleReader.GetSoftwareVersionRelease(Me)

    End Sub

End Class

End Namespace
