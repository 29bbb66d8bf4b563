' Stand-in for the commercial Telerik.Web.UI library, which no package registry serves: only the
' members that the audit page calls. Paging, sorting, column filters and the Excel export are real,
' handed on to System.Web's GridView, TemplateField, DropDownList, TextBox and Panel.
Namespace Telerik.Web.UI

    Public Enum GridKnownFunction
        NoFilter
        Contains
    End Enum

    Public Enum GridPagerMode
        NextPrev
        Advanced
    End Enum

    Public Enum AnimationType
        None
        OutQuint
    End Enum

    ' A grid that asks for its data through NeedDataSource whenever it binds, then keeps the rows that
    ' the column filters contain (Contains), in the order of its sort, and pages them.
    Public Class RadGrid
        Inherits GridView
        Public Event NeedDataSource As EventHandler
        ''' <summary>
        ''' Skin, ShowStatusBar and EnableLinqExpressions, like the ClientSettings and FilterMenu
        ''' objects, are only stored here and change nothing, while in Telerik they set the look,
        ''' the status bar and client-side reordering, selecting and resizing.
        ''' </summary>
        Public Skin As String, ShowStatusBar, AllowFilteringByColumn, EnableLinqExpressions As Boolean
        Public ReadOnly MasterTableView As New GridTableView(Me)
        Public ReadOnly GroupingSettings As New GridGroupingSettings
        Public ReadOnly ClientSettings As New GridClientSettings
        Public ReadOnly FilterMenu As New GridFilterMenu
        Public ReadOnly ExportSettings As New GridExportSettings
        Private bound As Boolean

        Public Sub New()
            ' The pager is always numeric with first and last links, and GridPagerStyle.Mode is
            ' never read, unlike Telerik, where MasterTableView.PagerStyle.Mode picks the pager
            ' layout.
            PagerSettings.Mode = PagerButtons.NumericFirstLast
            ShowHeaderWhenEmpty = True
            EmptyDataText = "No records to display."
        End Sub

        Public Property CurrentPageIndex As Integer
            Get
                Return PageIndex
            End Get
            Set(value As Integer)
                PageIndex = value
            End Set
        End Property

        Friend Property SortString As String
            Get
                Return CStr(ViewState("Sort"))
            End Get
            Set(value As String)
                ViewState("Sort") = value
            End Set
        End Property

        Protected Overrides Sub OnInit(e As EventArgs)
            For Each column In MasterTableView.Columns
                Columns.Add(column)
            Next
            MyBase.OnInit(e)
        End Sub

        Private Function View() As DataView
            RaiseEvent NeedDataSource(Me, EventArgs.Empty)
            Dim table As DataTable = DataSource
            table.CaseSensitive = GroupingSettings.CaseSensitive
            ' Every column filter is applied as a case-sensitivity-aware "contains" match,
            ' whatever CurrentFilterFunction holds, whereas Telerik's RadGrid applies the function
            ' each column names (EqualTo, StartsWith and so on).
            Dim filters = From column In MasterTableView.Columns Where column.CurrentFilterValue <> ""
                          Select "Convert([" & column.DataField & "], 'System.String') LIKE '%" & Text.RegularExpressions.Regex.Replace(column.CurrentFilterValue, "[\[\]*%]", "[$0]").Replace("'", "''") & "%'"
            Return New DataView(table, String.Join(" AND ", filters), SortString, DataViewRowState.CurrentRows)
        End Function

        Public Sub Rebind()
            DataSource = View()
            DataBind()
            bound = True
        End Sub

        Protected Overrides Sub OnPreRender(e As EventArgs)
            If Not bound AndAlso Not Page.IsPostBack Then Rebind()
            MyBase.OnPreRender(e)
        End Sub

        Protected Overrides Sub OnPageIndexChanging(e As GridViewPageEventArgs)
            PageIndex = e.NewPageIndex
            Rebind()
        End Sub

        ' One column at a time: a second click on the same header reverses the order.
        Protected Overrides Sub OnSorting(e As GridViewSortEventArgs)
            SortString = e.SortExpression & If(SortString = e.SortExpression & " ASC", " DESC", " ASC")
            Rebind()
        End Sub

        ' Sends the rows as an HTML table, which Excel opens as an .xls file.
        Friend Sub ExportToExcel()
            Dim html As New Text.StringBuilder("<table border=""1""><tr>")
            For Each column In MasterTableView.Columns
                html.Append("<th>" & HttpUtility.HtmlEncode(column.HeaderText) & "</th>")
            Next
            Dim rows = View()
            For i = 0 To rows.Count - 1
                If ExportSettings.IgnorePaging OrElse Not AllowPaging OrElse i \ PageSize = PageIndex Then
                    html.Append("</tr><tr>")
                    For Each column In MasterTableView.Columns
                        html.Append("<td>" & HttpUtility.HtmlEncode(Convert.ToString(rows(i)(column.DataField))) & "</td>")
                    Next
                End If
            Next
            Dim response = Page.Response
            response.Clear()
            response.ContentType = "application/vnd.ms-excel"
            response.AddHeader("Content-Disposition", "attachment; filename=" & ExportSettings.FileName & ".xls")
            response.Write(html.Append("</tr></table>").ToString())
            response.End()
        End Sub
    End Class

    Public Class GridTableView
        Private ReadOnly grid As RadGrid
        Public DataKeyNames, ClientDataKeyNames As String()
        Public ReadOnly PagerStyle As New GridPagerStyle
        Public ReadOnly Columns As New GridColumnCollection
        Public ReadOnly SortExpressions As GridSortExpressionCollection

        Public Sub New(grid As RadGrid)
            Me.grid = grid
            SortExpressions = New GridSortExpressionCollection(grid)
        End Sub

        Public Sub ExportToExcel()
            grid.ExportToExcel()
        End Sub
    End Class

    Public Class GridSortExpressionCollection
        Private ReadOnly grid As RadGrid

        Friend Sub New(grid As RadGrid)
            Me.grid = grid
        End Sub

        Public Function GetSortString() As String
            Return grid.SortString
        End Function

        Public Sub AddSortExpression(expression As String)
            grid.SortString = expression
        End Sub
    End Class

    Public Class GridColumnCollection
        Inherits List(Of GridColumn)
    End Class

    Public MustInherit Class GridColumn
        Inherits TemplateField
        Public DataField, UniqueName As String, DataType As Type, AutoPostBackOnFilter As Boolean, CurrentFilterFunction As GridKnownFunction

        Public Property CurrentFilterValue As String
            Get
                Return CStr(ViewState("Filter"))
            End Get
            Set(value As String)
                ViewState("Filter") = value
            End Set
        End Property

        ' The header cell holds the sort link and the column's filter box.
        Public Overrides Sub InitializeCell(cell As DataControlFieldCell, cellType As DataControlCellType, rowState As DataControlRowState, rowIndex As Integer)
            MyBase.InitializeCell(cell, cellType, rowState, rowIndex)
            Dim grid As RadGrid = Control
            If cellType <> DataControlCellType.Header OrElse Not grid.AllowFilteringByColumn Then Return
            Dim box As New TextBox With {.ID = "Filter" & UniqueName, .Text = CurrentFilterValue, .AutoPostBack = AutoPostBackOnFilter}
            AddHandler box.TextChanged, Sub()
                                            CurrentFilterValue = box.Text
                                            grid.PageIndex = 0
                                            grid.Rebind()
                                        End Sub
            cell.Controls.Add(New LiteralControl("<br />"))
            cell.Controls.Add(box)
        End Sub
    End Class

    Public Class GridTemplateColumn
        Inherits GridColumn
    End Class

    Public Class GridDateTimeColumn
        Inherits GridColumn
        Implements ITemplate
        Public DataFormatString As String = "{0}"

        Public Sub New()
            ItemTemplate = Me
        End Sub

        Public Sub InstantiateIn(container As Control) Implements ITemplate.InstantiateIn
            Dim text As New Literal
            AddHandler text.DataBinding, Sub() text.Text = DataBinder.Eval(CType(text.BindingContainer, IDataItemContainer).DataItem, DataField, DataFormatString)
            container.Controls.Add(text)
        End Sub
    End Class

    Public Class GridPagerStyle
        Public Mode As GridPagerMode
    End Class

    Public Class GridExportSettings
        Public FileName As String = "RadGridExport", IgnorePaging As Boolean
    End Class

    Public Class GridGroupingSettings
        Public CaseSensitive As Boolean = True
    End Class

    Public Class GridClientSettings
        Public Enum GridColumnsReorderMethod
            Swap
            Reorder
        End Enum
        Public AllowColumnsReorder, ReorderColumnsOnClient, EnableRowHoverStyle As Boolean, ColumnsReorderMethod As GridColumnsReorderMethod
        Public ReadOnly Selecting As New GridSelecting, Resizing As New GridResizing
    End Class

    Public Class GridSelecting
        Public AllowRowSelect As Boolean
    End Class

    Public Class GridResizing
        Public AllowResizeToFit, AllowColumnResize, AllowRowResize, ResizeGridOnColumnResize, ClipCellContentOnResize, EnableRealTimeResize As Boolean
    End Class

    Public Class GridFilterMenu
        Public Skin As String, EnableTheming As Boolean
        Public ReadOnly CollapseAnimation As New AnimationSettings
    End Class

    Public Class AnimationSettings
        Public [Type] As AnimationType, Duration As Integer
    End Class

    ' A drop-down list whose client handler runs first and may cancel the change (args.set_cancel(true)).
    Public Class RadComboBox
        Inherits DropDownList
        Public Skin, OnClientSelectedIndexChanging As String
        Public Shadows ReadOnly Items As New RadComboBoxItemCollection(Me)

        Protected Overrides Sub OnPreRender(e As EventArgs)
            ' The client handler gets the DOM select element and a minimal object with only
            ' set_cancel, where Telerik passes its client-side combo box object and full event
            ' arguments.
            If OnClientSelectedIndexChanging <> "" Then Attributes("onchange") = "var a={c:0,set_cancel:function(v){a.c=v}};" & OnClientSelectedIndexChanging & "(this,a);if(a.c){for(var o of this.options)o.selected=o.defaultSelected;return false}"
            MyBase.OnPreRender(e)
        End Sub
    End Class

    Public Class RadComboBoxItem
        Inherits WebControl
        Public Text, Value, ImageUrl As String
    End Class

    Public Class RadComboBoxItemCollection
        Private ReadOnly list As ListControl

        Public Sub New(list As ListControl)
            Me.list = list
        End Sub

        Public Sub Add(item As RadComboBoxItem)
            ' Only Text and Value are kept, so an item's ImageUrl never appears, unlike Telerik's
            ' combo box, which shows the image beside the item.
            list.Items.Add(New ListItem(item.Text, item.Value))
        End Sub
    End Class

    Public Class RadDatePicker
        Inherits TextBox
        Public Skin As String

        Public Property SelectedDate As Date?
            Get
                Dim value As Date
                If Date.TryParse(Text, value) Then Return value
                Return Nothing
            End Get
            Set(value As Date?)
                Text = If(value.HasValue, value.Value.ToString("yyyy-MM-dd"), "")
            End Set
        End Property
    End Class

    ''' <summary>
    ''' A plain Panel, so every action inside it is a full-page postback rather than Telerik's
    ''' partial AJAX update.
    ''' </summary>
    Public Class RadAjaxPanel
        Inherits Panel
    End Class

    ' Hidden until the page's script shows it.
    Public Class RadAjaxLoadingPanel
        Inherits Panel
        Public Skin As String, EnableSkinTransparency As Boolean, BackgroundTransparency As Integer

        Public Sub New()
            Controls.Add(New LiteralControl("Loading..."))
            Style("display") = "none"
        End Sub
    End Class
End Namespace
