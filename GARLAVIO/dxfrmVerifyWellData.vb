' Shows a read-only summary of already processed shots together with the values just entered for
' them, before the user confirms. The constructor builds an in-memory DataTable, binds it to the
' grid, and then copies each shot row from the caller's grid view into it. The same tubing
' pressure, pumping speed, stroke length, pump speed and notes are stamped onto every copied row.
' InitData must run before InitGridColumns, because the grid columns are generated from the
' table's columns.
Imports System.Deployment.Application
Imports System.IO

Imports DevExpress.Data
Imports DevExpress.Utils


Imports DevExpress.XtraEditors
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraReports
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Columns
Imports DevExpress.XtraGrid.Columns

Public Class dxfrmVerifyWellData
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Built by InitData and bound to gcProcessedShots, so rows added here appear in the grid.
    ''' </summary>
    Dim ProcessedData As DataTable
    ''' <summary>
    ''' Column names here are also the keys used by InitGridColumns and AddDataRows, and the source
    ''' view must expose the same names, so a rename has to be made in all three places.
    ''' </summary>
    Private Sub InitData()
        ProcessedData = New DataTable("ProcessedItemsTable")

        ProcessedData.BeginInit()
        ' Type.GetType resolves these core types by full name. The last argument marks columns
        ' read-only; only DELETE and the five entry columns are left editable.
        AddColumn(ProcessedData, "BLOCK ID", System.Type.GetType("System.UInt16"), True)
        AddColumn(ProcessedData, "DELETE", System.Type.GetType("System.Boolean"), False)
        AddColumn(ProcessedData, "DATE - TIME", System.Type.GetType("System.DateTime"), True)
        AddColumn(ProcessedData, "U.W.I.", System.Type.GetType("System.String"), True)
        AddColumn(ProcessedData, "WELL NAME", System.Type.GetType("System.String"), True)
        AddColumn(ProcessedData, "FILE PATH", System.Type.GetType("System.String"), True)
        AddColumn(ProcessedData, "PRESSURE (kPag)", System.Type.GetType("System.Double"), True)
        AddColumn(ProcessedData, "TEMPERATURE (Celsius)", System.Type.GetType("System.Double"), True)
        AddColumn(ProcessedData, "RETURN TIME (seconds)", System.Type.GetType("System.Double"), True)
        AddColumn(ProcessedData, "SMART-SHOT COUNT", System.Type.GetType("System.Double"), True)
        AddColumn(ProcessedData, "CONFIDENCE NUMBER", System.Type.GetType("System.Double"), True)
        AddColumn(ProcessedData, "CONFIDENCE LEVEL", System.Type.GetType("System.String"), True)
        AddColumn(ProcessedData, "TUBING PRESSURE (kPaa)", System.Type.GetType("System.Double"), False)
        AddColumn(ProcessedData, "PUMPING SPEED (SPM)", System.Type.GetType("System.Double"), False)
        AddColumn(ProcessedData, "STROKE LENGTH (Inch(es))", System.Type.GetType("System.Double"), False)
        AddColumn(ProcessedData, "PUMP SPEED (RPM)", System.Type.GetType("System.Double"), False)
        AddColumn(ProcessedData, "SHOT NOTES", System.Type.GetType("System.String"), False)

        ProcessedData.EndInit()
    End Sub

    Private Sub AddColumn(ByVal data As DataTable, _
        ByVal name As String, _
        ByVal type As Type)
        AddColumn(data, name, type, False)
    End Sub

    ''' <summary>
    ''' Uses the name as the caption too, so grid headers read exactly as the column names.
    ''' </summary>
    Private Sub AddColumn(ByVal data As DataTable, _
        ByVal name As String, _
        ByVal type As Type, _
        ByVal ro As Boolean)

        Dim column As DataColumn = New DataColumn(name, type)
        column.Caption = name
        column.ReadOnly = ro
        data.Columns.Add(column)
    End Sub

    Private Sub InitGridColumns()

        ' PopulateColumns creates one grid column per table column, which is why the
        ' Columns("...") lookups below find their columns by these exact names.
        ProcessedData.Clear()
        gcProcessedShots.DataSource = ProcessedData

        gcProcessedShots.DefaultView.PopulateColumns()

        'Width of the delete checkbox
        gvProcessedShots.Columns("DELETE").Width = 10

        gvProcessedShots.Columns("DATE - TIME").DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        ' Shows only the 12-hour time with AM/PM; for example, 14:05:09 displays as "02:05:09 PM"
        ' and the date is not shown.
        gvProcessedShots.Columns("DATE - TIME").DisplayFormat.FormatString = "{0:hh:mm:ss tt}"

        gvProcessedShots.Columns("CONFIDENCE NUMBER").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        ' The third section formats zero as a single space, so unfilled zero values look blank;
        ' 1234.56 displays as "1,234.6".
        gvProcessedShots.Columns("CONFIDENCE NUMBER").DisplayFormat.FormatString = "###,###,##0.0;; "

        gvProcessedShots.Columns("TUBING PRESSURE (kPaa)").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        gvProcessedShots.Columns("TUBING PRESSURE (kPaa)").DisplayFormat.FormatString = "###,###,##0.0;; "

        gvProcessedShots.Columns("PUMPING SPEED (SPM)").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        gvProcessedShots.Columns("PUMPING SPEED (SPM)").DisplayFormat.FormatString = "###,###,##0.0;; "

        gvProcessedShots.Columns("STROKE LENGTH (Inch(es))").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        gvProcessedShots.Columns("STROKE LENGTH (Inch(es))").DisplayFormat.FormatString = "###,###,##0.0;; "

        gvProcessedShots.Columns("PUMP SPEED (RPM)").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        gvProcessedShots.Columns("PUMP SPEED (RPM)").DisplayFormat.FormatString = "###,###,##0.0;; "

        HideColumns()

    End Sub

    Private Sub HideColumns()

        Dim gv As GridView
        gv = Me.gvProcessedShots

        gv = Nothing

    End Sub

    ''' <summary>
    ''' Iterates data row handles 0 to DataRowCount-1. That covers the rows the source view
    ''' currently holds as data rows, in view order.
    ''' </summary>
    Private Sub AddDataRows(ByVal gvAlreadyProcessedShots As DevExpress.XtraGrid.Views.Grid.GridView, _
                            ByVal TubingPressure As Double, _
                            ByVal PumpingSpeed As Double, _
                            ByVal StrokeLength As Double, _
                            ByVal PumpSpeed As Double, _
                            ByVal ShotNotes As String)

        Dim newDataRow As DataRow
        Dim gvRow As DataRow
        Dim TotalDataRows As Int16
        Dim index As Int16
        TotalDataRows = gvAlreadyProcessedShots.DataRowCount
        If TotalDataRows >= 1 Then

            For index = 0 To TotalDataRows - 1 Step 1
                ' IsDataRow skips handles that are not data rows, such as group rows, so only real
                ' shots are copied.
                If gvAlreadyProcessedShots.IsDataRow(index) Then
                    gvRow = gvAlreadyProcessedShots.GetDataRow(index)
                    newDataRow = ProcessedData.NewRow()
                    ' Shot values are copied from the source row, and the entry values are the
                    ' same for every row. For example, three source shots give three rows that all
                    ' carry the passed TubingPressure.
                    newDataRow("BLOCK ID") = gvRow("BLOCK ID")
                    newDataRow("DELETE") = gvRow("DELETE")
                    newDataRow("DATE - TIME") = gvRow("DATE - TIME")
                    newDataRow("U.W.I.") = gvRow("U.W.I.")
                    newDataRow("WELL NAME") = gvRow("WELL NAME")
                    newDataRow("FILE PATH") = gvRow("FILE PATH")
                    newDataRow("PRESSURE (kPag)") = gvRow("PRESSURE (kPag)")
                    newDataRow("TEMPERATURE (Celsius)") = gvRow("TEMPERATURE (Celsius)")
                    newDataRow("RETURN TIME (seconds)") = gvRow("RETURN TIME (seconds)")
                    newDataRow("SMART-SHOT COUNT") = gvRow("SMART-SHOT COUNT")
                    newDataRow("CONFIDENCE NUMBER") = gvRow("CONFIDENCE NUMBER")
                    newDataRow("CONFIDENCE LEVEL") = gvRow("CONFIDENCE LEVEL")
                    newDataRow("TUBING PRESSURE (kPaa)") = TubingPressure
                    newDataRow("PUMPING SPEED (SPM)") = PumpingSpeed
                    newDataRow("STROKE LENGTH (Inch(es))") = StrokeLength
                    newDataRow("PUMP SPEED (RPM)") = PumpSpeed
                    newDataRow("SHOT NOTES") = ShotNotes

                    ' The row is fully filled while still detached and only then added to the
                    ' table.
                    ProcessedData.Rows.Add(newDataRow)
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' InitializeComponent must come first because it creates the grid and view used by
    ''' InitGridColumns. Rows are added last, after the grid is bound, so they show up in it.
    ''' </summary>
    Public Sub New(ByVal gvAlreadyProcessedShots As DevExpress.XtraGrid.Views.Grid.GridView, _
                            ByVal TubingPressure As Double, _
                            ByVal PumpingSpeed As Double, _
                            ByVal StrokeLength As Double, _
                            ByVal PumpSpeed As Double, _
                            ByVal ShotNotes As String)
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        InitData()
        InitGridColumns()
        HideColumns()

        AddDataRows(gvAlreadyProcessedShots, TubingPressure, PumpingSpeed, StrokeLength, PumpSpeed, ShotNotes)

    End Sub

End Class
