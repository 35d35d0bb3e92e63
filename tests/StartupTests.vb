Imports System.Windows.Forms
Imports GARLAVIO

''' <summary>
''' Three xUnit facts drive the real startup chain and the main window, and a DialogDriver handler
''' answers each form it is handed.
''' </summary>
Public Class StartupTests

    <Fact>
    Public Sub StartChainAsksAgreementThenRefusesWithoutLicenceAndEnds()
        ' Clearing the flag forces the agreement dialog to appear, and the final assertion proves
        ' that ticking it there set the flag back to True.
        Global.GARLAVIO.My.Settings.BOSG_V1_Agreement_Accepted = False
        Using d As New DialogDriver(Sub(f)
                                        ' Forms whose title ends in Agreement get the box ticked
                                        ' and OK clicked; any other form with controls, except the
                                        ' splash screen, is dismissed with OK.
                                        If f.Text.EndsWith("Agreement") Then
                                            DialogDriver.Find(Of DevExpress.XtraEditors.CheckEdit)(f, "ceditAgreement").Checked = True
                                            DialogDriver.Find(Of DevExpress.XtraEditors.SimpleButton)(f, "sbtnOK").PerformClick()
                                        ElseIf f.Controls.Count > 0 AndAlso TypeOf f IsNot GARLAVIO.frmSplashScreen Then
                                            DialogDriver.Press(f, "OK")
                                        End If
                                    End Sub)
            ' The baseline count lets the later assertion detect a newly opened main window even
            ' if others already exist.
            Dim mainWindows As Integer = Application.OpenForms.OfType(Of dxfrmStartup)().Count()
            Dim app As New GARLAVIO.My.MyApplication()
            ' Run blocks until the startup chain ends, so the assertions below see its finished
            ' state.
            app.Run(New String() {})
            ' The licence library is missing: the check refuses and the main window never opens.
            Assert.Contains("Basic Operation and Safety Guide(s) - Agreement", d.Seen)
            Assert.Contains("Unlock Application", d.Seen)
            Assert.Equal(mainWindows, Application.OpenForms.OfType(Of dxfrmStartup)().Count())
            Assert.True(Global.GARLAVIO.My.Settings.BOSG_V1_Agreement_Accepted)
        End Using
    End Sub

    <Fact>
    Public Sub MainWindowLoadsFolderOfShotsIntoGrid()
        Dim folder As String = ShotFiles.NewFolder()
        ShotFiles.MakeFolder(folder)
        ' These settings make the main window open the test folder, without its trailing slash,
        ' and keep device communications off.
        Global.GARLAVIO.My.Settings.FixedApplicationStartFolder = True
        Global.GARLAVIO.My.Settings.ApplicationStartFolderPath = folder.TrimEnd("/"c)
        Global.GARLAVIO.My.Settings.OptionStartWithDeviceCommunications = False
        Using d As New DialogDriver(Sub(f) DialogDriver.Press(f, If(TypeOf f Is dxfrmConfirmExit, "Yes, Exit", "OK")))
            Dim main As New dxfrmStartup()
            main.Show()
            ' Pumping messages lets the form's loading fill the grid before it is read.
            Application.DoEvents()
            Dim v = main.GridView1
            Assert.Equal(3, v.DataRowCount)
            ' Rows are keyed by file name because their order isn't fixed; duplicate names would
            ' make ToDictionary throw.
            Dim byName = Enumerable.Range(0, 3).ToDictionary(Function(i) CStr(v.GetRowCellValue(i, "FILE NAME")), Function(i) i)
            Dim first As Integer = byName.First(Function(p) p.Key.Contains("08_00_00")).Value
            Assert.Equal("100/01-02-003-04W5/00", CStr(v.GetRowCellValue(first, "U.W.I.")).Trim())
            ' The final argument compares to two decimal places.
            Assert.Equal(500.0, CDbl(v.GetRowCellValue(first, "PRESSURE (kPag)")), 2)
            ' Index 0 holds the expected start-of-data mark and index 1 the fluid-kick mark.
            Dim m() As Integer = ShotFiles.Marks(4.0)
            Assert.Equal(m(0), CInt(v.GetRowCellValue(first, "START OF DATA")))
            Assert.Equal(m(1), CInt(v.GetRowCellValue(first, "FLUID KICK")))
            ' Backslashes become forward slashes so the label matches the folder path's
            ' separators.
            Assert.StartsWith(folder.TrimEnd("/"c), main.lcCurrentFolderPath.Text.Replace("\", "/"))
            main.Close()
            ' Closing asks to confirm; the SELECTED states are saved into the files without error.
            Assert.Equal("GARLAVIO - Confirm Exit", d.Seen.Last())
            Assert.DoesNotContain("Update/Save SELECTED Settings", d.Seen)
            Assert.Empty(d.Errors)
        End Using
    End Sub

    <Fact>
    Public Sub FolderOfShotsLoadsWithALicenceFilePresent()
        ' As after Load From File: a GARLAVIO.lf in the licence folder, which the licence library can't open.
        Dim lic As String = modCommonFunctions.DoesFolderExist("\Software License Files") & "GARLAVIO.lf"
        IO.File.WriteAllText(lic, "not a licence")
        Try
            Using d As New DialogDriver(Sub(f) DialogDriver.Press(f, If(TypeOf f Is dxfrmConfirmExit, "Yes, Exit", "OK")))
                Dim main As dxfrmStartup = OpenMain(ShotFiles.MakeFolder(ShotFiles.NewFolder()))
                Assert.Equal(3, main.GridView1.DataRowCount)
                main.Close()
            End Using
        Finally
            ' Deleting in Finally removes the bogus licence even when an assertion fails.
            IO.File.Delete(lic)
        End Try
    End Sub
End Class
