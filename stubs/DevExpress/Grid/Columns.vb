' Stand-in for DevExpress.XtraGrid.Columns (not the real library): the columns of a grid view, written
' from the calls in GARLAVIO and QuaveDor.
Imports System.ComponentModel
Imports DevExpress.Data
Imports DevExpress.Utils
Imports DevExpress.XtraGrid.Views.Base

Namespace DevExpress.XtraGrid.Columns

    Public Class OptionsColumn
        Private ReadOnly mColumn As GridColumn
        Private mAllowEdit As Boolean = True
        Private mReadOnly As Boolean

        Friend Sub New(ByVal column As GridColumn)
            mColumn = column
        End Sub

        Public Property AllowEdit As Boolean
            Get
                Return mAllowEdit
            End Get
            Set(ByVal value As Boolean)
                mAllowEdit = value
                mColumn.Changed()
            End Set
        End Property

        Public Property [ReadOnly] As Boolean
            Get
                Return mReadOnly
            End Get
            Set(ByVal value As Boolean)
                mReadOnly = value
                mColumn.Changed()
            End Set
        End Property

        Public Property FixedWidth As Boolean
    End Class

    ' One column of a view: which field it shows, how, where and how wide.
    Public Class GridColumn
        Inherits Component

        Private mView As ColumnView
        Private mFieldName As String = ""
        Private mCaption As String = ""
        Private mWidth As Integer = 75
        Private mVisibleIndex As Integer = -1
        Private mSortOrder As ColumnSortOrder = ColumnSortOrder.None
        Private ReadOnly mOptions As OptionsColumn
        Private ReadOnly mDisplayFormat As New FormatInfo
        Private ReadOnly mAppearanceCell As New AppearanceObjectEx
        Private ReadOnly mAppearanceHeader As New AppearanceObjectEx
        Private ReadOnly mSummaryItem As New GridColumnSummaryItem

        Public Sub New()
            mOptions = New OptionsColumn(Me)
            mAppearanceCell.Font = System.Windows.Forms.Control.DefaultFont
            mAppearanceHeader.Font = System.Windows.Forms.Control.DefaultFont
            AddHandler mDisplayFormat.Changed, AddressOf AppearanceChanged
            AddHandler mAppearanceCell.Changed, AddressOf AppearanceChanged
            AddHandler mAppearanceHeader.Changed, AddressOf AppearanceChanged
        End Sub

        ' Its format or appearance changed: the view shows the column anew.
        Private Sub AppearanceChanged(ByVal sender As Object, ByVal e As EventArgs)
            If mView IsNot Nothing Then mView.ColumnAppearanceChanged(Me)
        End Sub

        Public Property Name As String = ""
        Public Property Tag As Object
        Public Property MinWidth As Integer = 20

        ' The grid column of the display (a DataGridView column) that shows this one.
        Friend Property GridCol As System.Windows.Forms.DataGridViewColumn

        Friend Sub SetView(ByVal view As ColumnView)
            mView = view
        End Sub

        Friend Sub Changed()
            If mView IsNot Nothing Then mView.ColumnChanged(Me)
        End Sub

        Public Property FieldName As String
            Get
                Return mFieldName
            End Get
            Set(ByVal value As String)
                mFieldName = If(value, "")
                If mView IsNot Nothing Then mView.ColumnsChanged()
            End Set
        End Property

        Public Property Caption As String
            Get
                Return mCaption
            End Get
            Set(ByVal value As String)
                mCaption = If(value, "")
                Changed()
            End Set
        End Property

        ' The caption shown: Caption, or the field name when it has none.
        Public Function GetCaption() As String
            If mCaption.Length > 0 Then Return mCaption
            Return mFieldName
        End Function

        Public Property Width As Integer
            Get
                Return mWidth
            End Get
            Set(ByVal value As Integer)
                mWidth = Math.Max(value, 1)
                Changed()
            End Set
        End Property

        Friend Sub SetWidthFromGrid(ByVal value As Integer)
            mWidth = value
        End Sub

        Public Property Visible As Boolean
            Get
                Return mVisibleIndex >= 0
            End Get
            Set(ByVal value As Boolean)
                If value = Visible Then Return
                If value Then
                    VisibleIndex = Integer.MaxValue
                Else
                    VisibleIndex = -1
                End If
            End Set
        End Property

        ' Position among the visible columns (0 = first); -1 = hidden.
        Public Property VisibleIndex As Integer
            Get
                Return mVisibleIndex
            End Get
            Set(ByVal value As Integer)
                If value < 0 Then value = -1
                If mView Is Nothing Then
                    mVisibleIndex = value
                Else
                    mView.MoveColumn(Me, value)
                End If
            End Set
        End Property

        Friend Sub SetVisibleIndex(ByVal value As Integer)
            mVisibleIndex = value
        End Sub

        Public Property SortOrder As ColumnSortOrder
            Get
                Return mSortOrder
            End Get
            Set(ByVal value As ColumnSortOrder)
                If value = mSortOrder Then Return
                mSortOrder = value
                If mView IsNot Nothing Then mView.ColumnSortChanged(Me)
            End Set
        End Property

        Friend Sub SetSortOrder(ByVal value As ColumnSortOrder)
            mSortOrder = value
        End Sub

        ' Position among the sorted columns; -1 = not sorted.
        Public ReadOnly Property SortIndex As Integer
            Get
                ' SortIndex is read-only in this stub. It is worked out as the column's place in
                ' the view's SortedColumns, or -1 when the column belongs to no view. In
                ' DevExpress the property can also be set, which moves the column within the sort.
                If mView Is Nothing Then Return -1
                Return mView.SortedColumns.IndexOf(Me)
            End Get
        End Property

        Public ReadOnly Property OptionsColumn As OptionsColumn
            Get
                Return mOptions
            End Get
        End Property

        Public ReadOnly Property DisplayFormat As FormatInfo
            Get
                Return mDisplayFormat
            End Get
        End Property

        Public ReadOnly Property AppearanceCell As AppearanceObjectEx
            Get
                Return mAppearanceCell
            End Get
        End Property

        Public ReadOnly Property AppearanceHeader As AppearanceObjectEx
            Get
                Return mAppearanceHeader
            End Get
        End Property

        Public ReadOnly Property SummaryItem As GridColumnSummaryItem
            Get
                Return mSummaryItem
            End Get
        End Property

        ' Widens (or narrows) the column to fit its caption and the texts of its cells.
        Public Sub BestFit()
            If mView IsNot Nothing Then mView.BestFitColumn(Me)
        End Sub

        Public Overrides Function ToString() As String
            Return GetCaption()
        End Function
    End Class

    Public Class GridColumnCollection
        Inherits System.Collections.ObjectModel.Collection(Of GridColumn)

        Private ReadOnly mView As ColumnView

        Friend Sub New(ByVal view As ColumnView)
            mView = view
        End Sub

        ' The column showing this field (or, failing that, the column of this name); Nothing if none.
        Default Public Overloads ReadOnly Property Item(ByVal fieldName As String) As GridColumn
            Get
                Dim c As GridColumn = ColumnByFieldName(fieldName)
                If c Is Nothing Then c = ColumnByName(fieldName)
                Return c
            End Get
        End Property

        Public Function ColumnByFieldName(ByVal fieldName As String) As GridColumn
            For Each c As GridColumn In Me
                If String.Equals(c.FieldName, fieldName, StringComparison.Ordinal) Then Return c
            Next
            For Each c As GridColumn In Me
                If String.Equals(c.FieldName, fieldName, StringComparison.OrdinalIgnoreCase) Then Return c
            Next
            Return Nothing
        End Function

        Public Function ColumnByName(ByVal name As String) As GridColumn
            For Each c As GridColumn In Me
                If String.Equals(c.Name, name, StringComparison.Ordinal) Then Return c
            Next
            Return Nothing
        End Function

        Public Sub AddRange(ByVal columns As GridColumn())
            mView.BeginColumnsUpdate()
            For Each c As GridColumn In columns
                Add(c)
            Next
            mView.EndColumnsUpdate()
        End Sub

        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As GridColumn)
            MyBase.InsertItem(index, item)
            item.SetView(mView)
            mView.ColumnAdded(item)
        End Sub

        Protected Overrides Sub RemoveItem(ByVal index As Integer)
            Dim c As GridColumn = Me(index)
            MyBase.RemoveItem(index)
            mView.ColumnRemoved(c)
            c.SetView(Nothing)
        End Sub

        Protected Overrides Sub ClearItems()
            Dim old As New List(Of GridColumn)(Me)
            MyBase.ClearItems()
            For Each c As GridColumn In old
                mView.ColumnRemoved(c)
                c.SetView(Nothing)
            Next
        End Sub

        Protected Overrides Sub SetItem(ByVal index As Integer, ByVal item As GridColumn)
            RemoveItem(index)
            InsertItem(index, item)
        End Sub
    End Class

End Namespace
