<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dxfrmRollingCount
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents ViewShotBarManager As DevExpress.XtraBars.BarManager
    Friend WithEvents barStatus As DevExpress.XtraBars.Bar
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents bbiCancel As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbiAccept As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents ToolTipController1 As DevExpress.Utils.ToolTipController
    Friend WithEvents images16x16 As DevExpress.Utils.ImageCollection
    Friend WithEvents images24x24 As DevExpress.Utils.ImageCollection
    Friend WithEvents images32x32 As DevExpress.Utils.ImageCollection
    Friend WithEvents images48x48 As DevExpress.Utils.ImageCollection
    Friend WithEvents SplitContainerControl2 As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents gcViews As DevExpress.XtraEditors.GroupControl
    Friend WithEvents ceditViewCollarFilter As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ceditViewAveragedData As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ceditPeaksOnlyData As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents bbiHelp As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents lcRollingCalliperCount As DevExpress.XtraEditors.LabelControl
    Friend WithEvents pic As System.Windows.Forms.PictureBox
    Friend WithEvents SplitContainerControl1 As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents bbiPrevious As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbiNext As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbiAdd As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbiPrint As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents ceditSnapToPeaks As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents bbiFlipForward As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents gcSnap As DevExpress.XtraEditors.GroupControl
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents seditSnapToleranceCollars As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents gcOtherCounts As DevExpress.XtraEditors.GroupControl
    Friend WithEvents lcManuallyEnteredCount As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lcAcousticVelocityCount As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lcTenCollarCount As DevExpress.XtraEditors.LabelControl
    Friend WithEvents RepositoryItemColorEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemColorEdit
    Friend WithEvents sbtnHighlightColours As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents bbiClonePrevious As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbiCloneNext As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbiCloneOther As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents pcZoomFactor As DevExpress.XtraEditors.PanelControl
    Friend WithEvents ztbcZoomFactor As DevExpress.XtraEditors.ZoomTrackBarControl
    Friend WithEvents lcZoomFactor As DevExpress.XtraEditors.LabelControl
    Friend WithEvents sbtnChooseFilter As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents bbiAutomateCount As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents GridControlSpacings As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridViewSpacings As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents lcPeaksAndHits As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lcPeakBasedCount As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lcEventBasedCount As DevExpress.XtraEditors.LabelControl
    Friend WithEvents sbtnConfidenceLevel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents bsiRemoveItemsMenu As DevExpress.XtraBars.BarSubItem
    Friend WithEvents bbiRemove As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbiRemoveAllSpacings As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbiFindBestFilter As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents sbtnAutoChooseBestFilter As DevExpress.XtraEditors.SimpleButton

    Friend strUWI As String
    Friend strWellName As String
    Friend strShotDateTime As String
    Friend strPressure As String
    Friend strNotes As String
    Friend SignalTrace As modViewSignals.structAcousticSignal
    Friend ShotSampleRate As Single
    Private SpacingsArray() As modRollingCalliperCount.SpacingsArrayStructure
    Private SpacingsData As System.Data.DataTable
    Private TotalSpacings As Integer
    Private gridView As DevExpress.XtraGrid.Views.Grid.GridView
    Private MainData As System.Data.DataTable
    Private StartupForm As dxfrmStartup
    Private m_chart As ChartFX.WinForms.Chart
    Private m_firstPage As Boolean
    Private m_col As Integer
    Private m_row As Integer
    Private m_colCount As Integer
    Private m_rowCount As Integer
    Private m_pageWidth As Integer
    Private m_pageHeight As Integer
    Private m_Document As System.Drawing.Printing.PrintDocument
End Class
