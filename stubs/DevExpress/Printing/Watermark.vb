' Stand-in for DevExpress.XtraPrinting.Drawing (not the real library): a page watermark's settings,
' kept and copied. Written from the calls in GARLAVIO (modReports.SetWatermark).
Imports System.Drawing

Namespace DevExpress.XtraPrinting.Drawing

    ''' <summary>
    ''' Only two directions here; the DevExpress enum also has Vertical and BackwardDiagonal.
    ''' </summary>
    Public Enum DirectionMode
        Horizontal
        ForwardDiagonal
    End Enum

    ''' <summary>
    ''' Only Clip here; DevExpress also offers Stretch and Zoom.
    ''' </summary>
    Public Enum ImageViewMode
        Clip
    End Enum

    Public Class Watermark
        Public Property Text As String = ""
        Public Property TextDirection As DirectionMode
        Public Property Font As New Font("Verdana", 36.0F)
        Public Property ForeColor As Color = Color.Red
        Public Property TextTransparency As Integer = 50
        Public Property ShowBehind As Boolean = True
        Public Property Image As Image
        Public Property ImageAlign As ContentAlignment = ContentAlignment.MiddleCenter
        Public Property ImageTiling As Boolean
        Public Property ImageViewMode As ImageViewMode
        Public Property ImageTransparency As Integer
        Public Property PageRange As String = ""

        Public Sub CopyFrom(ByVal source As Watermark)
            Text = source.Text
            TextDirection = source.TextDirection
            Font = source.Font
            ForeColor = source.ForeColor
            TextTransparency = source.TextTransparency
            ShowBehind = source.ShowBehind
            Image = source.Image
            ImageAlign = source.ImageAlign
            ImageTiling = source.ImageTiling
            ImageViewMode = source.ImageViewMode
            ImageTransparency = source.ImageTransparency
            PageRange = source.PageRange
        End Sub
    End Class

End Namespace
