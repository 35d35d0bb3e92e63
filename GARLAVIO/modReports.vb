Imports DevExpress.XtraPrinting.Drawing

Module modReports
    ''' <summary>  
    ''' Fluid Level Sheet Report.
    ''' </summary>  
    Friend Sub FluidLevelSheetReport(ByVal f As dxfrmStartup, ByVal strJointCountType As String, ByVal strPressureType As String)
        Dim ms As New System.IO.MemoryStream()
        '' Saving of layout to stream is needed so that format of grid can be restored to proper view after report generated with single view to print.
        f.GridControl1.MainView.SaveLayoutToStream(ms)
        ' The stream is rewound now so that RestoreLayoutFromStream later reads the saved layout
        ' from its start.
        ms.Position = 0
        '' Change the column and totals setup to prepare for fluid level sheet report.
        SetupReportColumns(f.GridView1, strJointCountType, strPressureType)

        '' Call the PrintLink.CreateDocument() method to populate the report's pages.
        f.psFluidLevelSheet.Links(0).CreateDocument()

        '' Hide PrintPreviewOptions toolbar
        f.psFluidLevelSheet.SetCommandVisibility(DevExpress.XtraPrinting.PrintingSystemCommand.PreviewOptions, DevExpress.XtraPrinting.CommandVisibility.None)
        'Hides the Properties Button which resides inside of Preview Options
        f.psFluidLevelSheet.SetCommandVisibility(DevExpress.XtraPrinting.PrintingSystemCommand.PrintOptions, DevExpress.XtraPrinting.CommandVisibility.None)
        'Hides the Print Button
        f.psFluidLevelSheet.SetCommandVisibility(DevExpress.XtraPrinting.PrintingSystemCommand.Print, DevExpress.XtraPrinting.CommandVisibility.None)

        ' Making the startup form the owner keeps the preview above it while the dialog is open.
        CType(f.psFluidLevelSheet.PreviewFormEx, System.Windows.Forms.Form).Owner = f

        '' Show report within a modal dialog. 
        CType(f.psFluidLevelSheet.PreviewFormEx, DevExpress.XtraPrinting.Preview.PrintPreviewFormExBase).ShowDialog()

        '' Restores format of grid.
        f.GridControl1.ForceInitialize()
        ' Restoring the layout undoes the visibility, captions, order and widths set by
        ' SetupReportColumns.
        f.GridControl1.MainView.RestoreLayoutFromStream(ms)
        ' The stream is not needed once the layout has been restored.
        ms.Dispose()
        GC.Collect()
    End Sub

    ''' <summary>  
    ''' Change the column and totals setup to prepare for fluid level sheet report.
    ''' </summary>  
    Private Sub SetupReportColumns(ByVal gv As DevExpress.XtraGrid.Views.Grid.GridView, ByVal strJointCountType As String, ByVal strPressureType As String)
        '' Turn on row sizing with auto fit to text size.
        gv.OptionsCustomization.AllowRowSizing = True

        '' Hide all columns other than U.W.I, Date & Time, Pressure & J2F plus NOTES column if required.
        For nColumnIndex As Int16 = 0 To gv.Columns.Count - 1
            ' NOTES is always shown, whatever the two type arguments are.
            Select Case gv.Columns.Item(nColumnIndex).FieldName
                Case "U.W.I.", "DATE - TIME", "NOTES"
                    gv.Columns.Item(nColumnIndex).Visible = True      ' Displays column.
                Case Else
                    gv.Columns.Item(nColumnIndex).Visible = False      ' Hides column.
            End Select
        Next
        ' These two lines come after the loop so the chosen joint count and pressure columns are
        ' shown even though the loop hid them. The joint count name is uppercased to match its
        ' column; the pressure name is used exactly as passed.
        gv.Columns.Item(strJointCountType.ToUpper).Visible = True
        gv.Columns.Item(strPressureType).Visible = True

        '' Fix U.W.I. column width. 
        ''Keep in mind that vertical and horizontal margins in print settings
        '' may be needed to be increased to accommodate these column width settings.
        gv.Columns.Item("U.W.I.").VisibleIndex = 0
        gv.Columns.Item("U.W.I.").OptionsColumn.FixedWidth = False
        gv.Columns.Item("U.W.I.").BestFit()
        ' BestFit sizes the column to its content, and 275 is then applied as a minimum width.
        If gv.Columns.Item("U.W.I.").Width < 275 Then gv.Columns.Item("U.W.I.").Width = 275
        '' Fix Date - Time column width.
        gv.Columns.Item("DATE - TIME").VisibleIndex = 1
        gv.Columns.Item("DATE - TIME").OptionsColumn.FixedWidth = False
        gv.Columns.Item("DATE - TIME").BestFit()
        If gv.Columns.Item("DATE - TIME").Width < 275 Then gv.Columns.Item("DATE - TIME").Width = 275
        '' Set pressure column
        gv.Columns.Item(strPressureType).Caption = "  SURFACE PRESSURE (kPag)  "
        gv.Columns.Item(strPressureType).VisibleIndex = 2
        gv.Columns.Item(strPressureType).OptionsColumn.FixedWidth = False
        ' The pressure and joints columns get set widths with no BestFit, unlike the first two
        ' columns.
        gv.Columns.Item(strPressureType).Width = 275
        '' Set fixed J2F to be column 3
        gv.Columns.Item(strJointCountType.ToUpper).Caption = "  JOINTS-TO-FLUID  "
        gv.Columns.Item(strJointCountType.ToUpper).VisibleIndex = 3
        gv.Columns.Item(strJointCountType.ToUpper).OptionsColumn.FixedWidth = False
        gv.Columns.Item(strJointCountType.ToUpper).Width = 225
        '' Set Notes column as column 4
        gv.Columns.Item("NOTES").VisibleIndex = 4

    End Sub

    ''' <summary>  
    ''' Define report watermark properties.
    ''' </summary>  
    Public Sub SetWatermark(ByVal ps As DevExpress.XtraPrinting.PrintingSystem)
        Dim reportWatermark As New Watermark
        reportWatermark.Text = My.Application.Info.Title
        reportWatermark.TextDirection = DevExpress.XtraPrinting.Drawing.DirectionMode.ForwardDiagonal
        reportWatermark.Font = New Font(reportWatermark.Font.FontFamily, 25.0F)
        reportWatermark.ForeColor = Color.RosyBrown
        reportWatermark.TextTransparency = 150
        reportWatermark.ShowBehind = False
        reportWatermark.Image = My.Resources.briefcase_zoom_256
        reportWatermark.ImageAlign = ContentAlignment.BottomRight
        reportWatermark.ImageTiling = False
        reportWatermark.ImageViewMode = ImageViewMode.Clip
        reportWatermark.ImageTransparency = 150
        ' The watermark is shown on the first page only.
        reportWatermark.PageRange = "1"

        ps.Watermark.CopyFrom(reportWatermark)
    End Sub
End Module
