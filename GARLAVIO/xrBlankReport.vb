Imports DevExpress.XtraReports.UI

Public Class xrBlankReport

    Public Sub New(ByVal document As System.Drawing.Printing.PrintDocument)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

        'to Preview the Document be Dynamicly generated 
        'sage in the development of Dynamic XtraReports
        'http://www.devexpress.com/examples/XtraReports/GeneratePreview/Form1.vb.htm
        '------------------------------------------------------------
        'Copy the DocumentPages from the Print Document
        '------------------------------------------------------------
        'Create a new PreviewPrintController (cannot get Pages from DocumentSource)
        Dim _oPreviewController As System.Drawing.Printing.PreviewPrintController
        ' Keep the document's own controller so it can be put back after the capture, leaving
        ' later prints of the document unaffected.
        Dim _SaveController As System.Drawing.Printing.PrintController
        _SaveController = document.PrintController
        ' Printing through a PreviewPrintController renders each page to an image in memory
        ' instead of sending it to a printer.
        _oPreviewController = New System.Drawing.Printing.PreviewPrintController
        'Assign it to the PaintDocument
        document.PrintController = _oPreviewController
        'simlate PrintDialog Print - Print()
        document.Print()
        'restore Control
        document.PrintController = _SaveController

        'set Margins to Report
        Me.Margins = New System.Drawing.Printing.Margins(0, 0, _
        0, 0)

        ' This drops the designer's Detail, PageHeader and PageFooter bands, so the pages get no
        ' header or footer space. The local Detail below hides the field of the same name.
        Me.Bands.Clear()

        '------------------------------------------------------------
        'Create Detail band      
        Dim Detail As DevExpress.XtraReports.UI.DetailBand
        '------------------------------------------------------------
        'Create a Detail band. 
        Detail = New DevExpress.XtraReports.UI.DetailBand

        'Add a Detail band to the Bands collection. 
        Me.Bands.Add(Detail)

        '------------------------------------------------------------
        'Get Pages from DocumentSource PageInfo GetPreviewPageInfo()
        'The method returns an array of PreviewPageInfo objects 
        'containing an image in the Image property and a size in the 
        'PageSize property for each page in the document. 

        Dim pageinfo As System.Drawing.Printing.PreviewPageInfo() = _
                _oPreviewController.GetPreviewPageInfo()

        '------------------------------------------------------------
        'Assign Pages from Print Document to 
        'the DocumentPages collection from the New PrintDocument

        Dim _YPos As Integer = 0
        For ix As Integer = 0 To pageinfo.Length - 1
            'Create the Image control
            Dim pic As New DevExpress.XtraReports.UI.XRPictureBox()
            'Assign the image to the new control
            pic.Image = pageinfo(ix).Image

            ' AutoSize sizes the control to its image, so Bottom gives the next free Y.
            pic.Sizing = DevExpress.XtraPrinting.ImageSizeMode.AutoSize
            pic.Location = New System.Drawing.Point(0, _YPos)
            'Add images to controls collection
            Detail.Controls.Add(pic)
            _YPos = pic.Bottom
            'Add a page break to the report after the image
            Dim pageBreak As New DevExpress.XtraReports.UI.XRPageBreak()
            ' Each page image is followed by a break. For example, a 1100-high image puts the
            ' break at Y 1100, and the next image starts below that break.
            pageBreak.Location = New System.Drawing.Point(0, _YPos)
            Detail.Controls.Add(pageBreak)
            _YPos = pageBreak.Bottom
        Next
        Name = "Strip Chart"
        With Me.PrintingSystem
            .Document.Name = "Strip Chart"
            .SetCommandVisibility(DevExpress.XtraPrinting.PrintingSystemCommand.Open, DevExpress.XtraPrinting.CommandVisibility.None)
            .SetCommandVisibility(DevExpress.XtraPrinting.PrintingSystemCommand.Save, DevExpress.XtraPrinting.CommandVisibility.None)
            .SetCommandVisibility(DevExpress.XtraPrinting.PrintingSystemCommand.SaveGraphic, DevExpress.XtraPrinting.CommandVisibility.None)
            .SetCommandVisibility(DevExpress.XtraPrinting.PrintingSystemCommand.SendFile, DevExpress.XtraPrinting.CommandVisibility.None)
            .SetCommandVisibility(DevExpress.XtraPrinting.PrintingSystemCommand.ExportPdf, DevExpress.XtraPrinting.CommandVisibility.None)
            .SetCommandVisibility(DevExpress.XtraPrinting.PrintingSystemCommand.ExportXls, DevExpress.XtraPrinting.CommandVisibility.None)
            .Document.Name = "Strip Chart"
            .ExportOptions.PrintPreview.DefaultFileName = "Strip Chart"
            ' This stops the warning that zero margins fall outside the printable area.
            .ShowMarginsWarning = False
        End With


    End Sub


    'Required by the Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Detail As DevExpress.XtraReports.UI.DetailBand
    Friend WithEvents PageHeader As DevExpress.XtraReports.UI.PageHeaderBand
    Friend WithEvents PageFooter As DevExpress.XtraReports.UI.PageFooterBand

End Class
