' Option Strict On forbids implicit narrowing conversions and late binding throughout this file.
' Two ASP.NET page classes for a left-hand frame hold protected WithEvents fields that the page
' framework binds by ID to server controls declared in their markup. LeftFrame hooks its Init
' event to the designer's InitializeComponent, which is empty. LeftFrameDisabled declares 17 of
' LeftFrame's 35 controls under the same names and has no handlers. Neither class keeps state or
' logic beyond these control references.
Option Strict On
Imports System.Diagnostics
Imports System.Data.SqlClient
Imports Microsoft.Win32
Imports System.Management
Imports System.Web
Imports LANwriterWrapperObject
Imports System.Web.Security
Imports LANwriterBussinessLogic
Imports EnterpriseDT.Net.Ftp
Imports EnterpriseDT.Util.Debug

Namespace LANwriter
''' <summary>
''' This page has no Load or control event handlers here, so its visible behavior comes from its
''' markup and these bound controls.
''' </summary>
Public Class LeftFrame
    Inherits System.Web.UI.Page


#Region "Web Form Designer Generated Code"

    'This call is required by the Web Form Designer.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()

    End Sub

    ''' <summary>
    ''' Handles the page's Init event, which fires before Load, so anything later added to
    ''' InitializeComponent runs before any Load-time code.
    ''' </summary>
    Private Sub Page_Init(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Init
        'CODEGEN: This method call is required by the Web Form Designer
        'Do not modify it using the code editor.
        InitializeComponent()
    End Sub

#End Region


    ''' <summary>
    ''' Each field is assigned at runtime to the markup control whose ID equals the field name.
    ''' Renaming a field without renaming that control ID leaves the field Nothing. WithEvents
    ''' allows methods to attach through Handles clauses, though none are declared for these
    ''' controls.
    ''' </summary>
    Protected WithEvents datalistPanel As System.Web.UI.WebControls.DataList
    Protected WithEvents imagePanel As System.Web.UI.WebControls.ImageButton
    Protected WithEvents trAdminHeader As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents linkbuttonLogOut As System.Web.UI.WebControls.LinkButton
    Protected WithEvents tdAdminImage As System.Web.UI.HtmlControls.HtmlTableCell
    Protected WithEvents tdUserImage As System.Web.UI.HtmlControls.HtmlTableCell
    Protected WithEvents tdAdmin As System.Web.UI.HtmlControls.HtmlTableCell
    Protected WithEvents tdUser As System.Web.UI.HtmlControls.HtmlTableCell
    Protected WithEvents tdLogin As System.Web.UI.HtmlControls.HtmlTableCell
    Protected WithEvents trAdminItem1 As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents linkbuttonBrowse As System.Web.UI.WebControls.LinkButton
    Protected WithEvents Form1 As System.Web.UI.HtmlControls.HtmlForm
    Protected WithEvents imagebuttonLogoutUser As System.Web.UI.WebControls.ImageButton
    Protected WithEvents imagebuttonLogoutAdmin As System.Web.UI.WebControls.ImageButton
    Protected WithEvents tdCD As System.Web.UI.HtmlControls.HtmlTableCell
    Protected WithEvents tdFTP As System.Web.UI.HtmlControls.HtmlTableCell
    Protected WithEvents tdPen As System.Web.UI.HtmlControls.HtmlTableCell
    Protected WithEvents Tr1 As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents trUserDetails As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents trAdminItem3 As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents trAdminItem2 As System.Web.UI.HtmlControls.HtmlTableRow
    ''' <summary>
    ''' The declared type is LinkButton despite the image-style name, so the markup control with
    ''' this ID must be a compatible type.
    ''' </summary>
    Protected WithEvents imagebuttonExploreMediaText1 As System.Web.UI.WebControls.LinkButton
    Protected WithEvents trAdminItem4 As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents hrefExploreMediaText As System.Web.UI.HtmlControls.HtmlAnchor
    Protected WithEvents linkbuttonPanel As System.Web.UI.WebControls.LinkButton
    Protected WithEvents but As System.Web.UI.WebControls.Button
    Protected WithEvents imagebuttonExploreMediaTextPen As System.Web.UI.WebControls.LinkButton
    Protected WithEvents hrefExploreMediaTextPen As System.Web.UI.HtmlControls.HtmlAnchor
    Protected WithEvents imagebuttonExploreMedia1 As System.Web.UI.WebControls.ImageButton
    Protected WithEvents imagebuttonExploreMedia As System.Web.UI.WebControls.ImageButton
    Protected WithEvents imagebuttonExploreMediaText As System.Web.UI.WebControls.LinkButton
    Protected WithEvents hrefExploreMedia As System.Web.UI.HtmlControls.HtmlAnchor
    Protected WithEvents hrefExploreMedia1 As System.Web.UI.HtmlControls.HtmlAnchor
    Protected WithEvents hrefExploreMediaText1 As System.Web.UI.HtmlControls.HtmlAnchor
    Protected WithEvents literalShare As System.Web.UI.WebControls.Literal
End Class

''' <summary>
''' This is a separate page rather than a subclass of LeftFrame, so the two share no fields and no
''' Init wiring even though the control names match.
''' </summary>
Public Class LeftFrameDisabled
    Inherits System.Web.UI.Page
    ''' <summary>
    ''' The same rule applies here: each field name must equal a control ID in this page's own
    ''' markup. This class has no Handles clauses and no InitializeComponent.
    ''' </summary>
    Protected WithEvents datalistPanel As System.Web.UI.WebControls.DataList
    Protected WithEvents linkbuttonPanel As System.Web.UI.WebControls.LinkButton
    Protected WithEvents trAdminItem4 As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents imagePanel As System.Web.UI.WebControls.ImageButton
    Protected WithEvents trAdminHeader As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents tdLogin As System.Web.UI.HtmlControls.HtmlTableCell
    Protected WithEvents tdAdminImage As System.Web.UI.HtmlControls.HtmlTableCell
    Protected WithEvents trAdminItem2 As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents trAdminItem1 As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents trAdminItem3 As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents trUserDetails As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents tdPen As System.Web.UI.HtmlControls.HtmlTableCell
    Protected WithEvents tdUser As System.Web.UI.HtmlControls.HtmlTableCell
    Protected WithEvents tdFTP As System.Web.UI.HtmlControls.HtmlTableCell
    Protected WithEvents tdCD As System.Web.UI.HtmlControls.HtmlTableCell
    Protected WithEvents tdUserImage As System.Web.UI.HtmlControls.HtmlTableCell
    Protected WithEvents tdAdmin As System.Web.UI.HtmlControls.HtmlTableCell


End Class
End Namespace
