' Runs before the main form appears: it sets a minimum splash time, registers DevExpress skins,
' moves license files, and carries settings forward after an upgrade. It then lets startup
' continue only if a one-time user agreement is accepted and modMain.IsApplicationAuthorized
' returns True. If either check fails, the splash screen is hidden and e.Cancel stops the launch.
Option Strict On

Namespace My
    
    Partial Friend Class MyApplication

        Protected Overrides Function OnInitialize(ByVal commandLineArgs As System.Collections.ObjectModel.ReadOnlyCollection(Of String)) As Boolean
            ' The value is in milliseconds, so the splash screen stays up for at least one second.
            Me.MinimumSplashScreenDisplayTime = 1000
            Return MyBase.OnInitialize(commandLineArgs)
        End Function

        Private Sub MyApplication_Startup(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.StartupEventArgs) Handles Me.Startup

            'register DevExpress custom skins...
            DevExpress.UserSkins.BonusSkins.Register()
            DevExpress.Skins.SkinManager.Default.RegisterAssembly(GetType(DevExpress.UserSkins.OfficeSkins).Assembly) 'register custom skins to a skin manager

            'allow form skins for child forms... note this only used with dev express forms.
            DevExpress.Skins.SkinManager.EnableFormSkins()

            MoveSoftwareLicenseFilesIfApplicable()

            ' User Mode upgrade
            If My.Settings.CalUpgrade Then
                ' Upgrade pulls in values from the previous settings version; clearing CalUpgrade
                ' and saving keeps this from happening on every start.
                My.Settings.Upgrade()
                My.Settings.CalUpgrade = False
                My.Settings.Save()
            End If

            If Not My.Settings.BOSG_V1_Agreement_Accepted Then
                ' The value is a fixed constant plus today's year, month and day plus the minutes
                ' since January 1, 2006, so it changes every minute.
                Dim eAccess As Double = CType(1330988.2088, Double) + CType(Now.Year, Double) + CType(Now.Month, Double) + CType(Now.Day, Double) _
                + CType(DateDiff(DateInterval.Minute, Convert.ToDateTime("January 01, 2006"), CDate(Now)), Double)
                Dim sPdfPath As String = ""
                Dim sReadOnlyPdfPath As String = ""
                Dim sDir As String = My.Application.Info.DirectoryPath
                ' Checking for the trailing backslash keeps the separator from being doubled.
                If sDir.EndsWith("\") Then
                    sDir = sDir + "Guides\" 'engineer
                Else
                    sDir = sDir + "\Guides\" 'engineer
                End If
                sReadOnlyPdfPath = sDir + "DL BOSG V1.pdf" 'engineer & developer
                sDir = sDir + "SS BOSG V1.pdf"
                Dim oAdmin As New QuaveDor.clsQuaveDor
                Dim bIsLicenseAccepted As Boolean = oAdmin.GetUserAgreement(sDir, sReadOnlyPdfPath, eAccess)
                'here the agreement was not accepted... do simple cancel
                If Not bIsLicenseAccepted Then
                    Me.HideSplashScreen()
                    e.Cancel = True
                    Return
                Else
                    ' Saving the flag means the agreement is only asked for until it is first
                    ' accepted.
                    My.Settings.BOSG_V1_Agreement_Accepted = True
                    My.Settings.Save()
                End If
            End If

            ' This check runs on every start, even right after the agreement has been accepted.
            If Not modMain.IsApplicationAuthorized() Then
                Me.HideSplashScreen()
                e.Cancel = True
            End If

        End Sub
    End Class
End Namespace
