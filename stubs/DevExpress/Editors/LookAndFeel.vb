' Stand-in for DevExpress.LookAndFeel, DevExpress.Skins and DevExpress.UserSkins (not the real library):
' skins are names that are accepted and kept; Windows Forms draws everything in its own style.
Imports System.ComponentModel
Imports System.Reflection

Namespace DevExpress.LookAndFeel

    Public Enum LookAndFeelStyle
        Flat = 0
        UltraFlat = 1
        Style3D = 2
        Office2003 = 3
        Skin = 4
    End Enum

    Public Class UserLookAndFeel
        Private Shared ReadOnly mDefault As New UserLookAndFeel()
        Private mSkinName As String = "DevExpress Style"

        Public Shared ReadOnly Property [Default] As UserLookAndFeel
            Get
                Return mDefault
            End Get
        End Property

        Public Property SkinName As String
            Get
                Return mSkinName
            End Get
            Set(ByVal value As String)
                ' Only stores the name in this stub, so nothing is repainted and no event is
                ' raised, whereas in DevExpress setting a skin name restyles the controls that use
                ' it and raises StyleChanged.
                mSkinName = value
            End Set
        End Property

        Public Property Style As LookAndFeelStyle = LookAndFeelStyle.Skin
        Public Property UseDefaultLookAndFeel As Boolean = True

        ' The skin in force: this one's own, or the default one's when it follows the default.
        Public ReadOnly Property ActiveSkinName As String
            Get
                If UseDefaultLookAndFeel AndAlso Me IsNot mDefault Then Return mDefault.SkinName
                Return mSkinName
            End Get
        End Property

        Public Sub SetSkinStyle(ByVal skinName As String)
            Me.SkinName = skinName
            Style = LookAndFeelStyle.Skin
        End Sub
    End Class

    ' Sets the look of the whole program: its LookAndFeel is UserLookAndFeel.Default.
    Public Class DefaultLookAndFeel
        Inherits Component

        Public Sub New()
        End Sub

        Public Sub New(ByVal container As IContainer)
            If container IsNot Nothing Then container.Add(Me)
        End Sub

        Public ReadOnly Property LookAndFeel As UserLookAndFeel
            Get
                Return UserLookAndFeel.Default
            End Get
        End Property
    End Class

End Namespace

Namespace DevExpress.Skins

    Public Class SkinManager
        Private Shared ReadOnly mDefault As New SkinManager()
        Private Shared mFormSkins As Boolean
        Private ReadOnly mAssemblies As New List(Of Assembly)

        Public Shared ReadOnly Property [Default] As SkinManager
            Get
                Return mDefault
            End Get
        End Property

        Public Shared Sub EnableFormSkins()
            ' Only sets a flag in this stub, whereas DevExpress EnableFormSkins makes XtraForm
            ' windows draw skinned title bars and borders.
            mFormSkins = True
        End Sub

        Public Shared ReadOnly Property AllowFormSkins As Boolean
            Get
                Return mFormSkins
            End Get
        End Property

        Public Sub RegisterAssembly(ByVal asm As Assembly)
            If asm IsNot Nothing AndAlso Not mAssemblies.Contains(asm) Then mAssemblies.Add(asm)
        End Sub

        Public ReadOnly Property RegisteredAssemblies As IList(Of Assembly)
            Get
                Return mAssemblies.AsReadOnly()
            End Get
        End Property
    End Class

End Namespace

Namespace DevExpress.UserSkins

    Public NotInheritable Class BonusSkins
        Private Shared mRegistered As Boolean
        Private Sub New()
        End Sub
        Public Shared Sub Register()
            ' Only sets a flag in this stub, whereas DevExpress Register makes the bonus skins
            ' available by name.
            mRegistered = True
        End Sub
        Public Shared ReadOnly Property Registered As Boolean
            Get
                Return mRegistered
            End Get
        End Property
    End Class

    Public NotInheritable Class OfficeSkins
        Private Shared mRegistered As Boolean
        Private Sub New()
        End Sub
        Public Shared Sub Register()
            mRegistered = True
        End Sub
        Public Shared ReadOnly Property Registered As Boolean
            Get
                Return mRegistered
            End Get
        End Property
    End Class

End Namespace

Namespace DevExpress.XtraSplashScreen
    Friend Module SplashScreenNote
    End Module
End Namespace
