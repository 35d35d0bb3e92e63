Partial Class dxfrmStartup
    Inherits DevExpress.XtraEditors.XtraForm

    Friend WithEvents bciCentered As DevExpress.XtraBars.BarCheckItem

    Friend WithEvents bciRightJustified As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents RepositoryItemFontEdit2 As DevExpress.XtraEditors.Repository.RepositoryItemFontEdit
    Friend WithEvents beiFontForeColour As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RepositoryItemColorEdit2 As DevExpress.XtraEditors.Repository.RepositoryItemColorEdit
    Friend WithEvents RepositoryItemColorEdit3 As DevExpress.XtraEditors.Repository.RepositoryItemColorEdit
    Friend WithEvents RepositoryItemFontEdit3 As DevExpress.XtraEditors.Repository.RepositoryItemFontEdit
    Friend WithEvents RepositoryItemTextEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents RepositoryItemTextEdit2 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents RepositoryItemTextEdit3 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents RepositoryItemTextEdit4 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents RepositoryItemTextEdit5 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents RepositoryItemColorEdit4 As DevExpress.XtraEditors.Repository.RepositoryItemColorEdit
    Friend WithEvents bbiFont As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents beiBackColour1 As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RepositoryItemColorEdit5 As DevExpress.XtraEditors.Repository.RepositoryItemColorEdit
    Friend WithEvents beiBackColour2 As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RepositoryItemColorEdit6 As DevExpress.XtraEditors.Repository.RepositoryItemColorEdit
    Friend WithEvents RepositoryItemFontEdit4 As DevExpress.XtraEditors.Repository.RepositoryItemFontEdit
    Friend WithEvents bsiCurrentColumn As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents bliGradientType As DevExpress.XtraBars.BarListItem
    Friend WithEvents bbiRestoreDefaults As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents beiDecimals As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RepositoryItemSpinEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemSpinEdit
    Friend WithEvents bbiEraseListMRU As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbiAboutDataSet As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents nbiAboutDataSet As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents nbiAdjustShotDateTimes As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents bsiDeltaTimeBase As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents bsiToolsMenu As DevExpress.XtraBars.BarSubItem
    Friend WithEvents bbiOptions As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents nbiCopyGaugePressureToMEP As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents nbiCopyRCCtoMEC As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents nbiCopyFCCtoMEC As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents nbiCopyAVCtoMEC As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents nbiEraseMarksAndCounts As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents bbiHelpOnlineSupport As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbiHelpOnlineDocumentation As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents nbiCalcPeakBasedCount As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents nbiCalcADDCount As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents nbiUpdateSettingsSELECTED As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents nbiCopyPBCtoMEC As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents nbiCopyEBCtoMEC As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents nbiCopyADDtoMEC As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents bbiAcousticVelocityGraph As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbiAEventMarkersGraph As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents nbiConfidenceBasedCopy As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents PopupMenuMainGrid As DevExpress.XtraBars.PopupMenu
    Friend WithEvents nbiRecycleShotFile As DevExpress.XtraNavBar.NavBarItem
End Class
