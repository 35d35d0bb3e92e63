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
                    resourceMan = New Global.System.Resources.ResourceManager("QuaveDor.Resources", GetType(Resources).Assembly)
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

        Friend ReadOnly Property SS_OM_V1() As Byte()
            Get
                Return CType(ResourceManager.GetObject("SS_OM_V1", resourceCulture), Byte())
            End Get
        End Property

        Friend ReadOnly Property DL_BOSG_V1() As Byte()
            Get
                Return CType(ResourceManager.GetObject("DL_BOSG_V1", resourceCulture), Byte())
            End Get
        End Property
    End Module
End Namespace
