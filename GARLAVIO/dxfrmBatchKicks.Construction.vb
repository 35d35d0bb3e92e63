' Builds the batch-kicks form by keeping the caller's grid view and folder path, then restoring
' three splitter positions from percentages saved in My.Settings.
Imports DevExpress.XtraCharts
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraPrintingLinks
Imports DevExpress.XtraPrinting.Preview
Imports DevExpress.XtraReports.UI
Imports ChartFX
Imports C1.C1Zip
Imports System.Math

Partial Public Class dxfrmBatchKicks
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Form variables"
    Dim boolDataModified As Boolean = False
    Dim SignalTrace As New modViewSignals.structAcousticSignal
    ''' <summary>
    ''' Stays empty until the constructor stores the caller's folder path.
    ''' </summary>
    Private FileFolderPathName As String = ""
#End Region

    Public Sub New(ByRef gv As DevExpress.XtraGrid.Views.Grid.GridView, strFolderPath As String)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        MainGridView = gv
        FileFolderPathName = strFolderPath
        With My.Settings
            'set the splitter
            SplitContainerControl1.BeginInit()
            Split1_Percentage = .BatchKicks_Split1_Percentage
            ' The saved percentage is scaled by the container's current width, so 25 percent of an
            ' 800-pixel width gives position 200; CInt then rounds any fraction.
            Dim dblWidth As Double = Split1_Percentage * Convert.ToDouble(Me.SplitContainerControl1.Size.Width) / 100.0
            SplitContainerControl1.SplitterPosition = CInt(dblWidth)
            SplitContainerControl1.EndInit()

            SplitContainerControl2.BeginInit()
            Split2_Percentage = .BatchKicks_Split2_Percentage
            ' The second and third splitters scale by height instead of width, and the third
            ' reuses dblHeight.
            Dim dblHeight As Double = Split2_Percentage * Convert.ToDouble(Me.SplitContainerControl2.Size.Height) / 100.0
            SplitContainerControl2.SplitterPosition = CInt(dblHeight)
            SplitContainerControl2.EndInit()

            SplitContainerControl3.BeginInit()
            Split3_Percentage = .BatchKicks_Split3_Percentage
            dblHeight = Split3_Percentage * Convert.ToDouble(Me.SplitContainerControl3.Size.Height) / 100.0
            SplitContainerControl3.SplitterPosition = CInt(dblHeight)
            SplitContainerControl3.EndInit()

        End With

    End Sub

End Class
