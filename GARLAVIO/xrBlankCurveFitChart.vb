' Builds the curve fit chart report from an already prepared PrintDocument by capturing its
' printed pages as images and laying them out in one detail band. Each page image is followed by a
' page break so that it prints on its own report page. The report carries a fixed chart name.
Imports System.Drawing.Printing
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraPrinting

Public Class xrBlankCurveFitChart

    Public Sub New(ByVal document As PrintDocument)
        InitializeComponent()

        Dim previewController As PreviewPrintController
        Dim controller As PrintController = document.PrintController
        previewController = New PreviewPrintController()
        ' The document prints into a PreviewPrintController, which keeps each page as an image
        ' instead of printing; its previous controller is restored afterwards.
        ' Mono's PreviewPrintController draws a landscape page on an upright image, which loses its
        ' right part, so a landscape page is given as a paper wider than high.
        Dim paper As PaperSize = document.DefaultPageSettings.PaperSize
        ' For example, a landscape paper 850 wide by 1100 high becomes a custom paper 1100 wide
        ' and 850 high.
        If document.DefaultPageSettings.Landscape Then document.DefaultPageSettings.PaperSize = New PaperSize("Custom", paper.Height, paper.Width)
        ' Landscape is cleared after the swap so the page is not turned twice, and the caller's
        ' document keeps these settings.
        document.DefaultPageSettings.Landscape = False
        document.PrintController = previewController
        document.Print()
        document.PrintController = controller

        ' No margins, so the page images begin at the report page's corner.
        MyBase.Margins = New System.Drawing.Printing.Margins(0, 0, 0, 0)

        Me.Bands.Clear()
        Dim detail As DetailBand = New DetailBand()
        Me.Bands.Add(detail)

        Dim infoArray As PreviewPageInfo() = previewController.GetPreviewPageInfo()
        Dim offsetY As Integer = 0

        Dim pageBreak As XRPageBreak
        Dim pictureBox As XRPictureBox
        For i As Integer = 0 To infoArray.Length - 1
            pictureBox = New XRPictureBox
            pictureBox.Image = infoArray(i).Image
            ' AutoSize makes the box take the image's size, so its Bottom gives the next offset.
            pictureBox.Sizing = ImageSizeMode.AutoSize
            pictureBox.Location = New System.Drawing.Point(0, offsetY)
            detail.Controls.Add(pictureBox)
            offsetY = pictureBox.Bottom
            pageBreak = New XRPageBreak
            pageBreak.Location = New System.Drawing.Point(0, offsetY)
            detail.Controls.Add(pageBreak)
            ' Moving past the break keeps the next image from overlapping it.
            offsetY = pageBreak.Bottom
        Next
        MyBase.Name = "Fluid-Levels Curve Fit Chart"
        With Me.PrintingSystem
            .Document.Name = "Fluid-Levels Curve Fit Chart"
            ' Six commands are hidden by their numeric PrintingSystemCommand values.
            .SetCommandVisibility(CType(24, PrintingSystemCommand), CommandVisibility.None)
            .SetCommandVisibility(CType(5, PrintingSystemCommand), CommandVisibility.None)
            .SetCommandVisibility(CType(63, PrintingSystemCommand), CommandVisibility.None)
            .SetCommandVisibility(CType(62, PrintingSystemCommand), CommandVisibility.None)
            .SetCommandVisibility(CType(9, PrintingSystemCommand), CommandVisibility.None)
            .SetCommandVisibility(CType(8, PrintingSystemCommand), CommandVisibility.None)
            .Document.Name = "Fluid-Levels Curve Fit Chart"
            ' Default name offered when the preview exports the report.
            .ExportOptions.PrintPreview.DefaultFileName = "Fluid-Levels Curve Fit Chart"
            .ShowMarginsWarning = False
        End With
    End Sub

End Class
