' Holds search criteria for a host page and runs the page's grid-filling handlers. String and
' Boolean properties store values as given, while SearchFrom and SearchTo split a date string into
' integer month, day and year fields and join them back on read. The page registers handlers by
' grid id through AddEvent. During this control's Load, each handler is called with the matching
' grid as sender, so a handler must be registered before that Load to run in the same request.
Imports System.Data.SqlClient
Public MustInherit Class SearchControl
	Inherits System.Web.UI.UserControl

#Region "Variable Definition"
	Private _strSearchDate As String
	Private _strSearchValue As String
	Private _strSearchMode As String
	Private _strSearchColumn As String
	Private _strSearchRange As String
    Private _arrlistvalue As ArrayList
    Public alstControlValue As ArrayList
	Private _strBaseFolder As String
	Private _strRootFolder As String
	Private _strDatabase As String
	Private is_search_executed As Boolean
	Private sqlSearchString As String
	''' <summary>
	''' Date bounds are kept as separate parts, so a bound that was never set reads back as 0/0/0.
	''' </summary>
	Private intFromDateYear As Integer
	Private intToDateYear As Integer
	Private intFromDateMonth As Integer
	Private intToDateMonth As Integer
	Private intFromDateDay As Integer
	Private intToDateDay As Integer
    Private _blnCheckBoxVisibility As Boolean
	Private _strSearchType As String

#End Region

#Region "Public Property"
    Public Event CancelSearch(ByVal sender As Object)
    Public Event SearchProcessed(ByVal sender As Object, ByVal sqlSearchString As String)
    Public Event MyControl(ByVal sender As Object, ByVal iId As String, ByVal sqlSearchString As String)

    Public Property SearchDate() As String
        Get
            Return _strSearchDate
        End Get
        Set(ByVal Value As String)
            _strSearchDate = Value
        End Set
    End Property
    Public Property SearchValue() As String
        Get
            Return _strSearchValue
        End Get
        Set(ByVal Value As String)
            _strSearchValue = Value
        End Set
    End Property
    Public Property SearchMode() As String
        Get
            Return _strSearchMode
        End Get
        Set(ByVal Value As String)
            _strSearchMode = Value
        End Set
    End Property
    Public Property SearchColumn() As String
        Get
            Return _strSearchColumn
        End Get
        Set(ByVal Value As String)
            _strSearchColumn = Value
        End Set
    End Property
    Public Property SearchRange() As String
        Get
            Return _strSearchRange
        End Get
        Set(ByVal Value As String)
            _strSearchRange = Value
        End Set
    End Property
    Public Property CheckBoxVisibility() As Boolean
        Get
            Return _blnCheckBoxVisibility
        End Get
        Set(ByVal Value As Boolean)
            _blnCheckBoxVisibility = Value
        End Set
    End Property
    Public Property SearchType() As String
        Get
            Return _strSearchType
        End Get
        Set(ByVal Value As String)
            _strSearchType = Value
        End Set
    End Property
    Public Property SearchFrom() As String
        Get
            ' Joins the parts without zero padding, so month 3 and day 7 read back as "3/7/"
            ' followed by the year.
            Return intFromDateMonth & "/" & intFromDateDay & "/" & intFromDateYear
        End Get
        Set(ByVal Value As String)
            Dim SearchDate As Date
            ' CType parses with the current culture and drops the time of day; a string it can't
            ' convert throws InvalidCastException before any field changes.
            SearchDate = CType(Value, DateTime)
            intFromDateMonth = SearchDate.Month
            intFromDateDay = SearchDate.Day
            intFromDateYear = SearchDate.Year
        End Set
    End Property
    Public Property SearchTo() As String
        Get
            Return intToDateMonth & "/" & intToDateDay & "/" & intToDateYear
        End Get
        Set(ByVal Value As String)
            Dim SearchDate As Date
            ' Same parsing as SearchFrom, written to the separate to-date fields.
            SearchDate = CType(Value, DateTime)
            intToDateMonth = SearchDate.Month
            intToDateDay = SearchDate.Day
            intToDateYear = SearchDate.Year
        End Set
    End Property
#End Region

    ''' <summary>
    ''' The handlers that fill a grid of the page with the search's result, by grid id.
    ''' </summary>
    Private _gridEvents As New Collections.Generic.Dictionary(Of String, EventHandler)

    Public Sub AddEvent(ByVal gridName As String, ByVal handler As EventHandler)
        ' Indexer assignment replaces a handler already stored under the same id instead of
        ' failing, so only the last one per id runs; a Nothing id throws.
        _gridEvents(gridName) = handler
    End Sub

    ''' <summary>
    ''' Runs after the page's Load, where the page adds its handlers: each one fills its grid.
    ''' </summary>
    Private Sub SearchControl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Dictionary enumeration order is not defined, so handlers cannot count on running in the
        ' order they were added.
        For Each gridEvent As Collections.Generic.KeyValuePair(Of String, EventHandler) In _gridEvents
            ' FindControl searches only the naming container that holds this control; an id it
            ' doesn't find passes Nothing as sender to the handler.
            gridEvent.Value.Invoke(NamingContainer.FindControl(gridEvent.Key), EventArgs.Empty)
        Next
    End Sub

End Class
