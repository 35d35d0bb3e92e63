' Stand-in for DevExpress.XtraReports.UI (not the real library): a report of bands holding controls
' placed in hundredths of an inch; CreateDocument lays them out on pages (page breaks, page header and
' footer bands) into its printing system, and ShowPreviewDialog shows those pages in Windows Forms'
' PrintPreviewDialog. Written from the calls in GARLAVIO (xrBlank*.vb and their callers).
Imports System.ComponentModel
Imports System.Drawing
Imports System.Drawing.Printing
Imports System.Runtime.CompilerServices
Imports DevExpress.XtraPrinting

Namespace DevExpress.XtraReports.UI

    Public Class XRControl
        Inherits Component

        Public Property Name As String = ""
        Public Property Location As Point
        Public Property Size As Size = New Size(100, 25)

        Public ReadOnly Property Bottom As Integer
            Get
                Return Location.Y + Size.Height
            End Get
        End Property

        Friend Overridable Sub Draw(ByVal g As Graphics, ByVal bounds As Rectangle)
        End Sub
    End Class

    Public Class XRPictureBox
        Inherits XRControl

        Private mImage As Image
        Private mSizing As ImageSizeMode

        Public Property Image As Image
            Get
                Return mImage
            End Get
            Set(ByVal value As Image)
                mImage = value
                If mSizing = ImageSizeMode.AutoSize Then Size = NaturalSize()
            End Set
        End Property

        Public Property Sizing As ImageSizeMode
            Get
                Return mSizing
            End Get
            Set(ByVal value As ImageSizeMode)
                mSizing = value
                If mSizing = ImageSizeMode.AutoSize Then Size = NaturalSize()
            End Set
        End Property

        ' The image's size in hundredths of an inch. A bitmap with no resolution (as page images of
        ' a print preview are) has one pixel per hundredth of an inch.
        Private Function NaturalSize() As Size
            If mImage Is Nothing Then Return Size
            Dim rx = If(mImage.HorizontalResolution > 0, mImage.HorizontalResolution, 100.0F)
            Dim ry = If(mImage.VerticalResolution > 0, mImage.VerticalResolution, 100.0F)
            Return New Size(CInt(mImage.Width * 100 / rx), CInt(mImage.Height * 100 / ry))
        End Function

        ''' <summary>
        ''' Whatever Sizing is, the image is drawn at its natural size from the bounds' top-left
        ''' corner and clipped to those bounds. DevExpress instead scales the image to the control's
        ''' bounds in modes such as StretchImage and ZoomImage. Here only AutoSize has an effect, by
        ''' resizing the control when Image or Sizing is set.
        ''' </summary>
        Friend Overrides Sub Draw(ByVal g As Graphics, ByVal bounds As Rectangle)
            If mImage Is Nothing Then Return
            g.SetClip(bounds, Drawing2D.CombineMode.Intersect)
            Dim n = NaturalSize()
            g.DrawImage(mImage, New Rectangle(bounds.Location, n))
        End Sub
    End Class

    Public Class XRPageBreak
        Inherits XRControl

        Public Sub New()
            Size = New Size(100, 2)
        End Sub
    End Class

    Public Class XRControlCollection
        Inherits System.Collections.ObjectModel.Collection(Of XRControl)
    End Class

    Public Class Band
        Inherits Component

        Public ReadOnly Property Controls As New XRControlCollection
        Public Property Height As Integer
        Public Property Name As String = ""
        Public Property Padding As PaddingInfo
        Public Property TextAlignment As TextAlignment

        ' The band grows to hold its controls.
        Friend ReadOnly Property ContentHeight As Integer
            Get
                Dim h = Height
                For Each c In Controls
                    h = Math.Max(h, c.Bottom)
                Next
                Return h
            End Get
        End Property
    End Class

    Public Class DetailBand
        Inherits Band
    End Class

    Public Class PageHeaderBand
        Inherits Band
    End Class

    Public Class PageFooterBand
        Inherits Band
    End Class

    Public Class BandCollection
        Inherits System.Collections.ObjectModel.Collection(Of Band)

        Public Sub AddRange(ByVal bands As Band())
            For Each b In bands
                Add(b)
            Next
        End Sub
    End Class

    Public Class XtraReport
        Inherits Component
        Implements ISupportInitialize

        Private mPrintingSystem As PrintingSystem
        Private mLandscape As Boolean

        Public ReadOnly Property Bands As New BandCollection
        Public Property Margins As New Margins(100, 100, 100, 100)
        Public Property PageWidth As Integer = 850
        Public Property PageHeight As Integer = 1100
        Public Property Name As String = ""
        Public Property Version As String = ""

        Public Sub New()
        End Sub

        ' Turning the page swaps its width and height.
        Public Property Landscape As Boolean
            Get
                Return mLandscape
            End Get
            Set(ByVal value As Boolean)
                If value <> mLandscape Then
                    Dim w = PageWidth
                    PageWidth = PageHeight
                    PageHeight = w
                End If
                mLandscape = value
            End Set
        End Property

        Public ReadOnly Property PrintingSystem As PrintingSystem
            Get
                If mPrintingSystem Is Nothing Then mPrintingSystem = New PrintingSystem()
                Return mPrintingSystem
            End Get
        End Property

        Public ReadOnly Property ExportOptions As ExportOptions
            Get
                Return PrintingSystem.ExportOptions
            End Get
        End Property

        ' Lays the bands out on pages: the page header and footer bands on every page, the detail
        ' bands' controls from top to bottom, starting a new page at a page break or where a control
        ' would pass the page's bottom.
        Public Sub CreateDocument()
            Dim doc = PrintingSystem.Document
            doc.Pages.Clear()
            doc.PageSize = New Size(PageWidth, PageHeight)
            Dim header = Bands.OfType(Of PageHeaderBand)().FirstOrDefault()
            Dim footer = Bands.OfType(Of PageFooterBand)().FirstOrDefault()
            Dim top = Margins.Top + If(header Is Nothing, 0, header.ContentHeight)
            Dim bottom = PageHeight - Margins.Bottom - If(footer Is Nothing, 0, footer.ContentHeight)
            Dim body As New Rectangle(Margins.Left, top, PageWidth - Margins.Left - Margins.Right, Math.Max(1, bottom - top))

            Dim page As DocumentPage = Nothing
            Dim pageTop, offset As Integer
            Dim breakAt As Integer? = Nothing
            For Each band In Bands.OfType(Of DetailBand)()
                For Each c In band.Controls.OrderBy(Function(x) x.Location.Y)
                    Dim y = offset + c.Location.Y
                    If TypeOf c Is XRPageBreak Then
                        If page IsNot Nothing Then breakAt = y
                        Continue For
                    End If
                    If page Is Nothing OrElse breakAt.HasValue OrElse (y + c.Size.Height - pageTop > body.Height AndAlso y > pageTop) Then
                        pageTop = If(page Is Nothing, 0, If(breakAt, y))
                        breakAt = Nothing
                        page = New DocumentPage()
                        doc.Pages.Add(page)
                    End If
                    Dim ctl = c
                    Dim r As New Rectangle(body.Left + c.Location.X, body.Top + y - pageTop, c.Size.Width, c.Size.Height)
                    page.Items.Add(Sub(g)
                                       g.SetClip(body)
                                       ctl.Draw(g, r)
                                   End Sub)
                Next
                offset += band.ContentHeight
            Next
            If doc.Pages.Count = 0 Then doc.Pages.Add(New DocumentPage())
            For Each p In doc.Pages
                AddBand(p, header, Margins.Top)
                AddBand(p, footer, bottom)
            Next
        End Sub

        Private Sub AddBand(ByVal page As DocumentPage, ByVal band As Band, ByVal y As Integer)
            If band Is Nothing Then Return
            For Each c In band.Controls
                Dim ctl = c
                Dim r As New Rectangle(Margins.Left + c.Location.X, y + c.Location.Y, c.Size.Width, c.Size.Height)
                page.Items.Add(Sub(g) ctl.Draw(g, r))
            Next
        End Sub

        Public Sub ShowPreviewDialog()
            CreateDocument()
            PrintingSystem.PreviewFormEx.ShowDialog()
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing AndAlso mPrintingSystem IsNot Nothing Then mPrintingSystem.Dispose()
            MyBase.Dispose(disposing)
        End Sub
    End Class

    Public Module XtraReportExtensions
        <Extension()>
        Public Sub ShowPreviewDialog(ByVal report As XtraReport)
            report.ShowPreviewDialog()
        End Sub
    End Module

End Namespace
