' Stand-in for DevExpress.XtraGrid.Views.Base (not the real library): BaseView (layout save/restore) and
' ColumnView, which keeps a view's rows (row handle = position in the view's sort order), focus,
' selection, sort, filter and columns over a DataTable. Written from the calls in GARLAVIO and
' QuaveDor.
Imports System.ComponentModel
Imports System.Data
Imports System.Globalization
Imports System.IO
Imports System.Xml.Linq
Imports DevExpress.Data
Imports DevExpress.Utils
Imports DevExpress.XtraGrid.Columns

Namespace DevExpress.XtraGrid.Views.Base

    ''' <summary>
    ''' Imitates the grid's base view classes over a DataTable or DataView. ColumnView keeps its own
    ''' sorted list of DataRows, where a row handle is a row's position in that list, and rebuilds
    ''' that list lazily after the data changes. Focus and selection are held as DataRow references,
    ''' so they follow a row when re-sorting moves it. Layouts are saved and restored as this stub's
    ''' own XML of column attributes rather than the library's serializer format, so the two formats
    ''' are not interchangeable.
    ''' </summary>
    Public Enum ShowButtonModeEnum
        [Default] = 0
        ShowAlways = 1
        ShowForFocusedRow = 2
        ShowOnlyInEditor = 3
    End Enum

    Public Enum ShowFilterPanelMode
        [Default] = 0
        ShowAlways = 1
        Never = 2
    End Enum

    Public Class FocusedRowChangedEventArgs
        Inherits EventArgs
        Public Sub New(ByVal prevFocusedRowHandle As Integer, ByVal focusedRowHandle As Integer)
            Me.PrevFocusedRowHandle = prevFocusedRowHandle
            Me.FocusedRowHandle = focusedRowHandle
        End Sub
        Public ReadOnly Property PrevFocusedRowHandle As Integer
        Public ReadOnly Property FocusedRowHandle As Integer
    End Class

    Public Delegate Sub FocusedRowChangedEventHandler(ByVal sender As Object, ByVal e As FocusedRowChangedEventArgs)

    Public Class FocusedColumnChangedEventArgs
        Inherits EventArgs
        Public Sub New(ByVal prevFocusedColumn As GridColumn, ByVal focusedColumn As GridColumn)
            Me.PrevFocusedColumn = prevFocusedColumn
            Me.FocusedColumn = focusedColumn
        End Sub
        Public ReadOnly Property PrevFocusedColumn As GridColumn
        Public ReadOnly Property FocusedColumn As GridColumn
    End Class

    Public Delegate Sub FocusedColumnChangedEventHandler(ByVal sender As Object, ByVal e As FocusedColumnChangedEventArgs)

    Public Class CellValueChangedEventArgs
        Inherits EventArgs
        Public Sub New(ByVal rowHandle As Integer, ByVal column As GridColumn, ByVal value As Object)
            Me.RowHandle = rowHandle
            Me.Column = column
            Me.Value = value
        End Sub
        Public ReadOnly Property RowHandle As Integer
        Public ReadOnly Property Column As GridColumn
        Public ReadOnly Property Value As Object
    End Class

    Public Delegate Sub CellValueChangedEventHandler(ByVal sender As Object, ByVal e As CellValueChangedEventArgs)

    ' A view of a GridControl. Layouts are written as XML (one element a column).
    Public MustInherit Class BaseView
        Inherits Component
        Implements ISupportInitialize

        Private mGrid As GridControl
        Friend Const InvalidRow As Integer = Integer.MinValue
        Private mInit As Integer

        Public Property Name As String = ""
        Public Property Tag As Object

        Public Property GridControl As GridControl
            Get
                Return mGrid
            End Get
            Set(ByVal value As GridControl)
                If value Is mGrid Then Return
                mGrid = value
                If value IsNot Nothing Then
                    If Not value.ViewCollection.Contains(Me) Then value.ViewCollection.Add(Me)
                    If Not value.HasMainView Then value.MainView = Me
                End If
            End Set
        End Property

        ' True while this view is the one its grid shows.
        Friend ReadOnly Property IsMainView As Boolean
            Get
                Return mGrid IsNot Nothing AndAlso mGrid.HasMainView AndAlso mGrid.MainView Is Me
            End Get
        End Property

        Public ReadOnly Property IsInitializing As Boolean
            Get
                Return mInit > 0 OrElse (mGrid IsNot Nothing AndAlso mGrid.IsInitializing)
            End Get
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            mInit += 1
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            If mInit > 0 Then mInit -= 1
            If mInit = 0 Then OnEndInit()
        End Sub

        Protected Overridable Sub OnEndInit()
        End Sub

        ' The grid's initialization ended.
        Friend Sub GridInitDone()
            If Not IsInitializing Then OnEndInit()
        End Sub

        Friend Overridable Sub Attach()
        End Sub

        Friend Overridable Sub Detach()
        End Sub

        Friend Overridable Sub DataSourceChanged()
        End Sub

        Friend Overridable Sub UpdateDisplay()
        End Sub

        Public Overridable Sub PopulateColumns()
        End Sub

        Public Overridable Sub RefreshData()
        End Sub

        Public Overridable Sub BeginDataUpdate()
        End Sub

        Public Overridable Sub EndDataUpdate()
        End Sub

        Protected Overridable Function SaveLayout() As XElement
            Return New XElement("Layout")
        End Function

        Protected Overridable Sub RestoreLayout(ByVal layout As XElement)
        End Sub

        Public Sub SaveLayoutToXml(ByVal xmlFile As String)
            SaveLayout().Save(xmlFile)
        End Sub

        Public Sub SaveLayoutToStream(ByVal stream As Stream)
            SaveLayout().Save(stream)
        End Sub

        Public Sub RestoreLayoutFromXml(ByVal xmlFile As String)
            RestoreLayout(XElement.Load(xmlFile))
        End Sub

        Public Sub RestoreLayoutFromStream(ByVal stream As Stream)
            RestoreLayout(XElement.Load(stream))
        End Sub

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing AndAlso mGrid IsNot Nothing Then
                Detach()
                mGrid.ViewCollection.Remove(Me)
            End If
            MyBase.Dispose(disposing)
        End Sub
    End Class

    ' A view with columns over the grid's data: keeps the rows in sort order, the focused row and
    ' column, the selected rows and the columns' order.
    Public MustInherit Class ColumnView
        Inherits BaseView

        Private ReadOnly mColumns As GridColumnCollection
        Private ReadOnly mSort As New List(Of GridColumn)
        Private mDataView As DataView
        Private mRows As New List(Of DataRow)
        Private mIndex As New Dictionary(Of DataRow, Integer)
        Private mRowsDirty As Boolean = True
        Private mLock As Integer
        Private mColumnsLock As Integer
        Private mFocused As Integer = InvalidRow
        Private mFocusedRow As DataRow
        Private mFocusedColumn As GridColumn
        Private ReadOnly mSelected As New HashSet(Of DataRow)
        Private mFilter As String = ""

        Public Event FocusedRowChanged As FocusedRowChangedEventHandler
        Public Event FocusedColumnChanged As FocusedColumnChangedEventHandler
        Public Event CellValueChanging As CellValueChangedEventHandler
        Public Event CellValueChanged As CellValueChangedEventHandler
        Public Event SelectionChanged As SelectionChangedEventHandler

        Protected Sub New()
            mColumns = New GridColumnCollection(Me)
        End Sub

        Public ReadOnly Property Columns As GridColumnCollection
            Get
                Return mColumns
            End Get
        End Property

        ' The table shown (Nothing before a data source is set).
        Public ReadOnly Property DataTable As DataTable
            Get
                If mDataView Is Nothing Then Return Nothing
                Return mDataView.Table
            End Get
        End Property

        Protected Overridable ReadOnly Property IsMultiSelect As Boolean
            Get
                Return False
            End Get
        End Property

#Region "data source and rows"
        Friend Overrides Sub DataSourceChanged()
            If mDataView IsNot Nothing Then RemoveHandler mDataView.ListChanged, AddressOf OnListChanged
            mDataView = Nothing
            Dim src As Object = If(GridControl Is Nothing, Nothing, GridControl.DataSource)
            If TypeOf src Is DataSet Then
                Dim ds As DataSet = DirectCast(src, DataSet)
                If ds.Tables.Count > 0 Then src = ds.Tables(0)
            End If
            If TypeOf src Is DataTable Then
                mDataView = New DataView(DirectCast(src, DataTable))
            ElseIf TypeOf src Is DataView Then
                mDataView = DirectCast(src, DataView)
            End If
            If mDataView IsNot Nothing Then
                If mFilter.Length > 0 AndAlso mDataView.RowFilter.Length = 0 Then mDataView.RowFilter = mFilter
                AddHandler mDataView.ListChanged, AddressOf OnListChanged
            End If
            mSelected.Clear()
            mRowsDirty = True
            If mColumns.Count = 0 Then
                PopulateColumns()
            Else
                ColumnsChanged()
            End If
            RefreshData()
        End Sub

        Private Sub OnListChanged(ByVal sender As Object, ByVal e As ListChangedEventArgs)
            Select Case e.ListChangedType
                Case ListChangedType.PropertyDescriptorAdded, ListChangedType.PropertyDescriptorChanged, ListChangedType.PropertyDescriptorDeleted
                    Return
                Case ListChangedType.ItemChanged
                    If Not mRowsDirty AndAlso e.NewIndex >= 0 AndAlso e.NewIndex < mDataView.Count Then
                        Dim h As Integer
                        If mIndex.TryGetValue(mDataView(e.NewIndex).Row, h) Then
                            If mLock > 0 OrElse InOrder(h) Then
                                OnRowChanged(h)
                            Else
                                MoveRow(h)
                            End If
                            Return
                        End If
                    End If
            End Select
            mRowsDirty = True
            ScheduleDisplay()
        End Sub

        ' Brings the rows up to date with the data: in sort order, or, while updates are held, keeping
        ' the rows where they were and adding new ones at the end.
        Protected Sub EnsureRows()
            If Not mRowsDirty Then Return
            mRowsDirty = False
            Dim current As New List(Of DataRow)
            If mDataView IsNot Nothing Then
                For Each drv As DataRowView In mDataView
                    current.Add(drv.Row)
                Next
            End If
            Dim rows As List(Of DataRow)
            If mLock > 0 Then
                Dim present As New HashSet(Of DataRow)(current)
                rows = New List(Of DataRow)
                For Each r As DataRow In mRows
                    If present.Contains(r) Then rows.Add(r)
                Next
                For Each r As DataRow In current
                    If Not mIndex.ContainsKey(r) Then rows.Add(r)
                Next
            Else
                rows = SortRows(current)
            End If
            mRows = rows
            mIndex = New Dictionary(Of DataRow, Integer)(rows.Count)
            For i As Integer = 0 To rows.Count - 1
                mIndex(rows(i)) = i
            Next
            mSelected.RemoveWhere(Function(r) Not mIndex.ContainsKey(r))
            ' The focused row keeps its focus where it moved to; the first row is focused when data comes.
            Dim h As Integer
            If mFocusedRow IsNot Nothing AndAlso mIndex.TryGetValue(mFocusedRow, h) Then
            ElseIf rows.Count = 0 Then
                h = InvalidRow
            ElseIf mFocused < 0 Then
                h = 0
            Else
                h = Math.Min(mFocused, rows.Count - 1)
            End If
            OnRowsRebuilt()
            SetFocus(h, False)
        End Sub

        ' The sort keys: each sorted column's field, with 1 (ascending) or -1 (descending).
        Private Function SortKeys() As List(Of KeyValuePair(Of DataColumn, Integer))
            Dim keys As New List(Of KeyValuePair(Of DataColumn, Integer))
            Dim t As DataTable = DataTable
            For Each c As GridColumn In mSort
                If t IsNot Nothing AndAlso t.Columns.Contains(c.FieldName) Then
                    keys.Add(New KeyValuePair(Of DataColumn, Integer)(t.Columns(c.FieldName), If(c.SortOrder = ColumnSortOrder.Descending, -1, 1)))
                End If
            Next
            Return keys
        End Function

        Private Function SortRows(ByVal rows As List(Of DataRow)) As List(Of DataRow)
            Dim keys As List(Of KeyValuePair(Of DataColumn, Integer)) = SortKeys()
            If keys.Count = 0 Then Return rows
            Dim order(rows.Count - 1) As Integer
            For i As Integer = 0 To order.Length - 1
                order(i) = i
            Next
            Array.Sort(order, Function(a As Integer, b As Integer)
                                  Dim r As Integer = CompareRows(rows(a), rows(b), keys)
                                  If r = 0 Then r = a.CompareTo(b)
                                  Return r
                              End Function)
            Dim result As New List(Of DataRow)(rows.Count)
            For Each i As Integer In order
                result.Add(rows(i))
            Next
            Return result
        End Function

        ' A changed row no longer sorts where it stood: it moves to its place (after its equals).
        Private Sub MoveRow(ByVal h As Integer)
            Dim keys As List(Of KeyValuePair(Of DataColumn, Integer)) = SortKeys()
            Dim r As DataRow = mRows(h)
            mRows.RemoveAt(h)
            Dim lo As Integer = 0, hi As Integer = mRows.Count
            Do While lo < hi
                Dim m As Integer = (lo + hi) \ 2
                If CompareRows(mRows(m), r, keys) <= 0 Then lo = m + 1 Else hi = m
            Loop
            mRows.Insert(lo, r)
            For i As Integer = Math.Min(h, lo) To Math.Max(h, lo)
                mIndex(mRows(i)) = i
            Next
            OnRowsRebuilt()
            Dim f As Integer = mFocused
            If mFocusedRow IsNot Nothing Then mIndex.TryGetValue(mFocusedRow, f)
            SetFocus(f, False)
        End Sub

        Private Shared Function CompareRows(ByVal a As DataRow, ByVal b As DataRow, ByVal keys As List(Of KeyValuePair(Of DataColumn, Integer))) As Integer
            For Each k As KeyValuePair(Of DataColumn, Integer) In keys
                Dim r As Integer = CompareValues(a(k.Key), b(k.Key)) * k.Value
                If r <> 0 Then Return r
            Next
            Return 0
        End Function

        Private Shared Function CompareValues(ByVal x As Object, ByVal y As Object) As Integer
            Dim xn As Boolean = x Is Nothing OrElse IsDBNull(x)
            Dim yn As Boolean = y Is Nothing OrElse IsDBNull(y)
            If xn OrElse yn Then Return If(xn, 0, 1) - If(yn, 0, 1)
            If TypeOf x Is String AndAlso TypeOf y Is String Then Return String.Compare(CStr(x), CStr(y), StringComparison.CurrentCulture)
            Dim cx As IComparable = TryCast(x, IComparable)
            If cx IsNot Nothing AndAlso x.GetType() Is y.GetType() Then Return cx.CompareTo(y)
            Return String.Compare(x.ToString(), y.ToString(), StringComparison.CurrentCulture)
        End Function

        ' True when the row at handle h still sorts between its neighbours.
        Private Function InOrder(ByVal h As Integer) As Boolean
            If mSort.Count = 0 Then Return True
            Dim keys As List(Of KeyValuePair(Of DataColumn, Integer)) = SortKeys()
            If h > 0 AndAlso CompareRows(mRows(h - 1), mRows(h), keys) > 0 Then Return False
            If h < mRows.Count - 1 AndAlso CompareRows(mRows(h), mRows(h + 1), keys) > 0 Then Return False
            Return True
        End Function

        ' Rows as they are now, without bringing them up to date (for drawing).
        Friend ReadOnly Property CurrentRows As List(Of DataRow)
            Get
                Return mRows
            End Get
        End Property

        Protected Overridable Sub OnRowsRebuilt()
        End Sub

        Protected Overridable Sub OnRowChanged(ByVal rowHandle As Integer)
        End Sub

        Protected Overridable Sub ScheduleDisplay()
        End Sub

        Public Overrides Sub RefreshData()
            mRowsDirty = True
            If mLock = 0 Then EnsureRows()
            UpdateDisplay()
        End Sub

        Public Overrides Sub BeginDataUpdate()
            EnsureRows()
            mLock += 1
        End Sub

        Public Overrides Sub EndDataUpdate()
            If mLock > 0 Then mLock -= 1
            If mLock = 0 Then RefreshData()
        End Sub

        Public Sub BeginSort()
            BeginDataUpdate()
        End Sub

        Public Sub EndSort()
            EndDataUpdate()
        End Sub

        Protected Overrides Sub OnEndInit()
            NormalizeVisibleIndexes()
            ColumnsChanged()
            RefreshData()
        End Sub

        ' The row filter (DataView.RowFilter syntax), "" for none.
        Public Property ActiveFilterString As String
            Get
                Return mFilter
            End Get
            Set(ByVal value As String)
                mFilter = If(value, "")
                ' This differs from the library, which parses its own criteria language and
                ' filters inside the grid. This stub assigns the string to the DataView's
                ' RowFilter, so a DataView given as the data source is filtered for every other
                ' user of it too.
                If mDataView IsNot Nothing Then mDataView.RowFilter = mFilter
                RefreshData()
            End Set
        End Property

#End Region

#Region "columns"
        Public Overrides Sub PopulateColumns()
            Dim t As DataTable = DataTable
            If t Is Nothing Then Return
            BeginColumnsUpdate()
            ClearSorting()
            mColumns.Clear()
            For i As Integer = 0 To t.Columns.Count - 1
                Dim dc As DataColumn = t.Columns(i)
                Dim name As New System.Text.StringBuilder("col")
                For Each ch As Char In dc.ColumnName
                    If Char.IsLetterOrDigit(ch) OrElse ch = "_"c Then name.Append(ch)
                Next
                Dim c As New GridColumn With {.FieldName = dc.ColumnName, .Name = name.ToString(), .Caption = dc.Caption}
                c.SetVisibleIndex(i)
                mColumns.Add(c)
            Next
            EndColumnsUpdate()
        End Sub

        Friend Sub BeginColumnsUpdate()
            mColumnsLock += 1
        End Sub

        Friend Sub EndColumnsUpdate()
            If mColumnsLock > 0 Then mColumnsLock -= 1
            If mColumnsLock = 0 Then
                NormalizeVisibleIndexes()
                ColumnsChanged()
            End If
        End Sub

        Private ReadOnly Property ColumnsHeld As Boolean
            Get
                Return mColumnsLock > 0 OrElse IsInitializing
            End Get
        End Property

        Friend Sub ColumnAdded(ByVal c As GridColumn)
            If c.SortOrder <> ColumnSortOrder.None AndAlso Not mSort.Contains(c) Then mSort.Add(c)
            If ColumnsHeld Then Return
            NormalizeVisibleIndexes()
            ColumnsChanged()
        End Sub

        Friend Sub ColumnRemoved(ByVal c As GridColumn)
            mSort.Remove(c)
            If mFocusedColumn Is c Then mFocusedColumn = Nothing
            If ColumnsHeld Then Return
            NormalizeVisibleIndexes()
            ColumnsChanged()
        End Sub

        ' The set of columns (or their fields) changed: the display is rebuilt.
        Friend Sub ColumnsChanged()
            If ColumnsHeld Then Return
            OnColumnsChanged()
        End Sub

        Protected Overridable Sub OnColumnsChanged()
        End Sub

        ' A column's caption, width, format or options changed.
        Friend Sub ColumnChanged(ByVal c As GridColumn)
            If ColumnsHeld Then Return
            OnColumnLayoutChanged()
        End Sub

        Protected Overridable Sub OnColumnLayoutChanged()
        End Sub

        ' A column's display format or appearance changed.
        Friend Sub ColumnAppearanceChanged(ByVal c As GridColumn)
            If Not ColumnsHeld Then OnColumnAppearanceChanged(c)
        End Sub

        Protected Overridable Sub OnColumnAppearanceChanged(ByVal c As GridColumn)
        End Sub

        ' The visible columns, in their order.
        Public Function VisibleColumnList() As List(Of GridColumn)
            Dim list As New List(Of GridColumn)
            For Each c As GridColumn In mColumns
                If c.VisibleIndex >= 0 Then list.Add(c)
            Next
            Dim pos As New Dictionary(Of GridColumn, Integer)
            For i As Integer = 0 To mColumns.Count - 1
                pos(mColumns(i)) = i
            Next
            list.Sort(Function(a, b)
                          Dim r As Integer = a.VisibleIndex.CompareTo(b.VisibleIndex)
                          If r = 0 Then r = pos(a).CompareTo(pos(b))
                          Return r
                      End Function)
            Return list
        End Function

        Private Sub NormalizeVisibleIndexes()
            Dim list As List(Of GridColumn) = VisibleColumnList()
            For i As Integer = 0 To list.Count - 1
                list(i).SetVisibleIndex(i)
            Next
        End Sub

        ' Puts column c at visible position index (at the end if past it); a negative index hides it.
        Friend Sub MoveColumn(ByVal c As GridColumn, ByVal index As Integer)
            If ColumnsHeld Then
                c.SetVisibleIndex(index)
                Return
            End If
            Dim list As List(Of GridColumn) = VisibleColumnList()
            list.Remove(c)
            c.SetVisibleIndex(-1)
            If index >= 0 Then list.Insert(Math.Min(index, list.Count), c)
            For i As Integer = 0 To list.Count - 1
                list(i).SetVisibleIndex(i)
            Next
            OnColumnLayoutChanged()
        End Sub

        ' Sets the visible order from the display (after the user dragged a column).
        Friend Sub SetVisibleOrder(ByVal list As List(Of GridColumn))
            For i As Integer = 0 To list.Count - 1
                list(i).SetVisibleIndex(i)
            Next
        End Sub

        Public Property FocusedColumn As GridColumn
            Get
                Return mFocusedColumn
            End Get
            Set(ByVal value As GridColumn)
                SetFocusedColumn(value, False)
            End Set
        End Property

        Friend Sub SetFocusedColumn(ByVal value As GridColumn, ByVal fromDisplay As Boolean)
            If value Is mFocusedColumn Then Return
            Dim prev As GridColumn = mFocusedColumn
            mFocusedColumn = value
            If Not fromDisplay Then ShowFocus()
            RaiseEvent FocusedColumnChanged(Me, New FocusedColumnChangedEventArgs(prev, value))
        End Sub
#End Region

#Region "sorting"
        Friend ReadOnly Property SortedColumns As List(Of GridColumn)
            Get
                Return mSort
            End Get
        End Property

        Friend Sub ColumnSortChanged(ByVal c As GridColumn)
            If c.SortOrder = ColumnSortOrder.None Then
                mSort.Remove(c)
            ElseIf Not mSort.Contains(c) Then
                mSort.Add(c)
            End If
            OnColumnLayoutChanged()
            RefreshData()
        End Sub

        Public Sub ClearSorting()
            For Each c As GridColumn In mSort
                c.SetSortOrder(ColumnSortOrder.None)
            Next
            mSort.Clear()
            OnColumnLayoutChanged()
            RefreshData()
        End Sub

#End Region

#Region "rows, focus and cells"
        Public ReadOnly Property DataRowCount As Integer
            Get
                EnsureRows()
                Return mRows.Count
            End Get
        End Property

        Public ReadOnly Property RowCount As Integer
            Get
                ' RowCount equals DataRowCount here because this stub has no grouping. In the
                ' library, RowCount also counts group rows.
                Return DataRowCount
            End Get
        End Property

        Public Function IsDataRow(ByVal rowHandle As Integer) As Boolean
            EnsureRows()
            Return rowHandle >= 0 AndAlso rowHandle < mRows.Count
        End Function

        Public Function GetDataRow(ByVal rowHandle As Integer) As DataRow
            If Not IsDataRow(rowHandle) Then Return Nothing
            Return mRows(rowHandle)
        End Function

        Public Property FocusedRowHandle As Integer
            Get
                EnsureRows()
                Return mFocused
            End Get
            Set(ByVal value As Integer)
                EnsureRows()
                If value >= mRows.Count Then value = mRows.Count - 1
                ' Negative handles other than InvalidRow are ignored here. The library uses
                ' negative handles for group rows and the new-item row, and can focus them.
                If value < 0 AndAlso value <> InvalidRow Then Return
                If mRows.Count = 0 Then value = InvalidRow
                SetFocus(value, False)
            End Set
        End Property

        Friend Sub SetFocus(ByVal rowHandle As Integer, ByVal fromDisplay As Boolean)
            Dim prev As Integer = mFocused
            mFocused = rowHandle
            mFocusedRow = If(rowHandle >= 0 AndAlso rowHandle < mRows.Count, mRows(rowHandle), Nothing)
            If Not fromDisplay Then ShowFocus()
            If prev <> rowHandle Then RaiseEvent FocusedRowChanged(Me, New FocusedRowChangedEventArgs(prev, rowHandle))
        End Sub

        ' The display shows the focused row: FocusedRowChanged tells of it.
        Protected Sub RaiseFocusShown()
            If IsDataRow(FocusedRowHandle) Then RaiseEvent FocusedRowChanged(Me, New FocusedRowChangedEventArgs(InvalidRow, mFocused))
        End Sub

        ' Shows the focused row and column in the display.
        Protected Overridable Sub ShowFocus()
        End Sub

        Public Sub MoveFirst()
            If DataRowCount > 0 Then FocusedRowHandle = 0
        End Sub

        Public Sub MoveLast()
            If DataRowCount > 0 Then FocusedRowHandle = DataRowCount - 1
        End Sub

        Public Sub MoveNext()
            If FocusedRowHandle < DataRowCount - 1 Then FocusedRowHandle = FocusedRowHandle + 1
        End Sub

        Public Sub MovePrev()
            If FocusedRowHandle > 0 Then FocusedRowHandle = FocusedRowHandle - 1
        End Sub

        Public ReadOnly Property IsFirstRow As Boolean
            Get
                Return FocusedRowHandle = 0
            End Get
        End Property

        Public ReadOnly Property IsLastRow As Boolean
            Get
                Return DataRowCount > 0 AndAlso FocusedRowHandle = DataRowCount - 1
            End Get
        End Property

        Private Function ColumnOf(ByVal fieldName As String) As GridColumn
            Dim c As GridColumn = mColumns(fieldName)
            If c Is Nothing Then c = New GridColumn With {.FieldName = fieldName}
            Return c
        End Function

        Private Function HasField(ByVal row As DataRow, ByVal column As GridColumn) As Boolean
            Return row IsNot Nothing AndAlso column IsNot Nothing AndAlso row.RowState <> DataRowState.Deleted AndAlso
                   row.RowState <> DataRowState.Detached AndAlso row.Table.Columns.Contains(column.FieldName)
        End Function

        Public Function GetRowCellValue(ByVal rowHandle As Integer, ByVal column As GridColumn) As Object
            Dim r As DataRow = GetDataRow(rowHandle)
            If Not HasField(r, column) Then Return Nothing
            Return r(column.FieldName)
        End Function

        Public Function GetRowCellValue(ByVal rowHandle As Integer, ByVal fieldName As String) As Object
            Return GetRowCellValue(rowHandle, ColumnOf(fieldName))
        End Function

        Public Function GetFocusedRowCellValue(ByVal column As GridColumn) As Object
            Return GetRowCellValue(FocusedRowHandle, column)
        End Function

        Public Function GetFocusedRowCellValue(ByVal fieldName As String) As Object
            Return GetRowCellValue(FocusedRowHandle, fieldName)
        End Function

        ' The text the cell shows: its value through the column's DisplayFormat.
        Public Function GetRowCellDisplayText(ByVal rowHandle As Integer, ByVal column As GridColumn) As String
            ' Only the column's DisplayFormat is applied. The library also formats through the
            ' column's in-place editor, so a column with a lookup or similar editor shows
            ' different text there.
            Return DisplayText(column, GetRowCellValue(rowHandle, column))
        End Function

        Public Function GetRowCellDisplayText(ByVal rowHandle As Integer, ByVal fieldName As String) As String
            Return GetRowCellDisplayText(rowHandle, ColumnOf(fieldName))
        End Function

        Friend Shared Function DisplayText(ByVal column As GridColumn, ByVal value As Object) As String
            If value Is Nothing OrElse IsDBNull(value) Then Return ""
            Return column.DisplayFormat.GetDisplayText(value)
        End Function

        ' Writes the value into the row's field and raises CellValueChanged.
        Public Sub SetRowCellValue(ByVal rowHandle As Integer, ByVal column As GridColumn, ByVal value As Object)
            Dim r As DataRow = GetDataRow(rowHandle)
            If Not HasField(r, column) Then Return
            r(column.FieldName) = If(value Is Nothing, DBNull.Value, value)
            RaiseEvent CellValueChanged(Me, New CellValueChangedEventArgs(rowHandle, column, value))
        End Sub

        Public Sub SetRowCellValue(ByVal rowHandle As Integer, ByVal fieldName As String, ByVal value As Object)
            SetRowCellValue(rowHandle, ColumnOf(fieldName), value)
        End Sub

        Public Sub SetFocusedRowCellValue(ByVal column As GridColumn, ByVal value As Object)
            SetRowCellValue(FocusedRowHandle, column, value)
        End Sub

        Public Sub SetFocusedRowCellValue(ByVal fieldName As String, ByVal value As Object)
            SetRowCellValue(FocusedRowHandle, fieldName, value)
        End Sub

        Protected Sub RaiseCellValueChanging(ByVal rowHandle As Integer, ByVal column As GridColumn, ByVal value As Object)
            RaiseEvent CellValueChanging(Me, New CellValueChangedEventArgs(rowHandle, column, value))
        End Sub

        ' Deletes the row from its table.
        Public Sub DeleteRow(ByVal rowHandle As Integer)
            Dim r As DataRow = GetDataRow(rowHandle)
            If r Is Nothing Then Return
            r.Delete()
            RefreshData()
        End Sub

        Public Sub DeleteSelectedRows()
            Dim rows As New List(Of DataRow)
            For Each h As Integer In GetSelectedRows()
                rows.Add(GetDataRow(h))
            Next
            For Each r As DataRow In rows
                If r IsNot Nothing AndAlso r.RowState <> DataRowState.Deleted AndAlso r.RowState <> DataRowState.Detached Then r.Delete()
            Next
            RefreshData()
        End Sub

        ' The first row from startRowHandle on whose cell shows this text; InvalidRowHandle if none.
        Public Function LocateByDisplayText(ByVal startRowHandle As Integer, ByVal column As GridColumn, ByVal text As String) As Integer
            For h As Integer = Math.Max(startRowHandle, 0) To DataRowCount - 1
                If String.Equals(GetRowCellDisplayText(h, column), text) Then Return h
            Next
            Return InvalidRow
        End Function

        Public Function LocateByValue(ByVal startRowHandle As Integer, ByVal column As GridColumn, ByVal value As Object) As Integer
            For h As Integer = Math.Max(startRowHandle, 0) To DataRowCount - 1
                Dim v As Object = GetRowCellValue(h, column)
                If Object.Equals(v, value) OrElse (v IsNot Nothing AndAlso value IsNot Nothing AndAlso Not IsDBNull(v) AndAlso
                                                   CompareValues(v, value) = 0 AndAlso v.GetType() Is value.GetType()) Then Return h
            Next
            Return InvalidRow
        End Function

        Public Function LocateByValue(ByVal startRowHandle As Integer, ByVal fieldName As String, ByVal value As Object) As Integer
            Return LocateByValue(startRowHandle, ColumnOf(fieldName), value)
        End Function

        Friend Overridable Sub BestFitColumn(ByVal c As GridColumn)
        End Sub

        Public Overridable Sub HideEditor()
        End Sub

#End Region

#Region "selection"
        ' Handles of the selected rows, in order (with single selection: the focused row).
        Public Function GetSelectedRows() As Integer()
            EnsureRows()
            If Not IsMultiSelect Then
                If mFocused >= 0 AndAlso mFocused < mRows.Count Then Return New Integer() {mFocused}
                Return New Integer() {}
            End If
            Dim list As New List(Of Integer)
            For Each r As DataRow In mSelected
                list.Add(mIndex(r))
            Next
            list.Sort()
            Return list.ToArray()
        End Function

        Public ReadOnly Property SelectedRowsCount As Integer
            Get
                Return GetSelectedRows().Length
            End Get
        End Property

        Public Sub SelectRow(ByVal rowHandle As Integer)
            If Not IsDataRow(rowHandle) Then Return
            If Not IsMultiSelect Then
                FocusedRowHandle = rowHandle
            ElseIf mSelected.Add(mRows(rowHandle)) Then
                SelectionDone(CollectionChangeAction.Add, rowHandle)
            End If
        End Sub

        Public Sub UnselectRow(ByVal rowHandle As Integer)
            If IsDataRow(rowHandle) AndAlso mSelected.Remove(mRows(rowHandle)) Then SelectionDone(CollectionChangeAction.Remove, rowHandle)
        End Sub

        Public Sub SelectRows(ByVal startRowHandle As Integer, ByVal endRowHandle As Integer)
            If Not IsMultiSelect Then
                SelectRow(endRowHandle)
                Return
            End If
            For h As Integer = Math.Max(0, Math.Min(startRowHandle, endRowHandle)) To Math.Min(DataRowCount - 1, Math.Max(startRowHandle, endRowHandle))
                mSelected.Add(mRows(h))
            Next
            SelectionDone(CollectionChangeAction.Refresh, InvalidRow)
        End Sub

        Public Sub SelectAll()
            SelectRows(0, DataRowCount - 1)
        End Sub

        Public Sub ClearSelection()
            If mSelected.Count = 0 Then
                ShowSelection()
                Return
            End If
            mSelected.Clear()
            SelectionDone(CollectionChangeAction.Refresh, InvalidRow)
        End Sub

        ' The display's selection became these rows.
        Friend Sub SetSelectionFromDisplay(ByVal rowHandles As IEnumerable(Of Integer))
            EnsureRows()
            Dim now As New HashSet(Of DataRow)
            For Each h As Integer In rowHandles
                If h >= 0 AndAlso h < mRows.Count Then now.Add(mRows(h))
            Next
            If now.SetEquals(mSelected) Then Return
            mSelected.Clear()
            mSelected.UnionWith(now)
            RaiseEvent SelectionChanged(Me, New SelectionChangedEventArgs(CollectionChangeAction.Refresh, InvalidRow))
        End Sub

        ' The selection mode changed: the highlighted rows are dropped, and the rows reported as selected
        ' (the focused row alone without multiple selection) changed with it.
        Protected Sub DropSelection()
            mSelected.Clear()
            If IsDataRow(FocusedRowHandle) Then RaiseEvent SelectionChanged(Me, New SelectionChangedEventArgs(CollectionChangeAction.Refresh, InvalidRow))
        End Sub

        Private Sub SelectionDone(ByVal action As CollectionChangeAction, ByVal rowHandle As Integer)
            ShowSelection()
            RaiseEvent SelectionChanged(Me, New SelectionChangedEventArgs(action, rowHandle))
        End Sub

        Protected Overridable Sub ShowSelection()
        End Sub
#End Region

#Region "layout"
        Protected Overrides Function SaveLayout() As XElement
            Dim root As New XElement("GridLayout", New XAttribute("View", Name), New XAttribute("Filter", mFilter))
            For Each c As GridColumn In mColumns
                root.Add(New XElement("Column",
                    New XAttribute("Name", c.Name), New XAttribute("FieldName", c.FieldName),
                    New XAttribute("Caption", c.Caption), New XAttribute("VisibleIndex", c.VisibleIndex),
                    New XAttribute("Width", c.Width), New XAttribute("SortOrder", c.SortOrder.ToString()),
                    New XAttribute("SortIndex", c.SortIndex),
                    New XAttribute("FormatType", c.DisplayFormat.FormatType.ToString()),
                    New XAttribute("FormatString", c.DisplayFormat.FormatString),
                    New XAttribute("AllowEdit", c.OptionsColumn.AllowEdit), New XAttribute("ReadOnly", c.OptionsColumn.ReadOnly),
                    New XAttribute("CellHAlignment", c.AppearanceCell.TextOptions.HAlignment.ToString()),
                    New XAttribute("HeaderHAlignment", c.AppearanceHeader.TextOptions.HAlignment.ToString()),
                    ColoursOf("Cell", c.AppearanceCell), ColoursOf("Header", c.AppearanceHeader)))
            Next
            Return root
        End Function

        ' The colours and gradient of a column's appearance, as layout attributes; none set is the default.
        Private Shared Function ColoursOf(ByVal prefix As String, ByVal a As AppearanceObject) As XAttribute()
            Return {New XAttribute(prefix & "ForeColor", Drawing.ColorTranslator.ToHtml(a.ForeColor)),
                    New XAttribute(prefix & "BackColor", Drawing.ColorTranslator.ToHtml(a.BackColor)),
                    New XAttribute(prefix & "BackColor2", Drawing.ColorTranslator.ToHtml(a.BackColor2)),
                    New XAttribute(prefix & "GradientMode", a.GradientMode.ToString())}
        End Function

        Private Shared Sub RestoreColours(ByVal prefix As String, ByVal a As AppearanceObject, ByVal e As XElement)
            a.ForeColor = Drawing.ColorTranslator.FromHtml(If(CStr(e.Attribute(prefix & "ForeColor")), ""))
            a.BackColor = Drawing.ColorTranslator.FromHtml(If(CStr(e.Attribute(prefix & "BackColor")), ""))
            a.BackColor2 = Drawing.ColorTranslator.FromHtml(If(CStr(e.Attribute(prefix & "BackColor2")), ""))
            a.GradientMode = CType([Enum].Parse(GetType(Drawing.Drawing2D.LinearGradientMode), If(CStr(e.Attribute(prefix & "GradientMode")), "Horizontal")), Drawing.Drawing2D.LinearGradientMode)
        End Sub

        Protected Overrides Sub RestoreLayout(ByVal layout As XElement)
            EnsureRows()
            BeginColumnsUpdate()
            Dim sorted As New SortedList(Of Integer, GridColumn)
            For Each c As GridColumn In mColumns
                c.SetSortOrder(ColumnSortOrder.None)
            Next
            mSort.Clear()
            For Each e As XElement In layout.Elements("Column")
                Dim c As GridColumn = Nothing
                Dim name As String = CStr(e.Attribute("Name"))
                If Not String.IsNullOrEmpty(name) Then c = mColumns.ColumnByName(name)
                If c Is Nothing Then c = mColumns.ColumnByFieldName(CStr(e.Attribute("FieldName")))
                If c Is Nothing Then Continue For
                c.Caption = CStr(e.Attribute("Caption"))
                c.SetVisibleIndex(CInt(e.Attribute("VisibleIndex")))
                c.SetWidthFromGrid(CInt(e.Attribute("Width")))
                c.DisplayFormat.FormatType = CType([Enum].Parse(GetType(FormatType), CStr(e.Attribute("FormatType"))), FormatType)
                c.DisplayFormat.FormatString = CStr(e.Attribute("FormatString"))
                c.OptionsColumn.AllowEdit = CBool(e.Attribute("AllowEdit"))
                c.OptionsColumn.ReadOnly = CBool(e.Attribute("ReadOnly"))
                c.AppearanceCell.TextOptions.HAlignment = CType([Enum].Parse(GetType(HorzAlignment), CStr(e.Attribute("CellHAlignment"))), HorzAlignment)
                c.AppearanceHeader.TextOptions.HAlignment = CType([Enum].Parse(GetType(HorzAlignment), CStr(e.Attribute("HeaderHAlignment"))), HorzAlignment)
                RestoreColours("Cell", c.AppearanceCell, e)
                RestoreColours("Header", c.AppearanceHeader, e)
                Dim order As ColumnSortOrder = CType([Enum].Parse(GetType(ColumnSortOrder), CStr(e.Attribute("SortOrder"))), ColumnSortOrder)
                Dim si As Integer = CInt(e.Attribute("SortIndex"))
                If order <> ColumnSortOrder.None Then
                    c.SetSortOrder(order)
                    sorted(If(si >= 0, si, 1000 + sorted.Count)) = c
                End If
            Next
            mSort.AddRange(sorted.Values)
            mFilter = If(CStr(layout.Attribute("Filter")), "")
            If mDataView IsNot Nothing Then mDataView.RowFilter = mFilter
            EndColumnsUpdate()
            RefreshData()
        End Sub
#End Region

    End Class

End Namespace
