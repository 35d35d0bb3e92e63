' Stand-in for DevExpress.XtraPrinting (not the real library): a printing system that keeps a document
' of pages drawn with GDI+ (in hundredths of an inch) and shows them in Windows Forms' PrintPreviewDialog
' through a PrintDocument; PrintableComponentLink prints a grid (any control holding a DataGridView) as a
' paged table under its page header and footer. Written from the calls in GARLAVIO.
Imports System.ComponentModel
Imports System.Drawing
Imports System.Drawing.Printing
Imports System.Windows.Forms
Imports DevExpress.XtraPrinting.Drawing
Imports DevExpress.XtraPrinting.Preview

Namespace DevExpress.XtraPrinting

    Public Enum BrickAlignment
        None
        Near
        Center
        Far
    End Enum

    Public Enum CommandVisibility
        None
        Menu
        Toolbar
        All
    End Enum

    Public Enum ImageSizeMode
        Normal
        AutoSize
    End Enum

    Public Enum TextAlignment
        TopLeft
        MiddleCenter
    End Enum

    ' The values 24, 5, 63, 62, 9 and 8 are the ones the reports cast in the same order as they name
    ' Open, Save, SaveGraphic, SendFile, ExportPdf and ExportXls.
    Public Enum PrintingSystemCommand
        Print = 1
        PrintOptions = 2
        PreviewOptions = 3
        Save = 5
        ExportXls = 8
        ExportPdf = 9
        Open = 24
        SendFile = 62
        SaveGraphic = 63
    End Enum

    Public Structure PaddingInfo
        Public Left As Integer
        Public Right As Integer
        Public Top As Integer
        Public Bottom As Integer
        Public Dpi As Single

        Public Sub New(ByVal left As Integer, ByVal right As Integer, ByVal top As Integer, ByVal bottom As Integer, ByVal dpi As Single)
            Me.Left = left
            Me.Right = right
            Me.Top = top
            Me.Bottom = bottom
            Me.Dpi = dpi
        End Sub
    End Structure

    ' Three strings (left, centre, right) printed in a page margin; [Page #], [Pages #],
    ' [Page # of Pages #], [Date Printed], [Time Printed] and [User Name] are filled in per page.
    Public Class PageArea
        Public ReadOnly Property Content As New List(Of String)
        Public Property Font As Font
        Public Property LineAlignment As BrickAlignment

        Public Sub New(ByVal content As String(), ByVal font As Font, ByVal lineAlignment As BrickAlignment)
            If content IsNot Nothing Then Me.Content.AddRange(content)
            Me.Font = font
            Me.LineAlignment = lineAlignment
        End Sub

        Friend Sub Draw(ByVal g As Graphics, ByVal area As RectangleF, ByVal page As Integer, ByVal pages As Integer)
            Dim f As Font = If(Font, SystemFonts.DefaultFont)
            Dim aligns = {StringAlignment.Near, StringAlignment.Center, StringAlignment.Far}
            For i As Integer = 0 To Math.Min(Content.Count, 3) - 1
                If String.IsNullOrEmpty(Content(i)) Then Continue For
                Using sf As New StringFormat()
                    sf.Alignment = aligns(i)
                    sf.LineAlignment = If(LineAlignment = BrickAlignment.Far, StringAlignment.Far, If(LineAlignment = BrickAlignment.Center, StringAlignment.Center, StringAlignment.Near))
                    g.DrawString(Fill(Content(i), page, pages), f, Brushes.Black, area, sf)
                End Using
            Next
        End Sub

        Private Shared Function Fill(ByVal text As String, ByVal page As Integer, ByVal pages As Integer) As String
            Return text.Replace("[Page # of Pages #]", page & " of " & pages).Replace("[Page #]", page.ToString()).Replace("[Pages #]", pages.ToString()) _
                .Replace("[Date Printed]", Date.Now.ToShortDateString()).Replace("[Time Printed]", Date.Now.ToShortTimeString()).Replace("[User Name]", Environment.UserName)
        End Function
    End Class

    Public Class PageHeaderArea
        Inherits PageArea
        Public Sub New(ByVal content As String(), ByVal font As Font, ByVal lineAlignment As BrickAlignment)
            MyBase.New(content, font, lineAlignment)
        End Sub
    End Class

    Public Class PageFooterArea
        Inherits PageArea
        Public Sub New(ByVal content As String(), ByVal font As Font, ByVal lineAlignment As BrickAlignment)
            MyBase.New(content, font, lineAlignment)
        End Sub
    End Class

    Public Class PageHeaderFooter
        Public Property Header As PageHeaderArea
        Public Property Footer As PageFooterArea

        Public Sub New(ByVal header As PageHeaderArea, ByVal footer As PageFooterArea)
            Me.Header = header
            Me.Footer = footer
        End Sub
    End Class

    ' One page: what is drawn on it, in hundredths of an inch from the page's top-left corner.
    Friend Class DocumentPage
        Public ReadOnly Items As New List(Of Action(Of Graphics))
    End Class

    ' The pages a report or link has made.
    Public Class Document
        Public Property Name As String = "Document"
        Friend ReadOnly Pages As New List(Of DocumentPage)
        Friend PageSize As New Size(850, 1100)
    End Class

    Public Class PrintPreviewExportOptions
        Public Property DefaultFileName As String = "Document"
    End Class

    Public Class ExportOptions
        Public ReadOnly Property PrintPreview As New PrintPreviewExportOptions
    End Class

    ' Prints the pages of a Document, one after another.
    Friend Class DocumentPrinter
        Inherits PrintDocument

        Private ReadOnly mDocument As Document
        Private mIndex As Integer

        Public Sub New(ByVal document As Document)
            mDocument = document
            DocumentName = document.Name
            ' The page is given as it is laid out (a landscape page is wider than high).
            DefaultPageSettings.PaperSize = New PaperSize("Custom", document.PageSize.Width, document.PageSize.Height)
            DefaultPageSettings.Margins = New Margins(0, 0, 0, 0)
        End Sub

        Protected Overrides Sub OnBeginPrint(ByVal e As PrintEventArgs)
            mIndex = 0
            MyBase.OnBeginPrint(e)
        End Sub

        Protected Overrides Sub OnPrintPage(ByVal e As PrintPageEventArgs)
            MyBase.OnPrintPage(e)
            If mIndex < mDocument.Pages.Count Then
                For Each item In mDocument.Pages(mIndex).Items
                    Dim state = e.Graphics.Save()
                    item(e.Graphics)
                    e.Graphics.Restore(state)
                Next
            End If
            mIndex += 1
            e.HasMorePages = mIndex < mDocument.Pages.Count
        End Sub
    End Class

    Public Class PrintingSystemBase
        Inherits Component

        Private ReadOnly mVisibility As New Dictionary(Of PrintingSystemCommand, CommandVisibility)
        Private mPreview As PrintPreviewFormEx

        Public ReadOnly Property Document As New Document
        Public ReadOnly Property ExportOptions As New ExportOptions
        Public ReadOnly Property Watermark As New Watermark
        ''' <summary>
        ''' Nothing in this stub reads this value, whereas DevExpress uses it to warn when the page
        ''' margins fall outside the printable area.
        ''' </summary>
        Public Property ShowMarginsWarning As Boolean = True

        ''' <summary>
        ''' The preview window here checks this setting only for Print, whereas DevExpress shows or
        ''' hides the button of any command.
        ''' </summary>
        Public Sub SetCommandVisibility(ByVal command As PrintingSystemCommand, ByVal visibility As CommandVisibility)
            mVisibility(command) = visibility
        End Sub

        Friend Function IsHidden(ByVal command As PrintingSystemCommand) As Boolean
            Return mVisibility.ContainsKey(command) AndAlso mVisibility(command) = CommandVisibility.None
        End Function

        ' The preview window of this printing system; one window until it is disposed.
        Public ReadOnly Property PreviewFormEx As PrintPreviewFormEx
            Get
                If mPreview Is Nothing OrElse mPreview.IsDisposed Then mPreview = New PrintPreviewFormEx(Me)
                Return mPreview
            End Get
        End Property

        Friend Function CreatePrintDocument() As PrintDocument
            If Document.Pages.Count = 0 Then Document.Pages.Add(New DocumentPage())
            Return New DocumentPrinter(Document)
        End Function

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing AndAlso mPreview IsNot Nothing Then mPreview.Dispose()
            MyBase.Dispose(disposing)
        End Sub
    End Class

    Public Class PrintingSystem
        Inherits PrintingSystemBase
        Implements ISupportInitialize

        Public ReadOnly Property Links As LinkCollection

        Public Sub New()
            Links = New LinkCollection(Me)
        End Sub

        Public Sub New(ByVal container As IContainer)
            Me.New()
            If container IsNot Nothing Then container.Add(Me)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class LinkCollection
        Inherits System.Collections.ObjectModel.Collection(Of LinkBase)

        Private ReadOnly mOwner As PrintingSystem

        Friend Sub New(ByVal owner As PrintingSystem)
            mOwner = owner
        End Sub

        Public Sub AddRange(ByVal links As Object())
            For Each l As LinkBase In links
                Add(l)
            Next
        End Sub

        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As LinkBase)
            MyBase.InsertItem(index, item)
            item.PrintingSystem = mOwner
        End Sub
    End Class

    ' A link makes the pages of its printing system's document.
    Public MustInherit Class LinkBase
        Inherits Component

        Public Property PrintingSystem As PrintingSystem
        Public Property Landscape As Boolean
        Public Property PageHeaderFooter As PageHeaderFooter
        Public Property Owner As Object

        Public Property PrintingSystemBase As PrintingSystemBase
            Get
                Return PrintingSystem
            End Get
            Set(ByVal value As PrintingSystemBase)
                PrintingSystem = CType(value, PrintingSystem)
            End Set
        End Property

        Public Sub CreateDocument()
            Dim doc = PrintingSystem.Document
            doc.Pages.Clear()
            ' Paper is always Letter size here (850 by 1100 hundredths of an inch, swapped for
            ' Landscape), and the margins are fixed. DevExpress links take both from their own
            ' paper and margin settings.
            doc.PageSize = If(Landscape, New Size(1100, 850), New Size(850, 1100))
            Dim margins As New Margins(50, 50, 100, 100)
            Dim body As New Rectangle(margins.Left, margins.Top, doc.PageSize.Width - margins.Left - margins.Right, doc.PageSize.Height - margins.Top - margins.Bottom)
            MakePages(doc, body)
            If doc.Pages.Count = 0 Then doc.Pages.Add(New DocumentPage())
            ' Page header and footer go in the top and bottom margins of every page.
            Dim hf = PageHeaderFooter
            For i As Integer = 0 To doc.Pages.Count - 1
                Dim page = i + 1, pages = doc.Pages.Count
                If hf IsNot Nothing AndAlso hf.Header IsNot Nothing Then
                    Dim h = hf.Header
                    doc.Pages(i).Items.Add(Sub(g) h.Draw(g, New RectangleF(body.Left, 20, body.Width, margins.Top - 30), page, pages))
                End If
                If hf IsNot Nothing AndAlso hf.Footer IsNot Nothing Then
                    Dim f = hf.Footer
                    doc.Pages(i).Items.Add(Sub(g) f.Draw(g, New RectangleF(body.Left, body.Bottom + 10, body.Width, margins.Bottom - 30), page, pages))
                End If
            Next
        End Sub

        Friend MustOverride Sub MakePages(ByVal doc As Document, ByVal body As Rectangle)
    End Class

    ' Prints the component it is given: a control holding a DataGridView prints as a table of its
    ' shown columns and all its rows, any other control as a picture of itself.
    Public Class PrintableComponentLink
        Inherits LinkBase

        Public Property Component As Object
        Public ReadOnly Property ImageCollection As New DevExpress.Utils.ImageCollection

        Public Sub New()
        End Sub

        Public Sub New(ByVal container As IContainer)
            If container IsNot Nothing Then container.Add(Me)
        End Sub

        ''' <summary>
        ''' A Component that is not a Control gives no pages here, so CreateDocument falls back to
        ''' one blank page. In DevExpress, Component is an IPrintable, such as a grid control, which
        ''' prints itself.
        ''' </summary>
        Friend Overrides Sub MakePages(ByVal doc As Document, ByVal body As Rectangle)
            Dim ctl = TryCast(Component, Control)
            If ctl Is Nothing Then Return
            Dim grid = FindGrid(ctl)
            If grid IsNot Nothing Then
                TablePages(doc, body, grid)
            Else
                PicturePages(doc, body, ctl)
            End If
        End Sub

        Private Shared Function FindGrid(ByVal ctl As Control) As DataGridView
            If TypeOf ctl Is DataGridView Then Return CType(ctl, DataGridView)
            For Each c As Control In ctl.Controls
                Dim found = FindGrid(c)
                If found IsNot Nothing Then Return found
            Next
            Return Nothing
        End Function

        Private Shared Sub TablePages(ByVal doc As Document, ByVal body As Rectangle, ByVal grid As DataGridView)
            Dim cols = grid.Columns.Cast(Of DataGridViewColumn)().Where(Function(c) c.Visible).OrderBy(Function(c) c.DisplayIndex).ToList()
            If cols.Count = 0 Then Return
            ' Column widths (screen pixels) become hundredths of an inch, shrunk together to fit the page.
            Dim total = cols.Sum(Function(c) c.Width * 100.0F / 96.0F)
            Dim scale = If(total > body.Width, body.Width / total, 1.0F)
            Dim widths = cols.Select(Function(c) c.Width * 100.0F / 96.0F * scale).ToArray()
            Dim font = If(grid.DefaultCellStyle.Font, grid.Font)
            Dim bold As New Font(font, FontStyle.Bold)
            Dim rows As New List(Of String())
            rows.Add(cols.Select(Function(c) c.HeaderText).ToArray())
            For Each r As DataGridViewRow In grid.Rows
                If r.IsNewRow OrElse Not r.Visible Then Continue For
                rows.Add(cols.Select(Function(c) Convert.ToString(r.Cells(c.Index).FormattedValue)).ToArray())
            Next
            ' Row heights: the tallest wrapped cell, measured at 100 dots per inch.
            Dim heights As New List(Of Single)
            Using bmp As New Bitmap(1, 1)
                bmp.SetResolution(100, 100)
                Using g = Graphics.FromImage(bmp)
                    For i As Integer = 0 To rows.Count - 1
                        Dim h As Single = 0
                        For j As Integer = 0 To cols.Count - 1
                            h = Math.Max(h, g.MeasureString(rows(i)(j), If(i = 0, bold, font), CInt(widths(j)) - 6).Height)
                        Next
                        heights.Add(h + 6)
                    Next
                End Using
            End Using
            ' The header row starts every page.
            Dim pageRow = 1
            While pageRow < rows.Count OrElse doc.Pages.Count = 0
                Dim page As New DocumentPage()
                Dim y As Single = body.Top
                Dim lines As New List(Of Integer) From {0}
                y += heights(0)
                While pageRow < rows.Count AndAlso (y + heights(pageRow) <= body.Bottom OrElse lines.Count = 1)
                    lines.Add(pageRow)
                    y += heights(pageRow)
                    pageRow += 1
                End While
                Dim top As Single = body.Top
                For Each idx In lines
                    Dim cells = rows(idx), rowTop = top, rowH = heights(idx), f = If(idx = 0, bold, font)
                    page.Items.Add(Sub(g)
                                       Dim x As Single = body.Left
                                       For j As Integer = 0 To cells.Length - 1
                                           Dim cell As New RectangleF(x, rowTop, widths(j), rowH)
                                           If f Is bold Then g.FillRectangle(Brushes.Gainsboro, cell)
                                           g.DrawRectangle(Pens.Gray, cell.X, cell.Y, cell.Width, cell.Height)
                                           g.DrawString(cells(j), f, Brushes.Black, RectangleF.Inflate(cell, -3, -3))
                                           x += widths(j)
                                       Next
                                   End Sub)
                    top += rowH
                Next
                doc.Pages.Add(page)
            End While
        End Sub

        Private Shared Sub PicturePages(ByVal doc As Document, ByVal body As Rectangle, ByVal ctl As Control)
            Dim bmp As New Bitmap(Math.Max(1, ctl.Width), Math.Max(1, ctl.Height))
            ctl.DrawToBitmap(bmp, New Rectangle(0, 0, bmp.Width, bmp.Height))
            Dim scale = Math.Min(1.0F, body.Width / (bmp.Width * 100.0F / 96.0F)) * 100.0F / 96.0F
            Dim sliceH = CInt(body.Height / scale)
            For top As Integer = 0 To bmp.Height - 1 Step sliceH
                Dim src As New Rectangle(0, top, bmp.Width, Math.Min(sliceH, bmp.Height - top))
                Dim page As New DocumentPage()
                page.Items.Add(Sub(g) g.DrawImage(bmp, New RectangleF(body.Left, body.Top, src.Width * scale, src.Height * scale), src, GraphicsUnit.Pixel))
                doc.Pages.Add(page)
            Next
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraPrinting.Preview

    Public Class PrintPreviewFormExBase
        Inherits PrintPreviewDialog
    End Class

    ' The preview window: Windows Forms' PrintPreviewDialog over the printing system's pages, with the
    ' commands the code hid left out of its toolbar.
    Public Class PrintPreviewFormEx
        Inherits PrintPreviewFormExBase

        Private ReadOnly mSystem As PrintingSystemBase

        Friend Sub New(ByVal system As PrintingSystemBase)
            mSystem = system
            Dim area = Screen.PrimaryScreen.WorkingArea
            StartPosition = FormStartPosition.CenterScreen
            Size = New Size(area.Width * 9 \ 10, area.Height * 9 \ 10)
        End Sub

        ' Each time the window is shown it takes the printing system's current pages and hidden commands.
        Protected Overrides Sub OnVisibleChanged(ByVal e As EventArgs)
            If Visible Then
                Text = mSystem.Document.Name
                Document = mSystem.CreatePrintDocument()
                If mSystem.IsHidden(PrintingSystemCommand.Print) Then HidePrint(Me)
            End If
            MyBase.OnVisibleChanged(e)
        End Sub

        Private Shared Sub HidePrint(ByVal parent As Control)
            For Each c As Control In parent.Controls
                If TypeOf c Is ToolBar Then
                    For Each b As ToolBarButton In CType(c, ToolBar).Buttons
                        If b.ToolTipText = "Print" Then b.Visible = False
                    Next
                ElseIf TypeOf c Is ToolStrip Then
                    For Each item As ToolStripItem In CType(c, ToolStrip).Items
                        If item.Name.StartsWith("print", StringComparison.OrdinalIgnoreCase) Then item.Visible = False
                    Next
                End If
                HidePrint(c)
            Next
        End Sub
    End Class

End Namespace
