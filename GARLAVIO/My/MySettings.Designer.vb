Option Strict On
Option Explicit On


Namespace My
    
    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "10.0.0.0"),  _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase
        
        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()),MySettings)
        
#Region "My.Settings Auto-Save Functionality"
#If _MyType = "WindowsForms" Then
    Private Shared addedHandler As Boolean

    Private Shared addedHandlerLockObject As New Object

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
    Private Shared Sub AutoSaveSettings(ByVal sender As Global.System.Object, ByVal e As Global.System.EventArgs)
        If My.Application.SaveMySettingsOnExit Then
            My.Settings.Save()
        End If
    End Sub
#End If
#End Region
        
        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                
#If _MyType = "WindowsForms" Then
               If Not addedHandler Then
                    SyncLock addedHandlerLockObject
                        If Not addedHandler Then
                            AddHandler My.Application.Shutdown, AddressOf AutoSaveSettings
                            addedHandler = True
                        End If
                    End SyncLock
                End If
#End If
                Return defaultInstance
            End Get
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property CommPort() As String
            Get
                Return CType(Me("CommPort"),String)
            End Get
            Set
                Me("CommPort") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("230400")>  _
        Public Property BaudRate() As String
            Get
                Return CType(Me("BaudRate"),String)
            End Get
            Set
                Me("BaudRate") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property HardwareVersionS2S() As String
            Get
                Return CType(Me("HardwareVersionS2S"),String)
            End Get
            Set
                Me("HardwareVersionS2S") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property FirmwareVersionS2S() As String
            Get
                Return CType(Me("FirmwareVersionS2S"),String)
            End Get
            Set
                Me("FirmwareVersionS2S") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property BluetoothAddressS2S() As String
            Get
                Return CType(Me("BluetoothAddressS2S"),String)
            End Get
            Set
                Me("BluetoothAddressS2S") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property DeviceNameS2S() As String
            Get
                Return CType(Me("DeviceNameS2S"),String)
            End Get
            Set
                Me("DeviceNameS2S") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AuthorizedCopy() As Boolean
            Get
                Return CType(Me("AuthorizedCopy"),Boolean)
            End Get
            Set
                Me("AuthorizedCopy") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property DemoExpirationDate() As String
            Get
                Return CType(Me("DemoExpirationDate"),String)
            End Get
            Set
                Me("DemoExpirationDate") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property LicensedUser() As String
            Get
                Return CType(Me("LicensedUser"),String)
            End Get
            Set
                Me("LicensedUser") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property LicensedCompany() As String
            Get
                Return CType(Me("LicensedCompany"),String)
            End Get
            Set
                Me("LicensedCompany") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property DemoCopy() As Boolean
            Get
                Return CType(Me("DemoCopy"),Boolean)
            End Get
            Set
                Me("DemoCopy") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property ConfirmExit() As Boolean
            Get
                Return CType(Me("ConfirmExit"),Boolean)
            End Get
            Set
                Me("ConfirmExit") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property DongleName() As String
            Get
                Return CType(Me("DongleName"),String)
            End Get
            Set
                Me("DongleName") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property DongleAddress() As String
            Get
                Return CType(Me("DongleAddress"),String)
            End Get
            Set
                Me("DongleAddress") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("10")>  _
        Public Property DefaultDeviceScanTime() As Integer
            Get
                Return CType(Me("DefaultDeviceScanTime"),Integer)
            End Get
            Set
                Me("DefaultDeviceScanTime") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("100")>  _
        Public Property LastDongleNumber() As ULong
            Get
                Return CType(Me("LastDongleNumber"),ULong)
            End Get
            Set
                Me("LastDongleNumber") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property FilterScanUsingCOD() As Boolean
            Get
                Return CType(Me("FilterScanUsingCOD"),Boolean)
            End Get
            Set
                Me("FilterScanUsingCOD") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("60")>  _
        Public Property ScanSeconds() As Integer
            Get
                Return CType(Me("ScanSeconds"),Integer)
            End Get
            Set
                Me("ScanSeconds") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Default")>  _
        Public Property Appearance() As String
            Get
                Return CType(Me("Appearance"),String)
            End Get
            Set
                Me("Appearance") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2006-01-01")>  _
        Public Property DeviceClockTime() As Date
            Get
                Return CType(Me("DeviceClockTime"),Date)
            End Get
            Set
                Me("DeviceClockTime") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TotalDeviceBlocks() As UShort
            Get
                Return CType(Me("TotalDeviceBlocks"),UShort)
            End Get
            Set
                Me("TotalDeviceBlocks") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DeviceBlockSize() As UShort
            Get
                Return CType(Me("DeviceBlockSize"),UShort)
            End Get
            Set
                Me("DeviceBlockSize") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DeviceLastShotBlockID() As Integer
            Get
                Return CType(Me("DeviceLastShotBlockID"),Integer)
            End Get
            Set
                Me("DeviceLastShotBlockID") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property DeviceWellName() As String
            Get
                Return CType(Me("DeviceWellName"),String)
            End Get
            Set
                Me("DeviceWellName") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property DeviceUWI() As String
            Get
                Return CType(Me("DeviceUWI"),String)
            End Get
            Set
                Me("DeviceUWI") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("600")>  _
        Public Property CalibrationShotLength() As UInteger
            Get
                Return CType(Me("CalibrationShotLength"),UInteger)
            End Get
            Set
                Me("CalibrationShotLength") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ScheduleBlockID() As Integer
            Get
                Return CType(Me("ScheduleBlockID"),Integer)
            End Get
            Set
                Me("ScheduleBlockID") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ScheduleState() As Integer
            Get
                Return CType(Me("ScheduleState"),Integer)
            End Get
            Set
                Me("ScheduleState") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property SyncClockMinutes() As Integer
            Get
                Return CType(Me("SyncClockMinutes"),Integer)
            End Get
            Set
                Me("SyncClockMinutes") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property ViewShot_ShowRawSignal() As Boolean
            Get
                Return CType(Me("ViewShot_ShowRawSignal"),Boolean)
            End Get
            Set
                Me("ViewShot_ShowRawSignal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property ViewShot_ShowFluidKickTrace() As Boolean
            Get
                Return CType(Me("ViewShot_ShowFluidKickTrace"),Boolean)
            End Get
            Set
                Me("ViewShot_ShowFluidKickTrace") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property ViewShot_ShowAGData() As Boolean
            Get
                Return CType(Me("ViewShot_ShowAGData"),Boolean)
            End Get
            Set
                Me("ViewShot_ShowAGData") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property ViewShot_ShowCFData() As Boolean
            Get
                Return CType(Me("ViewShot_ShowCFData"),Boolean)
            End Get
            Set
                Me("ViewShot_ShowCFData") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property ViewShot_ShowPeaksOnlyData() As Boolean
            Get
                Return CType(Me("ViewShot_ShowPeaksOnlyData"),Boolean)
            End Get
            Set
                Me("ViewShot_ShowPeaksOnlyData") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property BatchKicks_ShowRawSignal() As Boolean
            Get
                Return CType(Me("BatchKicks_ShowRawSignal"),Boolean)
            End Get
            Set
                Me("BatchKicks_ShowRawSignal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property BatchKicks_ShowFluidKickTrace() As Boolean
            Get
                Return CType(Me("BatchKicks_ShowFluidKickTrace"),Boolean)
            End Get
            Set
                Me("BatchKicks_ShowFluidKickTrace") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property BatchKicks_ShowAGData() As Boolean
            Get
                Return CType(Me("BatchKicks_ShowAGData"),Boolean)
            End Get
            Set
                Me("BatchKicks_ShowAGData") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property RollingCount_ShowAGData() As Boolean
            Get
                Return CType(Me("RollingCount_ShowAGData"),Boolean)
            End Get
            Set
                Me("RollingCount_ShowAGData") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property RollingCount_ShowCFData() As Boolean
            Get
                Return CType(Me("RollingCount_ShowCFData"),Boolean)
            End Get
            Set
                Me("RollingCount_ShowCFData") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property RollingCount_ShowPeaksOnlyData() As Boolean
            Get
                Return CType(Me("RollingCount_ShowPeaksOnlyData"),Boolean)
            End Get
            Set
                Me("RollingCount_ShowPeaksOnlyData") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property CalUpgrade() As Boolean
            Get
                Return CType(Me("CalUpgrade"),Boolean)
            End Get
            Set
                Me("CalUpgrade") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property BatchKicks_AntiAliasing() As Boolean
            Get
                Return CType(Me("BatchKicks_AntiAliasing"),Boolean)
            End Get
            Set
                Me("BatchKicks_AntiAliasing") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Visible")>  _
        Public Property BatchKicks_OptionsPanel() As String
            Get
                Return CType(Me("BatchKicks_OptionsPanel"),String)
            End Get
            Set
                Me("BatchKicks_OptionsPanel") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Visible")>  _
        Public Property BatchKicks_DataGridPanel() As String
            Get
                Return CType(Me("BatchKicks_DataGridPanel"),String)
            End Get
            Set
                Me("BatchKicks_DataGridPanel") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property RollingCount_SnapToPeaks() As Boolean
            Get
                Return CType(Me("RollingCount_SnapToPeaks"),Boolean)
            End Get
            Set
                Me("RollingCount_SnapToPeaks") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.5")>  _
        Public Property RollingCount_CollarTolerance() As Single
            Get
                Return CType(Me("RollingCount_CollarTolerance"),Single)
            End Get
            Set
                Me("RollingCount_CollarTolerance") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("192, 255, 192")>  _
        Public Property RollingCount_ActiveHighlight() As Global.System.Drawing.Color
            Get
                Return CType(Me("RollingCount_ActiveHighlight"),Global.System.Drawing.Color)
            End Get
            Set
                Me("RollingCount_ActiveHighlight") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("192, 192, 255")>  _
        Public Property RollingCount_InactiveHighlight() As Global.System.Drawing.Color
            Get
                Return CType(Me("RollingCount_InactiveHighlight"),Global.System.Drawing.Color)
            End Get
            Set
                Me("RollingCount_InactiveHighlight") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("255, 224, 192")>  _
        Public Property RollingCount_Printing_OddHighlight() As Global.System.Drawing.Color
            Get
                Return CType(Me("RollingCount_Printing_OddHighlight"),Global.System.Drawing.Color)
            End Get
            Set
                Me("RollingCount_Printing_OddHighlight") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("255, 192, 128")>  _
        Public Property RollingCount_Printing_EvenHighlight() As Global.System.Drawing.Color
            Get
                Return CType(Me("RollingCount_Printing_EvenHighlight"),Global.System.Drawing.Color)
            End Get
            Set
                Me("RollingCount_Printing_EvenHighlight") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property ComputerID() As Integer
            Get
                Return CType(Me("ComputerID"),Integer)
            End Get
            Set
                Me("ComputerID") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("100")>  _
        Public Property TOMS_SetCommandMode() As UInteger
            Get
                Return CType(Me("TOMS_SetCommandMode"),UInteger)
            End Get
            Set
                Me("TOMS_SetCommandMode") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("100")>  _
        Public Property TOMS_EndCommandMode() As UInteger
            Get
                Return CType(Me("TOMS_EndCommandMode"),UInteger)
            End Get
            Set
                Me("TOMS_EndCommandMode") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("100")>  _
        Public Property TOMS_RebootDongle() As UInteger
            Get
                Return CType(Me("TOMS_RebootDongle"),UInteger)
            End Get
            Set
                Me("TOMS_RebootDongle") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("500")>  _
        Public Property TOMS_ConnectedViaBluetooth() As UInteger
            Get
                Return CType(Me("TOMS_ConnectedViaBluetooth"),UInteger)
            End Get
            Set
                Me("TOMS_ConnectedViaBluetooth") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("300")>  _
        Public Property TOMS_GetDongleVersion() As UInteger
            Get
                Return CType(Me("TOMS_GetDongleVersion"),UInteger)
            End Get
            Set
                Me("TOMS_GetDongleVersion") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("300")>  _
        Public Property TOMS_GetDongleAddress() As UInteger
            Get
                Return CType(Me("TOMS_GetDongleAddress"),UInteger)
            End Get
            Set
                Me("TOMS_GetDongleAddress") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("3000")>  _
        Public Property TOMS_ConnectToDevice() As UInteger
            Get
                Return CType(Me("TOMS_ConnectToDevice"),UInteger)
            End Get
            Set
                Me("TOMS_ConnectToDevice") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("500")>  _
        Public Property TOMS_SetFastMode() As UInteger
            Get
                Return CType(Me("TOMS_SetFastMode"),UInteger)
            End Get
            Set
                Me("TOMS_SetFastMode") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("300")>  _
        Public Property TOMS_KillConnection() As UInteger
            Get
                Return CType(Me("TOMS_KillConnection"),UInteger)
            End Get
            Set
                Me("TOMS_KillConnection") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property TA_SetCommandMode() As UInteger
            Get
                Return CType(Me("TA_SetCommandMode"),UInteger)
            End Get
            Set
                Me("TA_SetCommandMode") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property TA_EndCommandMode() As UInteger
            Get
                Return CType(Me("TA_EndCommandMode"),UInteger)
            End Get
            Set
                Me("TA_EndCommandMode") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property TA_RebootDongle() As UInteger
            Get
                Return CType(Me("TA_RebootDongle"),UInteger)
            End Get
            Set
                Me("TA_RebootDongle") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property TA_ConnectedViaBluetooth() As UInteger
            Get
                Return CType(Me("TA_ConnectedViaBluetooth"),UInteger)
            End Get
            Set
                Me("TA_ConnectedViaBluetooth") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property TA_GetDongleVersion() As UInteger
            Get
                Return CType(Me("TA_GetDongleVersion"),UInteger)
            End Get
            Set
                Me("TA_GetDongleVersion") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property TA_GetDongleAddress() As UInteger
            Get
                Return CType(Me("TA_GetDongleAddress"),UInteger)
            End Get
            Set
                Me("TA_GetDongleAddress") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property TA_ConnectToDevice() As UInteger
            Get
                Return CType(Me("TA_ConnectToDevice"),UInteger)
            End Get
            Set
                Me("TA_ConnectToDevice") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property TA_SetFastMode() As UInteger
            Get
                Return CType(Me("TA_SetFastMode"),UInteger)
            End Get
            Set
                Me("TA_SetFastMode") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property TA_KillConnection() As UInteger
            Get
                Return CType(Me("TA_KillConnection"),UInteger)
            End Get
            Set
                Me("TA_KillConnection") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("100")>  _
        Public Property PBMS_SetCommandMode() As UInteger
            Get
                Return CType(Me("PBMS_SetCommandMode"),UInteger)
            End Get
            Set
                Me("PBMS_SetCommandMode") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("100")>  _
        Public Property PBMS_EndCommandMode() As UInteger
            Get
                Return CType(Me("PBMS_EndCommandMode"),UInteger)
            End Get
            Set
                Me("PBMS_EndCommandMode") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property PBMS_RebootDongle() As UInteger
            Get
                Return CType(Me("PBMS_RebootDongle"),UInteger)
            End Get
            Set
                Me("PBMS_RebootDongle") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property PBMS_ConnectedViaBluetooth() As UInteger
            Get
                Return CType(Me("PBMS_ConnectedViaBluetooth"),UInteger)
            End Get
            Set
                Me("PBMS_ConnectedViaBluetooth") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property PBMS_GetDongleVersion() As UInteger
            Get
                Return CType(Me("PBMS_GetDongleVersion"),UInteger)
            End Get
            Set
                Me("PBMS_GetDongleVersion") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property PBMS_GetDongleAddress() As UInteger
            Get
                Return CType(Me("PBMS_GetDongleAddress"),UInteger)
            End Get
            Set
                Me("PBMS_GetDongleAddress") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property PBMS_ConnectToDevice() As UInteger
            Get
                Return CType(Me("PBMS_ConnectToDevice"),UInteger)
            End Get
            Set
                Me("PBMS_ConnectToDevice") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("100")>  _
        Public Property PBMS_SetFastMode() As UInteger
            Get
                Return CType(Me("PBMS_SetFastMode"),UInteger)
            End Get
            Set
                Me("PBMS_SetFastMode") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("100")>  _
        Public Property PBMS_KillConnection() As UInteger
            Get
                Return CType(Me("PBMS_KillConnection"),UInteger)
            End Get
            Set
                Me("PBMS_KillConnection") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("100")>  _
        Public Property PAMS_SetCommandMode() As UInteger
            Get
                Return CType(Me("PAMS_SetCommandMode"),UInteger)
            End Get
            Set
                Me("PAMS_SetCommandMode") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property PAMS_EndCommandMode() As UInteger
            Get
                Return CType(Me("PAMS_EndCommandMode"),UInteger)
            End Get
            Set
                Me("PAMS_EndCommandMode") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property PAMS_RebootDongle() As UInteger
            Get
                Return CType(Me("PAMS_RebootDongle"),UInteger)
            End Get
            Set
                Me("PAMS_RebootDongle") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property PAMS_ConnectedViaBluetooth() As UInteger
            Get
                Return CType(Me("PAMS_ConnectedViaBluetooth"),UInteger)
            End Get
            Set
                Me("PAMS_ConnectedViaBluetooth") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property PAMS_GetDongleVersion() As UInteger
            Get
                Return CType(Me("PAMS_GetDongleVersion"),UInteger)
            End Get
            Set
                Me("PAMS_GetDongleVersion") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property PAMS_GetDongleAddress() As UInteger
            Get
                Return CType(Me("PAMS_GetDongleAddress"),UInteger)
            End Get
            Set
                Me("PAMS_GetDongleAddress") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property PAMS_ConnectToDevice() As UInteger
            Get
                Return CType(Me("PAMS_ConnectToDevice"),UInteger)
            End Get
            Set
                Me("PAMS_ConnectToDevice") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property PAMS_SetFastMode() As UInteger
            Get
                Return CType(Me("PAMS_SetFastMode"),UInteger)
            End Get
            Set
                Me("PAMS_SetFastMode") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property PAMS_KillConnection() As UInteger
            Get
                Return CType(Me("PAMS_KillConnection"),UInteger)
            End Get
            Set
                Me("PAMS_KillConnection") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("975")>  _
        Public Property TOMS_ReadStatus() As UInteger
            Get
                Return CType(Me("TOMS_ReadStatus"),UInteger)
            End Get
            Set
                Me("TOMS_ReadStatus") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("975")>  _
        Public Property TOMS_ManualShot() As UInteger
            Get
                Return CType(Me("TOMS_ManualShot"),UInteger)
            End Get
            Set
                Me("TOMS_ManualShot") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("975")>  _
        Public Property TOMS_FFSRead() As UInteger
            Get
                Return CType(Me("TOMS_FFSRead"),UInteger)
            End Get
            Set
                Me("TOMS_FFSRead") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("975")>  _
        Public Property TOMS_FFSWrite() As UInteger
            Get
                Return CType(Me("TOMS_FFSWrite"),UInteger)
            End Get
            Set
                Me("TOMS_FFSWrite") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("975")>  _
        Public Property TOMS_FFSAlloc() As UInteger
            Get
                Return CType(Me("TOMS_FFSAlloc"),UInteger)
            End Get
            Set
                Me("TOMS_FFSAlloc") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("975")>  _
        Public Property TOMS_FFSFree() As UInteger
            Get
                Return CType(Me("TOMS_FFSFree"),UInteger)
            End Get
            Set
                Me("TOMS_FFSFree") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("975")>  _
        Public Property TOMS_FFSFind() As UInteger
            Get
                Return CType(Me("TOMS_FFSFind"),UInteger)
            End Get
            Set
                Me("TOMS_FFSFind") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("975")>  _
        Public Property TOMS_SetTime() As UInteger
            Get
                Return CType(Me("TOMS_SetTime"),UInteger)
            End Get
            Set
                Me("TOMS_SetTime") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("4")>  _
        Public Property TA_ReadStatus() As UInteger
            Get
                Return CType(Me("TA_ReadStatus"),UInteger)
            End Get
            Set
                Me("TA_ReadStatus") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("4")>  _
        Public Property TA_ManualShot() As UInteger
            Get
                Return CType(Me("TA_ManualShot"),UInteger)
            End Get
            Set
                Me("TA_ManualShot") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("4")>  _
        Public Property TA_FFSRead() As UInteger
            Get
                Return CType(Me("TA_FFSRead"),UInteger)
            End Get
            Set
                Me("TA_FFSRead") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("4")>  _
        Public Property TA_FFSWrite() As UInteger
            Get
                Return CType(Me("TA_FFSWrite"),UInteger)
            End Get
            Set
                Me("TA_FFSWrite") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("4")>  _
        Public Property TA_FFSAlloc() As UInteger
            Get
                Return CType(Me("TA_FFSAlloc"),UInteger)
            End Get
            Set
                Me("TA_FFSAlloc") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("4")>  _
        Public Property TA_FFSFree() As UInteger
            Get
                Return CType(Me("TA_FFSFree"),UInteger)
            End Get
            Set
                Me("TA_FFSFree") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("4")>  _
        Public Property TA_FFSFind() As UInteger
            Get
                Return CType(Me("TA_FFSFind"),UInteger)
            End Get
            Set
                Me("TA_FFSFind") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("4")>  _
        Public Property TA_SetTime() As UInteger
            Get
                Return CType(Me("TA_SetTime"),UInteger)
            End Get
            Set
                Me("TA_SetTime") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property PBMS_ReadStatus() As UInteger
            Get
                Return CType(Me("PBMS_ReadStatus"),UInteger)
            End Get
            Set
                Me("PBMS_ReadStatus") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property PBMS_ManualShot() As UInteger
            Get
                Return CType(Me("PBMS_ManualShot"),UInteger)
            End Get
            Set
                Me("PBMS_ManualShot") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property PBMS_FFSRead() As UInteger
            Get
                Return CType(Me("PBMS_FFSRead"),UInteger)
            End Get
            Set
                Me("PBMS_FFSRead") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property PBMS_FFSWrite() As UInteger
            Get
                Return CType(Me("PBMS_FFSWrite"),UInteger)
            End Get
            Set
                Me("PBMS_FFSWrite") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property PBMS_FFSAlloc() As UInteger
            Get
                Return CType(Me("PBMS_FFSAlloc"),UInteger)
            End Get
            Set
                Me("PBMS_FFSAlloc") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property PBMS_FFSFree() As UInteger
            Get
                Return CType(Me("PBMS_FFSFree"),UInteger)
            End Get
            Set
                Me("PBMS_FFSFree") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property PBMS_FFSFind() As UInteger
            Get
                Return CType(Me("PBMS_FFSFind"),UInteger)
            End Get
            Set
                Me("PBMS_FFSFind") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property PBMS_SetTime() As UInteger
            Get
                Return CType(Me("PBMS_SetTime"),UInteger)
            End Get
            Set
                Me("PBMS_SetTime") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("25")>  _
        Public Property PAMS_ReadStatus() As UInteger
            Get
                Return CType(Me("PAMS_ReadStatus"),UInteger)
            End Get
            Set
                Me("PAMS_ReadStatus") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("25")>  _
        Public Property PAMS_ManualShot() As UInteger
            Get
                Return CType(Me("PAMS_ManualShot"),UInteger)
            End Get
            Set
                Me("PAMS_ManualShot") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("25")>  _
        Public Property PAMS_FFSRead() As UInteger
            Get
                Return CType(Me("PAMS_FFSRead"),UInteger)
            End Get
            Set
                Me("PAMS_FFSRead") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("25")>  _
        Public Property PAMS_FFSWrite() As UInteger
            Get
                Return CType(Me("PAMS_FFSWrite"),UInteger)
            End Get
            Set
                Me("PAMS_FFSWrite") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("25")>  _
        Public Property PAMS_FFSAlloc() As UInteger
            Get
                Return CType(Me("PAMS_FFSAlloc"),UInteger)
            End Get
            Set
                Me("PAMS_FFSAlloc") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("25")>  _
        Public Property PAMS_FFSFree() As UInteger
            Get
                Return CType(Me("PAMS_FFSFree"),UInteger)
            End Get
            Set
                Me("PAMS_FFSFree") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("25")>  _
        Public Property PAMS_FFSFind() As UInteger
            Get
                Return CType(Me("PAMS_FFSFind"),UInteger)
            End Get
            Set
                Me("PAMS_FFSFind") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("25")>  _
        Public Property PAMS_SetTime() As UInteger
            Get
                Return CType(Me("PAMS_SetTime"),UInteger)
            End Get
            Set
                Me("PAMS_SetTime") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property CurveFit_FitOrder() As Integer
            Get
                Return CType(Me("CurveFit_FitOrder"),Integer)
            End Get
            Set
                Me("CurveFit_FitOrder") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1.7")>  _
        Public Property CurveFit_SigmaAtWindowEnd() As Double
            Get
                Return CType(Me("CurveFit_SigmaAtWindowEnd"),Double)
            End Get
            Set
                Me("CurveFit_SigmaAtWindowEnd") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property CurveFit_MinWindowSizeRange() As Double
            Get
                Return CType(Me("CurveFit_MinWindowSizeRange"),Double)
            End Get
            Set
                Me("CurveFit_MinWindowSizeRange") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property CurveFit_MinWindowSizeFraction() As Double
            Get
                Return CType(Me("CurveFit_MinWindowSizeFraction"),Double)
            End Get
            Set
                Me("CurveFit_MinWindowSizeFraction") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property CurveFit_MinPointsToUseCount() As Integer
            Get
                Return CType(Me("CurveFit_MinPointsToUseCount"),Integer)
            End Get
            Set
                Me("CurveFit_MinPointsToUseCount") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.15")>  _
        Public Property CurveFit_MinPointsToUseFraction() As Double
            Get
                Return CType(Me("CurveFit_MinPointsToUseFraction"),Double)
            End Get
            Set
                Me("CurveFit_MinPointsToUseFraction") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property CurveFit_ForceEqualNumSourcePtsOnEachSide() As Boolean
            Get
                Return CType(Me("CurveFit_ForceEqualNumSourcePtsOnEachSide"),Boolean)
            End Get
            Set
                Me("CurveFit_ForceEqualNumSourcePtsOnEachSide") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property CurveFit_SmoothValues() As Boolean
            Get
                Return CType(Me("CurveFit_SmoothValues"),Boolean)
            End Get
            Set
                Me("CurveFit_SmoothValues") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property PressureSmoothing_MinPointsToUseCount() As Double
            Get
                Return CType(Me("PressureSmoothing_MinPointsToUseCount"),Double)
            End Get
            Set
                Me("PressureSmoothing_MinPointsToUseCount") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property PressureSmoothing_FitOrder() As Integer
            Get
                Return CType(Me("PressureSmoothing_FitOrder"),Integer)
            End Get
            Set
                Me("PressureSmoothing_FitOrder") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1.7")>  _
        Public Property PressureSmoothing_SigmaAtWindowEnd() As Double
            Get
                Return CType(Me("PressureSmoothing_SigmaAtWindowEnd"),Double)
            End Get
            Set
                Me("PressureSmoothing_SigmaAtWindowEnd") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property PressureSmoothing_MinWindowSizeRange() As Double
            Get
                Return CType(Me("PressureSmoothing_MinWindowSizeRange"),Double)
            End Get
            Set
                Me("PressureSmoothing_MinWindowSizeRange") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property PressureSmoothing_MinWindowSizeFraction() As Double
            Get
                Return CType(Me("PressureSmoothing_MinWindowSizeFraction"),Double)
            End Get
            Set
                Me("PressureSmoothing_MinWindowSizeFraction") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.15")>  _
        Public Property PressureSmoothing_MinPointsToUseFraction() As Double
            Get
                Return CType(Me("PressureSmoothing_MinPointsToUseFraction"),Double)
            End Get
            Set
                Me("PressureSmoothing_MinPointsToUseFraction") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property PressureSmoothing_ForceEqualNumSourcePtsOnEachSide() As Boolean
            Get
                Return CType(Me("PressureSmoothing_ForceEqualNumSourcePtsOnEachSide"),Boolean)
            End Get
            Set
                Me("PressureSmoothing_ForceEqualNumSourcePtsOnEachSide") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property MaximumSaveAttemptsNRT() As Integer
            Get
                Return CType(Me("MaximumSaveAttemptsNRT"),Integer)
            End Get
            Set
                Me("MaximumSaveAttemptsNRT") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property SaveLocationNRT() As String
            Get
                Return CType(Me("SaveLocationNRT"),String)
            End Get
            Set
                Me("SaveLocationNRT") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property SaveLocationManualShotNRT() As String
            Get
                Return CType(Me("SaveLocationManualShotNRT"),String)
            End Get
            Set
                Me("SaveLocationManualShotNRT") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property DownloadShotAfterFiring() As Boolean
            Get
                Return CType(Me("DownloadShotAfterFiring"),Boolean)
            End Get
            Set
                Me("DownloadShotAfterFiring") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property NewColumnsAfter_v1400() As Boolean
            Get
                Return CType(Me("NewColumnsAfter_v1400"),Boolean)
            End Get
            Set
                Me("NewColumnsAfter_v1400") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property ViewShot_ZoomFactor() As UInteger
            Get
                Return CType(Me("ViewShot_ZoomFactor"),UInteger)
            End Get
            Set
                Me("ViewShot_ZoomFactor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property RollingCalliperCount_ZoomFactor() As UInteger
            Get
                Return CType(Me("RollingCalliperCount_ZoomFactor"),UInteger)
            End Get
            Set
                Me("RollingCalliperCount_ZoomFactor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property ChangeToDownloadFolder() As Boolean
            Get
                Return CType(Me("ChangeToDownloadFolder"),Boolean)
            End Get
            Set
                Me("ChangeToDownloadFolder") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property MaximumSaveAttemptsManualShotNRT() As Integer
            Get
                Return CType(Me("MaximumSaveAttemptsManualShotNRT"),Integer)
            End Get
            Set
                Me("MaximumSaveAttemptsManualShotNRT") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property ZipNRTFiles() As Boolean
            Get
                Return CType(Me("ZipNRTFiles"),Boolean)
            End Get
            Set
                Me("ZipNRTFiles") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property SaveLocationNRTZipFile() As String
            Get
                Return CType(Me("SaveLocationNRTZipFile"),String)
            End Get
            Set
                Me("SaveLocationNRTZipFile") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property DeleteNRTFilesAfterZipping() As Boolean
            Get
                Return CType(Me("DeleteNRTFilesAfterZipping"),Boolean)
            End Get
            Set
                Me("DeleteNRTFilesAfterZipping") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property FixedApplicationStartFolder() As Boolean
            Get
                Return CType(Me("FixedApplicationStartFolder"),Boolean)
            End Get
            Set
                Me("FixedApplicationStartFolder") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ApplicationStartFolderPath() As String
            Get
                Return CType(Me("ApplicationStartFolderPath"),String)
            End Get
            Set
                Me("ApplicationStartFolderPath") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property IsManualShotInstrument() As Boolean
            Get
                Return CType(Me("IsManualShotInstrument"),Boolean)
            End Get
            Set
                Me("IsManualShotInstrument") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property IsShotSchedulingEnabled() As Boolean
            Get
                Return CType(Me("IsShotSchedulingEnabled"),Boolean)
            End Get
            Set
                Me("IsShotSchedulingEnabled") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property S2SM_DelayBeforeShot() As Boolean
            Get
                Return CType(Me("S2SM_DelayBeforeShot"),Boolean)
            End Get
            Set
                Me("S2SM_DelayBeforeShot") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("10")>  _
        Public Property S2SM_ShotDelaySeconds() As Integer
            Get
                Return CType(Me("S2SM_ShotDelaySeconds"),Integer)
            End Get
            Set
                Me("S2SM_ShotDelaySeconds") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property S2SM_PlayAudioCues() As Boolean
            Get
                Return CType(Me("S2SM_PlayAudioCues"),Boolean)
            End Get
            Set
                Me("S2SM_PlayAudioCues") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property S2SM_UseVoiceCues() As Boolean
            Get
                Return CType(Me("S2SM_UseVoiceCues"),Boolean)
            End Get
            Set
                Me("S2SM_UseVoiceCues") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Rachel")>  _
        Public Property S2SM_VoiceName() As String
            Get
                Return CType(Me("S2SM_VoiceName"),String)
            End Get
            Set
                Me("S2SM_VoiceName") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Beep")>  _
        Public Property S2SM_SFXName() As String
            Get
                Return CType(Me("S2SM_SFXName"),String)
            End Get
            Set
                Me("S2SM_SFXName") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property OptionStartWithDeviceCommunications() As Boolean
            Get
                Return CType(Me("OptionStartWithDeviceCommunications"),Boolean)
            End Get
            Set
                Me("OptionStartWithDeviceCommunications") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("SMART-DETECT")>  _
        Public Property StartDetect_DetectionMethod() As String
            Get
                Return CType(Me("StartDetect_DetectionMethod"),String)
            End Get
            Set
                Me("StartDetect_DetectionMethod") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.25")>  _
        Public Property StartDetect_StartWindow() As Single
            Get
                Return CType(Me("StartDetect_StartWindow"),Single)
            End Get
            Set
                Me("StartDetect_StartWindow") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.1")>  _
        Public Property StartDetect_FixedLocation() As Single
            Get
                Return CType(Me("StartDetect_FixedLocation"),Single)
            End Get
            Set
                Me("StartDetect_FixedLocation") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("AUTOGAINED")>  _
        Public Property KickDetect_ZeroCrossingTypeAG() As String
            Get
                Return CType(Me("KickDetect_ZeroCrossingTypeAG"),String)
            End Get
            Set
                Me("KickDetect_ZeroCrossingTypeAG") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("AUTOGAINED")>  _
        Public Property KickDetect_ZeroCrossingTypeSK() As String
            Get
                Return CType(Me("KickDetect_ZeroCrossingTypeSK"),String)
            End Get
            Set
                Me("KickDetect_ZeroCrossingTypeSK") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.5")>  _
        Public Property KickDetect_IgnoreAfterStartAG() As Single
            Get
                Return CType(Me("KickDetect_IgnoreAfterStartAG"),Single)
            End Get
            Set
                Me("KickDetect_IgnoreAfterStartAG") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("17")>  _
        Public Property KickDetect_BoundaryAfterStartAG() As Single
            Get
                Return CType(Me("KickDetect_BoundaryAfterStartAG"),Single)
            End Get
            Set
                Me("KickDetect_BoundaryAfterStartAG") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.5")>  _
        Public Property KickDetect_PercentofMaxAG() As Single
            Get
                Return CType(Me("KickDetect_PercentofMaxAG"),Single)
            End Get
            Set
                Me("KickDetect_PercentofMaxAG") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("5")>  _
        Public Property KickDetect_MultipleAG() As Short
            Get
                Return CType(Me("KickDetect_MultipleAG"),Short)
            End Get
            Set
                Me("KickDetect_MultipleAG") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.05")>  _
        Public Property KickDetect_SignificantPeakPercentAG() As Single
            Get
                Return CType(Me("KickDetect_SignificantPeakPercentAG"),Single)
            End Get
            Set
                Me("KickDetect_SignificantPeakPercentAG") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.5")>  _
        Public Property KickDetect_LookAheadAG() As Single
            Get
                Return CType(Me("KickDetect_LookAheadAG"),Single)
            End Get
            Set
                Me("KickDetect_LookAheadAG") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property KickDetect_WorkBackwardsAG() As Boolean
            Get
                Return CType(Me("KickDetect_WorkBackwardsAG"),Boolean)
            End Get
            Set
                Me("KickDetect_WorkBackwardsAG") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property KickDetect_IgnoreAfterStartSK() As Single
            Get
                Return CType(Me("KickDetect_IgnoreAfterStartSK"),Single)
            End Get
            Set
                Me("KickDetect_IgnoreAfterStartSK") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("17")>  _
        Public Property KickDetect_BoundaryAfterStartSK() As Single
            Get
                Return CType(Me("KickDetect_BoundaryAfterStartSK"),Single)
            End Get
            Set
                Me("KickDetect_BoundaryAfterStartSK") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.6")>  _
        Public Property KickDetect_PercentOfMaxSK() As Single
            Get
                Return CType(Me("KickDetect_PercentOfMaxSK"),Single)
            End Get
            Set
                Me("KickDetect_PercentOfMaxSK") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property KickDetect_WorkBackwardsSK() As Boolean
            Get
                Return CType(Me("KickDetect_WorkBackwardsSK"),Boolean)
            End Get
            Set
                Me("KickDetect_WorkBackwardsSK") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("SKFILTER")>  _
        Public Property KickDetect_DetectionMethod() As String
            Get
                Return CType(Me("KickDetect_DetectionMethod"),String)
            End Get
            Set
                Me("KickDetect_DetectionMethod") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("93.0")>  _
        Public Property AVCalc_AtmosphericPressure() As String
            Get
                Return CType(Me("AVCalc_AtmosphericPressure"),String)
            End Get
            Set
                Me("AVCalc_AtmosphericPressure") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Specify")>  _
        Public Property AVCalc_TemperatureGradientType() As String
            Get
                Return CType(Me("AVCalc_TemperatureGradientType"),String)
            End Get
            Set
                Me("AVCalc_TemperatureGradientType") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Calculate")>  _
        Public Property AVCalc_CriticalProperties() As String
            Get
                Return CType(Me("AVCalc_CriticalProperties"),String)
            End Get
            Set
                Me("AVCalc_CriticalProperties") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("101.325")>  _
        Public Property AVCalc_SpecifiedAtmosphericPressure() As Single
            Get
                Return CType(Me("AVCalc_SpecifiedAtmosphericPressure"),Single)
            End Get
            Set
                Me("AVCalc_SpecifiedAtmosphericPressure") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.7")>  _
        Public Property AVCalc_GasSpecificGravity() As Single
            Get
                Return CType(Me("AVCalc_GasSpecificGravity"),Single)
            End Get
            Set
                Me("AVCalc_GasSpecificGravity") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("9.5")>  _
        Public Property AVCalc_AverageJointLength() As Single
            Get
                Return CType(Me("AVCalc_AverageJointLength"),Single)
            End Get
            Set
                Me("AVCalc_AverageJointLength") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.035")>  _
        Public Property AVCalc_SpecifiedTemperatureGradient() As Single
            Get
                Return CType(Me("AVCalc_SpecifiedTemperatureGradient"),Single)
            End Get
            Set
                Me("AVCalc_SpecifiedTemperatureGradient") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property AVCalc_WellheadTemperature() As Single
            Get
                Return CType(Me("AVCalc_WellheadTemperature"),Single)
            End Get
            Set
                Me("AVCalc_WellheadTemperature") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property AVCalc_BottomTemperature() As Single
            Get
                Return CType(Me("AVCalc_BottomTemperature"),Single)
            End Get
            Set
                Me("AVCalc_BottomTemperature") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property AVCalc_MPP() As Single
            Get
                Return CType(Me("AVCalc_MPP"),Single)
            End Get
            Set
                Me("AVCalc_MPP") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property AVCalc_CriticalTemperature() As Single
            Get
                Return CType(Me("AVCalc_CriticalTemperature"),Single)
            End Get
            Set
                Me("AVCalc_CriticalTemperature") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property AVCalc_CriticalPressure() As Single
            Get
                Return CType(Me("AVCalc_CriticalPressure"),Single)
            End Get
            Set
                Me("AVCalc_CriticalPressure") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property SmartShotCount_PostInitial_ForceSnap() As Boolean
            Get
                Return CType(Me("SmartShotCount_PostInitial_ForceSnap"),Boolean)
            End Get
            Set
                Me("SmartShotCount_PostInitial_ForceSnap") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property SmartShotCount_PostInitial_EnsureTenCollars() As Boolean
            Get
                Return CType(Me("SmartShotCount_PostInitial_EnsureTenCollars"),Boolean)
            End Get
            Set
                Me("SmartShotCount_PostInitial_EnsureTenCollars") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property SmartShotCount_PostInitial_RollBackToTenCollars() As Boolean
            Get
                Return CType(Me("SmartShotCount_PostInitial_RollBackToTenCollars"),Boolean)
            End Get
            Set
                Me("SmartShotCount_PostInitial_RollBackToTenCollars") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property SmartShotCount_PostInitial_MoveForwardToTenCollars() As Boolean
            Get
                Return CType(Me("SmartShotCount_PostInitial_MoveForwardToTenCollars"),Boolean)
            End Get
            Set
                Me("SmartShotCount_PostInitial_MoveForwardToTenCollars") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property SmartShotCount_PostInitial_EnforceRollingTolerance() As Boolean
            Get
                Return CType(Me("SmartShotCount_PostInitial_EnforceRollingTolerance"),Boolean)
            End Get
            Set
                Me("SmartShotCount_PostInitial_EnforceRollingTolerance") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("15")>  _
        Public Property SmartShotCount_PostInitial_RollingTolerance_Percentage() As Single
            Get
                Return CType(Me("SmartShotCount_PostInitial_RollingTolerance_Percentage"),Single)
            End Get
            Set
                Me("SmartShotCount_PostInitial_RollingTolerance_Percentage") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("10")>  _
        Public Property SmartShotCount_PostInitial_FlipForward_NumPeaks() As Short
            Get
                Return CType(Me("SmartShotCount_PostInitial_FlipForward_NumPeaks"),Short)
            End Get
            Set
                Me("SmartShotCount_PostInitial_FlipForward_NumPeaks") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property SmartShotCount_PostInitial_EnsureMinimumHits() As Boolean
            Get
                Return CType(Me("SmartShotCount_PostInitial_EnsureMinimumHits"),Boolean)
            End Get
            Set
                Me("SmartShotCount_PostInitial_EnsureMinimumHits") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("9")>  _
        Public Property SmartShotCount_PostInitial_MinimumHitsRequired() As Short
            Get
                Return CType(Me("SmartShotCount_PostInitial_MinimumHitsRequired"),Short)
            End Get
            Set
                Me("SmartShotCount_PostInitial_MinimumHitsRequired") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.1")>  _
        Public Property SmartShotCount_PostInitial_Hit_Tolerance_Joints() As Single
            Get
                Return CType(Me("SmartShotCount_PostInitial_Hit_Tolerance_Joints"),Single)
            End Get
            Set
                Me("SmartShotCount_PostInitial_Hit_Tolerance_Joints") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property SmartShotCount_PostInitial_Ensure_Equally_Sized_Collars() As Boolean
            Get
                Return CType(Me("SmartShotCount_PostInitial_Ensure_Equally_Sized_Collars"),Boolean)
            End Get
            Set
                Me("SmartShotCount_PostInitial_Ensure_Equally_Sized_Collars") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("12")>  _
        Public Property SmartShotCount_PostInitial_Equally_Sized_Collar_Tolerance_Percentage() As Single
            Get
                Return CType(Me("SmartShotCount_PostInitial_Equally_Sized_Collar_Tolerance_Percentage"),Single)
            End Get
            Set
                Me("SmartShotCount_PostInitial_Equally_Sized_Collar_Tolerance_Percentage") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Method A (Peak-Based Count)|Method B (Equally Spaced Collars)|Method C (Fixed Acou"& _
            "stic Velocity)|Method D (Nearest Data Point)|Method E (Average Acoustic Velocity"& _
            ")")>  _
        Public Property SmartShotCount_BaseSpacingOptions_MethodsList() As String
            Get
                Return CType(Me("SmartShotCount_BaseSpacingOptions_MethodsList"),String)
            End Get
            Set
                Me("SmartShotCount_BaseSpacingOptions_MethodsList") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("33")>  _
        Public Property SmartShotCount_BaseSpacingOptions_FixedAcousticVelocity() As Single
            Get
                Return CType(Me("SmartShotCount_BaseSpacingOptions_FixedAcousticVelocity"),Single)
            End Get
            Set
                Me("SmartShotCount_BaseSpacingOptions_FixedAcousticVelocity") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.5")>  _
        Public Property SmartShotCount_InitialSpacingOptions_IgnoreStartSeconds() As Single
            Get
                Return CType(Me("SmartShotCount_InitialSpacingOptions_IgnoreStartSeconds"),Single)
            End Get
            Set
                Me("SmartShotCount_InitialSpacingOptions_IgnoreStartSeconds") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.75")>  _
        Public Property SmartShotCount_MinimumIntervalSeconds() As Single
            Get
                Return CType(Me("SmartShotCount_MinimumIntervalSeconds"),Single)
            End Get
            Set
                Me("SmartShotCount_MinimumIntervalSeconds") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Peak-Based Count")>  _
        Public Property SmartShotCount_LessThanMinimumMethod() As String
            Get
                Return CType(Me("SmartShotCount_LessThanMinimumMethod"),String)
            End Get
            Set
                Me("SmartShotCount_LessThanMinimumMethod") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Zero")>  _
        Public Property SmartShotCount_DefaultFailureMethod() As String
            Get
                Return CType(Me("SmartShotCount_DefaultFailureMethod"),String)
            End Get
            Set
                Me("SmartShotCount_DefaultFailureMethod") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property SmartShotCount_InitialSpacingOptions_EnforceAbsoluteAcousticVelocityLimits() As Boolean
            Get
                Return CType(Me("SmartShotCount_InitialSpacingOptions_EnforceAbsoluteAcousticVelocityLimits"),Boolean)
            End Get
            Set
                Me("SmartShotCount_InitialSpacingOptions_EnforceAbsoluteAcousticVelocityLimits") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property SmartShotCount_InitialSpacingOptions_EnforceAverageAcousticVelocityLimits() As Boolean
            Get
                Return CType(Me("SmartShotCount_InitialSpacingOptions_EnforceAverageAcousticVelocityLimits"),Boolean)
            End Get
            Set
                Me("SmartShotCount_InitialSpacingOptions_EnforceAverageAcousticVelocityLimits") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("25")>  _
        Public Property SmartShotCount_InitialSpacingOptions_MinAbsoluteAcousticVelocityLimits() As Single
            Get
                Return CType(Me("SmartShotCount_InitialSpacingOptions_MinAbsoluteAcousticVelocityLimits"),Single)
            End Get
            Set
                Me("SmartShotCount_InitialSpacingOptions_MinAbsoluteAcousticVelocityLimits") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("50")>  _
        Public Property SmartShotCount_InitialSpacingOptions_MaxAbsoluteAcousticVelocityLimits() As Single
            Get
                Return CType(Me("SmartShotCount_InitialSpacingOptions_MaxAbsoluteAcousticVelocityLimits"),Single)
            End Get
            Set
                Me("SmartShotCount_InitialSpacingOptions_MaxAbsoluteAcousticVelocityLimits") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("15")>  _
        Public Property SmartShotCount_InitialSpacingOptions_AverageAcousticVelocityVariancePercentage() As Single
            Get
                Return CType(Me("SmartShotCount_InitialSpacingOptions_AverageAcousticVelocityVariancePercentage"),Single)
            End Get
            Set
                Me("SmartShotCount_InitialSpacingOptions_AverageAcousticVelocityVariancePercentage") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property SmartShotCount_EnforceAbsoluteAcousticVelocityLimits() As Boolean
            Get
                Return CType(Me("SmartShotCount_EnforceAbsoluteAcousticVelocityLimits"),Boolean)
            End Get
            Set
                Me("SmartShotCount_EnforceAbsoluteAcousticVelocityLimits") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property SmartShotCount_EnforceAverageAcousticVelocityLimits() As Boolean
            Get
                Return CType(Me("SmartShotCount_EnforceAverageAcousticVelocityLimits"),Boolean)
            End Get
            Set
                Me("SmartShotCount_EnforceAverageAcousticVelocityLimits") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("25")>  _
        Public Property SmartShotCount_MinAbsoluteAcousticVelocityLimits() As Single
            Get
                Return CType(Me("SmartShotCount_MinAbsoluteAcousticVelocityLimits"),Single)
            End Get
            Set
                Me("SmartShotCount_MinAbsoluteAcousticVelocityLimits") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("50")>  _
        Public Property SmartShotCount_MaxAbsoluteAcousticVelocityLimits() As Single
            Get
                Return CType(Me("SmartShotCount_MaxAbsoluteAcousticVelocityLimits"),Single)
            End Get
            Set
                Me("SmartShotCount_MaxAbsoluteAcousticVelocityLimits") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("15")>  _
        Public Property SmartShotCount_AverageAcousticVelocityVariancePercentage() As Single
            Get
                Return CType(Me("SmartShotCount_AverageAcousticVelocityVariancePercentage"),Single)
            End Get
            Set
                Me("SmartShotCount_AverageAcousticVelocityVariancePercentage") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("TOO SHORT")>  _
        Public Property SmartShotCount_LessThanMinimumText() As String
            Get
                Return CType(Me("SmartShotCount_LessThanMinimumText"),String)
            End Get
            Set
                Me("SmartShotCount_LessThanMinimumText") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Method 1: Equally Space"& _
            "d Collars criterion turned OFF|Method 2: Snap-To Nearest Peak criterion turned O"& _
            "FF")>  _
        Public Property SmartShotCount_InitialSpacingOptions_MethodsList() As String
            Get
                Return CType(Me("SmartShotCount_InitialSpacingOptions_MethodsList"),String)
            End Get
            Set
                Me("SmartShotCount_InitialSpacingOptions_MethodsList") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("5")>  _
        Public Property ConfidenceLevel_CalcOptions_SpacingCoverageWeight() As Single
            Get
                Return CType(Me("ConfidenceLevel_CalcOptions_SpacingCoverageWeight"),Single)
            End Get
            Set
                Me("ConfidenceLevel_CalcOptions_SpacingCoverageWeight") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property ConfidenceLevel_CalcOptions_AverageHitsWeight() As Single
            Get
                Return CType(Me("ConfidenceLevel_CalcOptions_AverageHitsWeight"),Single)
            End Get
            Set
                Me("ConfidenceLevel_CalcOptions_AverageHitsWeight") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("4")>  _
        Public Property ConfidenceLevel_CalcOptions_SpreadUniformityWeight() As Single
            Get
                Return CType(Me("ConfidenceLevel_CalcOptions_SpreadUniformityWeight"),Single)
            End Get
            Set
                Me("ConfidenceLevel_CalcOptions_SpreadUniformityWeight") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("add")>  _
        Public Property ConfidenceLevel_CalcOptions_Method() As String
            Get
                Return CType(Me("ConfidenceLevel_CalcOptions_Method"),String)
            End Get
            Set
                Me("ConfidenceLevel_CalcOptions_Method") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("FAILED")>  _
        Public Property ConfidenceLevel_TranslateTable_ZeroText() As String
            Get
                Return CType(Me("ConfidenceLevel_TranslateTable_ZeroText"),String)
            End Get
            Set
                Me("ConfidenceLevel_TranslateTable_ZeroText") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("PERFECT")>  _
        Public Property ConfidenceLevel_TranslateTable_HundredText() As String
            Get
                Return CType(Me("ConfidenceLevel_TranslateTable_HundredText"),String)
            End Get
            Set
                Me("ConfidenceLevel_TranslateTable_HundredText") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("40")>  _
        Public Property ConfidenceLevel_TranslateTable_Level1Max() As Single
            Get
                Return CType(Me("ConfidenceLevel_TranslateTable_Level1Max"),Single)
            End Get
            Set
                Me("ConfidenceLevel_TranslateTable_Level1Max") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("60")>  _
        Public Property ConfidenceLevel_TranslateTable_Level2Max() As Single
            Get
                Return CType(Me("ConfidenceLevel_TranslateTable_Level2Max"),Single)
            End Get
            Set
                Me("ConfidenceLevel_TranslateTable_Level2Max") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("80")>  _
        Public Property ConfidenceLevel_TranslateTable_Level3Max() As Single
            Get
                Return CType(Me("ConfidenceLevel_TranslateTable_Level3Max"),Single)
            End Get
            Set
                Me("ConfidenceLevel_TranslateTable_Level3Max") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("90")>  _
        Public Property ConfidenceLevel_TranslateTable_Level4Max() As Single
            Get
                Return CType(Me("ConfidenceLevel_TranslateTable_Level4Max"),Single)
            End Get
            Set
                Me("ConfidenceLevel_TranslateTable_Level4Max") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("95")>  _
        Public Property ConfidenceLevel_TranslateTable_Level5Max() As Single
            Get
                Return CType(Me("ConfidenceLevel_TranslateTable_Level5Max"),Single)
            End Get
            Set
                Me("ConfidenceLevel_TranslateTable_Level5Max") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("100")>  _
        Public Property ConfidenceLevel_TranslateTable_Level6Max() As Single
            Get
                Return CType(Me("ConfidenceLevel_TranslateTable_Level6Max"),Single)
            End Get
            Set
                Me("ConfidenceLevel_TranslateTable_Level6Max") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("POOR")>  _
        Public Property ConfidenceLevel_TranslateTable_Level1Text() As String
            Get
                Return CType(Me("ConfidenceLevel_TranslateTable_Level1Text"),String)
            End Get
            Set
                Me("ConfidenceLevel_TranslateTable_Level1Text") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("FAIR")>  _
        Public Property ConfidenceLevel_TranslateTable_Level2Text() As String
            Get
                Return CType(Me("ConfidenceLevel_TranslateTable_Level2Text"),String)
            End Get
            Set
                Me("ConfidenceLevel_TranslateTable_Level2Text") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("GOOD")>  _
        Public Property ConfidenceLevel_TranslateTable_Level3Text() As String
            Get
                Return CType(Me("ConfidenceLevel_TranslateTable_Level3Text"),String)
            End Get
            Set
                Me("ConfidenceLevel_TranslateTable_Level3Text") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("VERY GOOD")>  _
        Public Property ConfidenceLevel_TranslateTable_Level4Text() As String
            Get
                Return CType(Me("ConfidenceLevel_TranslateTable_Level4Text"),String)
            End Get
            Set
                Me("ConfidenceLevel_TranslateTable_Level4Text") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("EXCELLENT")>  _
        Public Property ConfidenceLevel_TranslateTable_Level5Text() As String
            Get
                Return CType(Me("ConfidenceLevel_TranslateTable_Level5Text"),String)
            End Get
            Set
                Me("ConfidenceLevel_TranslateTable_Level5Text") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("EXCEPTIONAL")>  _
        Public Property ConfidenceLevel_TranslateTable_Level6Text() As String
            Get
                Return CType(Me("ConfidenceLevel_TranslateTable_Level6Text"),String)
            End Get
            Set
                Me("ConfidenceLevel_TranslateTable_Level6Text") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("<unhandled>")>  _
        Public Property ConfidenceLevel_TranslateTable_UnhandledText() As String
            Get
                Return CType(Me("ConfidenceLevel_TranslateTable_UnhandledText"),String)
            End Get
            Set
                Me("ConfidenceLevel_TranslateTable_UnhandledText") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("5")>  _
        Public Property KickDetect_ZeroLineElevationPercentageSK() As Single
            Get
                Return CType(Me("KickDetect_ZeroLineElevationPercentageSK"),Single)
            End Get
            Set
                Me("KickDetect_ZeroLineElevationPercentageSK") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("25")>  _
        Public Property KickDetect_MaxSignalToleranceSK() As Single
            Get
                Return CType(Me("KickDetect_MaxSignalToleranceSK"),Single)
            End Get
            Set
                Me("KickDetect_MaxSignalToleranceSK") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property KickDetect_CheckForRepeats() As Boolean
            Get
                Return CType(Me("KickDetect_CheckForRepeats"),Boolean)
            End Get
            Set
                Me("KickDetect_CheckForRepeats") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.05")>  _
        Public Property KickDetect_RepeatSearchRadiusSecondsSK() As Single
            Get
                Return CType(Me("KickDetect_RepeatSearchRadiusSecondsSK"),Single)
            End Get
            Set
                Me("KickDetect_RepeatSearchRadiusSecondsSK") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.2")>  _
        Public Property KickDetect_RepeatSensitivitySK() As Single
            Get
                Return CType(Me("KickDetect_RepeatSensitivitySK"),Single)
            End Get
            Set
                Me("KickDetect_RepeatSensitivitySK") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property StartDetect_IgnoreAfterBeginning() As Single
            Get
                Return CType(Me("StartDetect_IgnoreAfterBeginning"),Single)
            End Get
            Set
                Me("StartDetect_IgnoreAfterBeginning") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.5")>  _
        Public Property KickDetect_LookAheadSK() As Single
            Get
                Return CType(Me("KickDetect_LookAheadSK"),Single)
            End Get
            Set
                Me("KickDetect_LookAheadSK") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property UpdateSELECTED_Before_Folder_Change() As Boolean
            Get
                Return CType(Me("UpdateSELECTED_Before_Folder_Change"),Boolean)
            End Get
            Set
                Me("UpdateSELECTED_Before_Folder_Change") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property UpdateSELECTED_Before_Refresh() As Boolean
            Get
                Return CType(Me("UpdateSELECTED_Before_Refresh"),Boolean)
            End Get
            Set
                Me("UpdateSELECTED_Before_Refresh") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property UpdateSELECTED_Before_Exiting_Program() As Boolean
            Get
                Return CType(Me("UpdateSELECTED_Before_Exiting_Program"),Boolean)
            End Get
            Set
                Me("UpdateSELECTED_Before_Exiting_Program") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property UpdateSELECTED_Before_Switch_To_Device_Options() As Boolean
            Get
                Return CType(Me("UpdateSELECTED_Before_Switch_To_Device_Options"),Boolean)
            End Get
            Set
                Me("UpdateSELECTED_Before_Switch_To_Device_Options") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property Graph1_Series1_Checked() As Boolean
            Get
                Return CType(Me("Graph1_Series1_Checked"),Boolean)
            End Get
            Set
                Me("Graph1_Series1_Checked") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property Graph1_Series2_Checked() As Boolean
            Get
                Return CType(Me("Graph1_Series2_Checked"),Boolean)
            End Get
            Set
                Me("Graph1_Series2_Checked") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property Graph1_Series3_Checked() As Boolean
            Get
                Return CType(Me("Graph1_Series3_Checked"),Boolean)
            End Get
            Set
                Me("Graph1_Series3_Checked") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property Graph1_Series4_Checked() As Boolean
            Get
                Return CType(Me("Graph1_Series4_Checked"),Boolean)
            End Get
            Set
                Me("Graph1_Series4_Checked") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property Graph1_Series5_Checked() As Boolean
            Get
                Return CType(Me("Graph1_Series5_Checked"),Boolean)
            End Get
            Set
                Me("Graph1_Series5_Checked") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property Graph1_Series6_Checked() As Boolean
            Get
                Return CType(Me("Graph1_Series6_Checked"),Boolean)
            End Get
            Set
                Me("Graph1_Series6_Checked") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property Graph1_Series7_Checked() As Boolean
            Get
                Return CType(Me("Graph1_Series7_Checked"),Boolean)
            End Get
            Set
                Me("Graph1_Series7_Checked") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property Graph1_Series8_Checked() As Boolean
            Get
                Return CType(Me("Graph1_Series8_Checked"),Boolean)
            End Get
            Set
                Me("Graph1_Series8_Checked") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property Graph1_Series9_Checked() As Boolean
            Get
                Return CType(Me("Graph1_Series9_Checked"),Boolean)
            End Get
            Set
                Me("Graph1_Series9_Checked") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property Graph2_Series1_Checked() As Boolean
            Get
                Return CType(Me("Graph2_Series1_Checked"),Boolean)
            End Get
            Set
                Me("Graph2_Series1_Checked") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property Graph2_Series2_Checked() As Boolean
            Get
                Return CType(Me("Graph2_Series2_Checked"),Boolean)
            End Get
            Set
                Me("Graph2_Series2_Checked") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property Graph2_Series3_Checked() As Boolean
            Get
                Return CType(Me("Graph2_Series3_Checked"),Boolean)
            End Get
            Set
                Me("Graph2_Series3_Checked") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property Graph2_Series4_Checked() As Boolean
            Get
                Return CType(Me("Graph2_Series4_Checked"),Boolean)
            End Get
            Set
                Me("Graph2_Series4_Checked") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property Graph2_Series5_Checked() As Boolean
            Get
                Return CType(Me("Graph2_Series5_Checked"),Boolean)
            End Get
            Set
                Me("Graph2_Series5_Checked") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property Graph2_Series6_Checked() As Boolean
            Get
                Return CType(Me("Graph2_Series6_Checked"),Boolean)
            End Get
            Set
                Me("Graph2_Series6_Checked") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property Graph2_Series7_Checked() As Boolean
            Get
                Return CType(Me("Graph2_Series7_Checked"),Boolean)
            End Get
            Set
                Me("Graph2_Series7_Checked") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property Graph2_Series8_Checked() As Boolean
            Get
                Return CType(Me("Graph2_Series8_Checked"),Boolean)
            End Get
            Set
                Me("Graph2_Series8_Checked") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property Graph2_Series9_Checked() As Boolean
            Get
                Return CType(Me("Graph2_Series9_Checked"),Boolean)
            End Get
            Set
                Me("Graph2_Series9_Checked") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property Graph3_Series1_Checked() As Boolean
            Get
                Return CType(Me("Graph3_Series1_Checked"),Boolean)
            End Get
            Set
                Me("Graph3_Series1_Checked") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property Graph3_Series2_Checked() As Boolean
            Get
                Return CType(Me("Graph3_Series2_Checked"),Boolean)
            End Get
            Set
                Me("Graph3_Series2_Checked") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property Graph3_Series3_Checked() As Boolean
            Get
                Return CType(Me("Graph3_Series3_Checked"),Boolean)
            End Get
            Set
                Me("Graph3_Series3_Checked") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property Graph3_Series4_Checked() As Boolean
            Get
                Return CType(Me("Graph3_Series4_Checked"),Boolean)
            End Get
            Set
                Me("Graph3_Series4_Checked") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property Graph3_Series5_Checked() As Boolean
            Get
                Return CType(Me("Graph3_Series5_Checked"),Boolean)
            End Get
            Set
                Me("Graph3_Series5_Checked") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property Graph3_Series6_Checked() As Boolean
            Get
                Return CType(Me("Graph3_Series6_Checked"),Boolean)
            End Get
            Set
                Me("Graph3_Series6_Checked") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property Graph3_Series7_Checked() As Boolean
            Get
                Return CType(Me("Graph3_Series7_Checked"),Boolean)
            End Get
            Set
                Me("Graph3_Series7_Checked") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property Graph3_Series8_Checked() As Boolean
            Get
                Return CType(Me("Graph3_Series8_Checked"),Boolean)
            End Get
            Set
                Me("Graph3_Series8_Checked") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property Graph3_Series9_Checked() As Boolean
            Get
                Return CType(Me("Graph3_Series9_Checked"),Boolean)
            End Get
            Set
                Me("Graph3_Series9_Checked") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property Graph4_Series1_Checked() As Boolean
            Get
                Return CType(Me("Graph4_Series1_Checked"),Boolean)
            End Get
            Set
                Me("Graph4_Series1_Checked") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property Graph4_Series2_Checked() As Boolean
            Get
                Return CType(Me("Graph4_Series2_Checked"),Boolean)
            End Get
            Set
                Me("Graph4_Series2_Checked") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property Graph4_Series3_Checked() As Boolean
            Get
                Return CType(Me("Graph4_Series3_Checked"),Boolean)
            End Get
            Set
                Me("Graph4_Series3_Checked") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property Graph4_Series4_Checked() As Boolean
            Get
                Return CType(Me("Graph4_Series4_Checked"),Boolean)
            End Get
            Set
                Me("Graph4_Series4_Checked") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property Graph4_Series5_Checked() As Boolean
            Get
                Return CType(Me("Graph4_Series5_Checked"),Boolean)
            End Get
            Set
                Me("Graph4_Series5_Checked") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property Graph4_Series6_Checked() As Boolean
            Get
                Return CType(Me("Graph4_Series6_Checked"),Boolean)
            End Get
            Set
                Me("Graph4_Series6_Checked") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property Graph4_Series7_Checked() As Boolean
            Get
                Return CType(Me("Graph4_Series7_Checked"),Boolean)
            End Get
            Set
                Me("Graph4_Series7_Checked") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property Graph4_Series8_Checked() As Boolean
            Get
                Return CType(Me("Graph4_Series8_Checked"),Boolean)
            End Get
            Set
                Me("Graph4_Series8_Checked") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property Graph4_Series9_Checked() As Boolean
            Get
                Return CType(Me("Graph4_Series9_Checked"),Boolean)
            End Get
            Set
                Me("Graph4_Series9_Checked") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property Graph5_Series1_Checked() As Boolean
            Get
                Return CType(Me("Graph5_Series1_Checked"),Boolean)
            End Get
            Set
                Me("Graph5_Series1_Checked") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property Graph5_Series2_Checked() As Boolean
            Get
                Return CType(Me("Graph5_Series2_Checked"),Boolean)
            End Get
            Set
                Me("Graph5_Series2_Checked") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property Graph5_Series3_Checked() As Boolean
            Get
                Return CType(Me("Graph5_Series3_Checked"),Boolean)
            End Get
            Set
                Me("Graph5_Series3_Checked") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property Graph5_Series4_Checked() As Boolean
            Get
                Return CType(Me("Graph5_Series4_Checked"),Boolean)
            End Get
            Set
                Me("Graph5_Series4_Checked") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property Graph5_Series5_Checked() As Boolean
            Get
                Return CType(Me("Graph5_Series5_Checked"),Boolean)
            End Get
            Set
                Me("Graph5_Series5_Checked") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property Graph5_Series6_Checked() As Boolean
            Get
                Return CType(Me("Graph5_Series6_Checked"),Boolean)
            End Get
            Set
                Me("Graph5_Series6_Checked") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property Graph5_Series7_Checked() As Boolean
            Get
                Return CType(Me("Graph5_Series7_Checked"),Boolean)
            End Get
            Set
                Me("Graph5_Series7_Checked") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property Graph5_Series8_Checked() As Boolean
            Get
                Return CType(Me("Graph5_Series8_Checked"),Boolean)
            End Get
            Set
                Me("Graph5_Series8_Checked") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property Graph5_Series9_Checked() As Boolean
            Get
                Return CType(Me("Graph5_Series9_Checked"),Boolean)
            End Get
            Set
                Me("Graph5_Series9_Checked") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property Graph6_Series1_Checked() As Boolean
            Get
                Return CType(Me("Graph6_Series1_Checked"),Boolean)
            End Get
            Set
                Me("Graph6_Series1_Checked") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property Graph6_Series2_Checked() As Boolean
            Get
                Return CType(Me("Graph6_Series2_Checked"),Boolean)
            End Get
            Set
                Me("Graph6_Series2_Checked") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property Graph6_Series3_Checked() As Boolean
            Get
                Return CType(Me("Graph6_Series3_Checked"),Boolean)
            End Get
            Set
                Me("Graph6_Series3_Checked") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property Graph6_Series4_Checked() As Boolean
            Get
                Return CType(Me("Graph6_Series4_Checked"),Boolean)
            End Get
            Set
                Me("Graph6_Series4_Checked") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property Graph6_Series5_Checked() As Boolean
            Get
                Return CType(Me("Graph6_Series5_Checked"),Boolean)
            End Get
            Set
                Me("Graph6_Series5_Checked") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property Graph6_Series6_Checked() As Boolean
            Get
                Return CType(Me("Graph6_Series6_Checked"),Boolean)
            End Get
            Set
                Me("Graph6_Series6_Checked") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property Graph6_Series7_Checked() As Boolean
            Get
                Return CType(Me("Graph6_Series7_Checked"),Boolean)
            End Get
            Set
                Me("Graph6_Series7_Checked") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property Graph6_Series8_Checked() As Boolean
            Get
                Return CType(Me("Graph6_Series8_Checked"),Boolean)
            End Get
            Set
                Me("Graph6_Series8_Checked") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property Graph6_Series9_Checked() As Boolean
            Get
                Return CType(Me("Graph6_Series9_Checked"),Boolean)
            End Get
            Set
                Me("Graph6_Series9_Checked") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property Graph7_Series1_Checked() As Boolean
            Get
                Return CType(Me("Graph7_Series1_Checked"),Boolean)
            End Get
            Set
                Me("Graph7_Series1_Checked") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property Graph7_Series2_Checked() As Boolean
            Get
                Return CType(Me("Graph7_Series2_Checked"),Boolean)
            End Get
            Set
                Me("Graph7_Series2_Checked") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property Graph7_Series3_Checked() As Boolean
            Get
                Return CType(Me("Graph7_Series3_Checked"),Boolean)
            End Get
            Set
                Me("Graph7_Series3_Checked") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property Graph7_Series4_Checked() As Boolean
            Get
                Return CType(Me("Graph7_Series4_Checked"),Boolean)
            End Get
            Set
                Me("Graph7_Series4_Checked") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property Graph7_Series5_Checked() As Boolean
            Get
                Return CType(Me("Graph7_Series5_Checked"),Boolean)
            End Get
            Set
                Me("Graph7_Series5_Checked") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property Graph7_Series6_Checked() As Boolean
            Get
                Return CType(Me("Graph7_Series6_Checked"),Boolean)
            End Get
            Set
                Me("Graph7_Series6_Checked") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property Graph7_Series7_Checked() As Boolean
            Get
                Return CType(Me("Graph7_Series7_Checked"),Boolean)
            End Get
            Set
                Me("Graph7_Series7_Checked") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property Graph7_Series8_Checked() As Boolean
            Get
                Return CType(Me("Graph7_Series8_Checked"),Boolean)
            End Get
            Set
                Me("Graph7_Series8_Checked") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property Graph7_Series9_Checked() As Boolean
            Get
                Return CType(Me("Graph7_Series9_Checked"),Boolean)
            End Get
            Set
                Me("Graph7_Series9_Checked") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property Graph8_Series1_Checked() As Boolean
            Get
                Return CType(Me("Graph8_Series1_Checked"),Boolean)
            End Get
            Set
                Me("Graph8_Series1_Checked") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property Graph8_Series2_Checked() As Boolean
            Get
                Return CType(Me("Graph8_Series2_Checked"),Boolean)
            End Get
            Set
                Me("Graph8_Series2_Checked") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property Graph8_Series3_Checked() As Boolean
            Get
                Return CType(Me("Graph8_Series3_Checked"),Boolean)
            End Get
            Set
                Me("Graph8_Series3_Checked") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property Graph8_Series4_Checked() As Boolean
            Get
                Return CType(Me("Graph8_Series4_Checked"),Boolean)
            End Get
            Set
                Me("Graph8_Series4_Checked") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property Graph8_Series5_Checked() As Boolean
            Get
                Return CType(Me("Graph8_Series5_Checked"),Boolean)
            End Get
            Set
                Me("Graph8_Series5_Checked") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property Graph8_Series6_Checked() As Boolean
            Get
                Return CType(Me("Graph8_Series6_Checked"),Boolean)
            End Get
            Set
                Me("Graph8_Series6_Checked") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property Graph8_Series7_Checked() As Boolean
            Get
                Return CType(Me("Graph8_Series7_Checked"),Boolean)
            End Get
            Set
                Me("Graph8_Series7_Checked") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property Graph8_Series8_Checked() As Boolean
            Get
                Return CType(Me("Graph8_Series8_Checked"),Boolean)
            End Get
            Set
                Me("Graph8_Series8_Checked") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property Graph8_Series9_Checked() As Boolean
            Get
                Return CType(Me("Graph8_Series9_Checked"),Boolean)
            End Get
            Set
                Me("Graph8_Series9_Checked") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property Graph9_Series1_Checked() As Boolean
            Get
                Return CType(Me("Graph9_Series1_Checked"),Boolean)
            End Get
            Set
                Me("Graph9_Series1_Checked") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property Graph9_Series2_Checked() As Boolean
            Get
                Return CType(Me("Graph9_Series2_Checked"),Boolean)
            End Get
            Set
                Me("Graph9_Series2_Checked") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property Graph9_Series3_Checked() As Boolean
            Get
                Return CType(Me("Graph9_Series3_Checked"),Boolean)
            End Get
            Set
                Me("Graph9_Series3_Checked") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property Graph9_Series4_Checked() As Boolean
            Get
                Return CType(Me("Graph9_Series4_Checked"),Boolean)
            End Get
            Set
                Me("Graph9_Series4_Checked") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property Graph9_Series5_Checked() As Boolean
            Get
                Return CType(Me("Graph9_Series5_Checked"),Boolean)
            End Get
            Set
                Me("Graph9_Series5_Checked") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property Graph9_Series6_Checked() As Boolean
            Get
                Return CType(Me("Graph9_Series6_Checked"),Boolean)
            End Get
            Set
                Me("Graph9_Series6_Checked") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property Graph9_Series7_Checked() As Boolean
            Get
                Return CType(Me("Graph9_Series7_Checked"),Boolean)
            End Get
            Set
                Me("Graph9_Series7_Checked") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property Graph9_Series8_Checked() As Boolean
            Get
                Return CType(Me("Graph9_Series8_Checked"),Boolean)
            End Get
            Set
                Me("Graph9_Series8_Checked") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property Graph9_Series9_Checked() As Boolean
            Get
                Return CType(Me("Graph9_Series9_Checked"),Boolean)
            End Get
            Set
                Me("Graph9_Series9_Checked") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property Setting() As String
            Get
                Return CType(Me("Setting"),String)
            End Get
            Set
                Me("Setting") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property ReturnTimeSmoothing_FitOrder() As Integer
            Get
                Return CType(Me("ReturnTimeSmoothing_FitOrder"),Integer)
            End Get
            Set
                Me("ReturnTimeSmoothing_FitOrder") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1.7")>  _
        Public Property ReturnTimeSmoothing_SigmaAtWindowEnd() As Double
            Get
                Return CType(Me("ReturnTimeSmoothing_SigmaAtWindowEnd"),Double)
            End Get
            Set
                Me("ReturnTimeSmoothing_SigmaAtWindowEnd") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property ReturnTimeSmoothing_MinWindowSizeFraction() As Double
            Get
                Return CType(Me("ReturnTimeSmoothing_MinWindowSizeFraction"),Double)
            End Get
            Set
                Me("ReturnTimeSmoothing_MinWindowSizeFraction") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property ReturnTimeSmoothing_MinWindowSizeRange() As Double
            Get
                Return CType(Me("ReturnTimeSmoothing_MinWindowSizeRange"),Double)
            End Get
            Set
                Me("ReturnTimeSmoothing_MinWindowSizeRange") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.1")>  _
        Public Property ReturnTimeSmoothing_MinPointsToUseFraction() As Double
            Get
                Return CType(Me("ReturnTimeSmoothing_MinPointsToUseFraction"),Double)
            End Get
            Set
                Me("ReturnTimeSmoothing_MinPointsToUseFraction") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property ReturnTimeSmoothing_MinPointsToUseCount() As Double
            Get
                Return CType(Me("ReturnTimeSmoothing_MinPointsToUseCount"),Double)
            End Get
            Set
                Me("ReturnTimeSmoothing_MinPointsToUseCount") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property ReturnTimeSmoothing_ForceEqualNumSourcePtsOnEachSide() As Boolean
            Get
                Return CType(Me("ReturnTimeSmoothing_ForceEqualNumSourcePtsOnEachSide"),Boolean)
            End Get
            Set
                Me("ReturnTimeSmoothing_ForceEqualNumSourcePtsOnEachSide") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property ReturnTimeSmoothing_ModifyShotNotes() As Boolean
            Get
                Return CType(Me("ReturnTimeSmoothing_ModifyShotNotes"),Boolean)
            End Get
            Set
                Me("ReturnTimeSmoothing_ModifyShotNotes") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Poor acoustic response - Fluid Kick was interpolated.")>  _
        Public Property ReturnTimeSmoothing_ShotNotesText() As String
            Get
                Return CType(Me("ReturnTimeSmoothing_ShotNotesText"),String)
            End Get
            Set
                Me("ReturnTimeSmoothing_ShotNotesText") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Append")>  _
        Public Property ReturnTimeSmoothing_ShotNotesPosition() As String
            Get
                Return CType(Me("ReturnTimeSmoothing_ShotNotesPosition"),String)
            End Get
            Set
                Me("ReturnTimeSmoothing_ShotNotesPosition") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("50")>  _
        Public Property BatchKicks_Split1_Percentage() As Double
            Get
                Return CType(Me("BatchKicks_Split1_Percentage"),Double)
            End Get
            Set
                Me("BatchKicks_Split1_Percentage") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("50")>  _
        Public Property BatchKicks_Split2_Percentage() As Double
            Get
                Return CType(Me("BatchKicks_Split2_Percentage"),Double)
            End Get
            Set
                Me("BatchKicks_Split2_Percentage") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("50")>  _
        Public Property BatchKicks_Split3_Percentage() As Double
            Get
                Return CType(Me("BatchKicks_Split3_Percentage"),Double)
            End Get
            Set
                Me("BatchKicks_Split3_Percentage") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("SIMPLE")>  _
        Public Property KickDetect_BackwardSlopeTypeSK() As String
            Get
                Return CType(Me("KickDetect_BackwardSlopeTypeSK"),String)
            End Get
            Set
                Me("KickDetect_BackwardSlopeTypeSK") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("5")>  _
        Public Property KickDetect_BackwardSlopeStartPercentageSK() As Single
            Get
                Return CType(Me("KickDetect_BackwardSlopeStartPercentageSK"),Single)
            End Get
            Set
                Me("KickDetect_BackwardSlopeStartPercentageSK") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("25")>  _
        Public Property KickDetect_BackwardSlopeStopPercentageSK() As Single
            Get
                Return CType(Me("KickDetect_BackwardSlopeStopPercentageSK"),Single)
            End Get
            Set
                Me("KickDetect_BackwardSlopeStopPercentageSK") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property IsSmartShotInstrument() As Boolean
            Get
                Return CType(Me("IsSmartShotInstrument"),Boolean)
            End Get
            Set
                Me("IsSmartShotInstrument") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Microsoft Server Speech"& _
            " Text to Speech Voice (en-GB, Hazel)")>  _
        Public Property SmartShot_Wiz_Voice() As String
            Get
                Return CType(Me("SmartShot_Wiz_Voice"),String)
            End Get
            Set
                Me("SmartShot_Wiz_Voice") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property SmartShot_Wiz_VoiceRate() As Short
            Get
                Return CType(Me("SmartShot_Wiz_VoiceRate"),Short)
            End Get
            Set
                Me("SmartShot_Wiz_VoiceRate") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("100")>  _
        Public Property SmartShot_Wiz_VoiceVolume() As Short
            Get
                Return CType(Me("SmartShot_Wiz_VoiceVolume"),Short)
            End Get
            Set
                Me("SmartShot_Wiz_VoiceVolume") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("60")>  _
        Public Property SmartShot_Wiz_Normal_PollingIntervalSeconds() As Short
            Get
                Return CType(Me("SmartShot_Wiz_Normal_PollingIntervalSeconds"),Short)
            End Get
            Set
                Me("SmartShot_Wiz_Normal_PollingIntervalSeconds") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("15")>  _
        Public Property SmartShot_Wiz_Fast_PollingIntervalSeconds() As Short
            Get
                Return CType(Me("SmartShot_Wiz_Fast_PollingIntervalSeconds"),Short)
            End Get
            Set
                Me("SmartShot_Wiz_Fast_PollingIntervalSeconds") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("300")>  _
        Public Property SmartShot_Wiz_Slow_PollingIntervalSeconds() As String
            Get
                Return CType(Me("SmartShot_Wiz_Slow_PollingIntervalSeconds"),String)
            End Get
            Set
                Me("SmartShot_Wiz_Slow_PollingIntervalSeconds") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("15")>  _
        Public Property SmartShot_Wiz_Current_PollingIntervalSeconds() As String
            Get
                Return CType(Me("SmartShot_Wiz_Current_PollingIntervalSeconds"),String)
            End Get
            Set
                Me("SmartShot_Wiz_Current_PollingIntervalSeconds") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property SmartShot_Wiz_ViewShot_ShowRawSignal() As Boolean
            Get
                Return CType(Me("SmartShot_Wiz_ViewShot_ShowRawSignal"),Boolean)
            End Get
            Set
                Me("SmartShot_Wiz_ViewShot_ShowRawSignal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property SmartShot_Wiz_ViewShot_ShowFluidKickTrace() As Boolean
            Get
                Return CType(Me("SmartShot_Wiz_ViewShot_ShowFluidKickTrace"),Boolean)
            End Get
            Set
                Me("SmartShot_Wiz_ViewShot_ShowFluidKickTrace") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property SmartShot_Wiz_ViewShot_ShowAGData() As Boolean
            Get
                Return CType(Me("SmartShot_Wiz_ViewShot_ShowAGData"),Boolean)
            End Get
            Set
                Me("SmartShot_Wiz_ViewShot_ShowAGData") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property SmartShot_Wiz_ViewShot_ShowCFData() As Boolean
            Get
                Return CType(Me("SmartShot_Wiz_ViewShot_ShowCFData"),Boolean)
            End Get
            Set
                Me("SmartShot_Wiz_ViewShot_ShowCFData") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property SmartShot_Wiz_ViewShot_ShowPeaksOnlyData() As Boolean
            Get
                Return CType(Me("SmartShot_Wiz_ViewShot_ShowPeaksOnlyData"),Boolean)
            End Get
            Set
                Me("SmartShot_Wiz_ViewShot_ShowPeaksOnlyData") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("3")>  _
        Public Property SmartShot_Wiz_Value_End_Audio_Silence_Seconds() As Double
            Get
                Return CType(Me("SmartShot_Wiz_Value_End_Audio_Silence_Seconds"),Double)
            End Get
            Set
                Me("SmartShot_Wiz_Value_End_Audio_Silence_Seconds") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property SmartShot_Wiz_Current_Shot_File_Path() As String
            Get
                Return CType(Me("SmartShot_Wiz_Current_Shot_File_Path"),String)
            End Get
            Set
                Me("SmartShot_Wiz_Current_Shot_File_Path") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property BOSG_V1_Agreement_Accepted() As Boolean
            Get
                Return CType(Me("BOSG_V1_Agreement_Accepted"),Boolean)
            End Get
            Set
                Me("BOSG_V1_Agreement_Accepted") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property SmartShotFeatureAuthorizationMode() As Integer
            Get
                Return CType(Me("SmartShotFeatureAuthorizationMode"),Integer)
            End Get
            Set
                Me("SmartShotFeatureAuthorizationMode") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2006-01-01")>  _
        Public Property SmartShotFeatureExpirationDate() As Date
            Get
                Return CType(Me("SmartShotFeatureExpirationDate"),Date)
            End Get
            Set
                Me("SmartShotFeatureExpirationDate") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property WizardFeatureAuthorizationMode() As Integer
            Get
                Return CType(Me("WizardFeatureAuthorizationMode"),Integer)
            End Get
            Set
                Me("WizardFeatureAuthorizationMode") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2006-01-01")>  _
        Public Property WizardFeatureExpirationDate() As Date
            Get
                Return CType(Me("WizardFeatureExpirationDate"),Date)
            End Get
            Set
                Me("WizardFeatureExpirationDate") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property IsSmartShotFeatureEnabled() As Boolean
            Get
                Return CType(Me("IsSmartShotFeatureEnabled"),Boolean)
            End Get
            Set
                Me("IsSmartShotFeatureEnabled") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property IsWizardFeatureEnabled() As Boolean
            Get
                Return CType(Me("IsWizardFeatureEnabled"),Boolean)
            End Get
            Set
                Me("IsWizardFeatureEnabled") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property StartDetect_ConfirmStartTrace() As Boolean
            Get
                Return CType(Me("StartDetect_ConfirmStartTrace"),Boolean)
            End Get
            Set
                Me("StartDetect_ConfirmStartTrace") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.25")>  _
        Public Property StartDetect_StartKickTraceWindowSeconds() As Single
            Get
                Return CType(Me("StartDetect_StartKickTraceWindowSeconds"),Single)
            End Get
            Set
                Me("StartDetect_StartKickTraceWindowSeconds") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("50")>  _
        Public Property StartDetect_MinSignalAmplitudePercentage() As Single
            Get
                Return CType(Me("StartDetect_MinSignalAmplitudePercentage"),Single)
            End Get
            Set
                Me("StartDetect_MinSignalAmplitudePercentage") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property StartDetect_WorkBackwards() As Boolean
            Get
                Return CType(Me("StartDetect_WorkBackwards"),Boolean)
            End Get
            Set
                Me("StartDetect_WorkBackwards") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("10")>  _
        Public Property StartDetect_ZeroLineElevationPercentage() As Single
            Get
                Return CType(Me("StartDetect_ZeroLineElevationPercentage"),Single)
            End Get
            Set
                Me("StartDetect_ZeroLineElevationPercentage") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("SIMPLE")>  _
        Public Property StartDetect_BackwardSlopeType() As String
            Get
                Return CType(Me("StartDetect_BackwardSlopeType"),String)
            End Get
            Set
                Me("StartDetect_BackwardSlopeType") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("5")>  _
        Public Property StartDetect_BackwardSlopeStartPercentage() As Single
            Get
                Return CType(Me("StartDetect_BackwardSlopeStartPercentage"),Single)
            End Get
            Set
                Me("StartDetect_BackwardSlopeStartPercentage") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("25")>  _
        Public Property StartDetect_BackwardSlopeStopPercentage() As Single
            Get
                Return CType(Me("StartDetect_BackwardSlopeStopPercentage"),Single)
            End Get
            Set
                Me("StartDetect_BackwardSlopeStopPercentage") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("25")>  _
        Public Property StartDetect_MaxSignalTolerance() As Single
            Get
                Return CType(Me("StartDetect_MaxSignalTolerance"),Single)
            End Get
            Set
                Me("StartDetect_MaxSignalTolerance") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.75")>  _
        Public Property StartDetect_MinimumSignalPercentage() As Single
            Get
                Return CType(Me("StartDetect_MinimumSignalPercentage"),Single)
            End Get
            Set
                Me("StartDetect_MinimumSignalPercentage") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property SmartShot_Wiz_Voice_Recognizer_Enabled() As Boolean
            Get
                Return CType(Me("SmartShot_Wiz_Voice_Recognizer_Enabled"),Boolean)
            End Get
            Set
                Me("SmartShot_Wiz_Voice_Recognizer_Enabled") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property SmartShot_Wiz_Speaker_Enabled() As Boolean
            Get
                Return CType(Me("SmartShot_Wiz_Speaker_Enabled"),Boolean)
            End Get
            Set
                Me("SmartShot_Wiz_Speaker_Enabled") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property SmartShot_Wiz_Microphone_Muted() As Boolean
            Get
                Return CType(Me("SmartShot_Wiz_Microphone_Muted"),Boolean)
            End Get
            Set
                Me("SmartShot_Wiz_Microphone_Muted") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property SmartShot_Wiz_Speaker_Muted() As Boolean
            Get
                Return CType(Me("SmartShot_Wiz_Speaker_Muted"),Boolean)
            End Get
            Set
                Me("SmartShot_Wiz_Speaker_Muted") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("en-US")>  _
        Public Property SmartShot_Wiz_Speech_Recognizer_Culture_Name() As String
            Get
                Return CType(Me("SmartShot_Wiz_Speech_Recognizer_Culture_Name"),String)
            End Get
            Set
                Me("SmartShot_Wiz_Speech_Recognizer_Culture_Name") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("English (United States)")>  _
        Public Property SmartShot_Wiz_Speech_Recognizer_Culture_NativeName() As String
            Get
                Return CType(Me("SmartShot_Wiz_Speech_Recognizer_Culture_NativeName"),String)
            End Get
            Set
                Me("SmartShot_Wiz_Speech_Recognizer_Culture_NativeName") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property ViewShot_ShowStartOfDataTrace() As Boolean
            Get
                Return CType(Me("ViewShot_ShowStartOfDataTrace"),Boolean)
            End Get
            Set
                Me("ViewShot_ShowStartOfDataTrace") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property BatchKicks_ShowStartOfDataTrace() As Boolean
            Get
                Return CType(Me("BatchKicks_ShowStartOfDataTrace"),Boolean)
            End Get
            Set
                Me("BatchKicks_ShowStartOfDataTrace") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property SmartShot_Wiz_ViewShot_ShowStartDataTrace() As Boolean
            Get
                Return CType(Me("SmartShot_Wiz_ViewShot_ShowStartDataTrace"),Boolean)
            End Get
            Set
                Me("SmartShot_Wiz_ViewShot_ShowStartDataTrace") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Standard")>  _
        Public Property DataMassageMethod_StartOfData() As String
            Get
                Return CType(Me("DataMassageMethod_StartOfData"),String)
            End Get
            Set
                Me("DataMassageMethod_StartOfData") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Aggressive")>  _
        Public Property DataMassageMethod_FluidKick() As String
            Get
                Return CType(Me("DataMassageMethod_FluidKick"),String)
            End Get
            Set
                Me("DataMassageMethod_FluidKick") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Original")>  _
        Public Property DataMassageMethod_Collars() As String
            Get
                Return CType(Me("DataMassageMethod_Collars"),String)
            End Get
            Set
                Me("DataMassageMethod_Collars") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Standard")>  _
        Public Property DataMassageMethod_PeaksOnly() As String
            Get
                Return CType(Me("DataMassageMethod_PeaksOnly"),String)
            End Get
            Set
                Me("DataMassageMethod_PeaksOnly") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Standard")>  _
        Public Property DataMassageMethod_AutoAveraged() As String
            Get
                Return CType(Me("DataMassageMethod_AutoAveraged"),String)
            End Get
            Set
                Me("DataMassageMethod_AutoAveraged") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("50")>  _
        Public Property ViewShots_Split3_Percentage() As Double
            Get
                Return CType(Me("ViewShots_Split3_Percentage"),Double)
            End Get
            Set
                Me("ViewShots_Split3_Percentage") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property CustomDataTreatmentMethod_StartFilter() As String
            Get
                Return CType(Me("CustomDataTreatmentMethod_StartFilter"),String)
            End Get
            Set
                Me("CustomDataTreatmentMethod_StartFilter") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property CustomDataTreatmentMethod_PeaksOnly() As String
            Get
                Return CType(Me("CustomDataTreatmentMethod_PeaksOnly"),String)
            End Get
            Set
                Me("CustomDataTreatmentMethod_PeaksOnly") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True~Level Around Zero-L"& _
            "ine"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"True~Apply Dynamic Filter|32767.0;201;5.0;Hamming;0.0;0.0;False;LP"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"True~Re-Scale Values|327"& _
            "67.0")>  _
        Public Property CustomDataTreatmentMethod_KickFilter() As String
            Get
                Return CType(Me("CustomDataTreatmentMethod_KickFilter"),String)
            End Get
            Set
                Me("CustomDataTreatmentMethod_KickFilter") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property CustomDataTreatmentMethod_RawSignal() As String
            Get
                Return CType(Me("CustomDataTreatmentMethod_RawSignal"),String)
            End Get
            Set
                Me("CustomDataTreatmentMethod_RawSignal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property CustomDataTreatmentMethod_AutoAveraged() As String
            Get
                Return CType(Me("CustomDataTreatmentMethod_AutoAveraged"),String)
            End Get
            Set
                Me("CustomDataTreatmentMethod_AutoAveraged") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property CustomDataTreatmentMethod_CollarFilter() As String
            Get
                Return CType(Me("CustomDataTreatmentMethod_CollarFilter"),String)
            End Get
            Set
                Me("CustomDataTreatmentMethod_CollarFilter") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Standard")>  _
        Public Property DataMassageMethod_RawSignal() As String
            Get
                Return CType(Me("DataMassageMethod_RawSignal"),String)
            End Get
            Set
                Me("DataMassageMethod_RawSignal") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property Wiz_GatherAcousticShots_DownloadPath() As String
            Get
                Return CType(Me("Wiz_GatherAcousticShots_DownloadPath"),String)
            End Get
            Set
                Me("Wiz_GatherAcousticShots_DownloadPath") = value
            End Set
        End Property
    End Class
End Namespace

Namespace My
    
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()>  _
    Friend Module MySettingsProperty
        
        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")>  _
        Friend ReadOnly Property Settings() As Global.GARLAVIO.My.MySettings
            Get
                Return Global.GARLAVIO.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
