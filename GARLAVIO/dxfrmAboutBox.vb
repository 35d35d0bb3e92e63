Public Class dxfrmAboutBox

    Private Sub sbtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnOK.Click
        Me.Close()
    End Sub

    Private Sub dxfrmAboutBox_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '
        ' Set form title
        '

        ' Set the title of the form.
        Dim applicationTitle As String
        ' An empty title attribute falls back to the assembly name without its extension, so the
        ' caption never reads just "About ".
        If My.Application.Info.Title <> "" Then
            applicationTitle = My.Application.Info.Title
        Else
            applicationTitle = System.IO.Path.GetFileNameWithoutExtension(My.Application.Info.AssemblyName)
        End If
        Me.Text = String.Format("About {0}", applicationTitle)
        '
        lcProductName.Text = My.Application.Info.ProductName
        ' Only one suffix is appended. When both features are enabled, " - Wiz" wins because it is
        ' tested first.
        If My.Settings.IsWizardFeatureEnabled Then
            lcProductName.Text &= " - Wiz"
        ElseIf My.Settings.IsSmartShotFeatureEnabled Then
            lcProductName.Text &= " - SST"
        End If
        lcVersion.Text = String.Format("Version {0}.{1}.{2}.{3}", My.Application.Info.Version.Major, My.Application.Info.Version.Minor, My.Application.Info.Version.Build, My.Application.Info.Version.MinorRevision)
        lcCopyright.Text = My.Application.Info.Copyright
        meDescription.Text = My.Application.Info.Description
        '
        ' Display status of features.
        '
        ' SmartShot Technology
        '
        Dim SmartShotFeatureMode = AuthorizationModeEnum.UninitializedOrDisabled
        ' The mode is stored as an Integer. IsDefined keeps an unknown stored value from becoming
        ' the mode, so it stays UninitializedOrDisabled. Parsing the number's text yields the
        ' member with that value.
        Dim saveSmartShotFeatureMode As Integer = My.Settings.SmartShotFeatureAuthorizationMode
        If [Enum].IsDefined(GetType(AuthorizationModeEnum), saveSmartShotFeatureMode) Then
            SmartShotFeatureMode = CType([Enum].Parse(GetType(AuthorizationModeEnum), CStr(saveSmartShotFeatureMode), True), AuthorizationModeEnum)
        End If
        Dim SmartShotFeatureExpirationDate = My.Settings.SmartShotFeatureExpirationDate
        If My.Settings.IsSmartShotFeatureEnabled Then
            lcSmartShotFeature.Text = "    [S]mart[S]hot [T]echnology enabled"
        Else
            lcSmartShotFeature.Text = "    [S]mart[S]hot [T]echnology disabled"
        End If
        ' Only a date-limited mode shows the date. The wording is "expires" while the feature is
        ' still enabled and "expired" once it is not. The format gives a four-digit year, an
        ' abbreviated month name and a two-digit day.
        If SmartShotFeatureMode = AuthorizationModeEnum.EnabledUntilSpecifiedDate Then
            If My.Settings.IsSmartShotFeatureEnabled Then
                lcSmartShotFeature.Text &= String.Format(" (expires {0:yyyy-MMM-dd}).", SmartShotFeatureExpirationDate)
            Else
                lcSmartShotFeature.Text &= String.Format(" (expired {0:yyyy-MMM-dd}).", SmartShotFeatureExpirationDate)
            End If
        ElseIf SmartShotFeatureMode = AuthorizationModeEnum.EnabledWithMainApp Then
            lcSmartShotFeature.Text &= " (along with main application)."
        Else
            lcSmartShotFeature.Text &= "."
        End If
        '
        ' Wizard Feature
        '
        Dim WizardFeatureMode = AuthorizationModeEnum.UninitializedOrDisabled
        ' This uses the same decoding and fallback as the SmartShot block above, applied to the
        ' wizard feature's settings.
        Dim saveWizardFeatureMode As Integer = My.Settings.WizardFeatureAuthorizationMode
        If [Enum].IsDefined(GetType(AuthorizationModeEnum), saveWizardFeatureMode) Then
            WizardFeatureMode = CType([Enum].Parse(GetType(AuthorizationModeEnum), CStr(saveWizardFeatureMode), True), AuthorizationModeEnum)
        End If
        Dim WizardFeatureExpirationDate = My.Settings.WizardFeatureExpirationDate
        If My.Settings.IsWizardFeatureEnabled Then
            lcWizardFeature.Text = "    [WIZ]ard Feature enabled"
        Else
            lcWizardFeature.Text = "    [WIZ]ard Feature disabled"
        End If
        ' This follows the same wording rules as the SmartShot label, based on the wizard
        ' feature's own mode, enabled flag and expiration date.
        If WizardFeatureMode = AuthorizationModeEnum.EnabledUntilSpecifiedDate Then
            If My.Settings.IsWizardFeatureEnabled Then
                lcWizardFeature.Text &= String.Format(" (expires {0:yyyy-MMM-dd}).", WizardFeatureExpirationDate)
            Else
                lcWizardFeature.Text &= String.Format(" (expired {0:yyyy-MMM-dd}).", WizardFeatureExpirationDate)
            End If
        ElseIf WizardFeatureMode = AuthorizationModeEnum.EnabledWithMainApp Then
            lcWizardFeature.Text &= " (along with main application)."
        Else
            lcWizardFeature.Text &= "."
        End If
        '
        ' Operating system information.
        '
        lcOS.Text = String.Format("Operating System:  {0} version {1}", My.Computer.Info.OSFullName, My.Computer.Info.OSVersion)
        Dim dblPhysical As Double
        Dim dblActualPhysical As Double
        Dim dblVirtual As Double
        Dim dblActualVirtual As Double
        ' Bytes are divided by 1024 twice as Double, giving megabytes with fractions. For example,
        ' 8,589,934,592 bytes becomes 8192.0.
        dblActualPhysical = My.Computer.Info.TotalPhysicalMemory / 1024 / 1024
        dblPhysical = My.Computer.Info.AvailablePhysicalMemory / 1024 / 1024
        dblActualVirtual = My.Computer.Info.TotalVirtualMemory / 1024 / 1024
        dblVirtual = My.Computer.Info.AvailableVirtualMemory / 1024 / 1024
        ' The percentage is available divided by total, times 100. For example, 2048 out of 8192
        ' shows 25.0%, and the total gets thousands separators.
        lcPhysicalMemory.Text = String.Format("Available Physical Memory:  {0:###,##0.0} MB out of {1:###,##0.0} MB ({2:0.0}%)", dblPhysical, dblActualPhysical, dblPhysical / dblActualPhysical * 100.0)
        lcVirtualMemory.Text = String.Format("Available Virtual Memory:  {0:###,##0.0} MB out of {1:###,##0.0} MB ({2:0.0}%)", dblVirtual, dblActualVirtual, dblVirtual / dblActualVirtual * 100.0)
    End Sub

    Private Sub sbtnLoadedAssemblies_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnLoadedAssemblies.Click
        ' ShowDialog blocks until the user dismisses the list. The form is then closed and
        ' disposed, and a garbage collection is forced.
        With New dxfrmLoadedAssemblies
            .ShowDialog(Me)
            .Close()
            .Dispose()
            GC.Collect()
        End With
    End Sub

End Class
