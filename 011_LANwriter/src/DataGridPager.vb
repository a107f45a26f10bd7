' Abstract user control that holds paging state for the DataGrid given through Grid. It keeps the
' values a host sets (CurrentPage, PageSize, TotalRecords) beside working copies
' (_tempCurrentPage, _pageSize, the page's record bounds and the total page count), and the
' working copies are exposed read-only. Setting CurrentPage also sets the working page index, and
' tempPageSize stores a size only once that index is non-zero, so a host must set CurrentPage
' before tempPageSize. PageChanged and FillPageCombo are declared for host pages to handle.
Imports System.ComponentModel
Imports System.Web.UI
Imports System.Web.UI.WebControls

Imports System
Imports System.Web.UI.HtmlControls

''' <summary>
''' The Datagrid Pager Custom Control is used for Paging Purposes. it can be used by specifying the ID of the Datagrid for which paging needs to be implemented.
''' The CurrentPage Property of the Custom control has to be used in code as specifying the current page index for the Datagrid. therefore during the SelectedIndexChanged event of the page this property has to be specified.
''' </summary>
Public MustInherit Class DataGridPager
    Inherits System.Web.UI.UserControl
#Region "Default Values"
    ''' <summary>
    ''' Working page size, read and written only through tempPageSize. It is kept apart from
    ''' outerPageSize, which backs PageSize.
    ''' </summary>
    Private _pageSize As Integer
#End Region

#Region "Member Variables"
    ''' <summary>
    ''' Working page index, set together with _currentPage by the CurrentPage setter. While it is
    ''' zero, tempPageSize ignores assignments.
    ''' </summary>
    Private _tempCurrentPage As Integer
    Private _tempTotalPages As Integer
    ''' <summary>
    ''' First and last record of the current page. Each is returned by two properties: StartRecord
    ''' and CurrentPageStart, EndRecord and CurrentPageEnd.
    ''' </summary>
    Private _tempStartRecord As Integer
    Private _tempEndRecord As Integer
#End Region


#Region "Web Controls"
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
    Protected WithEvents ImagebuttonShowPaging As System.Web.UI.WebControls.ImageButton
    Protected WithEvents ImagebuttonShowAll As System.Web.UI.WebControls.ImageButton
    Protected WithEvents divShowPaging As System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents divShowAll As System.Web.UI.HtmlControls.HtmlGenericControl
#End Region

    'Custom Event Declaration
    Public Event PageChanged(ByVal sender As System.Web.UI.Control)
    ''' <summary>
    ''' Declared alongside PageChanged with the same signature, which passes only the raising
    ''' control.
    ''' </summary>
    Public Event FillPageCombo(ByVal sender As System.Web.UI.Control)


    'Property that has to be set to bind the Datagrid to the Pager Custom Control
    Dim _grid As System.Web.UI.WebControls.DataGrid
    ''' <summary>
    ''' The DataGrid this pager is bound to. The pager only holds the reference.
    ''' </summary>
    Public Property Grid() As System.Web.UI.WebControls.DataGrid
        Get
            Return _grid
        End Get
        Set(Value As System.Web.UI.WebControls.DataGrid)
            _grid = Value
        End Set
    End Property

    ''' <summary>
    ''' Returns the same field as StartRecord, so both always agree.
    ''' </summary>
    Public ReadOnly Property CurrentPageStart() As Integer
        Get
            Return _tempStartRecord
        End Get
    End Property
    Public ReadOnly Property CurrentPageEnd() As Integer
        Get
            Return _tempEndRecord
        End Get
    End Property

    Private _totalRecords As Integer
    ''' <summary>
    ''' Backing field of PageSize. It is independent of _pageSize, so setting PageSize leaves
    ''' tempPageSize unchanged.
    ''' </summary>
    Private outerPageSize As Integer
    Public Property TotalRecords() As Integer
        Get
            Return _totalRecords
        End Get
        Set(Value As Integer)
            _totalRecords = Value
        End Set
    End Property
    Public ReadOnly Property StartRecord() As Integer
        Get
            Return _tempStartRecord
        End Get
    End Property

    Public ReadOnly Property EndRecord() As Integer
        Get
            Return _tempEndRecord
        End Get
    End Property
    Private _currentPage As Integer

    Public Property CurrentPage() As Integer
        Get
            Return _currentPage

        End Get
        Set(Value As Integer)
            _currentPage = Value
            ' Mirroring the value here is what enables tempPageSize. For example, after
            ' CurrentPage = 3 the working index is 3.
            _tempCurrentPage = Value

        End Set
    End Property

    ''' <summary>
    ''' There is no As clause, so the property is typed Object and callers receive a boxed Integer.
    ''' </summary>
    Public ReadOnly Property Totalpages()
        Get
            Return _tempTotalPages
        End Get
    End Property

    Public Property PageSize() As Integer
        Get
            Return outerPageSize
        End Get
        Set(Value As Integer)
            outerPageSize = Value
        End Set
    End Property

    ''' <summary>
    ''' Page size used for the working calculations, separate from PageSize.
    ''' </summary>
    Public Property tempPageSize() As Integer
        Get
            Return _pageSize
        End Get
        Set(Value As Integer)
            ' For example, with CurrentPage still 0, assigning 20 leaves _pageSize as it was.
            ' After CurrentPage = 2, the same assignment stores 20.
            If _tempCurrentPage <> 0 Then
                _pageSize = Value


            End If
        End Set
    End Property


End Class
