' The form shows a set of filter comparison results as a read-only grid and a four-series chart,
' and highlights the row of the chosen best filter. The constructor stores the best filter's
' number, builds the table schema, adds one row per array element, binds the grid, and then plots
' the chart. InitData must run before FillData because rows are filled by column name. FillData
' must run before InitGridColumns so the grid builds its columns from the finished table. The
' cell-style handler compares each displayed row's filter number with the stored best number.
Option Explicit On

Imports DevExpress.XtraGrid.Views.Grid
Imports System.Data
Imports ChartFX.WinForms


Public Class dxfrmFilterComparison

    ''' <summary>
    ''' Always overwritten in the constructor with the best filter's number, which is then used for
    ''' row highlighting.
    ''' </summary>
    Private BestFilterNumber As Short = 1
    Private data As New DataTable
    Friend Sub New(ByVal FilterComparisons() As modRollingCalliperCount.FilterComparisonStructure, ByVal BestIndex As Short)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' BestIndex is an array position, not a filter number: with filter numbers 1, 3, 5 and
        ' BestIndex 2, the stored value is 5. An index outside the array throws before any table
        ' is built.
        BestFilterNumber = FilterComparisons(BestIndex).FilterNumber

        InitData()
        FillData(FilterComparisons)
        InitGridColumns()
        UpdateChart(FilterComparisons)

    End Sub

    Private Sub InitData()
        ' Replaces the table created by the field initializer, so the name and schema always come
        ' from here.
        data = New DataTable("ComparisonTable")
        data.BeginInit()

        ' Every column is marked read-only, so the grid cannot edit the computed results.
        AddColumn(data, "Filter Number", System.Type.GetType("System.Int16"), True)
        AddColumn(data, "Description", System.Type.GetType("System.String"), True)
        AddColumn(data, "Spacing Coverage (%)", System.Type.GetType("System.Double"), True)
        AddColumn(data, "Average Hits (%)", System.Type.GetType("System.Double"), True)
        AddColumn(data, "Spread Uniformity (%)", System.Type.GetType("System.Double"), True)
        AddColumn(data, "Confidence Number", System.Type.GetType("System.Double"), True)
        AddColumn(data, "Confidence Level", System.Type.GetType("System.String"), True)
        AddColumn(data, "Smart-Shot Count", System.Type.GetType("System.Double"), True)

        data.EndInit()
    End Sub

    ''' <summary>
    ''' This overload creates a writable column.
    ''' </summary>
    Private Sub AddColumn(ByVal data As DataTable, ByVal name As String, ByVal type As Type)
        AddColumn(data, name, type, False)
    End Sub

    Private Sub AddColumn(ByVal data As DataTable, ByVal name As String, ByVal type As Type, ByVal ro As Boolean)
        Dim column As DataColumn = New DataColumn(name, type)
        column.Caption = name
        column.ReadOnly = ro
        data.Columns.Add(column)
    End Sub

    Private Sub FillData(ByVal FilterComparisons() As modRollingCalliperCount.FilterComparisonStructure)
        ' Removing existing rows first means a repeated call replaces the rows rather than
        ' appending to them.
        data.Clear()

        GridControl1.BeginUpdate()

        Dim Row As DataRow
        Dim i As Short
        ' An empty array has an upper bound of -1, so the loop runs zero times and the table stays
        ' empty.
        For i = 0 To FilterComparisons.GetUpperBound(0)
            With FilterComparisons(i)
                Row = data.NewRow
                Row.Item("Filter Number") = .FilterNumber
                Row.Item("Description") = .Description
                ' Values are rounded to two decimals for display only, so 87.456 is shown as
                ' 87.46. The chart plots the unrounded values.
                Row.Item("Spacing Coverage (%)") = Math.Round(.SpacingCoverage, 2)
                Row.Item("Average Hits (%)") = Math.Round(.AverageHits, 2)
                Row.Item("Spread Uniformity (%)") = Math.Round(.SpreadUniformity, 2)
                Row.Item("Confidence Number") = Math.Round(.ConfidenceNumber, 2)
                Row.Item("Confidence Level") = .ConfidenceLevel
                Row.Item("Smart-Shot Count") = Math.Round(.SmartShotCount, 2)
                data.Rows.Add(Row)
            End With
        Next i
        GridControl1.EndUpdate()
        GridControl1.Refresh()
    End Sub


    Private Sub InitGridColumns()

        Me.GridControl1.DataSource = data

        ' Creates one grid column per table column, taking each header from the column caption.
        Me.GridControl1.DefaultView.PopulateColumns()
        Me.GridView1.BestFitColumns()

    End Sub


    Private Sub sbtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Hide()
    End Sub

    Private Sub UpdateChart(ByVal FilterComparisons() As modRollingCalliperCount.FilterComparisonStructure)
        Dim Title As String = "FIR Filter Comparison"
        Dim LeftTitle As String = ""
        Dim RightTitle As String = ""

        With Me.Chart1
            Dim NumberOfOutputs As Integer = 4
            Dim NumberOfPoints As Integer = FilterComparisons.GetUpperBound(0) + 1

            ' The four series match the four metrics plotted below. Smart-Shot Count appears only
            ' in the grid.
            .Data.Series = NumberOfOutputs
            .Data.Points = NumberOfPoints

            Dim i As Short
            For i = 0 To (NumberOfPoints - 1)
                ' Each series uses the filter number as its X value, so the four points for one
                ' filter line up vertically.
                .Data.X(0, i) = FilterComparisons(i).FilterNumber
                .Data.Y(0, i) = FilterComparisons(i).SpacingCoverage

                .Data.X(1, i) = FilterComparisons(i).FilterNumber
                .Data.Y(1, i) = FilterComparisons(i).AverageHits

                .Data.X(2, i) = FilterComparisons(i).FilterNumber
                .Data.Y(2, i) = FilterComparisons(i).SpreadUniformity

                .Data.X(3, i) = FilterComparisons(i).FilterNumber
                .Data.Y(3, i) = FilterComparisons(i).ConfidenceNumber
            Next i

            'Populate series legends
            .Series(0).Text = "Spacing Coverage (%)"
            .Series(1).Text = "Average Hits (%)"
            .Series(2).Text = "Spread Uniformity (%)"
            .Series(3).Text = "Confidence Number"

            ' Set Legend Visible
            .LegendBox.Visible = True

            ' Label X-Axis
            .AxisX.Title.Text = "Filter Number"

            ' Label Y-axis
            .AxisY.Max = 100D
            .AxisY.Min = 0D
            .AxisY.Title.Text = "%"

            Dim _T As TitleDockable
            ' Title Plot
            .Titles.Clear()
            If _
                Title.Length > 0 Then
                _T = New TitleDockable
                _T.Text = Title
                .Titles.Add(_T)
                ' The new font keeps the title's current family and size and only makes it bold.
                _T.Font = New Font(_T.Font, FontStyle.Bold)
                _T.Dock = DockArea.Top
            End If

            'Add Left Title
            If _
                LeftTitle.Length > 0 Then
                Dim _T1 As New TitleDockable
                _T1.Text = LeftTitle
                .Titles.Add(_T1)
                _T1.Font = New Font(_T1.Font, FontStyle.Bold)
                _T1.Dock = DockArea.Top
            End If

            'Add Footnote
            If _
                RightTitle.Length > 0 Then
                Dim newFooter As New TitleDockable
                newFooter.Text = RightTitle
                .Titles.Add(newFooter)
                newFooter.Font = New Font(newFooter.Font, FontStyle.Bold)
                newFooter.Dock = DockArea.Top
            End If


        End With

    End Sub



    Private Sub GridView1_RowCellStyle(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowCellStyleEventArgs) Handles GridView1.RowCellStyle
        ' Rows without a data row, such as group rows, are skipped because GetDataRow needs a data
        ' row.
        If Me.GridView1.IsDataRow(e.RowHandle) Then
            With Me.GridView1
                Dim Row As DataRow = .GetDataRow(e.RowHandle)
                ' Row.Item returns an Object, so this comparison with the Short value is resolved
                ' at run time.
                If Row.Item("Filter Number") = BestFilterNumber Then
                    e.Appearance.GradientMode = Drawing2D.LinearGradientMode.ForwardDiagonal
                    e.Appearance.BackColor = System.Drawing.Color.LightGoldenrodYellow
                    e.Appearance.BackColor2 = System.Drawing.Color.LightGreen
                End If
            End With
        End If
    End Sub
End Class
