Option Strict On
Option Explicit On

Namespace My.Resources

    'The typed access to Resources.resx (My.Resources.X and My.Resources.Resources.X).
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>  _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Private resourceCulture As Global.System.Globalization.CultureInfo

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("GARLAVIO.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set(ByVal value As Global.System.Globalization.CultureInfo)
                resourceCulture = value
            End Set
        End Property

        Friend ReadOnly Property wormcogs() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("wormcogs", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Hourglass() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Hourglass", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _1sr04b() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_1sr04b", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property cdrom1_b() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("cdrom1_b", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property booksmall() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("booksmall", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property potloodd() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("potloodd", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property radio() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("radio", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Scissors() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Scissors", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property redrings() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("redrings", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property absball() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("absball", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property briefcase_zoom_256() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("briefcase_zoom_256", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property clock1_b() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("clock1_b", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property disk1_b() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("disk1_b", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property m_glass_a() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("m_glass_a", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property microphone1_b() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("microphone1_b", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property radar() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("radar", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property GARLAVIO_App_256() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("GARLAVIO_App_256", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property CollarFilterMethod_Original_Method() As String
            Get
                Return ResourceManager.GetString("CollarFilterMethod_Original_Method", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RawSignalMethod_Standard() As String
            Get
                Return ResourceManager.GetString("RawSignalMethod_Standard", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property AutoAveragedMethod_Standard() As String
            Get
                Return ResourceManager.GetString("AutoAveragedMethod_Standard", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PeaksOnlyMethod_Standard() As String
            Get
                Return ResourceManager.GetString("PeaksOnlyMethod_Standard", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property StartFilterMethod_Standard() As String
            Get
                Return ResourceManager.GetString("StartFilterMethod_Standard", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property StartFilterMethod_Autogained() As String
            Get
                Return ResourceManager.GetString("StartFilterMethod_Autogained", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CollarFilterMethod_Original() As String
            Get
                Return ResourceManager.GetString("CollarFilterMethod_Original", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CollarFilterMethod_Normal_Standard() As String
            Get
                Return ResourceManager.GetString("CollarFilterMethod_Normal_Standard", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CollarFilterMethod_Normal_Narrow() As String
            Get
                Return ResourceManager.GetString("CollarFilterMethod_Normal_Narrow", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CollarFilterMethod_Normal_Fine() As String
            Get
                Return ResourceManager.GetString("CollarFilterMethod_Normal_Fine", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CollarFilterMethod_CO2_Standard() As String
            Get
                Return ResourceManager.GetString("CollarFilterMethod_CO2_Standard", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CollarFilterMethod_CO2_Narrow() As String
            Get
                Return ResourceManager.GetString("CollarFilterMethod_CO2_Narrow", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CollarFilterMethod_CO2_Fine() As String
            Get
                Return ResourceManager.GetString("CollarFilterMethod_CO2_Fine", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property KickFilterMethod_Minimal() As String
            Get
                Return ResourceManager.GetString("KickFilterMethod_Minimal", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property KickFilterMethod_1_Newer_Method() As String
            Get
                Return ResourceManager.GetString("KickFilterMethod_1_Newer_Method", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property KickFilterMethod_2_Original_Method() As String
            Get
                Return ResourceManager.GetString("KickFilterMethod_2_Original_Method", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property KickFilterMethod_Moderate() As String
            Get
                Return ResourceManager.GetString("KickFilterMethod_Moderate", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property KickFilterMethod_Aggressive() As String
            Get
                Return ResourceManager.GetString("KickFilterMethod_Aggressive", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property KickFilterMethod_Extreme() As String
            Get
                Return ResourceManager.GetString("KickFilterMethod_Extreme", resourceCulture)
            End Get
        End Property
    End Module
End Namespace
