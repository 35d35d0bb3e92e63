' Stand-in for DevExpress.XtraBars.Docking (not the real library), written from the calls in GARLAVIO.
' A DockPanel is a Windows Forms panel docked on its side, with a caption header over its controls; a panel
' that holds other dock panels stacks them top to bottom. Visibility shows it (Visible), hides it (Hidden)
' or folds it to its header (AutoHide: a click on the header slides it out and back).
Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms

Namespace DevExpress.XtraBars.Docking

    Public Enum DockingStyle
        Float = 0
        Top = 1
        Bottom = 2
        Left = 3
        Right = 4
        Fill = 5
    End Enum

    Public Enum DockVisibility
        Visible = 0
        Hidden = 1
        AutoHide = 2
    End Enum

    Public Delegate Sub VisibilityChangedEventHandler(ByVal sender As Object, ByVal e As VisibilityChangedEventArgs)

    Public Class VisibilityChangedEventArgs
        Inherits EventArgs
        Private ReadOnly mPanel As DockPanel
        Private ReadOnly mVisibility As DockVisibility
        Private ReadOnly mOld As DockVisibility

        Public Sub New(ByVal panel As DockPanel, ByVal visibility As DockVisibility, ByVal oldVisibility As DockVisibility)
            mPanel = panel
            mVisibility = visibility
            mOld = oldVisibility
        End Sub

        Public ReadOnly Property Panel As DockPanel
            Get
                Return mPanel
            End Get
        End Property

        Public ReadOnly Property Visibility As DockVisibility
            Get
                Return mVisibility
            End Get
        End Property

        Public ReadOnly Property OldVisibility As DockVisibility
            Get
                Return mOld
            End Get
        End Property
    End Class

    ''' <summary>
    ''' These options are stored but nothing in this stub reads them, so docking, floating and
    ''' double-click floating are never restricted and no close, maximize or auto-hide buttons
    ''' appear. In DevExpress they limit where a panel can dock and choose the buttons in its
    ''' caption.
    ''' </summary>
    Public Class DockPanelOptions
        Public Property AllowDockBottom As Boolean = True
        Public Property AllowDockLeft As Boolean = True
        Public Property AllowDockRight As Boolean = True
        Public Property AllowDockTop As Boolean = True
        Public Property AllowDockFill As Boolean = True
        Public Property AllowFloating As Boolean = True
        Public Property FloatOnDblClick As Boolean = True
        Public Property ShowCloseButton As Boolean = True
        Public Property ShowMaximizeButton As Boolean = True
        Public Property ShowAutoHideButton As Boolean = True
    End Class

    Public Class RootPanelCollection
        Inherits DevExpress.Utils.RangeCollection(Of DockPanel)

    End Class

    Public Class AutoHideContainerCollection
        Inherits DevExpress.Utils.RangeCollection(Of AutoHideContainer)

    End Class

    Public Class StringUniqueCollection
        Inherits Collection(Of String)

        Public Sub AddRange(ByVal items As IEnumerable(Of String))
            For Each s As String In items
                If Not Contains(s) Then Add(s)
            Next
        End Sub
    End Class

    Public Class DockManager
        Inherits Component
        Implements ISupportInitialize
        Private ReadOnly mRoots As New RootPanelCollection
        Private ReadOnly mHidden As New AutoHideContainerCollection
        Private ReadOnly mTop As New StringUniqueCollection

        Public Sub New()
        End Sub

        Public Sub New(ByVal container As IContainer)
            If container IsNot Nothing Then container.Add(Me)
        End Sub

        Public Property Form As Control
        Public Property MenuManager As Object
        Public Property Images As Object

        Public ReadOnly Property RootPanels As RootPanelCollection
            Get
                Return mRoots
            End Get
        End Property

        Public ReadOnly Property AutoHideContainers As AutoHideContainerCollection
            Get
                Return mHidden
            End Get
        End Property

        Public ReadOnly Property TopZIndexControls As StringUniqueCollection
            Get
                Return mTop
            End Get
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            For Each p As DockPanel In mRoots
                p.Manager = Me
            Next
        End Sub
    End Class

    ' Holds the controls of a dock panel.
    Public Class ControlContainer
        Inherits Panel
    End Class

    ' The strip at a form's edge where auto-hidden panels fold to their headers.
    Public Class AutoHideContainer
        Inherits Panel

        Friend Sub UpdateExtent()
            Dim total As Integer = 0
            Dim vertical As Boolean = Dock = DockStyle.Left OrElse Dock = DockStyle.Right
            For Each c As Control In Controls
                Dim p As DockPanel = TryCast(c, DockPanel)
                If p Is Nothing OrElse p.Visibility = DockVisibility.Hidden Then Continue For
                total += If(vertical, p.Width, p.Height)
            Next
            If vertical Then Width = total Else Height = total
        End Sub
    End Class

    Public Class DockPanel
        Inherits Panel
        Private Const HeaderSize As Integer = 20
        Private ReadOnly mOptions As New DockPanelOptions
        Private mDock As DockingStyle = DockingStyle.Float
        Private mVisibility As DockVisibility = DockVisibility.Visible
        Private mFolded As Boolean
        Private mFullExtent As Integer

        Public Event VisibilityChanged As VisibilityChangedEventHandler

        Public Sub New()
            ResizeRedraw = True
            Padding = New Padding(0, HeaderSize, 0, 0)
        End Sub

        Public Property Manager As DockManager
        Public Property ID As Guid
        Public Property OriginalSize As Size
        Public Property FloatSize As Size
        Public Property FloatVertical As Boolean
        Public Property ImageIndex As Integer = -1
        Public Property SavedDock As DockingStyle
        Public Property SavedIndex As Integer

        Public ReadOnly Property Options As DockPanelOptions
            Get
                Return mOptions
            End Get
        End Property

        Public Shadows Property Dock As DockingStyle
            Get
                Return mDock
            End Get
            Set(ByVal value As DockingStyle)
                mDock = value
                ApplyDock()
            End Set
        End Property

        Public Property Visibility As DockVisibility
            Get
                Return mVisibility
            End Get
            Set(ByVal value As DockVisibility)
                If value = mVisibility Then Return
                Dim old As DockVisibility = mVisibility
                mVisibility = value
                Select Case value
                    Case DockVisibility.Hidden
                        MyBase.Visible = False
                    Case DockVisibility.Visible
                        Fold(False)
                        MyBase.Visible = True
                    ' AutoHide here only folds the panel in place to its header, and the panel is
                    ' never moved into an AutoHideContainer. In DevExpress an auto-hidden panel
                    ' collapses to a tab at the form's edge and slides out over the other content.
                    Case DockVisibility.AutoHide
                        Fold(True)
                        MyBase.Visible = True
                End Select
                ParentChanged_Layout()
                RaiseEvent VisibilityChanged(Me, New VisibilityChangedEventArgs(Me, value, old))
            End Set
        End Property

        ' A panel that holds dock panels shows no header of its own.
        Private ReadOnly Property IsContainer As Boolean
            Get
                For Each c As Control In Controls
                    If TypeOf c Is DockPanel Then Return True
                Next
                Return False
            End Get
        End Property

        Private ReadOnly Property InContainer As Boolean
            Get
                Return TypeOf Parent Is DockPanel
            End Get
        End Property

        Private ReadOnly Property Horizontal As Boolean
            Get
                Return (mDock = DockingStyle.Left OrElse mDock = DockingStyle.Right) AndAlso Not InContainer
            End Get
        End Property

        ' The panel's height (width for a left or right panel) when unfolded.
        Friend ReadOnly Property FullExtent As Integer
            Get
                If mFolded Then Return mFullExtent
                Return If(Horizontal, Width, Height)
            End Get
        End Property

        Private Sub ApplyDock()
            If InContainer Then
                MyBase.Dock = DockStyle.None
                Return
            End If
            Select Case mDock
                Case DockingStyle.Top : MyBase.Dock = DockStyle.Top
                Case DockingStyle.Bottom : MyBase.Dock = DockStyle.Bottom
                Case DockingStyle.Left : MyBase.Dock = DockStyle.Left
                Case DockingStyle.Right : MyBase.Dock = DockStyle.Right
                Case DockingStyle.Fill : MyBase.Dock = DockStyle.Fill
                ' Float leaves the panel undocked inside its current parent here. DevExpress moves
                ' a floating panel into a separate float form.
                Case Else : MyBase.Dock = DockStyle.None
            End Select
        End Sub

        ' Folds the panel to its header, or unfolds it to its full size.
        Private Sub Fold(ByVal folded As Boolean)
            If folded = mFolded Then Return
            If folded Then
                mFullExtent = If(Horizontal, Width, Height)
                mFolded = True
                If Horizontal Then Width = HeaderSize + 4 Else Height = HeaderSize
            Else
                mFolded = False
                If mFullExtent > 0 Then
                    If Horizontal Then Width = mFullExtent Else Height = mFullExtent
                End If
            End If
            For Each c As Control In Controls
                c.Visible = Not mFolded
            Next
            Invalidate()
        End Sub

        Private Sub ParentChanged_Layout()
            Dim ahc As AutoHideContainer = TryCast(Parent, AutoHideContainer)
            If ahc IsNot Nothing Then ahc.UpdateExtent()
            Dim container As DockPanel = TryCast(Parent, DockPanel)
            If container IsNot Nothing Then
                Dim any As Boolean = False
                For Each c As Control In container.Controls
                    Dim p As DockPanel = TryCast(c, DockPanel)
                    If p IsNot Nothing AndAlso p.Visibility <> DockVisibility.Hidden Then any = True
                Next
                container.SetShown(any)
                container.PerformLayout()
            End If
        End Sub

        Private Sub SetShown(ByVal shown As Boolean)
            If mVisibility <> DockVisibility.Hidden Then MyBase.Visible = shown
        End Sub

        Protected Overrides Sub OnParentChanged(ByVal e As EventArgs)
            MyBase.OnParentChanged(e)
            ApplyDock()
        End Sub

        Protected Overrides Sub OnControlAdded(ByVal e As ControlEventArgs)
            MyBase.OnControlAdded(e)
            If TypeOf e.Control Is DockPanel Then
                Padding = New Padding(0)
            ElseIf TypeOf e.Control Is ControlContainer Then
                e.Control.Dock = DockStyle.Fill
            End If
            If mFolded Then e.Control.Visible = False
        End Sub

        ' Stacks the dock panels this panel holds: each keeps its height, the last takes the rest.
        Protected Overrides Sub OnLayout(ByVal e As LayoutEventArgs)
            MyBase.OnLayout(e)
            If Not IsContainer Then Return
            Dim kids As New List(Of DockPanel)
            For Each c As Control In Controls
                Dim p As DockPanel = TryCast(c, DockPanel)
                If p IsNot Nothing AndAlso p.Visibility <> DockVisibility.Hidden Then kids.Add(p)
            Next
            Dim y As Integer = 0
            For i As Integer = 0 To kids.Count - 1
                Dim p As DockPanel = kids(i)
                Dim h As Integer
                If p.mFolded Then
                    h = HeaderSize
                ElseIf i = kids.Count - 1 Then
                    h = Math.Max(HeaderSize, ClientSize.Height - y)
                Else
                    h = Math.Max(HeaderSize, p.Height)
                End If
                p.SetBounds(0, y, ClientSize.Width, h)
                y += h
            Next
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            If IsContainer Then Return
            Dim r As Rectangle
            Dim sf As New StringFormat() With {.LineAlignment = StringAlignment.Center, .Trimming = StringTrimming.EllipsisCharacter}
            If mFolded AndAlso Horizontal Then
                r = ClientRectangle
                sf.FormatFlags = StringFormatFlags.DirectionVertical
            Else
                r = New Rectangle(0, 0, Width, HeaderSize)
            End If
            Using b As New SolidBrush(SystemColors.ControlDark)
                e.Graphics.FillRectangle(b, r)
            End Using
            Using b As New SolidBrush(SystemColors.ControlLightLight)
                e.Graphics.DrawString(Text, Font, b, r, sf)
            End Using
        End Sub

        ' A click on the header of an auto-hidden panel slides it out, or back.
        Protected Overrides Sub OnMouseClick(ByVal e As MouseEventArgs)
            MyBase.OnMouseClick(e)
            If mVisibility <> DockVisibility.AutoHide OrElse IsContainer Then Return
            ' Here a click on the folded header or on the open header toggles the fold. DevExpress
            ' slides an auto-hidden panel out when the pointer rests on its tab and hides it again
            ' when focus leaves.
            If mFolded OrElse e.Y < HeaderSize Then
                Fold(Not mFolded)
                ParentChanged_Layout()
            End If
        End Sub
    End Class

End Namespace
