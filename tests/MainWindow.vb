Imports System.Windows.Forms
Imports GARLAVIO

''' <summary>
''' The main window behind the licence gate, made as My.MyApplication makes it after the check, on
''' the folder of the given shot files.
''' </summary>
Friend Module MainWindow

    Friend Function OpenMain(ByVal files As List(Of String)) As dxfrmStartup
        Global.GARLAVIO.My.Settings.FixedApplicationStartFolder = True
        Global.GARLAVIO.My.Settings.ApplicationStartFolderPath = IO.Path.GetDirectoryName(files(0))
        Global.GARLAVIO.My.Settings.OptionStartWithDeviceCommunications = False
        Dim main As New dxfrmStartup()
        main.Show()
        Application.DoEvents()
        Return main
    End Function

    ''' <summary>Presses a nav bar link as the user does: only when its item is enabled.</summary>
    Friend Sub PressLink(ByVal item As DevExpress.XtraNavBar.NavBarItem)
        Assert.True(item.Enabled, item.Caption & " is disabled")
        item.GetType().GetMethod("RaiseLinkPressed", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(item, New Object() {Nothing})
        Application.DoEvents()
    End Sub
End Module
