' Stand-in for the Infragistics controls: the grid, a DataGridView that shows the bound data
' source's rows under the layout band's columns, with single-row selection and column filters.
' Layout, appearance and card-view settings are kept as plain values.
Imports Infragistics.Win.UltraWinDataSource

Namespace Infragistics.Win.UltraWinGrid

    Public Enum AllowAddNew
        No
    End Enum

    Public Enum AllowColMoving
        NotAllowed
    End Enum

    Public Enum AllowColSizing
        Synchronized
    End Enum

    Public Enum CellClickAction
        RowSelect
    End Enum

    Public Enum ColumnSizingArea
        EntireColumn
    End Enum

    Public Enum HeaderClickAction
        SortMulti
    End Enum

    Public Enum SelectType
        None
        [Single]
    End Enum

    Public Enum ScrollBounds
        ScrollToFill
    End Enum

    Public Enum ScrollStyle
        Immediate
    End Enum

    Public Enum FilterComparisionOperator
        ' The cell text starts with the compared value, in any case.
        StartsWith = 10
    End Enum

    Public Class AfterSelectChangeEventArgs
        Inherits EventArgs
    End Class

    Public Class UltraGrid
        Inherits UserControl
        Implements ISupportInitialize

        ''' <summary>
        ''' The view is fixed read-only with one selected row, so the AllowAddNew, AllowUpdate,
        ''' AllowDelete, SelectType and AllowRowFiltering settings in UltraGridOverride have no
        ''' effect here, unlike Infragistics, which applies them.
        ''' </summary>
        Private ReadOnly _View As New DataGridView With {
            .Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False, .AllowUserToDeleteRows = False,
            .AllowUserToResizeRows = False, .RowHeadersVisible = False, .MultiSelect = False,
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect}
        Private _DataSource As UltraDataSource
        Private _SelectedRow As UltraGridRow
        ' Set while the grid changes the view itself, so that the view's selection events are not
        ' taken for a user's click.
        Private _Syncing As Boolean

        Public ReadOnly Property DisplayLayout As UltraGridLayout
        Public ReadOnly Property Rows As RowsCollection
        Public ReadOnly Property Selected As GridSelection

        Public Event AfterSelectChange(ByVal sender As Object, ByVal e As AfterSelectChangeEventArgs)

        Public Sub New()
            DisplayLayout = New UltraGridLayout(Me)
            Rows = New RowsCollection(Me)
            Selected = New GridSelection(Me)
            Controls.Add(_View)
            AddHandler _View.SelectionChanged, AddressOf View_SelectionChanged
        End Sub

        Public Property DataSource As Object
            Get
                Return _DataSource
            End Get
            Set(value As Object)
                ' Only an UltraDataSource is accepted here, since any other value fails the CType;
                ' the Infragistics grid also binds to lists and data tables.
                _DataSource = CType(value, UltraDataSource)
                AddHandler _DataSource.Rows.Changed, AddressOf DataRowsChanged
            End Set
        End Property

        ''' <summary>
        ''' Adds the band's columns to the view, in display order by Header.VisiblePosition; in card
        ''' view each column is as wide as the band's cards.
        ''' </summary>
        Friend Sub AttachBand(ByVal rBand As UltraGridBand)
            rBand.Grid = Me
            ' VisiblePosition is read only when the band is attached, so later changes don't
            ' reorder the columns here, unlike Infragistics.
            For Each tColumn In rBand.Columns.OrderBy(Function(x) x.Header.VisiblePosition)
                tColumn.Band = rBand
                ' Card view only sets column widths here; rows still show as a table, whereas
                ' Infragistics lays each row out as a card.
                If rBand.CardView Then tColumn.ViewColumn.Width = rBand.CardSettings.Width
                _View.Columns.Add(tColumn.ViewColumn)
            Next
        End Sub

        Private Sub DataRowsChanged(ByVal rIndex As Integer, ByVal rAdded As Boolean)
            _Syncing = True
            If rAdded Then
                Dim tRow As New UltraGridRow(Me, _DataSource.Rows(rIndex))
                Rows.Insert(rIndex, tRow)
                _View.Rows.Insert(rIndex, CellValues(tRow))
                _View.Rows(rIndex).Visible = MeetsFilters(tRow)
            Else
                If Rows(rIndex) Is _SelectedRow Then _SelectedRow = Nothing
                Rows.RemoveAt(rIndex)
                _View.Rows.RemoveAt(rIndex)
            End If
            ShowSelection()
        End Sub

        ''' <summary>
        ''' The row's value in the data source's column of the key.
        ''' </summary>
        Private Function CellValue(ByVal rRow As UltraGridRow, ByVal rKey As String) As Object
            Return CType(rRow.ListObject, UltraDataRow)(_DataSource.Band.Columns.FindIndex(Function(x) x.Key = rKey))
        End Function

        ''' <summary>
        ''' The row's values in the order of the view's columns, matched by key.
        ''' </summary>
        Private Function CellValues(ByVal rRow As UltraGridRow) As Object()
            Return _View.Columns.Cast(Of DataGridViewColumn).Select(Function(x) CellValue(rRow, x.Name)).ToArray()
        End Function

        Private Function MeetsFilters(ByVal rRow As UltraGridRow) As Boolean
            Dim tBand = DisplayLayout.Bands(0)
            For tIndex As Integer = 0 To tBand.Columns.Count - 1
                For Each tCondition In tBand.ColumnFilters(tIndex).FilterConditions
                    If Not tCondition.Meets(CellValue(rRow, tBand.Columns(tIndex).Key)) Then Return False
                Next
            Next
            Return True
        End Function

        ''' <summary>
        ''' Hides the rows that fail a column filter and shows the others again.
        ''' </summary>
        Friend Sub ApplyFilters()
            _Syncing = True
            _View.CurrentCell = Nothing
            For tIndex As Integer = 0 To Rows.Count - 1
                _View.Rows(tIndex).Visible = MeetsFilters(Rows(tIndex))
            Next
            ShowSelection()
        End Sub

        Friend Function IsSelected(ByVal rRow As UltraGridRow) As Boolean
            Return rRow IsNot Nothing AndAlso rRow Is _SelectedRow
        End Function

        ''' <summary>
        ''' Selects rRow alone, or nothing; a selected row raises AfterSelectChange.
        ''' </summary>
        Friend Sub SelectRow(ByVal rRow As UltraGridRow)
            _SelectedRow = rRow
            _Syncing = True
            ShowSelection()
            If rRow IsNot Nothing Then RaiseEvent AfterSelectChange(Me, New AfterSelectChangeEventArgs)
        End Sub

        Private Sub ShowSelection()
            _View.ClearSelection()
            If _SelectedRow IsNot Nothing Then
                Dim tViewRow = _View.Rows(Rows.IndexOf(_SelectedRow))
                If tViewRow.Visible Then
                    _View.CurrentCell = tViewRow.Cells.Cast(Of DataGridViewCell).First(Function(x) x.OwningColumn.Visible)
                    tViewRow.Selected = True
                End If
            End If
            _Syncing = False
        End Sub

        Friend Sub ScrollIntoView(ByVal rRow As UltraGridRow)
            Dim tIndex = Rows.IndexOf(rRow)
            If _View.Rows(tIndex).Visible Then _View.FirstDisplayedScrollingRowIndex = tIndex
        End Sub

        Private Sub View_SelectionChanged(ByVal sender As Object, ByVal e As EventArgs)
            If _Syncing OrElse _View.SelectedRows.Count = 0 Then Return
            Dim tRow = Rows(_View.SelectedRows(0).Index)
            If tRow IsNot _SelectedRow Then SelectRow(tRow)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>
    ''' Every row of the data source, in its order.
    ''' </summary>
    Public Class RowsCollection
        Inherits List(Of UltraGridRow)

        Private ReadOnly _Grid As UltraGrid

        Friend Sub New(ByVal rGrid As UltraGrid)
            _Grid = rGrid
        End Sub

        Public Sub ScrollCardIntoView(ByVal rRow As UltraGridRow)
            _Grid.ScrollIntoView(rRow)
        End Sub
    End Class

    Public Class UltraGridRow
        Private ReadOnly _Grid As UltraGrid

        Public ReadOnly Property ListObject As Object

        Friend Sub New(ByVal rGrid As UltraGrid, ByVal rListObject As Object)
            _Grid = rGrid
            ListObject = rListObject
        End Sub

        Public Property Selected As Boolean
            Get
                Return _Grid.IsSelected(Me)
            End Get
            Set(value As Boolean)
                If value Then
                    _Grid.SelectRow(Me)
                ElseIf Selected Then
                    _Grid.SelectRow(Nothing)
                End If
            End Set
        End Property
    End Class

    Public Class GridSelection
        Public ReadOnly Property Rows As SelectedRowsCollection

        Friend Sub New(ByVal rGrid As UltraGrid)
            Rows = New SelectedRowsCollection(rGrid)
        End Sub
    End Class

    ''' <summary>
    ''' The selected row, at most one.
    ''' </summary>
    Public Class SelectedRowsCollection
        Private ReadOnly _Grid As UltraGrid

        Friend Sub New(ByVal rGrid As UltraGrid)
            _Grid = rGrid
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return _Grid.Rows.Where(Function(x) x.Selected).Count()
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal rIndex As Integer) As UltraGridRow
            Get
                Return _Grid.Rows.Where(Function(x) x.Selected).ElementAt(rIndex)
            End Get
        End Property

        Public Sub Clear()
            _Grid.SelectRow(Nothing)
        End Sub
    End Class

    Public Class UltraGridLayout
        Private ReadOnly _Grid As UltraGrid

        Public ReadOnly Property Bands As New System.Collections.ObjectModel.Collection(Of UltraGridBand)
        Public Property Appearance As Appearance
        Public Property BorderStyle As UIElementBorderStyle
        Public Property CaptionVisible As DefaultableBoolean
        Public ReadOnly Property GroupByBox As New GroupByBox
        ''' <summary>
        ''' Scroll regions and fixed headers are only stored; the view never splits into scroll
        ''' regions here, unlike Infragistics.
        ''' </summary>
        Public Property MaxColScrollRegions As Integer
        Public Property MaxRowScrollRegions As Integer
        Public ReadOnly Property Override As New UltraGridOverride
        Public Property ScrollBounds As ScrollBounds
        Public Property ScrollStyle As ScrollStyle
        Public Property UseFixedHeaders As Boolean

        Friend Sub New(ByVal rGrid As UltraGrid)
            _Grid = rGrid
        End Sub

        ''' <summary>
        ''' The designer adds its band here; the band's columns become the grid's columns.
        ''' </summary>
        Public ReadOnly Property BandsSerializer As UltraGridLayout
            Get
                Return Me
            End Get
        End Property

        Public Sub Add(ByVal rBand As UltraGridBand)
            Bands.Add(rBand)
            _Grid.AttachBand(rBand)
        End Sub
    End Class

    ''' <summary>
    ''' GroupByBox settings are only kept here; Infragistics shows a group-by area above the grid
    ''' unless Hidden.
    ''' </summary>
    Public Class GroupByBox
        Public Property Appearance As Appearance
        Public Property BandLabelAppearance As Appearance
        Public Property BorderStyle As UIElementBorderStyle
        Public Property Hidden As Boolean
        Public Property PromptAppearance As Appearance
    End Class

    Public Class UltraGridOverride
        Public Property ActiveCellAppearance As Appearance
        Public Property AllowAddNew As AllowAddNew
        Public Property AllowColMoving As AllowColMoving
        Public Property AllowColSizing As AllowColSizing
        Public Property AllowDelete As DefaultableBoolean
        Public Property AllowRowFiltering As DefaultableBoolean
        Public Property AllowUpdate As DefaultableBoolean
        Public Property BorderStyleCell As UIElementBorderStyle
        Public Property BorderStyleRow As UIElementBorderStyle
        Public Property CardAreaAppearance As Appearance
        Public Property CellAppearance As Appearance
        Public Property CellClickAction As CellClickAction
        Public Property CellPadding As Integer
        Public Property ColumnSizingArea As ColumnSizingArea
        Public Property GroupByRowAppearance As Appearance
        Public Property HeaderAppearance As Appearance
        Public Property HeaderClickAction As HeaderClickAction
        Public Property HeaderStyle As HeaderStyle
        Public Property RowAppearance As Appearance
        Public Property RowSelectors As DefaultableBoolean
        Public Property SelectTypeCell As SelectType
        Public Property SelectTypeCol As SelectType
        Public Property SelectTypeRow As SelectType
        Public Property TemplateAddRowAppearance As Appearance
    End Class

    Public Class UltraGridBand
        Friend Grid As UltraGrid

        Public ReadOnly Property Key As String
        Public ReadOnly Property CardSettings As New CardSettings
        Public Property CardView As Boolean
        Public ReadOnly Property Columns As New ColumnsCollection
        ''' <summary>
        ''' One filter per column, at the column's index.
        ''' </summary>
        Public ReadOnly Property ColumnFilters As New List(Of ColumnFilter)

        ''' <summary>
        ''' rParentIndex is ignored and only Bands(0) is filtered, so no child bands are shown here,
        ''' unlike the hierarchical Infragistics grid.
        ''' </summary>
        Public Sub New(ByVal rKey As String, ByVal rParentIndex As Integer)
            Key = rKey
            AddHandler Columns.ColumnAdded, Sub() ColumnFilters.Add(New ColumnFilter(Me))
        End Sub
    End Class

    Public Class CardSettings
        Public Property LabelWidth As Integer
        Public Property Width As Integer
    End Class

    Public Class ColumnsCollection
        Inherits List(Of UltraGridColumn)

        Friend Event ColumnAdded()

        Public Overloads Sub AddRange(ByVal rColumns As Object())
            For Each tColumn As UltraGridColumn In rColumns
                Add(tColumn)
                RaiseEvent ColumnAdded()
            Next
        End Sub
    End Class

    Public Class UltraGridColumn
        Friend ReadOnly ViewColumn As DataGridViewTextBoxColumn
        Friend Band As UltraGridBand

        Public ReadOnly Property Key As String
        Public ReadOnly Property Header As New ColumnHeader

        Public Sub New(ByVal rKey As String)
            Key = rKey
            ' Columns are made unsortable and HeaderClickAction is never read, so a header click
            ' sorts nothing here; with SortMulti, Infragistics sorts on header clicks.
            ViewColumn = New DataGridViewTextBoxColumn With {.Name = rKey, .HeaderText = rKey, .SortMode = DataGridViewColumnSortMode.NotSortable}
        End Sub

        Public Property Width As Integer
            Get
                Return ViewColumn.Width
            End Get
            Set(value As Integer)
                If Band Is Nothing OrElse Not Band.CardView Then ViewColumn.Width = value
            End Set
        End Property

        Public Property Hidden As Boolean
            Get
                Return Not ViewColumn.Visible
            End Get
            Set(value As Boolean)
                ViewColumn.Visible = Not value
            End Set
        End Property
    End Class

    Public Class ColumnHeader
        Public Property VisiblePosition As Integer
    End Class

    Public Class ColumnFilter
        Private ReadOnly _Band As UltraGridBand

        Public ReadOnly Property FilterConditions As New FilterConditionsCollection

        Friend Sub New(ByVal rBand As UltraGridBand)
            _Band = rBand
            AddHandler FilterConditions.Changed, Sub() _Band.Grid?.ApplyFilters()
        End Sub

        Public Sub ClearFilterConditions()
            FilterConditions.Clear()
        End Sub
    End Class

    Public Class FilterConditionsCollection
        Inherits System.Collections.ObjectModel.Collection(Of FilterCondition)

        Friend Event Changed()

        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As FilterCondition)
            MyBase.InsertItem(index, item)
            RaiseEvent Changed()
        End Sub

        Protected Overrides Sub ClearItems()
            MyBase.ClearItems()
            RaiseEvent Changed()
        End Sub
    End Class

    Public Class FilterCondition
        Private ReadOnly _CompareValue As String

        ''' <summary>
        ''' rColumn is ignored and only StartsWith is accepted here; Infragistics supports further
        ''' operators such as Equals and Contains.
        ''' </summary>
        Public Sub New(ByVal rColumn As UltraGridColumn, ByVal rOperator As FilterComparisionOperator, ByVal rCompareValue As Object)
            If rOperator <> FilterComparisionOperator.StartsWith Then Throw New NotSupportedException(rOperator.ToString)
            _CompareValue = CStr(rCompareValue)
        End Sub

        Friend Function Meets(ByVal rCellValue As Object) As Boolean
            Return CStr(rCellValue).StartsWith(_CompareValue, StringComparison.OrdinalIgnoreCase)
        End Function
    End Class

End Namespace
