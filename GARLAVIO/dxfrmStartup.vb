' Declares the designer-side part of a DevExpress XtraForm used as a startup window. It holds a
' bar manager with a main menu, a toolbar and a status bar, image collections in four sizes, two
' split containers, and nav bar groups for recent data folders, the current data folder and batch
' processing. Control fields are WithEvents, so handlers in the class can bind to them with
' Handles clauses. It also keeps two DataTables, a time base and two feature flags copied from
' application settings. The constructor builds the controls, and Dispose releases the components
' container before the base form cleans up.
Imports DevExpress.XtraNavBar
Imports DevExpress.XtraEditors.ViewInfo
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraLayout


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class dxfrmStartup
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The components container is released only on an explicit Dispose (disposing True), not
        ' on the finalizer path. The null check covers a form whose container was never created.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Base disposal runs whichever way the branch above went, so the form's window and child
        ' controls are released in both cases.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' The bar manager owns the menu, toolbar and status bars, and the four dock controls give
    ''' those bars the form edges to dock against.
    ''' </summary>
    Friend WithEvents MainBarManager As DevExpress.XtraBars.BarManager
    Friend WithEvents barMainMenu As DevExpress.XtraBars.Bar
    Friend WithEvents barStatus As DevExpress.XtraBars.Bar
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents images16x16 As DevExpress.Utils.ImageCollection
    Friend WithEvents images24x24 As DevExpress.Utils.ImageCollection
    Friend WithEvents images32x32 As DevExpress.Utils.ImageCollection
    Friend WithEvents images48x48 As DevExpress.Utils.ImageCollection
    Friend WithEvents bsiFileMenu As DevExpress.XtraBars.BarSubItem
    Friend WithEvents ToolTipController1 As DevExpress.Utils.ToolTipController
    Friend WithEvents bsiHelpMenu As DevExpress.XtraBars.BarSubItem
    Friend WithEvents bsiMenuAppearance As DevExpress.XtraBars.BarSubItem
    Friend WithEvents bbiDefault As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbiBlue As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbiPink As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbiGreen As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbiSilver As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbiBlack As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbiChristmas As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbiCaramel As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbiQuit As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbiHelpAbout As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbiCommunications As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents barMainToolbar As DevExpress.XtraBars.Bar
    Friend WithEvents bbiViewShotSignal As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbiExportToDAT As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbiExportToExcel As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbiWeb As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbiValentine As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents SplitContainerControl1 As DevExpress.XtraEditors.SplitContainerControl
    ''' <summary>
    ''' Each ControlContainer field lets a nav bar group host embedded controls instead of plain
    ''' item links. This is how a second NavBarControl or a grid can sit inside a group of nbcMain.
    ''' </summary>
    Friend WithEvents nbcMain As DevExpress.XtraNavBar.NavBarControl
    Friend WithEvents nbgRecentDataFolders As DevExpress.XtraNavBar.NavBarGroup
    Friend WithEvents nbgNavigateControlContainer As DevExpress.XtraNavBar.NavBarGroupControlContainer

    Friend WithEvents nbcNavigate As DevExpress.XtraNavBar.NavBarControl


    Friend WithEvents nbgNavigate As DevExpress.XtraNavBar.NavBarGroup

    Friend WithEvents SplitContainerControl2 As DevExpress.XtraEditors.SplitContainerControl

    Friend WithEvents lcCurrentFolderPath As DevExpress.XtraEditors.LabelControl
    Friend WithEvents nbgRecentDataFoldersControlContainer As DevExpress.XtraNavBar.NavBarGroupControlContainer
    Friend WithEvents nbgCurrentDataFolder As DevExpress.XtraNavBar.NavBarGroup
    Friend WithEvents nbiChangeCurrentFolder As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents nbiRefreshCurrentFolder As DevExpress.XtraNavBar.NavBarItem
    ''' <summary>
    ''' The grid control and its view are separate objects, so columns and row behaviour are
    ''' configured on gcMRU_GridView rather than on gcMRU.
    ''' </summary>
    Friend WithEvents gcMRU As DevExpress.XtraGrid.GridControl
    Friend WithEvents gcMRU_GridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents nbgBatchProcessing As DevExpress.XtraNavBar.NavBarGroup
    Friend WithEvents nbgBatchControlContainer1 As DevExpress.XtraNavBar.NavBarGroupControlContainer
    Friend WithEvents nbcBatch As DevExpress.XtraNavBar.NavBarControl
    Friend WithEvents nbgSeparateProcessing As DevExpress.XtraNavBar.NavBarGroup
    Friend WithEvents nbgInteractiveProcessing As DevExpress.XtraNavBar.NavBarGroup
    Friend WithEvents nbiMarkStarts As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents nbiDetectKicks As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents nbiCalcVelocityCount As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents bsiGraphsMenu As DevExpress.XtraBars.BarSubItem
    Friend WithEvents bsiReportsMenu As DevExpress.XtraBars.BarSubItem
    Friend WithEvents bbiPressuresGraph As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbiReturnTimesGraph As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbiRecycleShotFile As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbiEraseShotFile As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbiDeviceINformation As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbiEnterManualReadings As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbiEditNotes As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbiUpdateSettingsSELECTED As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents nbiSmoothReturnTimes As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents bbiSmartShotGuide As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbiDataLoggerGuide As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarSubItem1 As DevExpress.XtraBars.BarSubItem

    ''' <summary>
    ''' Each form instance gets its own empty table with no columns, so a schema must be added
    ''' before rows can be stored.
    ''' </summary>
    Private data As New DataTable
    Private MRU As New DataTable

    ''' <summary>
    ''' Set once when the instance is constructed, before InitializeComponent runs. As a Friend
    ''' field, other code in the assembly can read or overwrite it later.
    ''' </summary>
    Friend DeltaTimeBase As Date = Now()

    ''' <summary>
    ''' Starts as False until code in the class sets it.
    ''' </summary>
    Private boolQuitApplication As Boolean
    ''' <summary>
    ''' My.Settings is read once, during field initialization after the base XtraForm constructor.
    ''' Later changes to the saved settings do not update these copies for an open form.
    ''' </summary>
    Private IsSmartShotFeatureEnabled As Boolean = My.Settings.IsSmartShotFeatureEnabled
    Private IsWizardFeatureEnabled As Boolean = My.Settings.IsWizardFeatureEnabled

    ''' <summary>
    ''' Every field initializer above, including the settings reads and DeltaTimeBase, has already
    ''' run when this body starts, so code run from InitializeComponent sees those values.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
