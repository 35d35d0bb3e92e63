' Declares the controls and private state of a DevExpress XtraForm and disposes them when the form
' closes. A bar manager with a status bar, a dock manager with two dock panels, split containers,
' four ChartFX charts, a grid, check editors and menu check items make up the layout. Every
' control field is WithEvents, so event handlers can bind to it with Handles clauses. Option
' Strict Off permits late binding and implicit narrowing conversions throughout the class.
Option Strict Off
Option Explicit On

Imports System.Data
Imports System.Data.SqlClient
Imports System.Windows.Forms.Cursor
Imports System.Windows.Forms.Application
Imports Microsoft.VisualBasic.FileIO

Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid

Imports ChartFX.WinForms

Imports SignalDivision


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class dxfrmBatchKicks
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' The bar manager owns the status bar and bar items, and the four BarDockControl fields below
    ''' are the top, bottom, left and right edges where its bars can dock.
    ''' </summary>
    Friend WithEvents BatchKicksBarManager As DevExpress.XtraBars.BarManager
    Friend WithEvents barStatus As DevExpress.XtraBars.Bar
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents bbiAccept As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents ToolTipController1 As DevExpress.Utils.ToolTipController
    Friend WithEvents images16x16 As DevExpress.Utils.ImageCollection
    Friend WithEvents images24x24 As DevExpress.Utils.ImageCollection
    Friend WithEvents images32x32 As DevExpress.Utils.ImageCollection
    Friend WithEvents images48x48 As DevExpress.Utils.ImageCollection
    Friend WithEvents SplitContainerControl2 As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents lcReturnTime As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lcKickTime As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lcStartTime As DevExpress.XtraEditors.LabelControl
    Friend WithEvents SplitContainerControl3 As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents gcViews As DevExpress.XtraEditors.GroupControl
    Friend WithEvents ceditViewAveragedData As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ceditViewFluidKickFilter As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ceditViewRawSignal As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents bbiHelp As DevExpress.XtraBars.BarButtonItem
    ''' <summary>
    ''' The dock manager hosts the dock panels, and each panel places its content inside its own
    ''' ControlContainer.
    ''' </summary>
    Friend WithEvents BatchKicksDockManager As DevExpress.XtraBars.Docking.DockManager
    Friend WithEvents dpGrid As DevExpress.XtraBars.Docking.DockPanel
    Friend WithEvents DockPanel1_Container As DevExpress.XtraBars.Docking.ControlContainer
    Friend WithEvents dpOptions As DevExpress.XtraBars.Docking.DockPanel
    Friend WithEvents ControlContainer1 As DevExpress.XtraBars.Docking.ControlContainer
    Friend WithEvents panelContainer1 As DevExpress.XtraBars.Docking.DockPanel
    Friend WithEvents SplitContainerControl1 As DevExpress.XtraEditors.SplitContainerControl
    ''' <summary>
    ''' Four separate ChartFX Chart instances, each able to hold its own series and axes.
    ''' </summary>
    Friend WithEvents cfxFull As ChartFX.WinForms.Chart
    Friend WithEvents cfxStripChart As ChartFX.WinForms.Chart
    Friend WithEvents cfxStripChartOther As ChartFX.WinForms.Chart
    Friend WithEvents cfxGraph As ChartFX.WinForms.Chart
    ''' <summary>
    ''' GridControlBatch is the grid control, and GridViewBatch is the view that lays out its rows
    ''' and columns.
    ''' </summary>
    Friend WithEvents GridControlBatch As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridViewBatch As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents bsiMenuPanels As DevExpress.XtraBars.BarSubItem
    Friend WithEvents bciOptionsPanel As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents bciDataGridPanel As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents bsiMenuOptionsPanel As DevExpress.XtraBars.BarSubItem
    Friend WithEvents BarButtonItem1 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem2 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem3 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bsiMenuDataGridPanel As DevExpress.XtraBars.BarSubItem
    Friend WithEvents BarButtonItem4 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem5 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem6 As DevExpress.XtraBars.BarButtonItem
    ''' <summary>
    ''' Show, hide and auto-hide check items come in two groups of three, one group for each panel
    ''' menu above.
    ''' </summary>
    Friend WithEvents bciShowOptionsPanel As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents bciHideOptionsPanel As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents bciAutoHideOptionsPanel As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents bciShowDataGridPanel As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents bciHideDataGridPanel As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents bciAutoHideDataGridPanel As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents ceditAntiAliasing As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents bbiMovePrevious As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbiMoveNext As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbiSynchronize As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbiCancel As DevExpress.XtraBars.BarButtonItem
    ''' <summary>
    ''' A BarEditItem displays its value through a repository item, so the radio group settings are
    ''' declared as a separate field.
    ''' </summary>
    Friend WithEvents beiMarkingType As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RepositoryItemRadioGroup1 As DevExpress.XtraEditors.Repository.RepositoryItemRadioGroup
    Friend WithEvents ceditStartDataTrace As DevExpress.XtraEditors.CheckEdit

    ''' <summary>
    ''' A Single field that starts at 0.0 until it is assigned.
    ''' </summary>
    Private ShotSampleRate As Single
    ''' <summary>
    ''' This reference is Nothing until a DataTable is assigned, so any read before that needs a
    ''' null check.
    ''' </summary>
    Private BatchData As DataTable

    'Grid controls needed for displaying data
    Dim MainGridView As GridView



#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' Three Double fields, each holding one percentage, and each is 0.0 until set.
    ''' </summary>
    Private Split1_Percentage As Double
    Private Split2_Percentage As Double
    Private Split3_Percentage As Double

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' When disposing is False (the finalizer path), managed components must not be touched.
        ' The Nothing check covers a form whose designer created no components to track.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base Dispose runs on both paths, releasing the form's window handle and its child
        ' controls.
        MyBase.Dispose(disposing)
    End Sub

#End Region

End Class 'class dxfrmBatchKicks
