' Stand-in for the Telerik.Web.UI grid (RadGrid). It asks the page for its rows through
' NeedDataSource, filters, sorts and pages them in a DataView and renders a plain table, with
' each column's ItemTemplate in a GridDataItem. On a postback its items are rebuilt from view
' state, with their data keys, before events run. The client settings are plain properties: the
' grid's browser script is not rebuilt.

Imports System.Data
Imports System.Text.RegularExpressions

Namespace Telerik.Web.UI
    Public Enum GridPagerMode
        Advanced
    End Enum

    Public Enum AnimationType
        OutQuint
    End Enum

    Public Class AnimationSettings
        Public Property Type As AnimationType
        Public Property Duration As Integer
    End Class

    Public Class GridPagerStyle
        Public Property Mode As GridPagerMode
    End Class

    Public Class GridGroupingSettings
        Public Property CaseSensitive As Boolean = True
    End Class

    Public Class GridResizing
        Public Property AllowResizeToFit As Boolean
        Public Property AllowColumnResize As Boolean
        Public Property AllowRowResize As Boolean
        Public Property ResizeGridOnColumnResize As Boolean
        Public Property ClipCellContentOnResize As Boolean
        Public Property EnableRealTimeResize As Boolean
    End Class

    Public Class GridClientSettings
        Public Property AllowColumnsReorder As Boolean
        Public Property EnableRowHoverStyle As Boolean
        Public ReadOnly Property Resizing As New GridResizing()
    End Class

    Public Class GridFilterMenu
        Public Property Skin As String
        Public Property EnableTheming As Boolean
        Public ReadOnly Property CollapseAnimation As New AnimationSettings()
    End Class

    Public Class GridTemplateColumn
        Friend Owner As RadGrid
        Public Property ItemTemplate As ITemplate
        Public Property DataField As String = ""
        Public Property UniqueName As String
        Public Property SortExpression As String = ""
        Public Property HeaderText As String
        Public Property DataType As Type
        Public Property Visible As Boolean = True
        Public Property AllowFiltering As Boolean = True
        Public ReadOnly Property ItemStyle As New TableItemStyle()
        Public ReadOnly Property HeaderStyle As New TableItemStyle()

        ' The text in the column's filter box, kept in the grid's view state.
        Public Property CurrentFilterValue As String
            Get
                Return If(Owner.State("Filter$" & UniqueName), "")
            End Get
            Set(ByVal value As String)
                Owner.State("Filter$" & UniqueName) = value
            End Set
        End Property
    End Class

    Public Class GridColumnCollection
        Inherits Collections.ObjectModel.Collection(Of GridTemplateColumn)
        Private ReadOnly _owner As RadGrid

        Friend Sub New(ByVal owner As RadGrid)
            _owner = owner
        End Sub

        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As GridTemplateColumn)
            item.Owner = _owner
            MyBase.InsertItem(index, item)
        End Sub
    End Class

    ''' <summary>The grid's sort, as a DataView sort string such as "HostName DESC".</summary>
    Public Class GridSortExpressionCollection
        Private ReadOnly _owner As RadGrid

        Friend Sub New(ByVal owner As RadGrid)
            _owner = owner
        End Sub

        Public Function GetSortString() As String
            Return If(_owner.State("Sort"), "")
        End Function

        Public Sub AddSortExpression(ByVal expression As String)
            _owner.State("Sort") = If(GetSortString() = "", expression, GetSortString() & ", " & expression)
        End Sub

        Public Sub Clear()
            _owner.State("Sort") = ""
        End Sub
    End Class

    Public Class GridTableView
        Private ReadOnly _owner As RadGrid

        Friend Sub New(ByVal owner As RadGrid)
            _owner = owner
            Columns = New GridColumnCollection(owner)
            SortExpressions = New GridSortExpressionCollection(owner)
        End Sub

        Public Property DataKeyNames As String() = {}
        Public Property ClientDataKeyNames As String()
        Public Property AllowFilteringByColumn As Boolean
        Public ReadOnly Property PagerStyle As New GridPagerStyle()
        Public ReadOnly Property Columns As GridColumnCollection
        Public ReadOnly Property SortExpressions As GridSortExpressionCollection

        ''' <summary>The rows kept, in the DataView's RowFilter syntax.</summary>
        Public Property FilterExpression As String
            Get
                Return If(_owner.State("FilterExpression"), "")
            End Get
            Set(ByVal value As String)
                _owner.State("FilterExpression") = value
            End Set
        End Property
    End Class

    Public Class GridItem
        Inherits TableRow
        Implements INamingContainer
    End Class

    Public Class GridDataItem
        Inherits GridItem
        Implements IDataItemContainer
        Private ReadOnly _keyNames As String()
        Private ReadOnly _keyValues As Object()

        Friend Sub New(ByVal keyNames As String(), ByVal keyValues As Object(), ByVal index As Integer)
            _keyNames = keyNames
            _keyValues = keyValues
            DataItemIndex = index
        End Sub

        Public Property DataItem As Object Implements IDataItemContainer.DataItem
        Public ReadOnly Property DataItemIndex As Integer Implements IDataItemContainer.DataItemIndex

        Public ReadOnly Property DisplayIndex As Integer Implements IDataItemContainer.DisplayIndex
            Get
                Return DataItemIndex
            End Get
        End Property

        Public Function GetDataKeyValue(ByVal keyName As String) As Object
            Return _keyValues(Array.IndexOf(_keyNames, keyName))
        End Function

        ' A command from a control in the row reaches the grid as a row command.
        Protected Overrides Function OnBubbleEvent(ByVal source As Object, ByVal args As EventArgs) As Boolean
            If TypeOf args IsNot CommandEventArgs Then Return False
            RaiseBubbleEvent(Me, New GridCommandEventArgs(args))
            Return True
        End Function
    End Class

    Public Class GridNeedDataSourceEventArgs
        Inherits EventArgs
    End Class

    Public Class GridItemEventArgs
        Inherits EventArgs
        Public ReadOnly Property Item As GridItem

        Friend Sub New(ByVal item As GridItem)
            Me.Item = item
        End Sub
    End Class

    ''' <summary>A command from a control in one of the grid's rows.</summary>
    Public Class GridCommandEventArgs
        Inherits CommandEventArgs

        Friend Sub New(ByVal e As CommandEventArgs)
            MyBase.New(e)
        End Sub
    End Class

    Public Class RadGrid
        Inherits WebControl
        Implements INamingContainer

        Public Event NeedDataSource(ByVal sender As Object, ByVal e As GridNeedDataSourceEventArgs)
        Public Event ItemDataBound(ByVal sender As Object, ByVal e As GridItemEventArgs)
        Public Event ItemCommand(ByVal sender As Object, ByVal e As GridCommandEventArgs)

        Private _bound As Boolean

        Public Sub New()
            MyBase.New(HtmlTextWriterTag.Div)
            MasterTableView = New GridTableView(Me)
            CssClass = "RadGrid"
        End Sub

        Public ReadOnly Property MasterTableView As GridTableView
        Public ReadOnly Property GroupingSettings As New GridGroupingSettings()
        Public ReadOnly Property ClientSettings As New GridClientSettings()
        Public ReadOnly Property FilterMenu As New GridFilterMenu()
        Public Property DataSource As Object
        Public Property Skin As String
        Public Property AutoGenerateColumns As Boolean
        Public Property ShowStatusBar As Boolean
        ''' <summary>
        ''' This property is stored and ignored: filters are always built and applied in DataView
        ''' RowFilter syntax, whereas RadGrid builds LINQ-style filter expressions when it is True.
        ''' </summary>
        Public Property EnableLinqExpressions As Boolean
        Public Property AllowMultiRowSelection As Boolean
        Public Property AllowSorting As Boolean

        Friend ReadOnly Property State As StateBag
            Get
                Return ViewState
            End Get
        End Property

        Public Property AllowPaging As Boolean
            Get
                Return If(ViewState("AllowPaging"), False)
            End Get
            Set(ByVal value As Boolean)
                ViewState("AllowPaging") = value
            End Set
        End Property

        Public Property PageSize As Integer
            Get
                Return If(ViewState("PageSize"), 10)
            End Get
            Set(ByVal value As Integer)
                ViewState("PageSize") = value
            End Set
        End Property

        Public Property CurrentPageIndex As Integer
            Get
                Return If(ViewState("CurrentPageIndex"), 0)
            End Get
            Set(ByVal value As Integer)
                ViewState("CurrentPageIndex") = value
            End Set
        End Property

        ''' <summary>Asks the page for the rows again and binds them.</summary>
        Public Sub Rebind()
            RaiseEvent NeedDataSource(Me, New GridNeedDataSourceEventArgs())
            DataBind()
        End Sub

        Public Overrides Sub DataBind()
            ' Only a DataTable works as DataSource in this stub, and anything else fails the cast;
            ' RadGrid also binds lists, DataSets and other enumerable sources.
            Dim table As DataTable = DataSource
            table.CaseSensitive = GroupingSettings.CaseSensitive
            Dim view As New DataView(table, MasterTableView.FilterExpression, MasterTableView.SortExpressions.GetSortString(), DataViewRowState.CurrentRows)
            Controls.Clear()
            ClearChildViewState()
            CreateItems(view)
            ChildControlsCreated = True
            _bound = True
        End Sub

        Protected Overrides Sub CreateChildControls()
            Controls.Clear()
            If ViewState("DataKeys") IsNot Nothing Then CreateItems(Nothing)
        End Sub

        Protected Overrides Sub OnPreRender(ByVal e As EventArgs)
            If Not Page.IsPostBack AndAlso Not _bound Then Rebind()
            MyBase.OnPreRender(e)
        End Sub

        Private Shared Function NewCell(ByVal column As GridTemplateColumn, ByVal style As TableItemStyle, ByVal cell As TableCell) As TableCell
            cell.ApplyStyle(style)
            If Not column.Visible Then cell.Style("display") = "none"
            Return cell
        End Function

        ' Builds the table from the view's rows, or with no view, from what view state kept of them.
        Private Sub CreateItems(ByVal view As DataView)
            Dim keys As ArrayList = ViewState("DataKeys")
            If view IsNot Nothing Then
                keys = New ArrayList()
                Dim size As Integer = If(AllowPaging, PageSize, Math.Max(view.Count, 1))
                ViewState("RowCount") = view.Count
                ViewState("PageCount") = Math.Max(1, CInt(Math.Ceiling(view.Count / size)))
                CurrentPageIndex = Math.Min(CurrentPageIndex, ViewState("PageCount") - 1)
            End If
            Dim columns = MasterTableView.Columns
            Dim grid As New Table() With {.CssClass = "rgMasterTable"}
            Controls.Add(grid)

            Dim header As New TableRow()
            Dim sort As String = MasterTableView.SortExpressions.GetSortString()
            For Each column In columns
                Dim cell = NewCell(column, column.HeaderStyle, New TableHeaderCell())
                If AllowSorting AndAlso column.SortExpression <> "" Then
                    Dim mark As String = If(sort = column.SortExpression & " ASC", " &#9650;", If(sort = column.SortExpression & " DESC", " &#9660;", ""))
                    cell.Controls.Add(New LinkButton() With {.ID = "Sort" & column.UniqueName, .Text = column.HeaderText & mark, .CommandName = "Sort", .CommandArgument = column.SortExpression})
                Else
                    cell.Text = column.HeaderText
                End If
                header.Cells.Add(cell)
            Next
            grid.Rows.Add(header)

            If MasterTableView.AllowFilteringByColumn Then
                Dim filters As New TableRow() With {.CssClass = "rgFilterRow"}
                For Each column In columns
                    Dim cell = NewCell(column, column.ItemStyle, New TableCell())
                    If column.DataField <> "" AndAlso column.AllowFiltering Then
                        cell.Controls.Add(New TextBox() With {.ID = "Filter" & column.UniqueName, .Text = column.CurrentFilterValue, .Columns = 12})
                        cell.Controls.Add(New Button() With {.ID = "FilterButton" & column.UniqueName, .Text = "Filter", .CommandName = "Filter"})
                    End If
                    filters.Cells.Add(cell)
                Next
                grid.Rows.Add(filters)
            End If

            Dim first As Integer = If(AllowPaging, CurrentPageIndex * PageSize, 0)
            Dim count As Integer = If(view Is Nothing, keys.Count, Math.Min(If(AllowPaging, PageSize, view.Count), view.Count - first))
            For index = 0 To count - 1
                Dim row As DataRowView = If(view Is Nothing, Nothing, view(first + index))
                If row IsNot Nothing Then keys.Add(Array.ConvertAll(MasterTableView.DataKeyNames, Function(name) If(IsDBNull(row(name)), Nothing, row(name))))
                Dim item As New GridDataItem(MasterTableView.DataKeyNames, keys(index), index) With {.ID = "Item" & index, .CssClass = If(index Mod 2 = 0, "rgRow", "rgAltRow")}
                For Each column In columns
                    Dim cell = NewCell(column, column.ItemStyle, New TableCell())
                    column.ItemTemplate.InstantiateIn(cell)
                    item.Cells.Add(cell)
                Next
                grid.Rows.Add(item)
                If row IsNot Nothing Then
                    item.DataItem = row
                    item.DataBind()
                    ' ItemDataBound is raised only for data rows here; RadGrid raises it for
                    ' header, filter and pager items too.
                    RaiseEvent ItemDataBound(Me, New GridItemEventArgs(item))
                End If
            Next
            If view IsNot Nothing Then ViewState("DataKeys") = keys
            If count = 0 Then
                Dim empty As New TableRow() With {.CssClass = "rgNoRecords"}
                empty.Cells.Add(New TableCell() With {.ColumnSpan = columns.Count, .Text = "No records to display."})
                grid.Rows.Add(empty)
            End If

            If AllowPaging Then
                Dim pager As New TableRow() With {.CssClass = "rgPager"}
                Dim cell As New TableCell() With {.ColumnSpan = columns.Count}
                For pageIndex As Integer = 0 To ViewState("PageCount") - 1
                    If pageIndex = CurrentPageIndex Then
                        cell.Controls.Add(New LiteralControl(String.Format("<span class=""rgCurrentPage"">{0}</span> ", pageIndex + 1)))
                    Else
                        cell.Controls.Add(New LinkButton() With {.ID = "Page" & pageIndex, .Text = CStr(pageIndex + 1), .CommandName = "Page", .CommandArgument = CStr(pageIndex + 1)})
                        cell.Controls.Add(New LiteralControl(" "))
                    End If
                Next
                cell.Controls.Add(New LiteralControl(" &nbsp; Page size: "))
                cell.Controls.Add(New TextBox() With {.ID = "PageSizeBox", .Text = CStr(PageSize), .Columns = 3})
                cell.Controls.Add(New Button() With {.ID = "PageSizeButton", .Text = "Change", .CommandName = "PageSize"})
                cell.Controls.Add(New LiteralControl(" &nbsp; Go to page: "))
                cell.Controls.Add(New TextBox() With {.ID = "GoToPageBox", .Text = CStr(CurrentPageIndex + 1), .Columns = 3})
                cell.Controls.Add(New Button() With {.ID = "GoToPageButton", .Text = "Go", .CommandName = "Page"})
                cell.Controls.Add(New LiteralControl(String.Format(" &nbsp; {0} items in {1} pages", ViewState("RowCount"), ViewState("PageCount"))))
                pager.Cells.Add(cell)
                grid.Rows.Add(pager)
            End If
        End Sub

        ' Commands from the rows go to ItemCommand; the grid's own sort, filter and pager commands
        ' change its state and bind again.
        Protected Overrides Function OnBubbleEvent(ByVal source As Object, ByVal args As EventArgs) As Boolean
            ' The grid's own Sort, Filter, Page and PageSize commands never reach ItemCommand in
            ' this stub, while RadGrid raises ItemCommand for them too before acting on them.
            If TypeOf args Is GridCommandEventArgs Then
                RaiseEvent ItemCommand(Me, args)
                Return True
            End If
            Dim command = TryCast(args, CommandEventArgs)
            If command Is Nothing Then Return False
            Dim number As Integer
            Select Case command.CommandName
                Case "Sort"
                    Dim sort As String = MasterTableView.SortExpressions.GetSortString()
                    MasterTableView.SortExpressions.Clear()
                    If sort = command.CommandArgument & " ASC" Then
                        MasterTableView.SortExpressions.AddSortExpression(command.CommandArgument & " DESC")
                    ElseIf sort <> command.CommandArgument & " DESC" Then
                        MasterTableView.SortExpressions.AddSortExpression(command.CommandArgument & " ASC")
                    End If
                Case "Filter"
                    Dim parts As New List(Of String)()
                    For Each column In MasterTableView.Columns
                        Dim box = TryCast(FindControl("Filter" & column.UniqueName), TextBox)
                        If box Is Nothing Then Continue For
                        column.CurrentFilterValue = box.Text.Trim()
                        If column.CurrentFilterValue = "" Then Continue For
                        Dim pattern As String = Regex.Replace(column.CurrentFilterValue, "[*%\[\]]", "[$0]").Replace("'", "''")
                        ' Every column filter here is a "contains" match on the column's text;
                        ' RadGrid lets a column use other filter functions, such as EqualTo or
                        ' StartsWith.
                        parts.Add(String.Format("(Convert([{0}], 'System.String') LIKE '%{1}%')", column.DataField, pattern))
                    Next
                    MasterTableView.FilterExpression = String.Join(" AND ", parts)
                    CurrentPageIndex = 0
                Case "PageSize"
                    If Integer.TryParse(CType(FindControl("PageSizeBox"), TextBox).Text, number) AndAlso number > 0 Then PageSize = number
                    CurrentPageIndex = 0
                Case "Page"
                    Dim target As String = If(command.CommandArgument = "", CType(FindControl("GoToPageBox"), TextBox).Text, command.CommandArgument)
                    If Integer.TryParse(target, number) Then CurrentPageIndex = Math.Max(number - 1, 0)
                Case Else
                    Return False
            End Select
            Rebind()
            Return True
        End Function
    End Class
End Namespace
