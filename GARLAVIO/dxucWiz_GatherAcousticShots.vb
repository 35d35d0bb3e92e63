' Declares the designer-managed half of a wizard user control that gathers acoustic shots: layout
' groups, two grid views, a memo box, a confidence gauge, a volume progress bar, a timer, bar and
' radial menus, and a folder browser dialog. It also holds the private runtime state, which is a
' serial port, an in-process speech recognition engine, references to the host forms and two data
' tables. The Dispose override releases the designer's component container and then defers to the
' base control.
Imports System.Speech.Synthesis
Imports System.Threading
Imports System.Speech.Recognition
Imports System.Speech
Imports GARLAVIO.Utilities
Imports DevExpress.XtraEditors

Imports DevExpress.XtraLayout
Imports DevExpress.XtraLayout.Customization
Imports S2S.Classes

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class dxucWiz_GatherAcousticShots
    Inherits DevExpress.XtraEditors.XtraUserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Disposing is True only on an explicit Dispose call, not during finalization. Only then
        ' are the container's components released, and the container stays Nothing when the
        ' designer added nothing that needs one.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs on both paths, so the control's handle and child controls are torn
        ' down even when no container exists.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods with Handles clauses bind to these fields, and assigning a new
    ''' instance to a field moves those handlers to it.
    ''' </summary>
    Friend WithEvents LayoutControl1 As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents LayoutControlGroup1 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents lsliUWI As DevExpress.XtraLayout.SimpleLabelItem
    Friend WithEvents lsliWellName As DevExpress.XtraLayout.SimpleLabelItem
    Friend WithEvents EmptySpaceItem1 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents gcAvailableShots As DevExpress.XtraGrid.GridControl
    Friend WithEvents gvAvailableShots As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents gcProcessedShots As DevExpress.XtraGrid.GridControl
    Friend WithEvents gvProcessedShots As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EmptySpaceItem2 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents meditShotInfo As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents LayoutControlItem8 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EmptySpaceItem3 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents lsliListeningStatus As DevExpress.XtraLayout.SimpleLabelItem
    Friend WithEvents lsliTimerInterval As DevExpress.XtraLayout.SimpleLabelItem
    Friend WithEvents lsliWordRecognition As DevExpress.XtraLayout.SimpleLabelItem
    Friend WithEvents wuibpVerbalCommands As DevExpress.XtraBars.Docking2010.WindowsUIButtonPanel
    ''' <summary>
    ''' A Windows Forms timer raises Tick on the UI thread, so its handlers can update the labels,
    ''' gauge and grids without marshalling.
    ''' </summary>
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents SimpleLabelItem3 As DevExpress.XtraLayout.SimpleLabelItem
    Friend WithEvents SimpleLabelItem4 As DevExpress.XtraLayout.SimpleLabelItem
    Friend WithEvents LayoutControl2 As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents gaugeConfidenceLevel As DevExpress.XtraGauges.Win.GaugeControl
    Friend WithEvents CircularGauge1 As DevExpress.XtraGauges.Win.Gauges.Circular.CircularGauge
    Friend WithEvents wuibpChartDisplayOptions As DevExpress.XtraBars.Docking2010.WindowsUIButtonPanel
    Friend WithEvents Root As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem3 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem4 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem5 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem7 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem14 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem6 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents pbcSpeechVolume As DevExpress.XtraEditors.ProgressBarControl
    Friend WithEvents LayoutControlItem9 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents BarManager1 As DevExpress.XtraBars.BarManager
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents bsiMenuEditReadings As DevExpress.XtraBars.BarSubItem
    Friend WithEvents bbiEditStart As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbiEditKick As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbiEditRollingCallipers As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbiExitWizard As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RadialMenuEdit As DevExpress.XtraBars.Ribbon.RadialMenu
    Friend WithEvents lsliDownloadPath As DevExpress.XtraLayout.SimpleLabelItem
    Friend WithEvents lsliSetDownloadPath As DevExpress.XtraLayout.SimpleLabelItem
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog

    ''' <summary>
    ''' The fields from here down are not added to components, so the Dispose override above does
    ''' not release them.
    ''' </summary>
    Private ConnectedSerialPort As System.IO.Ports.SerialPort
    ''' <summary>
    ''' Unlike the shared recognizer, this in-process engine must have its audio input set before
    ''' recognition starts.
    ''' </summary>
    Private reco As System.Speech.Recognition.SpeechRecognitionEngine

    Private fMainForm As System.Windows.Forms.Form
    Private fWiz As dxfrmS2SWiz
    ''' <summary>
    ''' Friend gives the whole assembly access. Until it is assigned, it holds DateTime.MinValue.
    ''' </summary>
    Friend LastQueryTime As DateTime
    ''' <summary>
    ''' One declaration creates two separate DataTable fields, and both are Nothing until they are
    ''' assigned.
    ''' </summary>
    Private data, ProcessedData As DataTable

End Class
