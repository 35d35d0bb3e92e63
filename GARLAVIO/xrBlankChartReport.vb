' Converts a PrintDocument's output into a DevExpress report of page images. The constructor
' prints the document into a PreviewPrintController, then stacks each captured image in a single
' detail band, with a page break after each one. The Print call runs whatever page handlers the
' caller attached, so those must be in place first.
Imports System.Drawing.Printing
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraPrinting

Public Class xrBlankChartReport

    Public Sub New(ByVal document As PrintDocument)
        InitializeComponent()

        Dim previewController As PreviewPrintController
        Dim controller As PrintController = document.PrintController
        previewController = New PreviewPrintController()
        ' Printing through a PreviewPrintController renders each page as an image rather than
        ' sending it to a printer; the caller's controller is put back once the pages exist.
        ' Mono's PreviewPrintController draws a landscape page on an upright image, which loses its
        ' right part, so a landscape page is given as a paper wider than high.
        Dim paper As PaperSize = document.DefaultPageSettings.PaperSize
        If document.DefaultPageSettings.Landscape Then document.DefaultPageSettings.PaperSize = New PaperSize("Custom", paper.Height, paper.Width)
        ' Turned off so the already-swapped paper is not rotated again. These page settings stay
        ' changed for the caller, because only the controller is restored.
        document.DefaultPageSettings.Landscape = False
        document.PrintController = previewController
        document.Print()
        document.PrintController = controller

        MyBase.Margins = New System.Drawing.Printing.Margins(0, 0, 0, 0)

        ' Removes any bands InitializeComponent created so that the detail band alone carries the
        ' images.
        Me.Bands.Clear()
        Dim detail As DetailBand = New DetailBand()
        Me.Bands.Add(detail)

        Dim infoArray As PreviewPageInfo() = previewController.GetPreviewPageInfo()
        Dim offsetY As Integer = 0

        Dim pageBreak As XRPageBreak
        Dim pictureBox As XRPictureBox
        ' With zero pages the band stays empty. For example, a first image 1100 high sits at 0,
        ' its break at 1100, and the next image starts at that break's bottom.
        For i As Integer = 0 To infoArray.Length - 1
            pictureBox = New XRPictureBox
            pictureBox.Image = infoArray(i).Image
            pictureBox.Sizing = ImageSizeMode.AutoSize
            pictureBox.Location = New System.Drawing.Point(0, offsetY)
            detail.Controls.Add(pictureBox)
            offsetY = pictureBox.Bottom
            pageBreak = New XRPageBreak
            pageBreak.Location = New System.Drawing.Point(0, offsetY)
            detail.Controls.Add(pageBreak)
            offsetY = pageBreak.Bottom
        Next
        MyBase.Name = My.Application.Info.Title + " Chart"
        With Me.PrintingSystem
            .Document.Name = My.Application.Info.Title + " Chart"
            ' Six toolbar commands, given by numeric value, are hidden in the preview.
            .SetCommandVisibility(CType(24, PrintingSystemCommand), CommandVisibility.None)
            .SetCommandVisibility(CType(5, PrintingSystemCommand), CommandVisibility.None)
            .SetCommandVisibility(CType(63, PrintingSystemCommand), CommandVisibility.None)
            .SetCommandVisibility(CType(62, PrintingSystemCommand), CommandVisibility.None)
            .SetCommandVisibility(CType(9, PrintingSystemCommand), CommandVisibility.None)
            .SetCommandVisibility(CType(8, PrintingSystemCommand), CommandVisibility.None)
            .Document.Name = My.Application.Info.Title + " Chart"
            .ExportOptions.PrintPreview.DefaultFileName = My.Application.Info.Title + " Chart"
            ' Suppresses the warning that the zero margins would otherwise raise.
            .ShowMarginsWarning = False
        End With
    End Sub

End Class
