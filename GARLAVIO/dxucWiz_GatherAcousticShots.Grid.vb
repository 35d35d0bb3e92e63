' Builds the two in-memory DataTables behind the available-shots and processed-shots grids, then
' binds each grid to its table and sets column widths and display formats. InitData must run
' before InitGridColumns, because the grid step binds data and ProcessedData as data sources and
' then looks up grid columns by the exact names that AddColumn gave them. The two AddColumn
' overloads create every column; the short form makes the column editable. InitGridColumns ends by
' calling HideColumns, once the grid columns exist. The gauge and chart fields are declared
' WithEvents so that methods can attach to their events with Handles clauses.
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Base
Imports C1.C1Zip
Imports System.IO
Imports System.Threading


Partial Public Class dxucWiz_GatherAcousticShots
    Inherits DevExpress.XtraEditors.XtraUserControl

#Region " SUMMARY "

    '******************************************************************************
    '   Design-time View (*.Designer.vb) part of dxucWiz_GatherAcousticShots used
    '   to Initialize/Configure; Gather Data, DataTables used to display 
    '   information on screen to the user; also used Initialize/Configure chart 
    '   objects, and layout and name controls. 
    '******************************************************************************

#End Region

    ''' <summary>
    ''' These gauge parts are declared WithEvents so that Handles clauses can bind to their events;
    ''' nothing here creates them or sets their values.
    ''' </summary>
    Private WithEvents ArcScaleSpindleCapComponent1 As DevExpress.XtraGauges.Win.Gauges.Circular.ArcScaleSpindleCapComponent
    Private WithEvents ArcScaleComponent1 As DevExpress.XtraGauges.Win.Gauges.Circular.ArcScaleComponent
    Private WithEvents ArcScaleNeedleComponent1 As DevExpress.XtraGauges.Win.Gauges.Circular.ArcScaleNeedleComponent
    Private WithEvents ArcScaleBackgroundLayerComponent1 As DevExpress.XtraGauges.Win.Gauges.Circular.ArcScaleBackgroundLayerComponent
    Private WithEvents ArcScaleBackgroundLayerComponent2 As DevExpress.XtraGauges.Win.Gauges.Circular.ArcScaleBackgroundLayerComponent
    Private WithEvents ArcScaleComponentConfidenceLevel As DevExpress.XtraGauges.Win.Gauges.Circular.ArcScaleComponent
    Private WithEvents ArcScaleNeedleComponent2 As DevExpress.XtraGauges.Win.Gauges.Circular.ArcScaleNeedleComponent
    ''' <summary>
    ''' The ChartFX chart fields are also declared WithEvents, so handler methods can use Handles
    ''' clauses on their events.
    ''' </summary>
    Private WithEvents cfxFluidKick As ChartFX.WinForms.Chart
    Private WithEvents cfxStartOfData As ChartFX.WinForms.Chart
    Private WithEvents cfxStripChart As ChartFX.WinForms.Chart
    Private WithEvents cfxFull As ChartFX.WinForms.Chart

    ''' <summary>
    ''' Each call replaces data and ProcessedData with new, empty tables, so any earlier rows are
    ''' dropped. A grid keeps showing whichever table it was last bound to until InitGridColumns
    ''' binds it again.
    ''' </summary>
    Private Sub InitData()

        '*****************************************************************
        '   Create data table:
        '*****************************************************************
        data = New DataTable("ColumnsTable")

        '*****************************************************************
        '   Start initialization of the data table:
        '*****************************************************************
        data.BeginInit()

        '*****************************************************************
        '   Add columns to the data table:
        '*****************************************************************
        AddColumn(data, "BLOCK ID", Type.GetType("System.UInt16"), True)
        ' Every column in the available-shots table is created read-only. A value can be given
        ' when a row is added, but it cannot be changed afterwards through the table or the grid.
        AddColumn(data, "SENT", Type.GetType("System.Boolean"), True)
        AddColumn(data, "ALLOCATED", Type.GetType("System.Boolean"), True)
        AddColumn(data, "COMPLETED", Type.GetType("System.Boolean"), True)
        AddColumn(data, "DATA LENGTH", Type.GetType("System.UInt16"), True)
        AddColumn(data, "DATE - TIME", Type.GetType("System.DateTime"), True)
        AddColumn(data, "U.W.I.", Type.GetType("System.String"), True)
        AddColumn(data, "WELL NAME", Type.GetType("System.String"), True)
        AddColumn(data, "NOTES", Type.GetType("System.String"), True)
        ' The unsigned types set the ranges. BLOCK ID and DATA LENGTH hold 0 to 65535, while the
        ' shot count can reach about 4.29 billion.
        AddColumn(data, "CURRENT SHOT COUNT NUMBER", Type.GetType("System.UInt32"), True)

        '*****************************************************************
        '   End initialization of the data table:
        '*****************************************************************
        data.EndInit()


        '*****************************************************************
        '   Add columns to the Processed Data Table:
        '*****************************************************************
        ProcessedData = New DataTable("ProcessedItemsTable")

        '*****************************************************************
        '   Start initialization of the data table:
        '*****************************************************************
        ProcessedData.BeginInit()

        AddColumn(ProcessedData, "BLOCK ID", Type.GetType("System.UInt16"), True)
        ' DELETE is the only column in either table created with ro set to False, so it is the
        ' only cell a user can edit in the processed-shots grid.
        AddColumn(ProcessedData, "DELETE", Type.GetType("System.Boolean"), False)
        AddColumn(ProcessedData, "DATE - TIME", Type.GetType("System.DateTime"), True)
        AddColumn(ProcessedData, "U.W.I.", Type.GetType("System.String"), True)
        AddColumn(ProcessedData, "WELL NAME", Type.GetType("System.String"), True)
        AddColumn(ProcessedData, "NOTES", Type.GetType("System.String"), True)
        AddColumn(ProcessedData, "FILE PATH", Type.GetType("System.String"), True)
        AddColumn(ProcessedData, "PRESSURE (kPag)", Type.GetType("System.Double"), True)
        AddColumn(ProcessedData, "TEMPERATURE (Celsius)", Type.GetType("System.Double"), True)
        AddColumn(ProcessedData, "RETURN TIME (seconds)", Type.GetType("System.Double"), True)
        AddColumn(ProcessedData, "SMART-SHOT COUNT", Type.GetType("System.Double"), True)
        AddColumn(ProcessedData, "CONFIDENCE NUMBER", Type.GetType("System.Double"), True)
        AddColumn(ProcessedData, "CONFIDENCE LEVEL", Type.GetType("System.String"), True)

        '*****************************************************************
        '   End initialization of the data table:
        '*****************************************************************
        ProcessedData.EndInit()

    End Sub

    ''' <summary>
    ''' This overload passes False for ro, so columns added this way stay editable.
    ''' </summary>
    Private Sub AddColumn(ByVal data As DataTable, ByVal name As String, ByVal type As Type)

        AddColumn(data, name, type, False)

    End Sub

    ''' <summary>
    ''' Columns are added in call order, and PopulateColumns later shows them in that order. The
    ''' caption is set to the name, so the grid headers show the same text that InitGridColumns uses
    ''' as lookup keys.
    ''' </summary>
    Private Sub AddColumn(ByVal data As DataTable, ByVal name As String, ByVal type As Type, ByVal ro As Boolean)

        Dim col As DataColumn

        ' Adding a second column with the same name to one table makes DataColumnCollection.Add
        ' throw a DuplicateNameException.
        col = New DataColumn(name, type)
        col.Caption = name
        col.ReadOnly = ro
        data.Columns.Add(col)

    End Sub

    ''' <summary>
    ''' Relies on InitData having built both tables. If a column name here does not match one
    ''' created there, the Columns lookup returns Nothing and the width or format assignment fails.
    ''' </summary>
    Private Sub InitGridColumns()

        '*****************************************************************
        '   Provide a data source for a grid:
        '*****************************************************************
        gcAvailableShots.DataSource = data

        '*****************************************************************
        '   Create visible columns for data source:
        '*****************************************************************
        gcAvailableShots.DefaultView.PopulateColumns()

        '*****************************************************************
        '   Adjust the column width so it fits comfortably:
        '*****************************************************************
        gvAvailableShots.Columns("BLOCK ID").Width = 15

        ' The format shows a three-letter month abbreviation and a 12-hour clock with an AM/PM
        ' designator. For example, 1 PM appears as 01 followed by PM.
        gvAvailableShots.Columns("DATE - TIME").DisplayFormat.FormatType = FormatType.DateTime
        gvAvailableShots.Columns("DATE - TIME").DisplayFormat.FormatString = "{0:yyyy-MMM-dd  hh:mm:ss tt}"
        gvAvailableShots.Columns("CURRENT SHOT COUNT NUMBER").DisplayFormat.FormatType = FormatType.Numeric
        ' The sections are positive;negative;zero. The zero section is a single space, so 1234567
        ' shows as 1,234,567 while 0 shows as a blank cell.
        gvAvailableShots.Columns("CURRENT SHOT COUNT NUMBER").DisplayFormat.FormatString = "###,###,##0;; "

        '*****************************************************************
        '   Provide a data source for a grid:
        '*****************************************************************
        gcProcessedShots.DataSource = ProcessedData

        '*****************************************************************
        '   Create visible columns for data source:
        '*****************************************************************
        gcProcessedShots.DefaultView.PopulateColumns()

        '*****************************************************************
        '   Adjust the column width so it fits comfortably:
        '*****************************************************************
        gvProcessedShots.Columns("DELETE").Width = 10
        gvProcessedShots.Columns("DATE - TIME").DisplayFormat.FormatType = FormatType.DateTime
        ' Unlike the available-shots grid, this grid shows only the time of day, with no date.
        gvProcessedShots.Columns("DATE - TIME").DisplayFormat.FormatString = "{0:hh:mm:ss tt}"
        gvProcessedShots.Columns("CONFIDENCE NUMBER").DisplayFormat.FormatType = FormatType.Numeric
        ' The format keeps one decimal place, so 12.34 shows as 12.3, and a zero value is shown as
        ' a blank cell.
        gvProcessedShots.Columns("CONFIDENCE NUMBER").DisplayFormat.FormatString = "###,###,##0.0;; "

        ' This call must follow PopulateColumns, because only then do the grid columns it hides
        ' exist.
        HideColumns()

    End Sub

End Class
