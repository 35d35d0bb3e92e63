Imports DevExpress.XtraPrinting

Partial Class dxfrmStartup
    Inherits DevExpress.XtraEditors.XtraForm

    Friend WithEvents bbiFluidDepthsGraph As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbiPressuresReturnTimesGraph As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbiPressuresFluidDepthsGraph As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbiReturnTimesDepthsGraph As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents nbiMarkKicks As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents bbiFLSheetReport As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents nbiExtrapolateJointCounts As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents nbgFileFunctions As DevExpress.XtraNavBar.NavBarGroup
    Friend WithEvents nbiDeviceInfo As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents nbiCoefficientsInfo As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents nbiEraseShotFile As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents nbiEditNotes As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents bbiChangeFolderPath As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbiRefreshFolderContents As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents GridControl1 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents bbiMcSkin As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents psFluidLevelSheet As DevExpress.XtraPrinting.PrintingSystem
    Friend WithEvents PrintableComponentLink1 As DevExpress.XtraPrinting.PrintableComponentLink
    Friend WithEvents nbiEnterManualReadings As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents nbiViewShotSignal As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents nbiRollingCount As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents bbiRollingCount As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents nbgCombinedProcessing As DevExpress.XtraNavBar.NavBarGroup
    Friend WithEvents nbgSelections As DevExpress.XtraNavBar.NavBarGroup
    Friend WithEvents nbiSelectRowsAll As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents nbiSelectRowsNone As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents nbiSelectRowsHighlighted As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents nbiUnselectRowsHighlighted As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents bbiTemperaturesPressuresGraph As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents nbiChangeWellNameAndUWI As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents nbiSmoothPressures As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents bsiSoftwareLicenseMenu As DevExpress.XtraBars.BarSubItem
    Friend WithEvents bbiSoftwareLicense As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbiSummer As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbiHalloween As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbiSpring As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents nbgShotInfo As DevExpress.XtraNavBar.NavBarGroup
    Friend WithEvents NavBarGroupControlContainer1 As DevExpress.XtraNavBar.NavBarGroupControlContainer
    Friend WithEvents meditShotInfo As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents RepositoryItemFontEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemFontEdit
    Friend WithEvents RepositoryItemColorEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemColorEdit
    Friend WithEvents barColumnFormatToolbar As DevExpress.XtraBars.Bar
    Friend WithEvents bciLeftJustified As DevExpress.XtraBars.BarCheckItem
End Class
