' Captures the pages of a caller-supplied PrintDocument as images and places them, one per report
' page, in a DevExpress report named by strChartName. The document is printed once through a
' preview controller, and its images are stacked in a detail band with a page break after each.
' The same name is used for the report, its document and its export file.
Imports System.Drawing.Printing
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraPrinting

Public Class xrBlankPressureSmoothingChart

    Public Sub New(ByVal document As PrintDocument, ByVal strChartName As String)
        InitializeComponent()

        Dim previewController As PreviewPrintController
        Dim controller As PrintController = document.PrintController
        previewController = New PreviewPrintController()
        ' Pages are rendered as images through a PreviewPrintController, not sent to a printer;
        ' the caller's controller is restored after.
        ' Mono's PreviewPrintController draws a landscape page on an upright image, which loses its
        ' right part, so a landscape page is given as a paper wider than high.
        Dim paper As PaperSize = document.DefaultPageSettings.PaperSize
        If document.DefaultPageSettings.Landscape Then document.DefaultPageSettings.PaperSize = New PaperSize("Custom", paper.Height, paper.Width)
        ' Cleared once the paper is swapped, so the wide paper is not rotated back.
        document.DefaultPageSettings.Landscape = False
        document.PrintController = previewController
        ' Print runs the document's PrintPage handlers here, so the pages must be drawable before
        ' construction.
        document.Print()
        document.PrintController = controller

        MyBase.Margins = New System.Drawing.Printing.Margins(0, 0, 0, 0)

        Me.Bands.Clear()
        Dim detail As DetailBand = New DetailBand()
        Me.Bands.Add(detail)

        ' One PreviewPageInfo per printed page, in print order.
        Dim infoArray As PreviewPageInfo() = previewController.GetPreviewPageInfo()
        Dim offsetY As Integer = 0

        Dim pageBreak As XRPageBreak
        Dim pictureBox As XRPictureBox
        ' Each pass adds an image and then a break, advancing offsetY past both. With no pages,
        ' nothing is added.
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
        MyBase.Name = strChartName
        With Me.PrintingSystem
            .Document.Name = strChartName
            ' These six numeric command values are hidden from the preview UI.
            .SetCommandVisibility(CType(24, PrintingSystemCommand), CommandVisibility.None)
            .SetCommandVisibility(CType(5, PrintingSystemCommand), CommandVisibility.None)
            .SetCommandVisibility(CType(63, PrintingSystemCommand), CommandVisibility.None)
            .SetCommandVisibility(CType(62, PrintingSystemCommand), CommandVisibility.None)
            .SetCommandVisibility(CType(9, PrintingSystemCommand), CommandVisibility.None)
            .SetCommandVisibility(CType(8, PrintingSystemCommand), CommandVisibility.None)
            .Document.Name = strChartName
            .ExportOptions.PrintPreview.DefaultFileName = strChartName
            ' Turned off because the margins were set to zero above.
            .ShowMarginsWarning = False
        End With
    End Sub

End Class
