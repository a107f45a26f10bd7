Option Strict On
Option Explicit On


Partial Public MustInherit Class DataGridPagerN
    Inherits System.Web.UI.UserControl

    Protected WithEvents divShowPaging As System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents ImagebuttonShowAll As System.Web.UI.WebControls.ImageButton
    Protected WithEvents ImagebuttonShowPaging As System.Web.UI.WebControls.ImageButton
    Protected WithEvents lblPageCount As System.Web.UI.WebControls.Label
    Protected WithEvents ImageButtonMoveFirst As System.Web.UI.WebControls.ImageButton
    Protected WithEvents ImageButtonMoveNext As System.Web.UI.WebControls.ImageButton
    Protected WithEvents ImageButtonMoveLast As System.Web.UI.WebControls.ImageButton
    Protected WithEvents LabelStatus As System.Web.UI.WebControls.Label
    Protected WithEvents dropdownlistPageSize As System.Web.UI.WebControls.DropDownList
    Protected WithEvents DropDownListGo As System.Web.UI.WebControls.DropDownList
    Protected WithEvents LabelPageSize As System.Web.UI.WebControls.Label
    Protected WithEvents ImageButtonMovePrev As System.Web.UI.WebControls.ImageButton
    Protected WithEvents tablePagination As System.Web.UI.HtmlControls.HtmlTable
    Protected WithEvents divMoveFirstShow As System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents divMoveFirstHide As System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents divMovePrevHide As System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents divMoveNextHide As System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents divmovelasthide As System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents divMovePrevShow As System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents divMoveNextShow As System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents divMoveLastShow As System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents divShowAll As System.Web.UI.HtmlControls.HtmlGenericControl

    Private intCurrentPageStart As Integer
    Private intCurrentPageEnd As Integer
    Private intTotalRecords As Integer
    Private intStartRecord As Integer
    Private intEndRecord As Integer
    Private intCurrentPage As Integer
    Private intPageSize As Integer
    Private intTempPageSize As Integer
    Private intAllowPaging As Integer

    Public Event PageChanged As DataGridPager.PageChangedEventHandler
    Public Event FillPageCombo As DataGridPager.FillPageComboEventHandler
End Class
