' Stand-in for DevExpress.XtraGrid.Export and DevExpress.XtraExport (not the real library): a grid
' view's visible rows and columns written through an export provider; ExportXlsProvider writes a real
' .xls workbook with NPOI. Written from the calls in GARLAVIO and QuaveDor.
Imports System.IO
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
Imports NPOI.HSSF.UserModel
Imports NPOI.SS.UserModel

Namespace DevExpress.XtraExport

    ' Receives a table cell by cell (row 0 holds the captions), then Commit writes it out.
    Public Interface IExportProvider
        Inherits IDisposable
        Sub SetColumnWidth(ByVal col As Integer, ByVal pixels As Integer)
        Sub SetCell(ByVal row As Integer, ByVal col As Integer, ByVal value As Object, ByVal formatString As String)
        Sub Commit()
    End Interface

    ' Writes one sheet of an Excel 97-2003 workbook (.xls) to FileName.
    Public Class ExportXlsProvider
        Implements IExportProvider

        Private ReadOnly mFileName As String
        Private mBook As HSSFWorkbook
        Private mSheet As ISheet
        Private ReadOnly mStyles As New Dictionary(Of String, ICellStyle)

        Public Sub New(ByVal fileName As String)
            mFileName = fileName
            mBook = New HSSFWorkbook()
            mSheet = mBook.CreateSheet("Sheet1")
        End Sub

        Public ReadOnly Property FileName As String
            Get
                Return mFileName
            End Get
        End Property

        Public Sub SetColumnWidth(ByVal col As Integer, ByVal pixels As Integer) Implements IExportProvider.SetColumnWidth
            ' Excel widths are in 1/256 of a character, about 7 pixels a character.
            mSheet.SetColumnWidth(col, Math.Min(255 * 256, Math.Max(1, pixels) * 256 \ 7))
        End Sub

        Public Sub SetCell(ByVal row As Integer, ByVal col As Integer, ByVal value As Object, ByVal formatString As String) Implements IExportProvider.SetCell
            Dim r As IRow = If(mSheet.GetRow(row), mSheet.CreateRow(row))
            Dim c As ICell = r.CreateCell(col)
            If value Is Nothing OrElse IsDBNull(value) Then Return
            If TypeOf value Is DateTime Then
                c.SetCellValue(CDate(value))
                c.CellStyle = StyleFor(If(String.IsNullOrEmpty(formatString), "yyyy-mm-dd hh:mm:ss", formatString))
            ElseIf TypeOf value Is Boolean Then
                c.SetCellValue(CBool(value))
            ElseIf TypeOf value Is Byte OrElse TypeOf value Is SByte OrElse TypeOf value Is Short OrElse TypeOf value Is UShort OrElse
                   TypeOf value Is Integer OrElse TypeOf value Is UInteger OrElse TypeOf value Is Long OrElse TypeOf value Is ULong OrElse
                   TypeOf value Is Single OrElse TypeOf value Is Double OrElse TypeOf value Is Decimal Then
                c.SetCellValue(Convert.ToDouble(value))
                If Not String.IsNullOrEmpty(formatString) Then c.CellStyle = StyleFor(formatString)
            Else
                Dim s As String = value.ToString()
                If s.Length > 32767 Then s = s.Substring(0, 32767)
                c.SetCellValue(s)
            End If
        End Sub

        Private Function StyleFor(ByVal format As String) As ICellStyle
            Dim st As ICellStyle = Nothing
            If Not mStyles.TryGetValue(format, st) Then
                st = mBook.CreateCellStyle()
                st.DataFormat = mBook.CreateDataFormat().GetFormat(format)
                mStyles(format) = st
            End If
            Return st
        End Function

        Public Sub Commit() Implements IExportProvider.Commit
            Using fs As New FileStream(mFileName, FileMode.Create, FileAccess.Write)
                mBook.Write(fs)
            End Using
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            If mBook IsNot Nothing Then mBook.Close()
            mBook = Nothing
            mSheet = Nothing
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraGrid.Export

    Public Enum ExportPhase
        Begin = 0
        Row = 1
        Link = 2
        [End] = 3
    End Enum

    ' Position is a percentage (0..100) of the rows written so far.
    Public Class ProgressEventArgs
        Inherits EventArgs
        Public Sub New(ByVal phase As ExportPhase, ByVal position As Integer)
            Me.Phase = phase
            Me.Position = position
        End Sub
        Public ReadOnly Property Phase As ExportPhase
        Public ReadOnly Property Position As Integer
    End Class

    Public Delegate Sub ProgressEventHandler(ByVal sender As Object, ByVal e As ProgressEventArgs)

    ' Writes a table (captions, then one line a row) to a provider.
    Public MustInherit Class BaseExportLink
        Private ReadOnly mProvider As DevExpress.XtraExport.IExportProvider

        Protected Sub New(ByVal provider As DevExpress.XtraExport.IExportProvider)
            mProvider = provider
        End Sub

        Public Event Progress As ProgressEventHandler

        ' True: cells are written as the grid shows them; False: as the values they hold.
        Public Property ExportCellsAsDisplayText As Boolean = True

        Public ReadOnly Property ExportProvider As DevExpress.XtraExport.IExportProvider
            Get
                Return mProvider
            End Get
        End Property

        Protected Sub OnProgress(ByVal phase As ExportPhase, ByVal position As Integer)
            RaiseEvent Progress(Me, New ProgressEventArgs(phase, position))
        End Sub

        ' Writes the table; createDocument True also writes the provider's file.
        Public MustOverride Sub ExportTo(ByVal createDocument As Boolean)
    End Class

    ' Exports a grid view's visible columns (in their order) and its rows (in its sort order).
    Public Class GridViewExportLink
        Inherits BaseExportLink

        Private ReadOnly mView As GridView

        Public Sub New(ByVal view As GridView, ByVal provider As DevExpress.XtraExport.IExportProvider)
            MyBase.New(provider)
            mView = view
        End Sub

        ''' <summary>
        ''' ExportTo never reads ExpandAll here, so the option has no effect. Rows are written as
        ''' data rows 0 to DataRowCount - 1 with no group rows, whereas in DevExpress this setting
        ''' decides whether group rows are exported expanded.
        ''' </summary>
        Public Property ExpandAll As Boolean = True

        Public Overrides Sub ExportTo(ByVal createDocument As Boolean)
            Dim p As DevExpress.XtraExport.IExportProvider = ExportProvider
            Dim cols As List(Of GridColumn) = mView.VisibleColumnList()
            Dim n As Integer = mView.DataRowCount
            OnProgress(ExportPhase.Begin, 0)
            For c As Integer = 0 To cols.Count - 1
                p.SetColumnWidth(c, cols(c).Width)
                p.SetCell(0, c, cols(c).GetCaption(), Nothing)
            Next
            Dim lastPercent As Integer = -1
            For r As Integer = 0 To n - 1
                For c As Integer = 0 To cols.Count - 1
                    If ExportCellsAsDisplayText Then
                        p.SetCell(r + 1, c, mView.GetRowCellDisplayText(r, cols(c)).Trim(), Nothing)
                    Else
                        p.SetCell(r + 1, c, mView.GetRowCellValue(r, cols(c)), XlsFormat(cols(c)))
                    End If
                Next
                OnProgress(ExportPhase.Row, r)
                Dim percent As Integer = CInt((r + 1) * 100L \ n)
                If percent <> lastPercent Then
                    lastPercent = percent
                    OnProgress(ExportPhase.Link, percent)
                End If
            Next
            If createDocument Then p.Commit()
            OnProgress(ExportPhase.End, 100)
        End Sub

        ' The column's format string as an Excel number format, where it is a plain .NET one.
        Private Shared Function XlsFormat(ByVal col As GridColumn) As String
            Dim f As String = col.DisplayFormat.FormatString
            If String.IsNullOrEmpty(f) Then Return Nothing
            Dim i As Integer = f.IndexOf("{0:")
            If i >= 0 Then
                Dim j As Integer = f.IndexOf("}"c, i)
                If j < 0 Then Return Nothing
                f = f.Substring(i + 3, j - i - 3)
            ElseIf f.Contains("{") Then
                Return Nothing
            End If
            If col.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime Then
                f = f.Replace("MMM", "mmm").Replace("MM", "mm").Replace("HH", "hh")
            ElseIf f.Length <= 2 OrElse f.IndexOfAny("#0".ToCharArray()) < 0 Then
                Return Nothing
            End If
            Return f
        End Function
    End Class

End Namespace
