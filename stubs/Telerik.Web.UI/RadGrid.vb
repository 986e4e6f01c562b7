' Stand-in for Telerik's RadGrid (a commercial library no registry serves): a table of the rows
' that NeedDataSource gives, built from template columns, with paging, sorting and row commands.

Namespace Telerik.Web.UI

    Public Class RadGrid
        Inherits WebControl
        Implements INamingContainer, IPostBackEventHandler

        Private rowCount As Integer

        Public Event NeedDataSource(source As Object, e As GridNeedDataSourceEventArgs)
        Public Event ItemDataBound(sender As Object, e As GridItemEventArgs)
        Public Event ItemCommand(source As Object, e As GridCommandEventArgs)

        Public Property DataSource As Object
        Public Property AllowSorting As Boolean
        Public Property Skin As String
        Public Property AutoGenerateColumns As Boolean
        Public Property ShowStatusBar As Boolean
        Public Property EnableLinqExpressions As Boolean
        Public ReadOnly Property MasterTableView As New GridTableView
        Public ReadOnly Property GroupingSettings As New GridGroupingSettings
        ''' <summary>
        ''' ClientSettings, FilterMenu and GroupingSettings are only kept and nothing here reads
        ''' them, unlike Telerik, where they drive row selection, column resizing and reordering,
        ''' and the filter menu.
        ''' </summary>
        Public ReadOnly Property ClientSettings As New GridClientSettings
        Public ReadOnly Property FilterMenu As New GridFilterMenu

        Public Property AllowPaging As Boolean
            Get
                Return If(ViewState("AllowPaging"), False)
            End Get
            Set(value As Boolean)
                ViewState("AllowPaging") = value
            End Set
        End Property

        Public Property PageSize As Integer
            Get
                Return If(ViewState("PageSize"), 10)
            End Get
            Set(value As Integer)
                ViewState("PageSize") = value
            End Set
        End Property

        Public Property CurrentPageIndex As Integer
            Get
                Return If(ViewState("CurrentPageIndex"), 0)
            End Get
            Set(value As Integer)
                ViewState("CurrentPageIndex") = value
            End Set
        End Property

        ''' <summary>The rows' order as a DataView sorts them: a sort expression, then " DESC" when descending.</summary>
        Private Property SortOrder As String
            Get
                Return If(ViewState("SortOrder"), "")
            End Get
            Set(value As String)
                ViewState("SortOrder") = value
            End Set
        End Property

        ''' <summary>Binds the rows on every request, before postback events, so that the controls in them receive those events.</summary>
        Protected Overrides Sub OnLoad(e As EventArgs)
            MyBase.OnLoad(e)
            ' Raises NeedDataSource on every request, unlike Telerik, which asks for data only on
            ' first load, paging, sorting or an explicit Rebind and otherwise restores the rows
            ' from ViewState.
            Rebind()
        End Sub

        ''' <summary>Asks for the rows again and builds a GridDataItem for each row of the current page.</summary>
        Public Sub Rebind()
            RaiseEvent NeedDataSource(Me, New GridNeedDataSourceEventArgs)
            ' Only a DataTable binds here, unlike Telerik, which takes any IEnumerable as
            ' DataSource.
            Dim rows As DataView = CType(DataSource, DataTable).DefaultView
            rows.Sort = SortOrder
            rowCount = rows.Count
            Dim first As Integer = If(AllowPaging, CurrentPageIndex * PageSize, 0)
            Dim last As Integer = If(AllowPaging, Math.Min(first + PageSize, rowCount), rowCount) - 1
            Controls.Clear()
            For index = first To last
                Dim item As New GridDataItem(rows(index), index - first) With {.ID = "Row" & (index - first)}
                Controls.Add(item)
                For Each column In MasterTableView.Columns
                    Dim cell As New TableCell With {.Visible = column.Visible}
                    cell.ApplyStyle(column.ItemStyle)
                    item.Cells.Add(cell)
                    column.ItemTemplate.InstantiateIn(cell)
                Next
                item.DataBind()
                ' Raised only for data rows here; Telerik also raises it for header, footer and
                ' pager items.
                RaiseEvent ItemDataBound(Me, New GridItemEventArgs(item))
            Next
        End Sub

        Protected Overrides Function OnBubbleEvent(source As Object, args As EventArgs) As Boolean
            If TypeOf args Is CommandEventArgs Then
                RaiseEvent ItemCommand(Me, New GridCommandEventArgs(CType(args, CommandEventArgs)))
                Return True
            End If
            Return False
        End Function

        ''' <summary>A header link posts "Sort$expression", a pager link "Page$index".</summary>
        Public Sub RaisePostBackEvent(eventArgument As String) Implements IPostBackEventHandler.RaisePostBackEvent
            Page.ClientScript.ValidateEvent(UniqueID, eventArgument)
            Dim parts() As String = eventArgument.Split("$"c)
            If parts(0) = "Sort" Then
                ' A second click on the sorted header flips between ascending and descending only,
                ' unlike Telerik's default, whose third click removes the sort.
                SortOrder = If(SortOrder = parts(1), parts(1) & " DESC", parts(1))
            Else
                CurrentPageIndex = CInt(parts(1))
            End If
            Rebind()
        End Sub

        Protected Overrides ReadOnly Property TagKey As HtmlTextWriterTag
            Get
                Return HtmlTextWriterTag.Div
            End Get
        End Property

        Protected Overrides Sub RenderContents(writer As HtmlTextWriter)
            writer.RenderBeginTag(HtmlTextWriterTag.Table)
            writer.RenderBeginTag(HtmlTextWriterTag.Tr)
            For Each column In MasterTableView.Columns.Where(Function(c) c.Visible)
                column.HeaderStyle.AddAttributesToRender(writer)
                writer.RenderBeginTag(HtmlTextWriterTag.Th)
                If AllowSorting AndAlso column.SortExpression <> "" Then
                    RenderLink(writer, "Sort$" & column.SortExpression, column.HeaderText)
                Else
                    writer.WriteEncodedText(column.HeaderText)
                End If
                writer.RenderEndTag()
            Next
            writer.RenderEndTag()
            RenderChildren(writer)
            writer.RenderEndTag()
            If AllowPaging AndAlso rowCount > PageSize Then
                writer.AddAttribute(HtmlTextWriterAttribute.Class, "rgPager")
                writer.RenderBeginTag(HtmlTextWriterTag.Div)
                For index = 0 To (rowCount - 1) \ PageSize
                    If index = CurrentPageIndex Then
                        writer.Write("<span>" & (index + 1) & "</span> ")
                    Else
                        RenderLink(writer, "Page$" & index, CStr(index + 1))
                    End If
                Next
                writer.RenderEndTag()
            End If
        End Sub

        Private Sub RenderLink(writer As HtmlTextWriter, argument As String, text As String)
            writer.AddAttribute(HtmlTextWriterAttribute.Href, Page.ClientScript.GetPostBackClientHyperlink(Me, argument, True))
            writer.RenderBeginTag(HtmlTextWriterTag.A)
            writer.WriteEncodedText(text)
            writer.RenderEndTag()
        End Sub

    End Class

    ''' <summary>A row of the grid: the naming and binding container of its cells' controls.</summary>
    Public Class GridItem
        Inherits TableRow
        Implements IDataItemContainer

        Public Sub New(dataItem As Object, index As Integer)
            Me.DataItem = dataItem
            DataItemIndex = index
        End Sub

        Public ReadOnly Property DataItem As Object Implements IDataItemContainer.DataItem
        Public ReadOnly Property DataItemIndex As Integer Implements IDataItemContainer.DataItemIndex

        Public ReadOnly Property DisplayIndex As Integer Implements IDataItemContainer.DisplayIndex
            Get
                Return DataItemIndex
            End Get
        End Property

    End Class

    Public Class GridDataItem
        Inherits GridItem

        Public Sub New(dataItem As Object, index As Integer)
            MyBase.New(dataItem, index)
        End Sub

        ''' <summary>
        ''' Reads any field of the row, unlike Telerik, which gives values only for fields named in
        ''' MasterTableView.DataKeyNames.
        ''' </summary>
        Public Function GetDataKeyValue(keyName As String) As Object
            Return DataBinder.Eval(DataItem, keyName)
        End Function

    End Class

    Public Class GridTableView
        Public Property DataKeyNames As String()
        Public Property ClientDataKeyNames As String()
        ''' <summary>
        ''' AllowFilteringByColumn renders no filter row here, unlike Telerik.
        ''' </summary>
        Public Property AllowFilteringByColumn As Boolean
        ''' <summary>
        ''' PagerStyle.Mode is ignored; the pager is always plain page numbers.
        ''' </summary>
        Public ReadOnly Property PagerStyle As New GridPagerStyle
        Public ReadOnly Property Columns As New GridColumnCollection
    End Class

    Public Class GridColumnCollection
        Inherits List(Of GridTemplateColumn)
    End Class

    Public Class GridTemplateColumn
        Public Property ItemTemplate As ITemplate
        Public Property DataField As String
        Public Property UniqueName As String
        Public Property SortExpression As String = ""
        Public Property HeaderText As String
        Public Property DataType As Type
        Public Property Visible As Boolean = True
        Public Property AllowFiltering As Boolean = True
        Public ReadOnly Property HeaderStyle As New TableItemStyle
        Public ReadOnly Property ItemStyle As New TableItemStyle
    End Class

    Public Enum GridPagerMode
        Advanced
    End Enum

    Public Class GridPagerStyle
        Public Property Mode As GridPagerMode
    End Class

    Public Class GridGroupingSettings
        Public Property CaseSensitive As Boolean
    End Class

    Public Class GridClientSettings

        Public Enum GridColumnsReorderMethod
            Reorder
        End Enum

        Public Property AllowColumnsReorder As Boolean
        Public Property ReorderColumnsOnClient As Boolean
        Public Property ColumnsReorderMethod As GridColumnsReorderMethod
        Public Property EnableRowHoverStyle As Boolean
        Public ReadOnly Property Selecting As New GridSelecting
        Public ReadOnly Property Resizing As New GridResizing
    End Class

    Public Class GridSelecting
        Public Property AllowRowSelect As Boolean
    End Class

    Public Class GridResizing
        Public Property AllowResizeToFit As Boolean
        Public Property AllowColumnResize As Boolean
        Public Property AllowRowResize As Boolean
        Public Property ResizeGridOnColumnResize As Boolean
        Public Property ClipCellContentOnResize As Boolean
        Public Property EnableRealTimeResize As Boolean
    End Class

    Public Class GridFilterMenu
        Public Property Skin As String
        Public Property EnableTheming As Boolean
        Public ReadOnly Property CollapseAnimation As New AnimationSettings
    End Class

    Public Class GridNeedDataSourceEventArgs
        Inherits EventArgs
    End Class

    Public Class GridItemEventArgs
        Inherits EventArgs

        Public Sub New(item As GridItem)
            Me.Item = item
        End Sub

        Public ReadOnly Property Item As GridItem
    End Class

    ''' <summary>
    ''' Lacks Telerik's Item property, so a handler cannot learn from it which row raised the
    ''' command.
    ''' </summary>
    Public Class GridCommandEventArgs
        Inherits CommandEventArgs

        Public Sub New(args As CommandEventArgs)
            MyBase.New(args)
        End Sub

    End Class

End Namespace
