' Stand-in for DevExpress.XtraBars.Docking2010 (not the real library), written from the calls in GARLAVIO.
' The WindowsUI view fills its DocumentManager's container with a page: a header (caption, Back, the
' content-container actions) over either the tiles of a TileContainer or the control of one document.
' Controller.Activate shows a tile's target, a page, a page group's first document or a tile container;
' a document's control comes from QueryControl the first time it is shown, and DocumentDeactivated /
' DocumentActivated are raised as documents leave and enter the screen.
Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms
Imports DevExpress.Utils
Imports DevExpress.XtraBars.Docking2010.Views
Imports DevExpress.XtraBars.Docking2010.Views.WindowsUI
Imports DevExpress.XtraEditors.ButtonPanel

Namespace DevExpress.XtraBars.Docking2010

    Public Enum ButtonStyle
        PushButton = 0
        CheckButton = 1
    End Enum

    Public Enum ImageLocation
        [Default] = 0
        AboveText = 1
        BelowText = 2
        BeforeText = 3
        AfterText = 4
    End Enum

    Public Delegate Sub ButtonEventHandler(ByVal sender As Object, ByVal e As ButtonEventArgs)

    Public Class ButtonEventArgs
        Inherits EventArgs
        Private ReadOnly mButton As IButton

        Public Sub New(ByVal button As IButton)
            mButton = button
        End Sub

        Public ReadOnly Property Button As IButton
            Get
                Return mButton
            End Get
        End Property
    End Class

    ' A button of a WindowsUIButtonPanel; a CheckButton keeps its Checked state.
    Public Class WindowsUIButton
        Implements IButton, IButtonProperties
        Private mChecked As Boolean
        Private mCaption As String = ""
        Friend Panel As WindowsUIButtonPanel

        Public Sub New()
        End Sub

        Public Sub New(ByVal caption As String, ByVal style As ButtonStyle)
            mCaption = caption
            Me.Style = style
        End Sub

        Public Sub New(ByVal caption As String, ByVal image As Image, ByVal imageIndex As Integer, ByVal style As ButtonStyle, ByVal groupIndex As Integer)
            Me.New(caption, style)
            Me.Image = image
            Me.ImageIndex = imageIndex
            Me.GroupIndex = groupIndex
        End Sub

        ''' <summary>
        ''' useImage, allowGlyphSkinning, group, isSeparator and isLeft are accepted but dropped
        ''' here. In DevExpress these set the matching button properties, so a separator or a
        ''' left-aligned button comes out as an ordinary button in this stub.
        ''' </summary>
        Public Sub New(ByVal caption As String, ByVal image As Image, ByVal imageIndex As Integer, ByVal imageLocation As ImageLocation, ByVal style As ButtonStyle, ByVal toolTip As String, ByVal useCaption As Boolean, ByVal width As Integer, ByVal useImage As Boolean, ByVal superTip As SuperToolTip, ByVal visible As Boolean, ByVal enabled As Boolean, ByVal allowGlyphSkinning As Boolean, ByVal tag As Object, ByVal group As Object, ByVal groupIndex As Integer, ByVal isSeparator As Boolean, ByVal isLeft As Boolean)
            Me.New(caption, image, imageIndex, style, groupIndex)
            Me.ImageLocation = imageLocation
            Me.ToolTip = toolTip
            Me.UseCaption = useCaption
            Me.Width = width
            Me.SuperTip = superTip
            Me.Visible = visible
            Me.Enabled = enabled
            Me.Tag = tag
        End Sub

        Public ReadOnly Property Properties As IButtonProperties Implements IButton.Properties
            Get
                Return Me
            End Get
        End Property

        Public Property Caption As String Implements IButtonProperties.Caption
            Get
                Return mCaption
            End Get
            Set(ByVal value As String)
                mCaption = value
                If Panel IsNot Nothing Then Panel.UpdateButtons()
            End Set
        End Property

        Public Property Checked As Boolean Implements IButtonProperties.Checked
            Get
                Return mChecked
            End Get
            Set(ByVal value As Boolean)
                If value = mChecked Then Return
                mChecked = value
                If Panel IsNot Nothing Then Panel.OnButtonCheckedChanged(Me)
            End Set
        End Property

        Public Property Style As ButtonStyle = ButtonStyle.PushButton
        Public Property Image As Image
        Public Property ImageIndex As Integer = -1
        Public Property ImageLocation As ImageLocation
        Public Property ToolTip As String
        Public Property UseCaption As Boolean = True
        Public Property Width As Integer = -1
        Public Property SuperTip As SuperToolTip
        Public Property Visible As Boolean = True
        Public Property Enabled As Boolean = True
        Public Property Tag As Object Implements IButtonProperties.Tag
        Public Property GroupIndex As Integer = -1
    End Class

    ' A row (or column) of Windows Forms buttons; check buttons stay pressed.
    Public Class WindowsUIButtonPanel
        Inherits FlowLayoutPanel
        Private ReadOnly mButtons As New BaseButtonCollection
        Private mOrientation As Orientation = Orientation.Horizontal

        Public Event ButtonClick As ButtonEventHandler
        Public Event ButtonChecked As ButtonEventHandler
        Public Event ButtonUnchecked As ButtonEventHandler

        Public Sub New()
            AddHandler mButtons.CollectionChanged, Sub(s, e) UpdateButtons()
            WrapContents = False
        End Sub

        Public ReadOnly Property Buttons As BaseButtonCollection
            Get
                Return mButtons
            End Get
        End Property

        Public Property ButtonInterval As Integer = 4
        Public Property Images As Object

        Public Property Orientation As Orientation
            Get
                Return mOrientation
            End Get
            Set(ByVal value As Orientation)
                mOrientation = value
                FlowDirection = If(value = Orientation.Vertical, FlowDirection.TopDown, FlowDirection.LeftToRight)
            End Set
        End Property

        Friend Sub UpdateButtons()
            SuspendLayout()
            Controls.Clear()
            For Each ib As IBaseButton In mButtons
                Dim b As WindowsUIButton = TryCast(ib, WindowsUIButton)
                If b Is Nothing Then Continue For
                b.Panel = Me
                If Not b.Visible Then Continue For
                Dim c As ButtonBase
                ' GroupIndex is ignored here, so each check button toggles on its own. In
                ' DevExpress, check buttons that share a group index behave as a group in which
                ' only one can be checked.
                If b.Style = ButtonStyle.CheckButton Then
                    c = New CheckBox() With {.Appearance = Appearance.Button, .Checked = b.Checked, .TextAlign = ContentAlignment.MiddleCenter}
                    Dim cb As CheckBox = DirectCast(c, CheckBox)
                    ' A click has already toggled the box: the button follows and the panel says so.
                    AddHandler cb.Click, Sub(s, e)
                                             b.Checked = cb.Checked
                                             If b.Checked Then
                                                 RaiseEvent ButtonChecked(Me, New ButtonEventArgs(b))
                                             Else
                                                 RaiseEvent ButtonUnchecked(Me, New ButtonEventArgs(b))
                                             End If
                                         End Sub
                Else
                    c = New Button()
                End If
                c.Text = If(b.UseCaption, b.Caption, "")
                c.Image = If(b.Image, ImageCollectionHelper.GetImage(Images, b.ImageIndex))
                ' Here the image always sits above the text, and ImageLocation, ToolTip and
                ' SuperTip have no effect. The DevExpress button panel places the image as
                ' ImageLocation says and shows the tooltips.
                c.TextImageRelation = TextImageRelation.ImageAboveText
                c.Enabled = b.Enabled
                c.Tag = b
                c.AutoSize = True
                c.MinimumSize = New Size(If(b.Width > 0, b.Width, 60), 30)
                c.Margin = If(mOrientation = Orientation.Vertical, New Padding(2, 0, 2, ButtonInterval), New Padding(0, 2, ButtonInterval, 2))
                AddHandler c.Click, Sub(s, e) RaiseEvent ButtonClick(Me, New ButtonEventArgs(b))
                Controls.Add(c)
            Next
            ResumeLayout()
        End Sub

        ' Shows a button's Checked set by code (ButtonChecked/ButtonUnchecked are for clicks).
        Friend Sub OnButtonCheckedChanged(ByVal b As WindowsUIButton)
            For Each c As Control In Controls
                If c.Tag Is b AndAlso TypeOf c Is CheckBox Then DirectCast(c, CheckBox).Checked = b.Checked
            Next
        End Sub
    End Class

    Public Class BaseViewCollection
        Inherits DevExpress.Utils.RangeCollection(Of BaseView)

    End Class

    ' Shows its View in ContainerControl.
    Public Class DocumentManager
        Inherits Component
        Implements ISupportInitialize
        Private ReadOnly mViews As New BaseViewCollection
        Private mView As BaseView

        Public Sub New()
        End Sub

        Public Sub New(ByVal container As IContainer)
            If container IsNot Nothing Then container.Add(Me)
        End Sub

        Public Property ContainerControl As Control
        Public Property MenuManager As Object

        Public Property View As BaseView
            Get
                Return mView
            End Get
            Set(ByVal value As BaseView)
                mView = value
                If value IsNot Nothing Then value.Manager = Me
            End Set
        End Property

        Public ReadOnly Property ViewCollection As BaseViewCollection
            Get
                Return mViews
            End Get
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            If mView IsNot Nothing Then mView.Attach()
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraBars.Docking2010.Views

    Public Delegate Sub DocumentEventHandler(ByVal sender As Object, ByVal e As DocumentEventArgs)
    Public Delegate Sub QueryControlEventHandler(ByVal sender As Object, ByVal e As QueryControlEventArgs)

    Public Class DocumentEventArgs
        Inherits EventArgs
        Private ReadOnly mDocument As BaseDocument

        Public Sub New(ByVal document As BaseDocument)
            mDocument = document
        End Sub

        Public ReadOnly Property Document As BaseDocument
            Get
                Return mDocument
            End Get
        End Property
    End Class

    ' QueryControl: the handler sets Control for Document.
    Public Class QueryControlEventArgs
        Inherits DocumentEventArgs

        Public Sub New(ByVal document As BaseDocument)
            MyBase.New(document)
        End Sub

        Public Property Control As Control
    End Class

    <DesignTimeVisible(False), ToolboxItem(False)>
    Public Class BaseView
        Inherits Component

        Public Property Manager As DevExpress.XtraBars.Docking2010.DocumentManager

        Friend Overridable Sub Attach()
        End Sub
    End Class

    <DesignTimeVisible(False), ToolboxItem(False)>
    Public Class BaseDocument
        Inherits Component

        Public Sub New()
        End Sub

        Public Sub New(ByVal container As IContainer)
            If container IsNot Nothing Then container.Add(Me)
        End Sub

        Public Property Caption As String = ""
        Public Property ControlName As String = ""
        Public Property Control As Control
    End Class

    Public Class DocumentCollection
        Inherits DevExpress.Utils.RangeCollection(Of BaseDocument)

    End Class

End Namespace

Namespace DevExpress.XtraBars.Docking2010.Views.WindowsUI

    Public Enum ActionBehavior
        [Default] = 0
        HideBarOnClick = 1
        UpdateBarOnClick = 2
    End Enum

    Public Enum ActionEdge
        [Default] = 0
        Left = 1
        Right = 2
    End Enum

    Public Enum ActionType
        [Default] = 0
        Context = 1
        Navigation = 2
    End Enum

    ' What the view can show: a tile container, a page or a page group.
    Public Interface IContentContainer
        Property Caption As String
        ReadOnly Property Parent As IContentContainer
    End Interface

    Public Interface IWindowsUIViewController
        Function Activate(ByVal contentContainer As IContentContainer) As Boolean
        Function Activate(ByVal tile As BaseTile) As Boolean
        Function Activate(ByVal document As BaseDocument) As Boolean
        Function [Exit]() As Boolean
    End Interface

    Public Class DelegateAction
        Private ReadOnly mCanExecute As Func(Of Boolean)
        Private ReadOnly mExecute As Action

        Public Sub New(ByVal canExecute As Func(Of Boolean), ByVal execute As Action)
            mCanExecute = canExecute
            mExecute = execute
        End Sub

        Public Property Caption As String = ""
        Public Property Description As String = ""
        Public Property Type As ActionType
        Public Property Edge As ActionEdge
        Public Property Behavior As ActionBehavior

        Public Function CanExecute() As Boolean
            Return mCanExecute Is Nothing OrElse mCanExecute()
        End Function

        Public Sub Execute()
            If mExecute IsNot Nothing AndAlso CanExecute() Then mExecute()
        End Sub
    End Class

    Public Class ContentContainerActionCollection
        Inherits Collection(Of DelegateAction)
    End Class

    Public Class ContentContainerCollection
        Inherits DevExpress.Utils.RangeCollection(Of IContentContainer)

    End Class

    Public Class Document
        Inherits BaseDocument
        Implements ISupportInitialize

        Public Sub New()
        End Sub

        Public Sub New(ByVal container As IContainer)
            MyBase.New(container)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class DocumentCollection
        Inherits DevExpress.Utils.RangeCollection(Of Document)

    End Class

    <DesignTimeVisible(False), ToolboxItem(False)>
    Public Class BaseTile
        Inherits Component

        Public Sub New()
        End Sub

        Public Sub New(ByVal container As IContainer)
            If container IsNot Nothing Then container.Add(Me)
        End Sub

        Public Property Name As String = ""
    End Class

    Public Class Tile
        Inherits BaseTile
        Implements ISupportInitialize

        Public Sub New()
        End Sub

        Public Sub New(ByVal container As IContainer)
            MyBase.New(container)
        End Sub

        Public Property ActivationTarget As IContentContainer
        Public Property Document As Document
        Public ReadOnly Property Appearances As New DevExpress.XtraEditors.TileItemAppearances
        Public ReadOnly Property Elements As New DevExpress.XtraEditors.TileItemElementCollection

        ' The text shown on the tile: its elements' texts, else its document's caption.
        Friend ReadOnly Property Text As String
            Get
                Dim parts As New List(Of String)
                For Each el As DevExpress.XtraEditors.TileItemElement In Elements
                    If Not String.IsNullOrEmpty(el.Text) Then parts.Add(el.Text)
                Next
                If parts.Count = 0 AndAlso Document IsNot Nothing Then parts.Add(Document.Caption)
                If parts.Count = 0 Then parts.Add(Name)
                Return String.Join(Environment.NewLine, parts)
            End Get
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class TileCollection
        Inherits DevExpress.Utils.RangeCollection(Of BaseTile)

    End Class

    Public Class BaseTileCollection
        Inherits TileCollection
    End Class

    <DesignTimeVisible(False), ToolboxItem(False)>
    Public Class ContentContainer
        Inherits Component
        Implements IContentContainer, ISupportInitialize

        Public Sub New()
        End Sub

        Public Sub New(ByVal container As IContainer)
            If container IsNot Nothing Then container.Add(Me)
        End Sub

        Public Property Name As String = ""
        Public Property Caption As String = "" Implements IContentContainer.Caption
        Public Property Parent As IContentContainer

        Private ReadOnly Property ParentContainer As IContentContainer Implements IContentContainer.Parent
            Get
                Return Parent
            End Get
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ' Shows one document.
    Public Class Page
        Inherits ContentContainer

        Public Sub New()
        End Sub

        Public Sub New(ByVal container As IContainer)
            MyBase.New(container)
        End Sub

        Public Property Document As Document
    End Class

    ' Shows its documents, one at a time.
    Public Class PageGroup
        Inherits ContentContainer

        Public Sub New()
        End Sub

        Public Sub New(ByVal container As IContainer)
            MyBase.New(container)
        End Sub

        Public ReadOnly Property Items As New DocumentCollection
    End Class

    ' Shows its tiles.
    Public Class TileContainer
        Inherits ContentContainer
        Private ReadOnly mIds As New Dictionary(Of BaseTile, Integer)

        Public Sub New()
        End Sub

        Public Sub New(ByVal container As IContainer)
            MyBase.New(container)
        End Sub

        Public ReadOnly Property Items As New BaseTileCollection

        Public Sub SetID(ByVal tile As BaseTile, ByVal id As Integer)
            mIds(tile) = id
        End Sub
    End Class

    Public Class WindowsUIView
        Inherits BaseView
        Implements ISupportInitialize, IWindowsUIViewController

        Private ReadOnly mContainers As New ContentContainerCollection
        Private ReadOnly mDocuments As New Views.DocumentCollection
        Private ReadOnly mTiles As New TileCollection
        Private ReadOnly mActions As New ContentContainerActionCollection
        Private mHost As Panel
        Private mHeader As FlowLayoutPanel
        Private mCaption As Label
        Private mBack As Button
        Private mBody As Panel
        Private mTilePanel As FlowLayoutPanel
        Private mActionPanel As FlowLayoutPanel
        Private mCurrent As IContentContainer
        Private mDocument As BaseDocument

        Public Event QueryControl As QueryControlEventHandler
        Public Event DocumentActivated As DocumentEventHandler
        Public Event DocumentDeactivated As DocumentEventHandler

        Public Sub New()
        End Sub

        Public Sub New(ByVal container As IContainer)
            If container IsNot Nothing Then container.Add(Me)
        End Sub

        Public Property Caption As String = ""

        Public ReadOnly Property ContentContainers As ContentContainerCollection
            Get
                Return mContainers
            End Get
        End Property

        Public ReadOnly Property Documents As Views.DocumentCollection
            Get
                Return mDocuments
            End Get
        End Property

        Public ReadOnly Property Tiles As TileCollection
            Get
                Return mTiles
            End Get
        End Property

        Public ReadOnly Property ContentContainerActions As ContentContainerActionCollection
            Get
                Return mActions
            End Get
        End Property

        Public ReadOnly Property Controller As IWindowsUIViewController
            Get
                Return Me
            End Get
        End Property

        Public ReadOnly Property ActiveContentContainer As IContentContainer
            Get
                Return mCurrent
            End Get
        End Property

        Public ReadOnly Property ActiveDocument As BaseDocument
            Get
                Return mDocument
            End Get
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        ' Puts the view's panel into the manager's container.
        Friend Overrides Sub Attach()
            If mHost IsNot Nothing OrElse Manager Is Nothing OrElse Manager.ContainerControl Is Nothing Then Return
            mHost = New Panel() With {.Dock = DockStyle.Fill}
            mBody = New Panel() With {.Dock = DockStyle.Fill}
            mHeader = New FlowLayoutPanel() With {.Dock = DockStyle.Top, .Height = 44, .WrapContents = False}
            mBack = New Button() With {.Text = "<", .Width = 36, .Height = 36, .Enabled = False}
            AddHandler mBack.Click, Sub(s, e) GoBack()
            mCaption = New Label() With {.AutoSize = True, .Font = New Font(SystemFonts.DefaultFont.FontFamily, 16), .Margin = New Padding(6, 6, 6, 0)}
            mActionPanel = New FlowLayoutPanel() With {.AutoSize = True, .WrapContents = False}
            mHeader.Controls.AddRange(New Control() {mBack, mCaption, mActionPanel})
            mTilePanel = New FlowLayoutPanel() With {.Dock = DockStyle.Fill, .AutoScroll = True, .Padding = New Padding(20), .Visible = False}
            mBody.Controls.Add(mTilePanel)
            mHost.Controls.Add(mBody)
            mHost.Controls.Add(mHeader)
            Manager.ContainerControl.Controls.Add(mHost)
            mHost.BringToFront()
        End Sub

        Private Sub UpdateActions()
            mActionPanel.Controls.Clear()
            For Each a As DelegateAction In mActions
                Dim act As DelegateAction = a
                ' Actions appear here as header buttons that are always visible. Their enabled
                ' state is read only when a container is activated, and Type, Edge and Behavior
                ' are ignored. DevExpress shows content container actions in a separate action
                ' bar, placed and hidden according to those properties.
                Dim b As New Button() With {.Text = a.Caption, .AutoSize = True, .Height = 36, .Enabled = a.CanExecute()}
                AddHandler b.Click, Sub(s, e) act.Execute()
                mActionPanel.Controls.Add(b)
            Next
        End Sub

        Private Sub GoBack()
            If mCurrent IsNot Nothing AndAlso mCurrent.Parent IsNot Nothing Then Activate(mCurrent.Parent)
        End Sub

        Public Function Activate(ByVal contentContainer As IContentContainer) As Boolean Implements IWindowsUIViewController.Activate
            If contentContainer Is Nothing Then Return False
            Attach()
            If mHost Is Nothing Then Return False
            mCurrent = contentContainer
            mBack.Enabled = contentContainer.Parent IsNot Nothing
            UpdateActions()
            If TypeOf contentContainer Is TileContainer Then
                ShowDocument(Nothing)
                ShowTiles(DirectCast(contentContainer, TileContainer))
                mCaption.Text = If(String.IsNullOrEmpty(contentContainer.Caption), Caption, contentContainer.Caption)
            ElseIf TypeOf contentContainer Is Page Then
                ShowDocument(DirectCast(contentContainer, Page).Document)
            ElseIf TypeOf contentContainer Is PageGroup Then
                Dim g As PageGroup = DirectCast(contentContainer, PageGroup)
                ' A page group here shows only its first document and has no way to switch to the
                ' others. In DevExpress a page group shows headers for all its documents, and the
                ' user can move between them.
                ShowDocument(If(g.Items.Count > 0, g.Items(0), Nothing))
            End If
            Return True
        End Function

        Public Function Activate(ByVal tile As BaseTile) As Boolean Implements IWindowsUIViewController.Activate
            Dim t As Tile = TryCast(tile, Tile)
            If t Is Nothing Then Return False
            If t.ActivationTarget IsNot Nothing Then Return Activate(t.ActivationTarget)
            If t.Document IsNot Nothing Then Return Activate(DirectCast(t.Document, BaseDocument))
            Return False
        End Function

        Public Function Activate(ByVal document As BaseDocument) As Boolean Implements IWindowsUIViewController.Activate
            If document Is Nothing Then Return False
            Attach()
            If mHost Is Nothing Then Return False
            For Each c As IContentContainer In mContainers
                Dim p As Page = TryCast(c, Page)
                If p IsNot Nothing AndAlso p.Document Is document Then Return Activate(c)
            Next
            For Each c As IContentContainer In mContainers
                Dim g As PageGroup = TryCast(c, PageGroup)
                If g IsNot Nothing AndAlso g.Items.Contains(TryCast(document, Document)) Then
                    mCurrent = g
                    mBack.Enabled = g.Parent IsNot Nothing
                    UpdateActions()
                    Exit For
                End If
            Next
            ShowDocument(document)
            Return True
        End Function

        ' Closes the form that holds the view.
        Public Function [Exit]() As Boolean Implements IWindowsUIViewController.Exit
            Dim f As Form = Nothing
            If Manager IsNot Nothing AndAlso Manager.ContainerControl IsNot Nothing Then f = Manager.ContainerControl.FindForm()
            If f Is Nothing Then Return False
            f.Close()
            Return True
        End Function

        Private Sub ShowTiles(ByVal tc As TileContainer)
            mTilePanel.SuspendLayout()
            mTilePanel.Controls.Clear()
            For Each bt As BaseTile In tc.Items
                Dim t As Tile = TryCast(bt, Tile)
                If t Is Nothing Then Continue For
                ' Every tile is drawn here as a flat 250 by 120 button showing only its text and
                ' its Normal appearance colors and font. Tile size, element images and element
                ' layout are not drawn, unlike DevExpress tiles, which render their elements.
                Dim b As New Button() With {.Text = t.Text, .Size = New Size(250, 120), .Margin = New Padding(8), .FlatStyle = FlatStyle.Flat}
                Dim ap As AppearanceObject = t.Appearances.Normal
                If ap.BackColor <> Color.Empty Then b.BackColor = ap.BackColor
                If ap.ForeColor <> Color.Empty Then b.ForeColor = ap.ForeColor
                If ap.Font IsNot Nothing Then b.Font = ap.Font
                AddHandler b.Click, Sub(s, e) Activate(t)
                mTilePanel.Controls.Add(b)
            Next
            mTilePanel.ResumeLayout()
            mTilePanel.Visible = True
            mTilePanel.BringToFront()
        End Sub

        ' Swaps the shown document: the old one is deactivated, the new one gets its control
        ' (from QueryControl the first time) and is activated.
        Private Sub ShowDocument(ByVal document As BaseDocument)
            If document Is mDocument AndAlso document IsNot Nothing Then
                mTilePanel.Visible = False
                Return
            End If
            Dim old As BaseDocument = mDocument
            mDocument = Nothing
            If old IsNot Nothing Then
                If old.Control IsNot Nothing Then old.Control.Visible = False
                RaiseEvent DocumentDeactivated(Me, New DocumentEventArgs(old))
            End If
            If document Is Nothing Then Return
            mTilePanel.Visible = False
            If document.Control Is Nothing Then
                Dim e As New QueryControlEventArgs(document)
                RaiseEvent QueryControl(Me, e)
                document.Control = e.Control
            End If
            mDocument = document
            mCaption.Text = document.Caption
            If document.Control IsNot Nothing Then
                If document.Control.Parent IsNot mBody Then mBody.Controls.Add(document.Control)
                document.Control.Visible = True
                document.Control.BringToFront()
            End If
            RaiseEvent DocumentActivated(Me, New DocumentEventArgs(document))
        End Sub
    End Class

End Namespace
