' Stand-in for DevExpress.XtraGrid.Views.Grid (not the real library): GridView shows a ColumnView's rows
' in its GridControl's DataGridView (virtual mode) and turns the user's clicks, edits, sorting, column
' drags and selections into the view's state and events. Written from the calls in GARLAVIO and
' QuaveDor.
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms
Imports DevExpress.Data
Imports DevExpress.Utils
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo

Namespace DevExpress.XtraGrid.Views.Grid

    Public Enum GridMultiSelectMode
        RowSelect = 0
        CellSelect = 1
    End Enum

    Public Enum GroupFooterShowMode
        Hidden = 0
        VisibleIfExpanded = 1
        VisibleAlways = 2
    End Enum

    Public Class RowCellStyleEventArgs
        Inherits EventArgs
        Public Sub New(ByVal rowHandle As Integer, ByVal column As GridColumn, ByVal appearance As AppearanceObject)
            Me.RowHandle = rowHandle
            Me.Column = column
            Me.Appearance = appearance
        End Sub
        Public ReadOnly Property RowHandle As Integer
        Public ReadOnly Property Column As GridColumn
        Public ReadOnly Property Appearance As AppearanceObject
    End Class

    Public Delegate Sub RowCellStyleEventHandler(ByVal sender As Object, ByVal e As RowCellStyleEventArgs)

    ' Option bags: the settings that change the display tell the view.
    Public Class GridOptionsView
        Private ReadOnly mChanged As Action
        Private mShowFooter, mShowColumnHeaders, mShowIndicator As Boolean
        Friend Sub New(ByVal changed As Action)
            mChanged = changed
            mShowColumnHeaders = True
            mShowIndicator = True
        End Sub
        Public Property ShowFooter As Boolean
            Get
                Return mShowFooter
            End Get
            Set(ByVal value As Boolean)
                mShowFooter = value
                mChanged()
            End Set
        End Property
        Public Property ShowColumnHeaders As Boolean
            Get
                Return mShowColumnHeaders
            End Get
            Set(ByVal value As Boolean)
                mShowColumnHeaders = value
                mChanged()
            End Set
        End Property
        Public Property ShowIndicator As Boolean
            Get
                Return mShowIndicator
            End Get
            Set(ByVal value As Boolean)
                mShowIndicator = value
                mChanged()
            End Set
        End Property
        ''' <summary>
        ''' This setting and the ones after it are only stored and do not call the view back as the
        ''' three above do. In DevExpress, for example, ShowGroupPanel set to True shows a group-by
        ''' box above the headers, and ColumnAutoWidth set to True stretches the columns to fill the
        ''' view's width.
        ''' </summary>
        Public Property ShowGroupPanel As Boolean = True
        Public Property EnableAppearanceEvenRow As Boolean
        Public Property EnableAppearanceOddRow As Boolean
        Public Property ShowFilterPanelMode As ShowFilterPanelMode = ShowFilterPanelMode.Default
        Public Property ShowHorizontalLines As DefaultBoolean = DefaultBoolean.Default
        Public Property ShowVerticalLines As DefaultBoolean = DefaultBoolean.Default
        Public Property AllowCellMerge As Boolean
        Public Property ColumnAutoWidth As Boolean = True
        Public Property RowAutoHeight As Boolean
        Public Property AllowHtmlDrawHeaders As Boolean
        Public Property ShowDetailButtons As Boolean = True
    End Class

    Public Class GridOptionsSelection
        Private ReadOnly mChanged As Action
        Private mMultiSelect As Boolean
        Friend Sub New(ByVal changed As Action)
            mChanged = changed
        End Sub
        Public Property MultiSelect As Boolean
            Get
                Return mMultiSelect
            End Get
            Set(ByVal value As Boolean)
                If value = mMultiSelect Then Return
                mMultiSelect = value
                mChanged()
            End Set
        End Property
        ''' <summary>
        ''' MultiSelectMode is only stored. The display stays in full-row selection and
        ''' ShowSelection keeps the selection by row, so CellSelect acts here as RowSelect. In
        ''' DevExpress, CellSelect lets the user select single cells.
        ''' </summary>
        Public Property MultiSelectMode As GridMultiSelectMode = GridMultiSelectMode.RowSelect
    End Class

    Public Class GridOptionsBehavior
        Private ReadOnly mChanged As Action
        Private mEditable As Boolean = True
        Private mReadOnly As Boolean
        Friend Sub New(ByVal changed As Action)
            mChanged = changed
        End Sub
        Public Property Editable As Boolean
            Get
                Return mEditable
            End Get
            Set(ByVal value As Boolean)
                mEditable = value
                mChanged()
            End Set
        End Property
        Public Property [ReadOnly] As Boolean
            Get
                Return mReadOnly
            End Get
            Set(ByVal value As Boolean)
                mReadOnly = value
                mChanged()
            End Set
        End Property
        Public Property AllowAddRows As DefaultBoolean = DefaultBoolean.Default
        Public Property AllowDeleteRows As DefaultBoolean = DefaultBoolean.Default
    End Class

    Public Class GridOptionsCustomization
        Private ReadOnly mChanged As Action
        Private mAllowColumnMoving As Boolean = True
        Private mAllowColumnResizing As Boolean = True
        Private mAllowRowSizing As Boolean
        Friend Sub New(ByVal changed As Action)
            mChanged = changed
        End Sub
        Public Property AllowColumnMoving As Boolean
            Get
                Return mAllowColumnMoving
            End Get
            Set(ByVal value As Boolean)
                mAllowColumnMoving = value
                mChanged()
            End Set
        End Property
        Public Property AllowColumnResizing As Boolean
            Get
                Return mAllowColumnResizing
            End Get
            Set(ByVal value As Boolean)
                mAllowColumnResizing = value
                mChanged()
            End Set
        End Property
        Public Property AllowRowSizing As Boolean
            Get
                Return mAllowRowSizing
            End Get
            Set(ByVal value As Boolean)
                mAllowRowSizing = value
                mChanged()
            End Set
        End Property
        Public Property AllowSort As Boolean = True
        ''' <summary>
        ''' AllowFilter, AllowGroup and AllowQuickHideColumns are only stored. No filter button,
        ''' grouping or drag-off hiding of columns is offered here, whereas DevExpress offers each
        ''' of them while it is True. Only AllowSort is read, by Dgv_ColumnHeaderMouseClick.
        ''' </summary>
        Public Property AllowFilter As Boolean = True
        Public Property AllowGroup As Boolean = True
        Public Property AllowQuickHideColumns As Boolean = True
    End Class

    Public Class GridOptionsMenu
        ''' <summary>
        ''' These are only stored. A right click reaches the program only through the view's
        ''' MouseDown event, whereas DevExpress opens its own column, footer or group-panel menu
        ''' while these are True.
        ''' </summary>
        Public Property EnableColumnMenu As Boolean = True
        Public Property EnableFooterMenu As Boolean = True
        Public Property EnableGroupPanelMenu As Boolean = True
    End Class

    Public Class GridOptionsPrint
        Public Property EnableAppearanceEvenRow As Boolean
        Public Property EnableAppearanceOddRow As Boolean
        Public Property ExpandAllDetails As Boolean
        Public Property PrintDetails As Boolean
        Public Property PrintFooter As Boolean = True
        Public Property PrintGroupFooter As Boolean = True
    End Class

    Public Class GridViewAppearances
        ''' <summary>
        ''' These appearances are only stored. Cells take their look from each column's
        ''' AppearanceCell and from the RowCellStyle event, not from Row, EvenRow, OddRow or
        ''' FocusedRow, which DevExpress applies to the rows.
        ''' </summary>
        Public ReadOnly Property HeaderPanel As New AppearanceObject
        Public ReadOnly Property Row As New AppearanceObject
        Public ReadOnly Property EvenRow As New AppearanceObject
        Public ReadOnly Property OddRow As New AppearanceObject
        Public ReadOnly Property FocusedRow As New AppearanceObject
        Public ReadOnly Property GroupRow As New AppearanceObject
        Public ReadOnly Property Preview As New AppearanceObject
    End Class

    Public Class GridViewPrintAppearances
        Public ReadOnly Property HeaderPanel As New AppearanceObject
        Public ReadOnly Property Row As New AppearanceObject
        Public ReadOnly Property EvenRow As New AppearanceObject
        Public ReadOnly Property OddRow As New AppearanceObject
        Public ReadOnly Property GroupRow As New AppearanceObject
    End Class

    ' The grid view: rows and columns drawn by the GridControl's DataGridView.
    Public Class GridView
        Inherits ColumnView

        Private ReadOnly mOptionsView As GridOptionsView
        Private ReadOnly mOptionsSelection As GridOptionsSelection
        Private ReadOnly mOptionsBehavior As GridOptionsBehavior
        Private ReadOnly mOptionsCustomization As GridOptionsCustomization
        Private ReadOnly mOptionsMenu As New GridOptionsMenu
        Private ReadOnly mOptionsPrint As New GridOptionsPrint
        Private ReadOnly mOptionsLayout As New OptionsLayoutGrid
        Private ReadOnly mAppearance As New GridViewAppearances
        Private ReadOnly mAppearancePrint As New GridViewPrintAppearances
        Private mDgv As DataGridView
        Private mSyncing As Integer
        Private mDisplayPending As Boolean
        Private mRebinding As Boolean
        Private mFocusShown As Boolean
        Private mRebuilding As Boolean
        Private mFocusPending As Boolean
        Private mRedrawPending As Boolean
        Private mSelectionPending As Boolean
        Private mEditorHidden As Boolean
        Private mEditCell As Point = New Point(-1, -1)
        Private mColumnPanelRowHeight As Integer = -1
        Private mTopRowIndex As Integer
        Private mRowHeight As Integer

        Public Event RowCellStyle As RowCellStyleEventHandler
        Public Event DoubleClick As EventHandler
        Public Event MouseDown As MouseEventHandler

        Public Sub New()
            mOptionsView = New GridOptionsView(AddressOf ApplyOptions)
            mOptionsSelection = New GridOptionsSelection(AddressOf MultiSelectChanged)
            mOptionsBehavior = New GridOptionsBehavior(AddressOf ApplyOptions)
            mOptionsCustomization = New GridOptionsCustomization(AddressOf ApplyOptions)
            AddHandler FocusedRowChanged, Sub() mFocusShown = Shown AndAlso mDgv.Visible
        End Sub

        Public ReadOnly Property OptionsView As GridOptionsView
            Get
                Return mOptionsView
            End Get
        End Property

        Public ReadOnly Property OptionsSelection As GridOptionsSelection
            Get
                Return mOptionsSelection
            End Get
        End Property

        Public ReadOnly Property OptionsBehavior As GridOptionsBehavior
            Get
                Return mOptionsBehavior
            End Get
        End Property

        Public ReadOnly Property OptionsCustomization As GridOptionsCustomization
            Get
                Return mOptionsCustomization
            End Get
        End Property

        Public ReadOnly Property OptionsMenu As GridOptionsMenu
            Get
                Return mOptionsMenu
            End Get
        End Property

        Public ReadOnly Property OptionsPrint As GridOptionsPrint
            Get
                Return mOptionsPrint
            End Get
        End Property

        Public ReadOnly Property OptionsLayout As OptionsLayoutGrid
            Get
                Return mOptionsLayout
            End Get
        End Property

        Public ReadOnly Property Appearance As GridViewAppearances
            Get
                Return mAppearance
            End Get
        End Property

        Public ReadOnly Property AppearancePrint As GridViewPrintAppearances
            Get
                Return mAppearancePrint
            End Get
        End Property

        Public Property BorderStyle As DevExpress.XtraEditors.Controls.BorderStyles
        Public Property ShowButtonMode As ShowButtonModeEnum = ShowButtonModeEnum.Default
        Public Property GroupFooterShowMode As GroupFooterShowMode = GroupFooterShowMode.VisibleIfExpanded

        Protected Overrides ReadOnly Property IsMultiSelect As Boolean
            Get
                Return mOptionsSelection.MultiSelect
            End Get
        End Property

        ' Height of the column header panel; -1 = automatic.
        Public Property ColumnPanelRowHeight As Integer
            Get
                Return mColumnPanelRowHeight
            End Get
            Set(ByVal value As Integer)
                mColumnPanelRowHeight = value
                ApplyOptions()
            End Set
        End Property

        ' The row shown at the top of the display.
        Public Property TopRowIndex As Integer
            Get
                If mDgv IsNot Nothing AndAlso mDgv.RowCount > 0 AndAlso mDgv.FirstDisplayedScrollingRowIndex >= 0 Then Return mDgv.FirstDisplayedScrollingRowIndex
                Return mTopRowIndex
            End Get
            Set(ByVal value As Integer)
                mTopRowIndex = Math.Max(0, value)
                If mDgv IsNot Nothing AndAlso value >= 0 AndAlso value < mDgv.RowCount Then
                    Try
                        mDgv.FirstDisplayedScrollingRowIndex = value
                    Catch ex As InvalidOperationException
                    End Try
                End If
            End Set
        End Property

        Public Function CalcHitInfo(ByVal pt As Point) As GridHitInfo
            Dim hi As New GridHitInfo()
            If mDgv Is Nothing Then Return hi
            Dim ht As DataGridView.HitTestInfo = mDgv.HitTest(pt.X - mDgv.Left, pt.Y - mDgv.Top)
            If ht.ColumnIndex >= 0 AndAlso ht.ColumnIndex < mDgv.ColumnCount Then hi.Column = TryCast(mDgv.Columns(ht.ColumnIndex).Tag, GridColumn)
            If ht.RowIndex >= 0 AndAlso IsDataRow(ht.RowIndex) Then
                hi.RowHandle = ht.RowIndex
                hi.InRow = True
                hi.InRowCell = ht.Type = DataGridViewHitTestType.Cell
            End If
            hi.InColumn = ht.Type = DataGridViewHitTestType.ColumnHeader
            Return hi
        End Function

        Public Function CreateExportLink(ByVal provider As DevExpress.XtraExport.IExportProvider) As DevExpress.XtraGrid.Export.BaseExportLink
            Return New DevExpress.XtraGrid.Export.GridViewExportLink(Me, provider)
        End Function

        ' Writes the visible rows and columns (cell values, with the columns' formats) to an .xls file.
        Public Sub ExportToXls(ByVal filePath As String)
            Using p As New DevExpress.XtraExport.ExportXlsProvider(filePath)
                Dim link As DevExpress.XtraGrid.Export.BaseExportLink = CreateExportLink(p)
                link.ExportCellsAsDisplayText = False
                link.ExportTo(True)
            End Using
        End Sub

        Public Sub BestFitColumns()
            For Each c As GridColumn In VisibleColumnList()
                BestFitColumn(c)
            Next
        End Sub

        Friend Overrides Sub BestFitColumn(ByVal c As GridColumn)
            Dim f As Font = If(GridControl IsNot Nothing, GridControl.Font, Control.DefaultFont)
            Dim w As Integer = TextRenderer.MeasureText(c.GetCaption(), f).Width + 20
            ' At most the first 2000 data rows are measured, and a Boolean column is only widened
            ' to at least 30 pixels. DevExpress measures every row unless
            ' OptionsView.BestFitMaxRowCount sets a limit.
            Dim n As Integer = Math.Min(DataRowCount, 2000)
            If IsBooleanColumn(c) Then
                w = Math.Max(w, 30)
            Else
                For h As Integer = 0 To n - 1
                    w = Math.Max(w, TextRenderer.MeasureText(GetRowCellDisplayText(h, c), f).Width + 10)
                Next
            End If
            c.Width = Math.Max(w, c.MinWidth)
        End Sub

        Private Function IsBooleanColumn(ByVal c As GridColumn) As Boolean
            Dim t As System.Data.DataTable = DataTable
            Return t IsNot Nothing AndAlso t.Columns.Contains(c.FieldName) AndAlso t.Columns(c.FieldName).DataType Is GetType(Boolean)
        End Function

        Private Function IsEditable(ByVal c As GridColumn) As Boolean
            If Not mOptionsBehavior.Editable OrElse mOptionsBehavior.ReadOnly OrElse Not c.OptionsColumn.AllowEdit OrElse c.OptionsColumn.ReadOnly Then Return False
            Dim t As System.Data.DataTable = DataTable
            Return t IsNot Nothing AndAlso t.Columns.Contains(c.FieldName) AndAlso Not t.Columns(c.FieldName).ReadOnly
        End Function

        ' Ends editing in the cell without writing what was typed.
        Public Overrides Sub HideEditor()
            mEditorHidden = True
            If mDgv IsNot Nothing AndAlso mDgv.IsCurrentCellInEditMode Then
                mSyncing += 1
                Try
                    mDgv.CancelEdit()
                    mDgv.EndEdit()
                Finally
                    mSyncing -= 1
                End Try
            End If
        End Sub

#Region "display"
        Friend Overrides Sub Attach()
            mDgv = GridControl.Grid
            mRowHeight = mDgv.RowTemplate.Height
            AddHandler mDgv.CellValueNeeded, AddressOf Dgv_CellValueNeeded
            AddHandler mDgv.CellValuePushed, AddressOf Dgv_CellValuePushed
            AddHandler mDgv.CellFormatting, AddressOf Dgv_CellFormatting
            AddHandler mDgv.CellPainting, AddressOf Dgv_CellPainting
            AddHandler mDgv.CellBeginEdit, AddressOf Dgv_CellBeginEdit
            AddHandler mDgv.CellEndEdit, AddressOf Dgv_CellEndEdit
            AddHandler mDgv.CurrentCellDirtyStateChanged, AddressOf Dgv_DirtyStateChanged
            AddHandler mDgv.CellContentClick, AddressOf Dgv_CellContentClick
            AddHandler mDgv.HandleCreated, AddressOf Dgv_Rebinding
            AddHandler mDgv.HandleCreated, AddressOf Dgv_Showing
            AddHandler mDgv.VisibleChanged, AddressOf Dgv_Showing
            AddHandler mDgv.BindingContextChanged, AddressOf Dgv_Rebinding
            AddHandler mDgv.CurrentCellChanged, AddressOf Dgv_CurrentCellChanged
            AddHandler mDgv.SelectionChanged, AddressOf Dgv_SelectionChanged
            AddHandler mDgv.ColumnHeaderMouseClick, AddressOf Dgv_ColumnHeaderMouseClick
            AddHandler mDgv.ColumnWidthChanged, AddressOf Dgv_ColumnWidthChanged
            AddHandler mDgv.ColumnDisplayIndexChanged, AddressOf Dgv_ColumnDisplayIndexChanged
            AddHandler mDgv.DataError, AddressOf Dgv_DataError
            AddHandler mDgv.MouseDown, AddressOf Dgv_MouseDown
            AddHandler mDgv.DoubleClick, AddressOf Dgv_DoubleClick
            DataSourceChanged()
            ApplyOptions()
        End Sub

        Friend Overrides Sub Detach()
            If mDgv Is Nothing Then Return
            RemoveHandler mDgv.CellValueNeeded, AddressOf Dgv_CellValueNeeded
            RemoveHandler mDgv.CellValuePushed, AddressOf Dgv_CellValuePushed
            RemoveHandler mDgv.CellFormatting, AddressOf Dgv_CellFormatting
            RemoveHandler mDgv.CellPainting, AddressOf Dgv_CellPainting
            RemoveHandler mDgv.CellBeginEdit, AddressOf Dgv_CellBeginEdit
            RemoveHandler mDgv.CellEndEdit, AddressOf Dgv_CellEndEdit
            RemoveHandler mDgv.CurrentCellDirtyStateChanged, AddressOf Dgv_DirtyStateChanged
            RemoveHandler mDgv.CellContentClick, AddressOf Dgv_CellContentClick
            RemoveHandler mDgv.HandleCreated, AddressOf Dgv_Rebinding
            RemoveHandler mDgv.HandleCreated, AddressOf Dgv_Showing
            RemoveHandler mDgv.VisibleChanged, AddressOf Dgv_Showing
            RemoveHandler mDgv.BindingContextChanged, AddressOf Dgv_Rebinding
            RemoveHandler mDgv.CurrentCellChanged, AddressOf Dgv_CurrentCellChanged
            RemoveHandler mDgv.SelectionChanged, AddressOf Dgv_SelectionChanged
            RemoveHandler mDgv.ColumnHeaderMouseClick, AddressOf Dgv_ColumnHeaderMouseClick
            RemoveHandler mDgv.ColumnWidthChanged, AddressOf Dgv_ColumnWidthChanged
            RemoveHandler mDgv.ColumnDisplayIndexChanged, AddressOf Dgv_ColumnDisplayIndexChanged
            RemoveHandler mDgv.DataError, AddressOf Dgv_DataError
            RemoveHandler mDgv.MouseDown, AddressOf Dgv_MouseDown
            RemoveHandler mDgv.DoubleClick, AddressOf Dgv_DoubleClick
            Dim g As DataGridView = mDgv
            mDgv = Nothing
            If Not g.IsDisposed Then
                g.Rows.Clear()
                g.Columns.Clear()
            End If
        End Sub

        Private ReadOnly Property Shown As Boolean
            Get
                Return mDgv IsNot Nothing AndAlso Not mDgv.IsDisposed
            End Get
        End Property

        Private Sub MultiSelectChanged()
            DropSelection()
            ApplyOptions()
            ShowSelection()
        End Sub

        Private Sub ApplyOptions()
            If Not Shown Then Return
            mSyncing += 1
            Try
                mDgv.MultiSelect = mOptionsSelection.MultiSelect
                mDgv.ColumnHeadersVisible = mOptionsView.ShowColumnHeaders
                mDgv.RowHeadersVisible = mOptionsView.ShowIndicator
                mDgv.AllowUserToOrderColumns = mOptionsCustomization.AllowColumnMoving
                mDgv.AllowUserToResizeColumns = mOptionsCustomization.AllowColumnResizing
                mDgv.AllowUserToResizeRows = mOptionsCustomization.AllowRowSizing
                If mColumnPanelRowHeight > 0 Then
                    mDgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
                    mDgv.ColumnHeadersHeight = Math.Max(mColumnPanelRowHeight, TallestFont(True) + mRowHeight - mDgv.Font.Height)
                End If
            Finally
                mSyncing -= 1
            End Try
            OnColumnLayoutChanged()
            ShowFooter()
        End Sub

        ' The columns changed: one display column per view column, each bound to it through its Tag.
        Protected Overrides Sub OnColumnsChanged()
            If Not Shown Then Return
            mRebuilding = True
            mSyncing += 1
            Try
                mDgv.CancelEdit()
                mDgv.CurrentCell = Nothing
                mDgv.Rows.Clear()
                mDgv.Columns.Clear()
                Dim order As List(Of GridColumn) = VisibleColumnList()
                For Each c As GridColumn In Columns
                    If Not order.Contains(c) Then order.Add(c)
                Next
                For Each c As GridColumn In order
                    Dim dc As DataGridViewColumn
                    If IsBooleanColumn(c) Then
                        dc = New DataGridViewCheckBoxColumn()
                    Else
                        dc = New DataGridViewTextBoxColumn()
                    End If
                    dc.Tag = c
                    dc.SortMode = DataGridViewColumnSortMode.Programmatic
                    c.GridCol = dc
                    mDgv.Columns.Add(dc)
                Next
            Finally
                mSyncing -= 1
            End Try
            OnColumnLayoutChanged()
            mRebuilding = False
            OnRowsRebuilt()
            ShowFocus()
        End Sub

        ' Captions, widths, order, visibility, sort marks, editability and look of the display's columns; the rows' height.
        Protected Overrides Sub OnColumnLayoutChanged()
            If Not Shown Then Return
            ' The display's columns stand in the view's visible order; when that order changed they are made anew.
            Dim shownOrder As New List(Of DataGridViewColumn)
            For Each dc As DataGridViewColumn In mDgv.Columns
                If TypeOf dc.Tag Is GridColumn AndAlso DirectCast(dc.Tag, GridColumn).VisibleIndex >= 0 Then shownOrder.Add(dc)
            Next
            shownOrder.Sort(Function(a, b) a.DisplayIndex.CompareTo(b.DisplayIndex))
            Dim wanted As List(Of GridColumn) = VisibleColumnList()
            Dim same As Boolean = shownOrder.Count = wanted.Count
            For i As Integer = 0 To Math.Min(shownOrder.Count, wanted.Count) - 1
                If shownOrder(i).Tag IsNot wanted(i) Then same = False
            Next
            If Not same AndAlso Not mRebuilding Then
                OnColumnsChanged()
                Return
            End If
            mSyncing += 1
            Try
                For Each c As GridColumn In Columns
                    Dim dc As DataGridViewColumn = c.GridCol
                    If dc Is Nothing OrElse dc.DataGridView IsNot mDgv Then Continue For
                    dc.Visible = c.VisibleIndex >= 0
                    dc.HeaderText = c.GetCaption()
                    dc.MinimumWidth = Math.Max(2, Math.Min(c.MinWidth, c.Width))
                    dc.Width = c.Width
                    dc.ReadOnly = Not IsEditable(c)
                    Select Case c.SortOrder
                        Case ColumnSortOrder.Ascending : dc.HeaderCell.SortGlyphDirection = SortOrder.Ascending
                        Case ColumnSortOrder.Descending : dc.HeaderCell.SortGlyphDirection = SortOrder.Descending
                        Case Else : dc.HeaderCell.SortGlyphDirection = SortOrder.None
                    End Select
                    ShowAppearance(c)
                Next
                FitRows()
            Finally
                mSyncing -= 1
            End Try
            ShowFooter()
            mDgv.Invalidate()
        End Sub

        Protected Overrides Sub OnColumnAppearanceChanged(ByVal c As GridColumn)
            If Not Shown OrElse c.GridCol Is Nothing OrElse c.GridCol.DataGridView IsNot mDgv Then Return
            ShowAppearance(c)
            FitRows()
            mDgv.Invalidate()
        End Sub

        ' The height of the tallest font of the visible columns' cells (or headers).
        Private Function TallestFont(ByVal header As Boolean) As Integer
            Dim h As Integer = mDgv.Font.Height
            For Each c As GridColumn In VisibleColumnList()
                h = Math.Max(h, If(OwnFont(If(header, c.AppearanceHeader.Font, c.AppearanceCell.Font)), mDgv.Font).Height)
            Next
            Return h
        End Function

        ' The rows are as tall as their tallest font needs, and never lower than the display's own rows.
        Private Sub FitRows()
            Dim h As Integer = Math.Max(mRowHeight, TallestFont(False) + mRowHeight - mDgv.Font.Height)
            If h = mDgv.RowTemplate.Height Then Return
            mDgv.RowTemplate.Height = h
            For Each r As DataGridViewRow In mDgv.Rows
                r.Height = h
            Next
        End Sub

        ' The alignment, font and colours of a column's cells and header; what is not set is the grid's.
        ' Its background's end colour (BackColor2) is drawn by Dgv_CellPainting.
        Private Sub ShowAppearance(ByVal c As GridColumn)
            Dim dc As DataGridViewColumn = c.GridCol
            Dim a As AppearanceObject = c.AppearanceCell
            dc.DefaultCellStyle.Alignment = Alignment(a.TextOptions.HAlignment)
            dc.HeaderCell.Style.Alignment = Alignment(c.AppearanceHeader.TextOptions.HAlignment)
            dc.DefaultCellStyle.Font = OwnFont(a.Font)
            dc.HeaderCell.Style.Font = OwnFont(c.AppearanceHeader.Font)
            dc.DefaultCellStyle.ForeColor = a.ForeColor
            dc.DefaultCellStyle.BackColor = a.BackColor
        End Sub

        Private Shared Function OwnFont(ByVal f As Font) As Font
            If f Is Nothing OrElse f.Equals(Control.DefaultFont) Then Return Nothing
            Return f
        End Function

        Private Shared Function Alignment(ByVal h As HorzAlignment) As DataGridViewContentAlignment
            Select Case h
                Case HorzAlignment.Center : Return DataGridViewContentAlignment.MiddleCenter
                Case HorzAlignment.Far : Return DataGridViewContentAlignment.MiddleRight
                Case HorzAlignment.Near : Return DataGridViewContentAlignment.MiddleLeft
                Case Else : Return DataGridViewContentAlignment.NotSet
            End Select
        End Function

        ' The rows changed: the display gets their number, the focus and the selection.
        Protected Overrides Sub OnRowsRebuilt()
            If Not Shown Then Return
            Dim n As Integer = If(mDgv.ColumnCount = 0, 0, CurrentRows.Count)
            mSyncing += 1
            Try
                If mDgv.RowCount <> n Then
                    mDgv.CancelEdit()
                    ' Mono's DataGridView removes rows one by one, slowly: many go at once.
                    If mDgv.RowCount - n > 50 Then
                        mDgv.CurrentCell = Nothing
                        mDgv.Rows.Clear()
                    End If
                    mDgv.RowCount = n
                End If
            Finally
                mSyncing -= 1
            End Try
            ShowFooter()
            mDgv.Invalidate()
        End Sub

        ' A row's values changed: the display is redrawn once the current work is done.
        Protected Overrides Sub OnRowChanged(ByVal rowHandle As Integer)
            If Not Shown OrElse mRedrawPending Then Return
            If Not mDgv.IsHandleCreated Then
                ShowFooter()
                Return
            End If
            mRedrawPending = True
            mDgv.BeginInvoke(New MethodInvoker(Sub()
                                                   mRedrawPending = False
                                                   If Not Shown Then Return
                                                   ShowFooter()
                                                   mDgv.Invalidate()
                                               End Sub))
        End Sub

        Protected Overrides Sub ScheduleDisplay()
            If Not Shown OrElse mDisplayPending OrElse Not mDgv.IsHandleCreated Then Return
            mDisplayPending = True
            mDgv.BeginInvoke(New MethodInvoker(AddressOf UpdateDisplay))
        End Sub

        Friend Overrides Sub UpdateDisplay()
            mDisplayPending = False
            If Not Shown Then Return
            EnsureRows()
            OnRowsRebuilt()
            ShowFocus()
        End Sub

        ' The display's current cell follows the view's focus once the current work is done (moving it is
        ' slow in Mono's DataGridView); before the display has a handle, Dgv_Rebinding shows it.
        Protected Overrides Sub ShowFocus()
            If Not Shown OrElse mFocusPending OrElse Not mDgv.IsHandleCreated Then Return
            mFocusPending = True
            mDgv.BeginInvoke(New MethodInvoker(AddressOf ShowFocusNow))
        End Sub

        Private Sub ShowFocusNow()
            mFocusPending = False
            If Not Shown Then Return
            Dim h As Integer = FocusedRowHandle
            mSyncing += 1
            Try
                If h >= 0 AndAlso h < mDgv.RowCount Then
                    Dim col As Integer = -1
                    If FocusedColumn IsNot Nothing AndAlso FocusedColumn.GridCol IsNot Nothing AndAlso FocusedColumn.GridCol.Visible AndAlso FocusedColumn.GridCol.DataGridView Is mDgv Then
                        col = FocusedColumn.GridCol.Index
                    Else
                        For Each dc As DataGridViewColumn In mDgv.Columns
                            If dc.Visible AndAlso (col < 0 OrElse dc.DisplayIndex < mDgv.Columns(col).DisplayIndex) Then col = dc.Index
                        Next
                    End If
                    If col >= 0 AndAlso (mDgv.CurrentCell Is Nothing OrElse mDgv.CurrentCell.RowIndex <> h OrElse mDgv.CurrentCell.ColumnIndex <> col) Then
                        mDgv.CurrentCell = mDgv(col, h)
                    End If
                ElseIf mDgv.CurrentCell IsNot Nothing Then
                    mDgv.CurrentCell = Nothing
                End If
            Catch ex As InvalidOperationException
            Finally
                mSyncing -= 1
            End Try
            ShowSelection()
        End Sub

        Protected Overrides Sub ShowSelection()
            If Not Shown OrElse Not mOptionsSelection.MultiSelect Then Return
            mSyncing += 1
            Try
                Dim sel As New HashSet(Of Integer)(GetSelectedRows())
                For Each r As DataGridViewRow In mDgv.SelectedRows
                    If Not sel.Contains(r.Index) Then r.Selected = False
                Next
                For Each h As Integer In sel
                    If h < mDgv.RowCount AndAlso Not mDgv.Rows(h).Selected Then mDgv.Rows(h).Selected = True
                Next
            Finally
                mSyncing -= 1
            End Try
        End Sub

        ' The footer line: each column's summary (count, sum, ...) through its DisplayFormat.
        Private Sub ShowFooter()
            If Not Shown Then Return
            Dim footer As Label = GridControl.Footer
            Dim parts As New List(Of String)
            If mOptionsView.ShowFooter Then
                For Each c As GridColumn In VisibleColumnList()
                    Dim s As GridColumnSummaryItem = c.SummaryItem
                    If s.SummaryType = SummaryItemType.None Then Continue For
                    Dim v As Object = Summary(s, c)
                    Dim fmt As String = If(String.IsNullOrEmpty(s.DisplayFormat), "{0}", s.DisplayFormat)
                    Try
                        parts.Add(String.Format(fmt, v))
                    Catch ex As FormatException
                        parts.Add(Convert.ToString(v))
                    End Try
                Next
            End If
            ' All summaries go into one Label line under the grid, joined by spaces, whereas
            ' DevExpress draws each summary in a footer cell below its own column.
            footer.Text = String.Join("     ", parts)
            footer.Visible = parts.Count > 0
        End Sub

        Private Function Summary(ByVal s As GridColumnSummaryItem, ByVal c As GridColumn) As Object
            Dim rows As List(Of System.Data.DataRow) = CurrentRows
            If s.SummaryType = SummaryItemType.Count Then Return rows.Count
            Dim field As String = If(String.IsNullOrEmpty(s.FieldName), c.FieldName, s.FieldName)
            Dim t As System.Data.DataTable = DataTable
            If t Is Nothing OrElse Not t.Columns.Contains(field) Then Return 0
            Dim total As Double = 0, n As Integer = 0, min As Double = Double.MaxValue, max As Double = Double.MinValue
            For Each r As System.Data.DataRow In rows
                If r.RowState = System.Data.DataRowState.Deleted OrElse r.RowState = System.Data.DataRowState.Detached Then Continue For
                Dim v As Object = r(field)
                If IsDBNull(v) Then Continue For
                Dim d As Double
                If Not Double.TryParse(Convert.ToString(v), d) Then Continue For
                total += d : n += 1
                min = Math.Min(min, d) : max = Math.Max(max, d)
            Next
            Select Case s.SummaryType
                Case SummaryItemType.Sum : Return total
                Case SummaryItemType.Average : Return If(n = 0, 0, total / n)
                Case SummaryItemType.Min : Return If(n = 0, 0, min)
                Case SummaryItemType.Max : Return If(n = 0, 0, max)
            End Select
            Return 0
        End Function
#End Region

#Region "display events"
        Private Function ColumnAt(ByVal index As Integer) As GridColumn
            If mDgv Is Nothing OrElse index < 0 OrElse index >= mDgv.ColumnCount Then Return Nothing
            Return TryCast(mDgv.Columns(index).Tag, GridColumn)
        End Function

        Private Function RowAt(ByVal index As Integer) As System.Data.DataRow
            Dim rows As List(Of System.Data.DataRow) = CurrentRows
            If index < 0 OrElse index >= rows.Count Then Return Nothing
            Dim r As System.Data.DataRow = rows(index)
            If r.RowState = System.Data.DataRowState.Deleted OrElse r.RowState = System.Data.DataRowState.Detached Then Return Nothing
            Return r
        End Function

        Private Sub Dgv_CellValueNeeded(ByVal sender As Object, ByVal e As DataGridViewCellValueEventArgs)
            Dim c As GridColumn = ColumnAt(e.ColumnIndex)
            Dim r As System.Data.DataRow = RowAt(e.RowIndex)
            If c Is Nothing OrElse r Is Nothing OrElse Not r.Table.Columns.Contains(c.FieldName) Then Return
            Dim v As Object = r(c.FieldName)
            If TypeOf mDgv.Columns(e.ColumnIndex) Is DataGridViewCheckBoxColumn Then
                e.Value = Not IsDBNull(v) AndAlso CBool(v)
            ElseIf mEditCell.X = e.ColumnIndex AndAlso mEditCell.Y = e.RowIndex Then
                e.Value = If(IsDBNull(v), "", Convert.ToString(v))
            Else
                e.Value = DisplayText(c, v)
            End If
        End Sub

        ' An edited cell: CellValueChanging, then (unless a handler hid the editor) the value is written.
        Private Sub Dgv_CellValuePushed(ByVal sender As Object, ByVal e As DataGridViewCellValueEventArgs)
            If mSyncing > 0 Then Return
            ApplyEdit(e.RowIndex, ColumnAt(e.ColumnIndex), e.Value)
        End Sub

        Private Sub ApplyEdit(ByVal rowIndex As Integer, ByVal c As GridColumn, ByVal value As Object)
            Dim r As System.Data.DataRow = RowAt(rowIndex)
            If c Is Nothing OrElse r Is Nothing OrElse Not r.Table.Columns.Contains(c.FieldName) Then Return
            Dim type As Type = r.Table.Columns(c.FieldName).DataType
            If value Is Nothing OrElse (TypeOf value Is String AndAlso CStr(value).Length = 0 AndAlso type IsNot GetType(String)) Then
                value = DBNull.Value
            ElseIf value.GetType() IsNot type Then
                Try
                    value = Convert.ChangeType(value, type, Globalization.CultureInfo.CurrentCulture)
                Catch ex As Exception
                    Return
                End Try
            End If
            mEditorHidden = False
            RaiseCellValueChanging(rowIndex, c, value)
            If mEditorHidden Then
                mEditorHidden = False
            Else
                SetRowCellValue(rowIndex, c, value)
            End If
            If Shown AndAlso rowIndex < mDgv.RowCount Then mDgv.InvalidateRow(rowIndex)
        End Sub

        ' Where a click toggles a check box without marking the cell dirty (Mono), the click writes it.
        Private Sub Dgv_CellContentClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs)
            If mSyncing > 0 OrElse e.RowIndex < 0 OrElse Not (TypeOf mDgv.Columns(e.ColumnIndex) Is DataGridViewCheckBoxColumn) Then Return
            Dim cell As DataGridViewCell = mDgv.CurrentCell
            If cell Is Nothing OrElse cell.RowIndex <> e.RowIndex OrElse cell.ColumnIndex <> e.ColumnIndex OrElse cell.ReadOnly Then Return
            Dim c As GridColumn = ColumnAt(e.ColumnIndex)
            Dim r As System.Data.DataRow = RowAt(e.RowIndex)
            If c Is Nothing OrElse r Is Nothing Then Return
            Dim shown As Boolean = CBool(cell.EditedFormattedValue)
            Dim v As Object = r(c.FieldName)
            If shown = (Not IsDBNull(v) AndAlso CBool(v)) Then Return
            ApplyEdit(e.RowIndex, c, shown)
            mSyncing += 1
            Try
                mDgv.CancelEdit()
                mDgv.EndEdit()
            Finally
                mSyncing -= 1
            End Try
            mDgv.InvalidateRow(e.RowIndex)
        End Sub

        ' A check box writes as soon as it is clicked.
        Private Sub Dgv_DirtyStateChanged(ByVal sender As Object, ByVal e As EventArgs)
            If mSyncing > 0 Then Return
            If mDgv.IsCurrentCellDirty AndAlso TypeOf mDgv.CurrentCell Is DataGridViewCheckBoxCell Then
                mDgv.CommitEdit(DataGridViewDataErrorContexts.Commit)
                mDgv.EndEdit()
            End If
        End Sub

        Private Sub Dgv_CellBeginEdit(ByVal sender As Object, ByVal e As DataGridViewCellCancelEventArgs)
            Dim c As GridColumn = ColumnAt(e.ColumnIndex)
            If c Is Nothing OrElse Not IsEditable(c) Then
                e.Cancel = True
                Return
            End If
            mEditorHidden = False
            mEditCell = New Point(e.ColumnIndex, e.RowIndex)
        End Sub

        Private Sub Dgv_CellEndEdit(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs)
            mEditCell = New Point(-1, -1)
            If e.RowIndex >= 0 AndAlso e.RowIndex < mDgv.RowCount Then mDgv.InvalidateRow(e.RowIndex)
        End Sub

        Private Sub Dgv_CellFormatting(ByVal sender As Object, ByVal e As DataGridViewCellFormattingEventArgs)
            If RowCellStyleEvent Is Nothing OrElse e.RowIndex < 0 Then Return
            Dim c As GridColumn = ColumnAt(e.ColumnIndex)
            If c Is Nothing OrElse RowAt(e.RowIndex) Is Nothing Then Return
            Dim a As New AppearanceObject With {.BackColor = e.CellStyle.BackColor, .ForeColor = e.CellStyle.ForeColor, .Font = e.CellStyle.Font}
            RaiseEvent RowCellStyle(Me, New RowCellStyleEventArgs(e.RowIndex, c, a))
            If Not a.BackColor.IsEmpty Then e.CellStyle.BackColor = a.BackColor
            If Not a.ForeColor.IsEmpty Then e.CellStyle.ForeColor = a.ForeColor
            If a.Font IsNot Nothing Then e.CellStyle.Font = a.Font
        End Sub

        ' A column with an end colour: its cells' background runs from their own colour to it, in its gradient mode.
        Private Sub Dgv_CellPainting(ByVal sender As Object, ByVal e As DataGridViewCellPaintingEventArgs)
            Dim c As GridColumn = ColumnAt(e.ColumnIndex)
            If e.RowIndex < 0 OrElse c Is Nothing OrElse c.AppearanceCell.BackColor2.IsEmpty OrElse (e.State And DataGridViewElementStates.Selected) <> 0 Then Return
            If e.CellBounds.Width <= 0 OrElse e.CellBounds.Height <= 0 Then Return
            Using b As New Drawing2D.LinearGradientBrush(e.CellBounds, e.CellStyle.BackColor, c.AppearanceCell.BackColor2, c.AppearanceCell.GradientMode)
                e.Graphics.FillRectangle(b, e.CellBounds)
            End Using
            e.Paint(e.ClipBounds, e.PaintParts And Not DataGridViewPaintParts.Background)
            e.Handled = True
        End Sub

        ' Mono's DataGridView moves its current cell to the first row when its handle or binding context
        ' is made: that is no user's choice, so the view's focus is shown again afterwards.
        Private Sub Dgv_Rebinding(ByVal sender As Object, ByVal e As EventArgs)
            If Not mDgv.IsHandleCreated OrElse mRebinding Then Return
            mRebinding = True
            mDgv.BeginInvoke(New MethodInvoker(Sub()
                                                   mRebinding = False
                                                   UpdateDisplay()
                                               End Sub))
        End Sub

        ' The grid tells of its focused row when it shows it: a display that comes into view with a focused
        ' row not yet reported while in view raises FocusedRowChanged for it, once the showing is done.
        Private Sub Dgv_Showing(ByVal sender As Object, ByVal e As EventArgs)
            If mFocusShown OrElse Not mDgv.IsHandleCreated OrElse Not mDgv.Visible Then Return
            mDgv.BeginInvoke(New MethodInvoker(Sub() If Shown AndAlso mDgv.Visible AndAlso Not mFocusShown Then RaiseFocusShown()))
        End Sub

        Private Sub Dgv_CurrentCellChanged(ByVal sender As Object, ByVal e As EventArgs)
            If mSyncing > 0 OrElse mRebinding OrElse Not mDgv.IsHandleCreated Then Return
            Dim cc As DataGridViewCell = mDgv.CurrentCell
            If cc Is Nothing Then Return
            If IsDataRow(cc.RowIndex) Then SetFocus(cc.RowIndex, True)
            Dim c As GridColumn = ColumnAt(cc.ColumnIndex)
            If c IsNot Nothing Then SetFocusedColumn(c, True)
        End Sub

        ' The user changed the highlighted rows; read once the click is done (Mono clears, then selects).
        Private Sub Dgv_SelectionChanged(ByVal sender As Object, ByVal e As EventArgs)
            If mSyncing > 0 OrElse mRebinding OrElse mSelectionPending OrElse Not mDgv.IsHandleCreated OrElse Not mOptionsSelection.MultiSelect Then Return
            mSelectionPending = True
            mDgv.BeginInvoke(New MethodInvoker(Sub()
                                                   mSelectionPending = False
                                                   If Not Shown OrElse Not mOptionsSelection.MultiSelect Then Return
                                                   Dim list As New List(Of Integer)
                                                   For Each r As DataGridViewRow In mDgv.SelectedRows
                                                       list.Add(r.Index)
                                                   Next
                                                   SetSelectionFromDisplay(list)
                                               End Sub))
        End Sub

        ' A click on a header sorts by that column (ascending, then descending).
        Private Sub Dgv_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As DataGridViewCellMouseEventArgs)
            If e.Button <> MouseButtons.Left OrElse Not mOptionsCustomization.AllowSort Then Return
            Dim c As GridColumn = ColumnAt(e.ColumnIndex)
            If c Is Nothing Then Return
            Dim order As ColumnSortOrder = If(c.SortOrder = ColumnSortOrder.Ascending, ColumnSortOrder.Descending, ColumnSortOrder.Ascending)
            BeginSort()
            Try
                ' Any click without Shift sorts by this column alone, and a click on a column
                ' already sorted ascending turns it to descending, so Ctrl gives no special case
                ' here. In DevExpress, a Ctrl+click on a header clears that column's sorting.
                If (Control.ModifierKeys And Keys.Shift) = 0 Then ClearSorting()
                c.SortOrder = order
            Finally
                EndSort()
            End Try
        End Sub

        Private Sub Dgv_ColumnWidthChanged(ByVal sender As Object, ByVal e As DataGridViewColumnEventArgs)
            If mSyncing > 0 Then Return
            Dim c As GridColumn = TryCast(e.Column.Tag, GridColumn)
            If c IsNot Nothing Then c.SetWidthFromGrid(e.Column.Width)
        End Sub

        Private Sub Dgv_ColumnDisplayIndexChanged(ByVal sender As Object, ByVal e As DataGridViewColumnEventArgs)
            If mSyncing > 0 Then Return
            Dim list As New List(Of DataGridViewColumn)
            For Each dc As DataGridViewColumn In mDgv.Columns
                If dc.Visible AndAlso TypeOf dc.Tag Is GridColumn Then list.Add(dc)
            Next
            list.Sort(Function(a, b) a.DisplayIndex.CompareTo(b.DisplayIndex))
            SetVisibleOrder(list.ConvertAll(Function(dc) DirectCast(dc.Tag, GridColumn)))
        End Sub

        Private Sub Dgv_DataError(ByVal sender As Object, ByVal e As DataGridViewDataErrorEventArgs)
            e.ThrowException = False
        End Sub

        Private Sub Dgv_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs)
            RaiseEvent MouseDown(Me, e)
        End Sub

        Private Sub Dgv_DoubleClick(ByVal sender As Object, ByVal e As EventArgs)
            RaiseEvent DoubleClick(Me, e)
        End Sub

#End Region

    End Class

End Namespace

Namespace DevExpress.XtraGrid.Views.Grid.ViewInfo

    ' What is under a point of the grid: a row (RowHandle), a column, a header.
    Public Class GridHitInfo
        Public Property RowHandle As Integer = DevExpress.XtraGrid.GridControl.InvalidRowHandle
        Public Property Column As DevExpress.XtraGrid.Columns.GridColumn
        Public Property InRow As Boolean
        Public Property InRowCell As Boolean
        Public Property InColumn As Boolean
    End Class

End Namespace
