' Stand-in for DevExpress.XtraGrid (not the real library): GridControl shows its main view's rows in a
' DataGridView (virtual mode: the view supplies each cell), written from the calls in GARLAVIO and
' QuaveDor.
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms
Imports DevExpress.Data
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid

Namespace DevExpress.XtraGrid

    Public Class GridColumnSummaryItem
        Public Property SummaryType As SummaryItemType = SummaryItemType.None
        Public Property FieldName As String = ""
        Public Property DisplayFormat As String = ""
    End Class

    Public Class OptionsColumnLayout
        Public Property StoreAllOptions As Boolean
        Public Property StoreAppearance As Boolean
    End Class

    Public Class OptionsLayoutGrid
        Private ReadOnly mColumns As New OptionsColumnLayout
        Public ReadOnly Property Columns As OptionsColumnLayout
            Get
                Return mColumns
            End Get
        End Property
        Public Property LayoutVersion As String = ""
        Public Property StoreAllOptions As Boolean
        Public Property StoreAppearance As Boolean
        Public Property StoreDataSettings As Boolean = True
        Public Property StoreVisualOptions As Boolean = True
    End Class

    Public Class ViewRepositoryCollection
        Inherits System.Collections.ObjectModel.Collection(Of BaseView)

        Private ReadOnly mGrid As GridControl

        Friend Sub New(ByVal grid As GridControl)
            mGrid = grid
        End Sub

        Public Sub AddRange(ByVal views As BaseView())
            For Each v As BaseView In views
                If Not Contains(v) Then Add(v)
            Next
        End Sub

        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As BaseView)
            MyBase.InsertItem(index, item)
            If item.GridControl IsNot mGrid Then item.GridControl = mGrid
        End Sub
    End Class

    ' A grid: shows MainView's rows and columns. The DataGridView inside draws them; all state (rows,
    ' focus, selection, sort, columns) lives in the view.
    Public Class GridControl
        Inherits Control
        Implements ISupportInitialize

        ' The handle of no row.
        Public Const InvalidRowHandle As Integer = Integer.MinValue

        Private ReadOnly mGrid As DataGridView
        Private ReadOnly mFooter As Label
        Private ReadOnly mViews As ViewRepositoryCollection
        Private ReadOnly mLookAndFeel As New DevExpress.LookAndFeel.UserLookAndFeel
        Private mMainView As BaseView
        Private mDataSource As Object
        Private mInit As Integer

        Public Sub New()
            mViews = New ViewRepositoryCollection(Me)
            mGrid = New DataGridView With {
                .Dock = DockStyle.Fill, .VirtualMode = True, .AllowUserToAddRows = False,
                .AllowUserToDeleteRows = False, .SelectionMode = DataGridViewSelectionMode.FullRowSelect,
                .MultiSelect = False, .AllowUserToResizeRows = False, .RowHeadersWidth = 24,
                .BackgroundColor = SystemColors.Window, .BorderStyle = BorderStyle.None,
                .EditMode = DataGridViewEditMode.EditOnKeystrokeOrF2}
            mFooter = New Label With {.Dock = DockStyle.Bottom, .Visible = False, .AutoSize = False, .Height = 20,
                                      .TextAlign = ContentAlignment.MiddleLeft, .BorderStyle = BorderStyle.FixedSingle}
            Controls.Add(mGrid)
            Controls.Add(mFooter)
            Size = New Size(400, 200)
        End Sub

        ' The DataGridView that draws the main view.
        Friend ReadOnly Property Grid As DataGridView
            Get
                Return mGrid
            End Get
        End Property

        Friend ReadOnly Property Footer As Label
            Get
                Return mFooter
            End Get
        End Property

        Public ReadOnly Property ViewCollection As ViewRepositoryCollection
            Get
                Return mViews
            End Get
        End Property

        Public ReadOnly Property LookAndFeel As DevExpress.LookAndFeel.UserLookAndFeel
            Get
                Return mLookAndFeel
            End Get
        End Property

        ' The view shown. A grid without one gets a GridView when it first needs one.
        Public Property MainView As BaseView
            Get
                If mMainView Is Nothing Then MainView = New GridView()
                Return mMainView
            End Get
            Set(ByVal value As BaseView)
                If value Is mMainView Then Return
                Dim old As BaseView = mMainView
                mMainView = value
                If old IsNot Nothing Then old.Detach()
                If value IsNot Nothing Then
                    If Not mViews.Contains(value) Then mViews.Add(value)
                    If value.GridControl IsNot Me Then value.GridControl = Me
                    value.Attach()
                End If
            End Set
        End Property

        Friend ReadOnly Property HasMainView As Boolean
            Get
                Return mMainView IsNot Nothing
            End Get
        End Property

        Public ReadOnly Property DefaultView As BaseView
            Get
                Return MainView
            End Get
        End Property

        ' A DataTable, DataView or DataSet (its first table).
        Public Property DataSource As Object
            Get
                Return mDataSource
            End Get
            Set(ByVal value As Object)
                mDataSource = value
                MainView.DataSourceChanged()
            End Set
        End Property

        ''' <summary>
        ''' The viewName argument is ignored: this stub always makes a GridView, whereas DevExpress
        ''' creates the kind of view that the name gives, such as a CardView.
        ''' </summary>
        Public Function CreateView(ByVal viewName As String) As BaseView
            Dim v As New GridView()
            v.GridControl = Me
            Return v
        End Function

        Public ReadOnly Property IsInitializing As Boolean
            Get
                Return mInit > 0
            End Get
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            mInit += 1
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            If mInit > 0 Then mInit -= 1
            If mInit = 0 AndAlso mMainView IsNot Nothing Then mMainView.GridInitDone()
        End Sub

        ' Makes the main view ready (columns, rows) at once.
        Public Sub ForceInitialize()
            MainView.RefreshData()
        End Sub

        ' Holds the display (and the re-sorting of rows) until EndUpdate.
        Public Sub BeginUpdate()
            ' Here BeginUpdate goes to the view's BeginDataUpdate, so re-sorting of rows is held
            ' as well as drawing. In DevExpress, GridControl.BeginUpdate only holds repainting,
            ' and holding data work such as sorting is left to the view's BeginDataUpdate.
            MainView.BeginDataUpdate()
        End Sub

        Public Sub EndUpdate()
            MainView.EndDataUpdate()
        End Sub

        Public Sub RefreshDataSource()
            MainView.RefreshData()
        End Sub

        Public Overrides Sub Refresh()
            If mMainView IsNot Nothing Then mMainView.UpdateDisplay()
            MyBase.Refresh()
        End Sub

        ' Writes the main view's visible rows and columns, as shown, to an .xls file.
        Public Sub ExportToXls(ByVal filePath As String)
            Dim gv As GridView = TryCast(MainView, GridView)
            If gv IsNot Nothing Then gv.ExportToXls(filePath)
        End Sub

        Protected Overrides Sub OnHandleCreated(ByVal e As EventArgs)
            MyBase.OnHandleCreated(e)
            If mMainView IsNot Nothing Then mMainView.UpdateDisplay()
        End Sub

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then
                For Each v As BaseView In New List(Of BaseView)(mViews)
                    v.Detach()
                Next
            End If
            MyBase.Dispose(disposing)
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraGrid.Views
    ' Only imported by the program's files.
    Friend Module ViewsNote
    End Module
End Namespace
