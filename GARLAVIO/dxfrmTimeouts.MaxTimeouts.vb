' Fills every timeout spin editor on the two tab pages with its largest allowed value when the
' max-timeouts button is clicked. Spin editors are found by name, not by type, and only among the
' direct children of each page.
Imports System.Deployment.Application
Imports System.Drawing.Printing
Imports System.Runtime.InteropServices

Imports DevExpress.Data
Imports DevExpress.Utils

Imports DevExpress.XtraCharts
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraReports
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Columns
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraTab

Partial Public Class dxfrmTimeouts
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub sbtnMaxTimeouts_Click(sender As Object, e As EventArgs) Handles sbtnMaxTimeouts.Click
        Dim sedit As SpinEdit

        ' InStr returns the 1-based position of "sedit" in the name, or 0 when it is absent, so
        ' any name containing it matches. Assigning to sedit relies on each such control being a
        ' SpinEdit.
        For Each stimeout As Windows.Forms.Control In XtraTabPage1.Controls
            If InStr(stimeout.Name, "sedit") <> 0 Then
                sedit = stimeout
                sedit.Value = sedit.Properties.MaxValue
            End If
        Next
        ' The second page is walked the same way, so editors on either tab are set.
        For Each stimeout As Windows.Forms.Control In XtraTabPage2.Controls
            If InStr(stimeout.Name, "sedit") <> 0 Then
                sedit = stimeout
                sedit.Value = sedit.Properties.MaxValue
            End If
        Next
    End Sub
End Class
