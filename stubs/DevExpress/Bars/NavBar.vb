' Stand-in for DevExpress.XtraNavBar (not the real library), written from the calls in GARLAVIO.
' A NavBarControl is a Windows Forms panel that shows its visible groups as header buttons, each over its
' item links (flat buttons) or its control container. With the explorer-bar view (the default) every group
' shows its content while Expanded and a click on its header expands or collapses it; with the navigation-
' pane view only the active group's content shows, and the headers below switch the active group.
' Clicking a link raises LinkPressed and LinkClicked on the item and on the control.
Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms
Imports DevExpress.Utils
Imports DevExpress.LookAndFeel

Namespace DevExpress.XtraNavBar

    ''' <summary>
    ''' Imitates the navigation bar with real child controls kept in two dictionaries: UpdateView
    ''' creates the buttons and OnLayout places and shows them. DevExpress instead paints its
    ''' headers and links itself, without child controls. Changes to items, links and groups reach
    ''' the owning control through UpdateView. While BeginInit calls outnumber EndInit calls,
    ''' updates, layout and the group events are skipped.
    ''' </summary>
    Public Enum NavBarGroupStyle
        [Default] = 0
        LargeIconsText = 1
        SmallIconsText = 2
        LargeIconsList = 3
        SmallIconsList = 4
        ControlContainer = 5
    End Enum

    Public Enum NavBarImage
        [Default] = 0
        Large = 1
        Small = 2
    End Enum

    Public Delegate Sub NavBarLinkEventHandler(ByVal sender As Object, ByVal e As NavBarLinkEventArgs)
    Public Delegate Sub NavBarGroupEventHandler(ByVal sender As Object, ByVal e As NavBarGroupEventArgs)

    Public Class NavBarLinkEventArgs
        Inherits EventArgs
        Private ReadOnly mLink As NavBarItemLink

        Public Sub New(ByVal link As NavBarItemLink)
            mLink = link
        End Sub

        Public ReadOnly Property Link As NavBarItemLink
            Get
                Return mLink
            End Get
        End Property
    End Class

    Public Class NavBarGroupEventArgs
        Inherits EventArgs
        Private ReadOnly mGroup As NavBarGroup

        Public Sub New(ByVal group As NavBarGroup)
            mGroup = group
        End Sub

        Public ReadOnly Property Group As NavBarGroup
            Get
                Return mGroup
            End Get
        End Property
    End Class

    ''' <summary>
    ''' These options are stored but nothing here reads them, so the expand button, splitter,
    ''' overflow panel and expanded width have no effect. In DevExpress they shape the navigation
    ''' pane.
    ''' </summary>
    Public Class NavPaneOptions
        Public Property ExpandedWidth As Integer
        Public Property ShowExpandButton As Boolean = True
        Public Property ShowSplitter As Boolean = True
        Public Property ShowOverflowPanel As Boolean = True
    End Class

    Public Class NavGroupCollection
        Inherits DevExpress.Utils.RangeCollection(Of NavBarGroup)
        Private ReadOnly mOwner As NavBarControl

        Friend Sub New(ByVal owner As NavBarControl)
            mOwner = owner
        End Sub

        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As NavBarGroup)
            MyBase.InsertItem(index, item)
            item.NavBar = mOwner
            mOwner.UpdateView()
        End Sub

        Protected Overrides Sub RemoveItem(ByVal index As Integer)
            MyBase.RemoveItem(index)
            mOwner.UpdateView()
        End Sub
    End Class

    Public Class NavItemCollection
        Inherits DevExpress.Utils.RangeCollection(Of NavBarItem)
        Private ReadOnly mOwner As NavBarControl

        Friend Sub New(ByVal owner As NavBarControl)
            mOwner = owner
        End Sub

        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As NavBarItem)
            MyBase.InsertItem(index, item)
            item.NavBar = mOwner
        End Sub
    End Class

    Public Class NavLinkCollection
        Inherits DevExpress.Utils.RangeCollection(Of NavBarItemLink)
        Private ReadOnly mGroup As NavBarGroup

        Friend Sub New(ByVal group As NavBarGroup)
            mGroup = group
        End Sub

        Public Overloads Function Add(ByVal item As NavBarItem) As NavBarItemLink
            Dim l As New NavBarItemLink(item)
            Add(l)
            Return l
        End Function

        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As NavBarItemLink)
            MyBase.InsertItem(index, item)
            item.Group = mGroup
            mGroup.Changed()
        End Sub

        Protected Overrides Sub RemoveItem(ByVal index As Integer)
            MyBase.RemoveItem(index)
            mGroup.Changed()
        End Sub
    End Class

    Public Class NavBarItemLink
        Private ReadOnly mItem As NavBarItem

        Public Sub New(ByVal item As NavBarItem)
            mItem = item
            If item IsNot Nothing Then item.Links.Add(Me)
        End Sub

        Public ReadOnly Property Item As NavBarItem
            Get
                Return mItem
            End Get
        End Property

        Public Property Group As NavBarGroup

        Public ReadOnly Property NavBar As NavBarControl
            Get
                Return If(Group Is Nothing, Nothing, Group.NavBar)
            End Get
        End Property

        Public ReadOnly Property Caption As String
            Get
                Return If(mItem Is Nothing, "", mItem.Caption)
            End Get
        End Property

        Public ReadOnly Property Enabled As Boolean
            Get
                Return mItem IsNot Nothing AndAlso mItem.Enabled
            End Get
        End Property

        Public ReadOnly Property Visible As Boolean
            Get
                Return mItem IsNot Nothing AndAlso mItem.Visible
            End Get
        End Property
    End Class

    <DesignTimeVisible(False), ToolboxItem(False)>
    Public Class NavBarItem
        Inherits Component
        Private mCaption As String = ""
        Private mEnabled As Boolean = True
        Private mVisible As Boolean = True
        Private mSmallImageIndex As Integer = -1
        Private mHint As String = ""
        Friend ReadOnly Links As New List(Of NavBarItemLink)

        Public Event LinkClicked As NavBarLinkEventHandler
        Public Event LinkPressed As NavBarLinkEventHandler

        Public Sub New()
        End Sub

        Public Sub New(ByVal caption As String)
            mCaption = caption
        End Sub

        Public Property NavBar As NavBarControl
        Public Property Name As String = ""
        Public Property Tag As Object
        Public Property LargeImageIndex As Integer = -1
        Public Property SmallImage As Image
        Public Property LargeImage As Image
        ''' <summary>
        ''' The super tip is stored but never shown. Link buttons only get a plain tooltip, built
        ''' from the hint or the caption.
        ''' </summary>
        Public Property SuperTip As SuperToolTip

        Public Property Caption As String
            Get
                Return mCaption
            End Get
            Set(ByVal value As String)
                mCaption = If(value, "")
                Changed()
            End Set
        End Property

        Public Property Enabled As Boolean
            Get
                Return mEnabled
            End Get
            Set(ByVal value As Boolean)
                mEnabled = value
                Changed()
            End Set
        End Property

        Public Property Visible As Boolean
            Get
                Return mVisible
            End Get
            Set(ByVal value As Boolean)
                mVisible = value
                Changed()
            End Set
        End Property

        Public Property SmallImageIndex As Integer
            Get
                Return mSmallImageIndex
            End Get
            Set(ByVal value As Integer)
                mSmallImageIndex = value
                Changed()
            End Set
        End Property

        Public Property Hint As String
            Get
                Return mHint
            End Get
            Set(ByVal value As String)
                mHint = If(value, "")
                Changed()
            End Set
        End Property

        Private Sub Changed()
            Dim done As New List(Of NavBarControl)
            If NavBar IsNot Nothing Then
                NavBar.UpdateView()
                done.Add(NavBar)
            End If
            For Each l As NavBarItemLink In Links
                If l.NavBar IsNot Nothing AndAlso Not done.Contains(l.NavBar) Then
                    l.NavBar.UpdateView()
                    done.Add(l.NavBar)
                End If
            Next
        End Sub

        Friend Sub RaiseLinkPressed(ByVal e As NavBarLinkEventArgs)
            RaiseEvent LinkPressed(Me, e)
        End Sub

        Friend Sub RaiseLinkClicked(ByVal e As NavBarLinkEventArgs)
            RaiseEvent LinkClicked(Me, e)
        End Sub
    End Class

    <DesignTimeVisible(False), ToolboxItem(False)>
    Public Class NavBarGroup
        Inherits Component
        Private ReadOnly mLinks As NavLinkCollection
        Private mCaption As String = ""
        Private mExpanded As Boolean
        Private mVisible As Boolean = True
        Private mContainer As NavBarGroupControlContainer
        Private mStyle As NavBarGroupStyle = NavBarGroupStyle.Default

        Public Sub New()
            mLinks = New NavLinkCollection(Me)
        End Sub

        Public Sub New(ByVal caption As String)
            Me.New()
            mCaption = caption
        End Sub

        Public Property NavBar As NavBarControl
        Public Property Name As String = ""
        Public Property Tag As Object
        Public Property LargeImageIndex As Integer = -1
        Public Property SmallImageIndex As Integer = -1
        Public Property LargeImage As Image
        Public Property SmallImage As Image
        Public Property GroupCaptionUseImage As NavBarImage = NavBarImage.Default
        Public Property GroupClientHeight As Integer
        ''' <summary>
        ''' Stored but ignored: every visible link is always laid out from the first one. DevExpress
        ''' uses this value to scroll the group's links.
        ''' </summary>
        Public Property TopVisibleLinkIndex As Integer

        Public ReadOnly Property ItemLinks As NavLinkCollection
            Get
                Return mLinks
            End Get
        End Property

        Public Property Caption As String
            Get
                Return mCaption
            End Get
            Set(ByVal value As String)
                mCaption = If(value, "")
                Changed()
            End Set
        End Property

        Public Property Visible As Boolean
            Get
                Return mVisible
            End Get
            Set(ByVal value As Boolean)
                mVisible = value
                Changed()
            End Set
        End Property

        Public Property Expanded As Boolean
            Get
                Return mExpanded
            End Get
            Set(ByVal value As Boolean)
                If value = mExpanded Then Return
                mExpanded = value
                Changed()
                If NavBar IsNot Nothing Then NavBar.OnGroupExpandedChanged(Me)
            End Set
        End Property

        ''' <summary>
        ''' Only ControlContainer changes the layout here, and every other style gives the same
        ''' small-image buttons. In DevExpress, LargeIconsText and the list styles change how the
        ''' links are drawn.
        ''' </summary>
        Public Property GroupStyle As NavBarGroupStyle
            Get
                Return mStyle
            End Get
            Set(ByVal value As NavBarGroupStyle)
                mStyle = value
                Changed()
            End Set
        End Property

        Public Property ControlContainer As NavBarGroupControlContainer
            Get
                Return mContainer
            End Get
            Set(ByVal value As NavBarGroupControlContainer)
                mContainer = value
                Changed()
            End Set
        End Property

        Friend ReadOnly Property ShowsContainer As Boolean
            Get
                Return mStyle = NavBarGroupStyle.ControlContainer AndAlso mContainer IsNot Nothing
            End Get
        End Property

        Friend Sub Changed()
            If NavBar IsNot Nothing Then NavBar.UpdateView()
        End Sub
    End Class

    ' The controls that a ControlContainer group shows.
    Public Class NavBarGroupControlContainer
        Inherits Panel
    End Class

    Public Class NavBarControl
        Inherits Panel
        Implements ISupportInitialize
        Private Const HeaderHeight As Integer = 28
        Private Const LinkHeight As Integer = 26
        Private ReadOnly mGroups As NavGroupCollection
        Private ReadOnly mItems As NavItemCollection
        Private ReadOnly mOptions As New NavPaneOptions
        ''' <summary>
        ''' The look and feel is stored but never applied here, so skins and styles set through it
        ''' leave the buttons' appearance unchanged, unlike DevExpress.
        ''' </summary>
        Private ReadOnly mLookAndFeel As New UserLookAndFeel
        Private ReadOnly mHeaders As New Dictionary(Of NavBarGroup, Button)
        Private ReadOnly mLinkButtons As New Dictionary(Of NavBarItemLink, Button)
        Private ReadOnly mTip As New ToolTip()
        Private mActive As NavBarGroup
        Private mInit As Integer
        Private mView As Object

        Public Event ActiveGroupChanged As NavBarGroupEventHandler
        Public Event GroupExpanded As NavBarGroupEventHandler
        Public Event GroupCollapsed As NavBarGroupEventHandler
        Public Event LinkClicked As NavBarLinkEventHandler
        Public Event LinkPressed As NavBarLinkEventHandler

        Public Sub New()
            mGroups = New NavGroupCollection(Me)
            mItems = New NavItemCollection(Me)
            AutoScroll = True
        End Sub

        Public ReadOnly Property Groups As NavGroupCollection
            Get
                Return mGroups
            End Get
        End Property

        Public ReadOnly Property Items As NavItemCollection
            Get
                Return mItems
            End Get
        End Property

        Public ReadOnly Property OptionsNavPane As NavPaneOptions
            Get
                Return mOptions
            End Get
        End Property

        Public ReadOnly Property LookAndFeel As UserLookAndFeel
            Get
                Return mLookAndFeel
            End Get
        End Property

        ''' <summary>
        ''' LargeImages is never read, and neither are the LargeImage and LargeImageIndex values of
        ''' groups and items. Only small images reach the buttons. ContentButtonHint is likewise
        ''' unused.
        ''' </summary>
        Public Property LargeImages As Object
        Public Property SmallImages As Object
        Public Property ContentButtonHint As String

        ' The view registrator: a navigation-pane one shows one group at a time.
        Public Property View As Object
            Get
                Return mView
            End Get
            Set(ByVal value As Object)
                mView = value
                UpdateView()
            End Set
        End Property

        Private ReadOnly Property IsNavigationPane As Boolean
            Get
                Return TypeOf mView Is ViewInfo.SkinNavigationPaneViewInfoRegistrator
            End Get
        End Property

        Public Property ActiveGroup As NavBarGroup
            Get
                If mActive Is Nothing OrElse Not mActive.Visible OrElse Not mGroups.Contains(mActive) Then
                    For Each g As NavBarGroup In mGroups
                        If g.Visible Then Return g
                    Next
                End If
                Return mActive
            End Get
            Set(ByVal value As NavBarGroup)
                If value Is mActive Then Return
                mActive = value
                UpdateView()
                If value IsNot Nothing AndAlso mInit = 0 Then RaiseEvent ActiveGroupChanged(Me, New NavBarGroupEventArgs(value))
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            mInit += 1
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            If mInit > 0 Then mInit -= 1
            UpdateView()
        End Sub

        Friend Sub OnGroupExpandedChanged(ByVal g As NavBarGroup)
            If mInit > 0 Then Return
            If g.Expanded Then
                RaiseEvent GroupExpanded(Me, New NavBarGroupEventArgs(g))
            Else
                RaiseEvent GroupCollapsed(Me, New NavBarGroupEventArgs(g))
            End If
        End Sub

        Private Sub OnLinkClick(ByVal link As NavBarItemLink)
            If link.Item Is Nothing OrElse Not link.Item.Enabled Then Return
            Dim e As New NavBarLinkEventArgs(link)
            ' Both events fire from the one button Click, pressed first and clicked right after.
            ' In DevExpress, LinkPressed fires when the link is pressed and LinkClicked after the
            ' click.
            link.Item.RaiseLinkPressed(e)
            RaiseEvent LinkPressed(Me, e)
            link.Item.RaiseLinkClicked(e)
            RaiseEvent LinkClicked(Me, e)
        End Sub

        Private Sub OnHeaderClick(ByVal g As NavBarGroup)
            If IsNavigationPane Then
                ActiveGroup = g
            Else
                g.Expanded = Not g.Expanded
            End If
        End Sub

        ' Makes a header button for each group and a link button for each link, and brings their
        ' text, state and images up to date.
        Friend Sub UpdateView()
            If mInit > 0 Then Return
            SuspendLayout()
            For Each g As NavBarGroup In mGroups
                Dim grp As NavBarGroup = g
                Dim h As Button = Nothing
                If Not mHeaders.TryGetValue(g, h) Then
                    h = New Button() With {.TextAlign = ContentAlignment.MiddleLeft, .TextImageRelation = TextImageRelation.ImageBeforeText, .Font = New Font(Font, FontStyle.Bold)}
                    AddHandler h.Click, Sub(s, e) OnHeaderClick(grp)
                    mHeaders(g) = h
                    Controls.Add(h)
                End If
                h.Text = g.Caption
                h.Image = If(g.SmallImage, ImageCollectionHelper.GetImage(SmallImages, g.SmallImageIndex))
                If g.ShowsContainer AndAlso g.ControlContainer.Parent IsNot Me Then Controls.Add(g.ControlContainer)
                For Each l As NavBarItemLink In g.ItemLinks
                    Dim link As NavBarItemLink = l
                    Dim b As Button = Nothing
                    If Not mLinkButtons.TryGetValue(l, b) Then
                        b = New Button() With {.FlatStyle = FlatStyle.Flat, .TextAlign = ContentAlignment.MiddleLeft, .TextImageRelation = TextImageRelation.ImageBeforeText, .ImageAlign = ContentAlignment.MiddleLeft}
                        b.FlatAppearance.BorderSize = 0
                        AddHandler b.Click, Sub(s, e) OnLinkClick(link)
                        mLinkButtons(l) = b
                        Controls.Add(b)
                    End If
                    If l.Item IsNot Nothing Then
                        b.Text = l.Item.Caption
                        b.Enabled = l.Item.Enabled
                        b.Image = If(l.Item.SmallImage, ImageCollectionHelper.GetImage(SmallImages, l.Item.SmallImageIndex))
                        mTip.SetToolTip(b, If(String.IsNullOrEmpty(l.Item.Hint), l.Item.Caption, l.Item.Hint))
                    End If
                Next
            Next
            ResumeLayout(False)
            PerformLayout()
            Invalidate()
        End Sub

        Private Function IsShowing(ByVal g As NavBarGroup) As Boolean
            If Not g.Visible Then Return False
            If IsNavigationPane Then Return g Is ActiveGroup
            Return g.Expanded
        End Function

        ' Places the headers and the content of the groups that show it.
        Protected Overrides Sub OnLayout(ByVal e As LayoutEventArgs)
            MyBase.OnLayout(e)
            If mInit > 0 OrElse mHeaders.Count = 0 Then Return
            Dim w As Integer = ClientSize.Width
            Dim visibleGroups As New List(Of NavBarGroup)
            For Each g As NavBarGroup In mGroups
                If g.Visible AndAlso mHeaders.ContainsKey(g) Then visibleGroups.Add(g)
            Next
            For Each kv As KeyValuePair(Of NavBarGroup, Button) In mHeaders
                kv.Value.Visible = kv.Key.Visible AndAlso mGroups.Contains(kv.Key)
            Next
            For Each kv As KeyValuePair(Of NavBarItemLink, Button) In mLinkButtons
                kv.Value.Visible = False
            Next
            For Each g As NavBarGroup In mGroups
                If g.ControlContainer IsNot Nothing Then g.ControlContainer.Visible = False
            Next
            Dim y As Integer = AutoScrollPosition.Y
            If IsNavigationPane Then
                ' Active group: caption, then its content over all but the headers at the bottom.
                Dim active As NavBarGroup = ActiveGroup
                Dim bottom As Integer = ClientSize.Height - visibleGroups.Count * HeaderHeight
                For i As Integer = 0 To visibleGroups.Count - 1
                    Dim h As Button = mHeaders(visibleGroups(i))
                    h.SetBounds(0, bottom + i * HeaderHeight, w, HeaderHeight)
                    h.BackColor = If(visibleGroups(i) Is active, SystemColors.ControlDark, SystemColors.Control)
                Next
                If active IsNot Nothing Then PlaceContent(active, 0, Math.Max(0, bottom), w)
            Else
                ' Leave room for the vertical scroll bar when the groups are taller than the control.
                Dim need As Integer = 0
                For Each g As NavBarGroup In visibleGroups
                    need += HeaderHeight
                    If g.Expanded Then need += ContentHeight(g)
                Next
                If need > ClientSize.Height Then w = Math.Min(w, Width - SystemInformation.VerticalScrollBarWidth)
                For Each g As NavBarGroup In visibleGroups
                    mHeaders(g).SetBounds(0, y, w, HeaderHeight)
                    y += HeaderHeight
                    If g.Expanded Then y = PlaceContent(g, y, -1, w)
                Next
                AutoScrollMinSize = New Size(0, y - AutoScrollPosition.Y)
            End If
        End Sub

        Private Function ContentHeight(ByVal g As NavBarGroup) As Integer
            If g.ShowsContainer Then Return If(g.GroupClientHeight > 0, g.GroupClientHeight, g.ControlContainer.Height)
            Dim h As Integer = 4
            For Each l As NavBarItemLink In g.ItemLinks
                If l.Visible Then h += LinkHeight
            Next
            Return h
        End Function

        ' Puts a group's links or control container at y; height -1 means its natural height.
        Private Function PlaceContent(ByVal g As NavBarGroup, ByVal y As Integer, ByVal height As Integer, ByVal w As Integer) As Integer
            If g.ShowsContainer Then
                Dim ch As Integer = height
                If ch < 0 Then ch = ContentHeight(g)
                g.ControlContainer.SetBounds(0, y, w, ch)
                g.ControlContainer.Visible = True
                Return y + ch
            End If
            For Each l As NavBarItemLink In g.ItemLinks
                If Not l.Visible Then Continue For
                Dim b As Button = Nothing
                If Not mLinkButtons.TryGetValue(l, b) Then Continue For
                b.SetBounds(8, y, Math.Max(0, w - 8), LinkHeight)
                b.Visible = True
                y += LinkHeight
            Next
            Return y + 4
        End Function
    End Class

End Namespace

Namespace DevExpress.XtraNavBar.ViewInfo

    Public Class BaseViewInfoRegistrator
        ''' <summary>
        ''' The skin name is stored but no drawing uses it. Only the registrator's type matters
        ''' here, choosing between the navigation-pane and explorer-bar layouts.
        ''' </summary>
        Public Property SkinName As String = ""

        Public Sub New()
        End Sub

        Public Sub New(ByVal skinName As String)
            Me.SkinName = skinName
        End Sub
    End Class

    Public Class SkinExplorerBarViewInfoRegistrator
        Inherits BaseViewInfoRegistrator

        Public Sub New()
        End Sub

        Public Sub New(ByVal skinName As String)
            MyBase.New(skinName)
        End Sub
    End Class

    Public Class SkinNavigationPaneViewInfoRegistrator
        Inherits BaseViewInfoRegistrator

        Public Sub New()
        End Sub

        Public Sub New(ByVal skinName As String)
            MyBase.New(skinName)
        End Sub
    End Class

End Namespace
