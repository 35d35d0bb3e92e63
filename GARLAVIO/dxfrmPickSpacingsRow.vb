' Shows a dialog where the user picks one row from a main grid view. On Load it builds a read-only
' DataTable, binds and formats the dialog's grid, then copies in every main-view row with a
' positive rolling calliper count, plus the current row. Each copied row keeps its source index in
' a hidden GRID ROW column. Choosing OK, by button or double click, stores that index and the
' row's file name in the Friend fields and hides the form with DialogResult OK. Cancel hides it
' with DialogResult Cancel.
Imports DevExpress.XtraEditors

Public Class dxfrmPickSpacingsRow
    ''' <summary>
    ''' Results for the caller: strOtherFileName stays "" and GridRow stays -1 unless OK is accepted
    ''' with a data row focused.
    ''' </summary>
    Friend strOtherFileName As String = ""
    Friend GridRow As Integer = -1
    Private MainGridView As DevExpress.XtraGrid.Views.Grid.GridView
    ''' <summary>
    ''' Row index in MainGridView that is always copied into the list, whatever its count, and
    ''' highlighted in RowCellStyle.
    ''' </summary>
    Private CurrentGridRow As Integer = -1
    Private data As DataTable
    Public Sub New(ByRef gv As DevExpress.XtraGrid.Views.Grid.GridView, ByVal CurrentRow As Integer)
        InitializeComponent()
        MainGridView = gv
        CurrentGridRow = CurrentRow
    End Sub
#Region " Initialize Data "
    ''' <summary>
    ''' Column names must match the main grid's column names exactly, because PopulateGrid copies
    ''' values name for name. Every column is read-only, so the list cannot be edited.
    ''' </summary>
    Private Sub InitData()
        data = New DataTable("SpacingsTable")

        data.BeginInit()

        AddColumn(data, "GRID ROW", Type.GetType("System.Int32"), True)
        AddColumn(data, "FILE NAME", Type.GetType("System.String"), True)
        AddColumn(data, "U.W.I.", Type.GetType("System.String"), True)
        AddColumn(data, "DATE - TIME", Type.GetType("System.DateTime"), True)
        AddColumn(data, "HOURS", Type.GetType("System.Double"), True)
        AddColumn(data, "NOTES", Type.GetType("System.String"), True)
        AddColumn(data, "PRESSURE (kPag)", Type.GetType("System.Double"), True)
        AddColumn(data, "RETURN TIME (seconds)", Type.GetType("System.Double"), True)
        AddColumn(data, "ROLLING CALLIPER COUNT", Type.GetType("System.Double"), True)
        AddColumn(data, "MANUALLY ENTERED COUNT", Type.GetType("System.Double"), True)

        data.EndInit()

    End Sub

    ''' <summary>
    ''' Delegates to the four-argument overload with read-only set to False.
    ''' </summary>
    Private Sub AddColumn(ByVal data As System.Data.DataTable, _
     ByVal name As String, ByVal type As Type)

        AddColumn(data, name, type, False)
    End Sub

    Private Sub AddColumn(ByVal data As DataTable, _
            ByVal name As String, ByVal type As Type, ByVal ro As Boolean)

        Dim dc As New DataColumn(name, type)

        ' Using the name as the caption makes the grid header show the same text the code uses as
        ' a key.
        dc.Caption = name
        dc.ReadOnly = ro

        data.Columns.Add(dc)

        Return
    End Sub
#End Region
#Region " Init Grid and Columns "
    ''' <summary>
    ''' The table must be bound before PopulateColumns so grid columns exist. Each Columns(name)
    ''' lookup below depends on InitData having created that column.
    ''' </summary>
    Private Sub InitGridColumns()
        Me.GridControlSpacings.DataSource = data
        Me.GridControlSpacings.DefaultView.PopulateColumns()

        Me.GridViewSpacings.Columns("DATE - TIME").DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.GridViewSpacings.Columns("DATE - TIME").DisplayFormat.FormatString = "  {0:yyyy-MMM-dd  HH:mm:ss}  "
        Me.GridViewSpacings.Columns("DATE - TIME").Width = 150

        Me.GridViewSpacings.Columns("HOURS").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridViewSpacings.Columns("HOURS").DisplayFormat.FormatString = "  {0:###,###,##0.000}  "
        Me.GridViewSpacings.Columns("HOURS").Width = 75

        Me.GridViewSpacings.Columns("PRESSURE (kPag)").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridViewSpacings.Columns("PRESSURE (kPag)").DisplayFormat.FormatString = "  {0:###,###,##0.00}  "
        Me.GridViewSpacings.Columns("PRESSURE (kPag)").Width = 100

        Me.GridViewSpacings.Columns("RETURN TIME (seconds)").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridViewSpacings.Columns("RETURN TIME (seconds)").DisplayFormat.FormatString = "  {0:###,###,##0.0000}  "
        Me.GridViewSpacings.Columns("RETURN TIME (seconds)").Width = 100

        Me.GridViewSpacings.Columns("ROLLING CALLIPER COUNT").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridViewSpacings.Columns("ROLLING CALLIPER COUNT").DisplayFormat.FormatString = "  {0:###,###,##0.000}  "
        Me.GridViewSpacings.Columns("ROLLING CALLIPER COUNT").Width = 150

        Me.GridViewSpacings.Columns("MANUALLY ENTERED COUNT").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridViewSpacings.Columns("MANUALLY ENTERED COUNT").DisplayFormat.FormatString = "  {0:###,###,##0.000}  "
        Me.GridViewSpacings.Columns("MANUALLY ENTERED COUNT").Width = 150

        ' Hiding runs after PopulateColumns, which creates every column as visible.
        HideColumns(Me.GridViewSpacings)

        Return
    End Sub
#End Region
#Region " Populate Grid "
    ''' <summary>
    ''' With a main view of 5 rows whose counts are 0, 2.5, 0, 1, 0 and a CurrentGridRow of 2, rows
    ''' 1, 2 and 3 are copied with GRID ROW values 1, 2 and 3.
    ''' </summary>
    Private Sub PopulateGrid()
        Dim row As DataRow
        Dim newrow As DataRow
        Dim i As Integer

        ' Empties the table first so that repeated calls do not duplicate rows.
        data.Clear()

        Me.GridControlSpacings.BeginInit()
        ' The loop value serves as the row handle passed to GetDataRow and as the stored GRID ROW,
        ' so the saved index follows the main view's current row order.
        For i = 0 To Me.MainGridView.DataRowCount - 1
            row = Me.MainGridView.GetDataRow(i)
            ' Or does not short-circuit, so the count is read and compared even for the current
            ' row.
            If (row("ROLLING CALLIPER COUNT") > 0) Or i = CurrentGridRow Then
                newrow = data.NewRow()
                newrow("GRID ROW") = i
                newrow("FILE NAME") = row("FILE NAME")
                newrow("U.W.I.") = row("U.W.I.")
                newrow("DATE - TIME") = row("DATE - TIME")
                newrow("HOURS") = row("HOURS")
                newrow("NOTES") = row("NOTES")
                newrow("PRESSURE (kPag)") = row("PRESSURE (kPag)")
                newrow("RETURN TIME (seconds)") = row("RETURN TIME (seconds)")
                newrow("ROLLING CALLIPER COUNT") = row("ROLLING CALLIPER COUNT")
                newrow("MANUALLY ENTERED COUNT") = row("MANUALLY ENTERED COUNT")

                data.Rows.Add(newrow)
            End If
        Next
        Me.GridControlSpacings.EndInit()

        Me.GridControlSpacings.RefreshDataSource()
    End Sub
#End Region
    ''' <summary>
    ''' Hidden columns remain in the DataTable, so the OK handler can still read GRID ROW and FILE
    ''' NAME.
    ''' </summary>
    Private Sub HideColumns(ByVal gv As DevExpress.XtraGrid.Views.Grid.GridView)
        gv.Columns("GRID ROW").Visible = False
        gv.Columns("FILE NAME").Visible = False
        gv.Columns("U.W.I.").Visible = False
        gv.Columns("NOTES").Visible = False
        gv.Columns("MANUALLY ENTERED COUNT").Visible = False
    End Sub

    Private Sub dxfrmPickSpacingsRow_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        'initialize the data and column info
        InitData()
        data.Clear()
        InitGridColumns()
        PopulateGrid()
    End Sub

    Private Sub sbtnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        ' Hide keeps the form instance alive, so the caller can read GridRow and strOtherFileName
        ' afterwards.
        Me.Hide()
    End Sub

    Private Sub sbtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnOK.Click
        ' Negative handles, such as group rows, and any non-data rows are ignored, leaving the
        ' dialog open and the result fields unchanged.
        If (GridViewSpacings.FocusedRowHandle >= 0) AndAlso
            (Me.GridViewSpacings.IsDataRow(GridViewSpacings.FocusedRowHandle)) Then
            Dim drow As DataRow
            drow = GridViewSpacings.GetDataRow(GridViewSpacings.FocusedRowHandle)
            ' The stored values are converted implicitly from Object to Integer and String.
            GridRow = drow("GRID ROW")
            strOtherFileName = drow("FILE NAME")

            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Hide()
        End If
    End Sub

    ''' <summary>
    ''' Enables OK only while a data row is focused, matching the guard in sbtnOK_Click.
    ''' </summary>
    Private Sub GridViewSpacings_FocusedRowChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles GridViewSpacings.FocusedRowChanged
        If GridViewSpacings.FocusedRowHandle >= 0 Then
            If Me.GridViewSpacings.IsDataRow(GridViewSpacings.FocusedRowHandle) Then
                Me.sbtnOK.Enabled = True
            Else
                Me.sbtnOK.Enabled = False
            End If
        Else
            Me.sbtnOK.Enabled = False
        End If

    End Sub

    Private Sub GridViewSpacings_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewSpacings.DoubleClick
        Dim dxGridHitInfo As DevExpress.XtraGrid.Views.Grid.ViewInfo.GridHitInfo
        Dim gridhitrow As Integer

        ' The screen cursor position is converted to grid client coordinates to find the row under
        ' the mouse. A double click on a header or on empty space gives a non-data handle and does
        ' nothing.
        dxGridHitInfo = Me.GridViewSpacings.CalcHitInfo(GridControlSpacings.PointToClient(Cursor.Position))

        gridhitrow = dxGridHitInfo.RowHandle

        If Me.GridViewSpacings.IsDataRow(gridhitrow) Then
            Me.GridViewSpacings.FocusedRowHandle = gridhitrow
            ' Reuses the OK handler's logic, so a double click stores the same results as pressing
            ' OK.
            Me.sbtnOK.PerformClick()
        End If
    End Sub

    ''' <summary>
    ''' Paints the row that came from CurrentGridRow with a diagonal gradient so the user can see
    ''' the row they started from.
    ''' </summary>
    Private Sub GridViewSpacings_RowCellStyle(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowCellStyleEventArgs) Handles GridViewSpacings.RowCellStyle
        Dim row As DataRow

        If (Me.GridViewSpacings.IsDataRow(e.RowHandle)) Then
            row = Me.GridViewSpacings.GetDataRow(e.RowHandle)

            If (row("GRID ROW") = CurrentGridRow) Then
                e.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal
                e.Appearance.BackColor = Color.LightSalmon
                e.Appearance.BackColor2 = Color.Thistle
            End If
        End If
    End Sub
End Class
