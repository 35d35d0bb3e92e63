' Stand-in for DevExpress.XtraBars (not the real library), written from the calls in GARLAVIO and
' QuaveDor. A BarManager turns each of its Bars into a Windows Forms MenuStrip, StatusStrip or ToolStrip
' inside the BarDockControl on the bar's side, built from the bar's links when the manager's EndInit runs.
' Every strip item that shows a BarItem follows the item's Caption, Enabled, Visibility, Checked, image,
' hint and shortcut, and picking it raises the item's events and the manager's ItemClick.
Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports System.Drawing
Imports System.Reflection
Imports System.Windows.Forms
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository

Namespace DevExpress.XtraBars

    Public Enum BarDockStyle
        None = 0
        Left = 1
        Top = 2
        Right = 3
        Bottom = 4
        Standalone = 5
    End Enum

    <Flags>
    Public Enum BarCanDockStyle
        None = 0
        Floating = 1
        Left = 2
        Top = 4
        Right = 8
        Bottom = 16
        Standalone = 32
        All = 63
    End Enum

    Public Enum BarItemLinkAlignment
        [Default] = 0
        Left = 1
        Right = 2
    End Enum

    Public Enum BarItemPaintStyle
        Standard = 0
        Caption = 1
        CaptionInMenu = 2
        CaptionGlyph = 3
    End Enum

    Public Enum BarItemVisibility
        Always = 0
        Never = 1
        OnlyInCustomizing = 2
        OnlyInRuntime = 3
    End Enum

    <Flags>
    Public Enum BarLinkUserDefines
        None = 0
        Caption = 1
        Glyph = 2
        PaintStyle = 4
        Width = 8
    End Enum

    Public Delegate Sub ItemClickEventHandler(ByVal sender As Object, ByVal e As ItemClickEventArgs)

    Public Class ItemClickEventArgs
        Inherits EventArgs
        Private ReadOnly mItem As BarItem

        Public Sub New(ByVal item As BarItem)
            mItem = item
        End Sub

        Public ReadOnly Property Item As BarItem
            Get
                Return mItem
            End Get
        End Property
    End Class

    Public Class BarShortcut
        Private ReadOnly mKey As Keys

        Public Sub New(ByVal key As Keys)
            mKey = key
        End Sub

        Public ReadOnly Property Key As Keys
            Get
                Return mKey
            End Get
        End Property

        Public Overrides Function ToString() As String
            Return New KeysConverter().ConvertToString(mKey)
        End Function
    End Class

    Public Class BarOptions
        Public Property AllowQuickCustomization As Boolean = True
        Public Property DrawDragBorder As Boolean = True
        Public Property UseWholeRow As Boolean
        Public Property MultiLine As Boolean
    End Class

    ' A link of a bar, sub-menu or popup menu to an item.
    Public Class LinkPersistInfo
        Private ReadOnly mItem As BarItem
        Private ReadOnly mBeginGroup As Boolean

        Public Sub New(ByVal item As BarItem)
            Me.New(item, False)
        End Sub

        Public Sub New(ByVal item As BarItem, ByVal beginGroup As Boolean)
            mItem = item
            mBeginGroup = beginGroup
        End Sub

        Public Sub New(ByVal userDefines As BarLinkUserDefines, ByVal item As BarItem, ByVal caption As String, ByVal beginGroup As Boolean, ByVal mostRecentlyUsed As Boolean, ByVal visible As Boolean, ByVal width As Integer)
            Me.New(item, beginGroup)
            Me.UserDefines = userDefines
            Me.Visible = visible
            If (userDefines And BarLinkUserDefines.Width) <> 0 Then Me.Width = width
            If (userDefines And BarLinkUserDefines.Caption) <> 0 Then Me.Caption = caption
        End Sub

        Public ReadOnly Property Item As BarItem
            Get
                Return mItem
            End Get
        End Property

        Public ReadOnly Property BeginGroup As Boolean
            Get
                Return mBeginGroup
            End Get
        End Property

        Public Property UserDefines As BarLinkUserDefines
        Public Property Caption As String
        Public Property Visible As Boolean = True
        Public Property Width As Integer
    End Class

    Public Class LinksInfo
        Inherits DevExpress.Utils.RangeCollection(Of LinkPersistInfo)

    End Class

    Public Class Bars
        Inherits DevExpress.Utils.RangeCollection(Of Bar)
        Private ReadOnly mManager As BarManager

        Friend Sub New(ByVal manager As BarManager)
            mManager = manager
        End Sub

        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As Bar)
            MyBase.InsertItem(index, item)
            item.Manager = mManager
        End Sub
    End Class

    Public Class BarItems
        Inherits DevExpress.Utils.RangeCollection(Of BarItem)
        Private ReadOnly mManager As BarManager

        Friend Sub New(ByVal manager As BarManager)
            mManager = manager
        End Sub

        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As BarItem)
            MyBase.InsertItem(index, item)
            item.Manager = mManager
        End Sub
    End Class

    Public Class BarDockControls
        Inherits Collection(Of BarDockControl)
    End Class

    ' A bar: its links become a strip on the side named by DockStyle.
    <DesignTimeVisible(False), ToolboxItem(False)>
    Public Class Bar
        Inherits Component
        Private ReadOnly mLinks As New LinksInfo
        Private ReadOnly mOptions As New BarOptions
        Private mVisible As Boolean = True
        Friend Strip As ToolStrip

        Public Sub New()
        End Sub

        Public Property Manager As BarManager
        Public Property BarName As String = ""
        Public Property Text As String = ""
        ''' <summary>
        ''' DockRow and DockCol only set the order of a side's bars in BuildBars. Each strip is
        ''' still docked on a row (or column) of its own. The library instead places bars that share
        ''' a DockRow side by side, in DockCol order.
        ''' </summary>
        Public Property DockCol As Integer
        Public Property DockRow As Integer
        Public Property DockStyle As BarDockStyle = BarDockStyle.Top
        ''' <summary>
        ''' CanDockStyle and FloatSize are stored but never read. The strips cannot be dragged to
        ''' another side or floated, as the library's bars can.
        ''' </summary>
        Public Property CanDockStyle As BarCanDockStyle = BarCanDockStyle.All
        Public Property FloatSize As Size

        Public ReadOnly Property OptionsBar As BarOptions
            Get
                Return mOptions
            End Get
        End Property

        Public ReadOnly Property LinksPersistInfo As LinksInfo
            Get
                Return mLinks
            End Get
        End Property

        Public Property Visible As Boolean
            Get
                Return mVisible
            End Get
            Set(ByVal value As Boolean)
                mVisible = value
                If Strip IsNot Nothing Then
                    Strip.Visible = value
                    Dim dc As BarDockControl = TryCast(Strip.Parent, BarDockControl)
                    If dc IsNot Nothing Then dc.UpdateExtent()
                End If
            End Set
        End Property
    End Class

    ' A docked strip of the form where bars are shown; it grows to hold them.
    Public Class BarDockControl
        Inherits Panel

        Public Sub New()
            CausesValidation = False
        End Sub

        Protected Overrides Sub OnControlAdded(ByVal e As ControlEventArgs)
            MyBase.OnControlAdded(e)
            AddHandler e.Control.SizeChanged, Sub(s, a) UpdateExtent()
        End Sub

        Friend Sub UpdateExtent()
            Dim total As Integer = 0
            For Each c As Control In Controls
                Dim b As Bar = TryCast(c.Tag, Bar)
                If b Is Nothing OrElse Not b.Visible Then Continue For
                Dim ps As Size = c.GetPreferredSize(Size.Empty)
                If Dock = DockStyle.Left OrElse Dock = DockStyle.Right Then total += ps.Width Else total += Math.Max(ps.Height, c.Height)
            Next
            If Dock = DockStyle.Left OrElse Dock = DockStyle.Right Then Width = total Else Height = total
        End Sub
    End Class

    Public Class BarManager
        Inherits Component
        Implements ISupportInitialize

        Private ReadOnly mBars As Bars
        Private ReadOnly mItems As BarItems
        Private ReadOnly mDockControls As New BarDockControls
        Private ReadOnly mRepository As New RepositoryItemCollection
        Private mInit As Integer
        Private mBuilt As Boolean
        Private mForm As Control

        Public Event ItemClick As ItemClickEventHandler

        Public Sub New()
            mBars = New Bars(Me)
            mItems = New BarItems(Me)
        End Sub

        Public Sub New(ByVal container As IContainer)
            Me.New()
            If container IsNot Nothing Then container.Add(Me)
        End Sub

        Public ReadOnly Property Bars As Bars
            Get
                Return mBars
            End Get
        End Property

        Public ReadOnly Property Items As BarItems
            Get
                Return mItems
            End Get
        End Property

        Public ReadOnly Property DockControls As BarDockControls
            Get
                Return mDockControls
            End Get
        End Property

        Public ReadOnly Property RepositoryItems As RepositoryItemCollection
            Get
                Return mRepository
            End Get
        End Property

        ' The form (or user control) whose bars these are.
        Public Property Form As Control
            Get
                Return mForm
            End Get
            Set(ByVal value As Control)
                mForm = value
                If mForm IsNot Nothing AndAlso mInit = 0 AndAlso Not mBuilt Then AddHandler mForm.HandleCreated, AddressOf FormHandleCreated
            End Set
        End Property

        Public Property Images As Object
        Public Property LargeImages As Object
        Public Property MaxItemId As Integer
        Public Property MainMenu As Bar
        Public Property StatusBar As Bar
        Public Property DockManager As Object
        Public Property AllowCustomization As Boolean = True
        Public Property AllowMoveBarOnToolbar As Boolean = True
        Public Property AllowQuickCustomization As Boolean = True
        Public Property AllowShowToolbarsPopup As Boolean = True

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            mInit += 1
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            If mInit > 0 Then mInit -= 1
            If mInit = 0 Then BuildBars()
        End Sub

        Private Sub FormHandleCreated(ByVal sender As Object, ByVal e As EventArgs)
            RemoveHandler DirectCast(sender, Control).HandleCreated, AddressOf FormHandleCreated
            BuildBars()
        End Sub

        ' True between BeginInit and EndInit: items raise no change events then.
        Friend ReadOnly Property IsLoading As Boolean
            Get
                Return mInit > 0
            End Get
        End Property

        Friend Sub RaiseItemClick(ByVal e As ItemClickEventArgs)
            RaiseEvent ItemClick(Me, e)
        End Sub

        ' Makes one strip per bar, in the dock control of the bar's side (made if the form has none).
        Private Sub BuildBars()
            If mBuilt OrElse mBars.Count = 0 Then Return
            mBuilt = True
            Dim sides As New Dictionary(Of BarDockControl, List(Of Bar))
            For Each b As Bar In mBars
                Dim strip As ToolStrip
                If b Is MainMenu Then
                    strip = New MenuStrip()
                    If TypeOf mForm Is Form AndAlso DirectCast(mForm, Form).MainMenuStrip Is Nothing Then DirectCast(mForm, Form).MainMenuStrip = DirectCast(strip, MenuStrip)
                ElseIf b Is StatusBar Then
                    strip = New StatusStrip() With {.SizingGrip = False}
                Else
                    strip = New ToolStrip()
                End If
                strip.GripStyle = ToolStripGripStyle.Hidden
                strip.Text = b.Text
                strip.Tag = b
                strip.ShowItemToolTips = True
                BuildLinks(b.LinksPersistInfo, strip.Items, TypeOf strip Is MenuStrip, strip)
                ' Right-aligned items are laid out from the right edge: reverse them to keep their order.
                Dim rights As New List(Of ToolStripItem)
                For Each it As ToolStripItem In strip.Items
                    If it.Alignment = ToolStripItemAlignment.Right Then rights.Add(it)
                Next
                For i As Integer = rights.Count - 1 To 0 Step -1
                    strip.Items.Remove(rights(i))
                    strip.Items.Add(rights(i))
                Next
                b.Strip = strip
                strip.Visible = b.Visible
                Dim dc As BarDockControl = GetDockControl(b.DockStyle)
                If dc Is Nothing Then Continue For
                If Not sides.ContainsKey(dc) Then sides(dc) = New List(Of Bar)
                sides(dc).Add(b)
            Next
            For Each kv As KeyValuePair(Of BarDockControl, List(Of Bar)) In sides
                Dim dc As BarDockControl = kv.Key
                Dim vertical As Boolean = dc.Dock = DockStyle.Left OrElse dc.Dock = DockStyle.Right
                Dim list As List(Of Bar) = kv.Value
                list.Sort(Function(x, y) If(x.DockRow <> y.DockRow, x.DockRow.CompareTo(y.DockRow), x.DockCol.CompareTo(y.DockCol)))
                ' Docked controls added last are laid out first: add the last row first so row 0 comes first.
                For i As Integer = list.Count - 1 To 0 Step -1
                    Dim s As ToolStrip = list(i).Strip
                    If vertical Then
                        s.LayoutStyle = ToolStripLayoutStyle.VerticalStackWithOverflow
                        s.Dock = DockStyle.Left
                    Else
                        s.Dock = DockStyle.Top
                    End If
                    dc.Controls.Add(s)
                Next
                dc.UpdateExtent()
            Next
            ShortcutFilter.Register(Me)
        End Sub

        Private Function GetDockControl(ByVal style As BarDockStyle) As BarDockControl
            Dim want As DockStyle
            Select Case style
                Case BarDockStyle.Bottom : want = DockStyle.Bottom
                Case BarDockStyle.Left : want = DockStyle.Left
                Case BarDockStyle.Right : want = DockStyle.Right
                ' Standalone and None land here, so such a bar goes into the top dock control. The
                ' library instead shows a Standalone bar in a StandaloneBarDockControl of its own.
                Case Else : want = DockStyle.Top
            End Select
            For Each dc As BarDockControl In mDockControls
                If dc.Dock = want Then Return dc
            Next
            If mForm Is Nothing Then Return Nothing
            Dim made As New BarDockControl() With {.Dock = want}
            If want = DockStyle.Left OrElse want = DockStyle.Right Then made.Width = 0 Else made.Height = 0
            mForm.Controls.Add(made)
            mDockControls.Add(made)
            Return made
        End Function

        ' Adds the strip items of the links, with a separator before each link that begins a group.
        Friend Sub BuildLinks(ByVal links As LinksInfo, ByVal target As ToolStripItemCollection, ByVal inMenu As Boolean, ByVal owner As ToolStrip)
            Dim pushedRight As Boolean = False
            For Each l As LinkPersistInfo In links
                If l.Item Is Nothing Then Continue For
                If l.Item.Manager Is Nothing Then l.Item.Manager = Me
                If l.BeginGroup AndAlso target.Count > 0 Then target.Add(New ToolStripSeparator())
                Dim inStatus As Boolean = TypeOf owner Is StatusStrip
                If inStatus AndAlso l.Item.Alignment = BarItemLinkAlignment.Right AndAlso Not pushedRight Then
                    ' A spring label pushes the status bar's right-aligned items to its right end.
                    target.Add(New ToolStripStatusLabel() With {.Spring = True})
                    pushedRight = True
                End If
                For Each v As ToolStripItem In l.Item.CreateViews(inMenu, l)
                    If l.Item.Alignment = BarItemLinkAlignment.Right AndAlso owner IsNot Nothing AndAlso Not inStatus Then v.Alignment = ToolStripItemAlignment.Right
                    If Not l.Visible Then v.Available = False
                    target.Add(v)
                Next
            Next
        End Sub

        Friend Function GetImage(ByVal index As Integer) As Image
            Return ImageCollectionHelper.GetImage(Images, index)
        End Function

        ' Raises the item's shortcut when a key goes down in the manager's window.
        Friend Function ProcessShortcut(ByVal keyData As Keys) As Boolean
            If mForm Is Nothing OrElse mForm.IsDisposed Then Return False
            Dim f As Form = mForm.FindForm()
            If f Is Nothing OrElse Not (f Is System.Windows.Forms.Form.ActiveForm OrElse f.ContainsFocus) OrElse Not mForm.Visible Then Return False
            For Each it As BarItem In mItems
                If it.ItemShortcut IsNot Nothing AndAlso it.ItemShortcut.Key = keyData AndAlso it.Enabled AndAlso it.IsShown Then
                    it.PerformClick()
                    Return True
                End If
            Next
            Return False
        End Function
    End Class

    ' Sends key presses to the managers whose items have shortcuts.
    Friend Class ShortcutFilter
        Implements IMessageFilter
        Private Shared mFilter As ShortcutFilter
        Private Shared ReadOnly mManagers As New List(Of WeakReference)

        Friend Shared Sub Register(ByVal m As BarManager)
            Dim any As Boolean = False
            For Each it As BarItem In m.Items
                If it.ItemShortcut IsNot Nothing Then any = True
            Next
            If Not any Then Return
            SyncLock mManagers
                mManagers.Add(New WeakReference(m))
                If mFilter Is Nothing Then
                    mFilter = New ShortcutFilter()
                    Application.AddMessageFilter(mFilter)
                End If
            End SyncLock
        End Sub

        Public Function PreFilterMessage(ByRef m As Message) As Boolean Implements IMessageFilter.PreFilterMessage
            If m.Msg <> &H100 AndAlso m.Msg <> &H104 Then Return False
            Dim key As Keys = CType(m.WParam.ToInt32() And &HFFFF, Keys) Or Control.ModifierKeys
            Dim live As New List(Of BarManager)
            SyncLock mManagers
                mManagers.RemoveAll(Function(w) Not w.IsAlive)
                For Each w As WeakReference In mManagers
                    Dim bm As BarManager = TryCast(w.Target, BarManager)
                    If bm IsNot Nothing Then live.Add(bm)
                Next
            End SyncLock
            For Each bm As BarManager In live
                If bm.ProcessShortcut(key) Then Return True
            Next
            Return False
        End Function
    End Class

    ' An item of a manager; each link to it is shown by one or more strip items (its views).
    <DesignTimeVisible(False), ToolboxItem(False)>
    Public Class BarItem
        Inherits Component
        Private mCaption As String = ""
        Private mEnabled As Boolean = True
        Private mVisibility As BarItemVisibility = BarItemVisibility.Always
        Private mImageIndex As Integer = -1
        Private mGlyph As Image
        Private mHint As String = ""
        Private mSuperTip As SuperToolTip
        Private mPaintStyle As BarItemPaintStyle = BarItemPaintStyle.Standard
        Private mShortcut As BarShortcut
        Friend ReadOnly Views As New List(Of ToolStripItem)

        Public Event ItemClick As ItemClickEventHandler

        Public Property Manager As BarManager
        Public Property Name As String = ""
        Public Property Id As Integer
        Public Property Tag As Object
        ''' <summary>
        ''' LargeImageIndex and LargeGlyph are never read by any view; images come only from Glyph
        ''' or the manager's Images. The library uses them where large images are shown.
        ''' </summary>
        Public Property LargeImageIndex As Integer = -1
        Public Property LargeGlyph As Image
        Public Property Alignment As BarItemLinkAlignment = BarItemLinkAlignment.Default
        Public Property Border As BorderStyles = BorderStyles.Default
        Public Property Width As Integer

        Public Property Caption As String
            Get
                Return mCaption
            End Get
            Set(ByVal value As String)
                mCaption = If(value, "")
                Sync()
            End Set
        End Property

        Public Property Enabled As Boolean
            Get
                Return mEnabled
            End Get
            Set(ByVal value As Boolean)
                mEnabled = value
                Sync()
            End Set
        End Property

        Public Property Visibility As BarItemVisibility
            Get
                Return mVisibility
            End Get
            Set(ByVal value As BarItemVisibility)
                mVisibility = value
                Sync()
            End Set
        End Property

        Public Property ImageIndex As Integer
            Get
                Return mImageIndex
            End Get
            Set(ByVal value As Integer)
                mImageIndex = value
                Sync()
            End Set
        End Property

        Public Property Glyph As Image
            Get
                Return mGlyph
            End Get
            Set(ByVal value As Image)
                mGlyph = value
                Sync()
            End Set
        End Property

        Public Property Hint As String
            Get
                Return mHint
            End Get
            Set(ByVal value As String)
                mHint = If(value, "")
                Sync()
            End Set
        End Property

        Public Property SuperTip As SuperToolTip
            Get
                Return mSuperTip
            End Get
            Set(ByVal value As SuperToolTip)
                mSuperTip = value
                Sync()
            End Set
        End Property

        Public Property PaintStyle As BarItemPaintStyle
            Get
                Return mPaintStyle
            End Get
            Set(ByVal value As BarItemPaintStyle)
                mPaintStyle = value
                Sync()
            End Set
        End Property

        Public Property ItemShortcut As BarShortcut
            Get
                Return mShortcut
            End Get
            Set(ByVal value As BarShortcut)
                mShortcut = value
                Sync()
                If value IsNot Nothing AndAlso Manager IsNot Nothing Then ShortcutFilter.Register(Manager)
            End Set
        End Property

        Protected ReadOnly Property IsLoading As Boolean
            Get
                Return Manager IsNot Nothing AndAlso Manager.IsLoading
            End Get
        End Property

        Friend ReadOnly Property IsShown As Boolean
            Get
                Return mVisibility = BarItemVisibility.Always OrElse mVisibility = BarItemVisibility.OnlyInRuntime
            End Get
        End Property

        ' Picks the item as a user does (nothing happens while it is disabled).
        Public Sub PerformClick()
            If mEnabled Then OnClick()
        End Sub

        Protected Overridable Sub OnClick()
            RaiseItemClick()
        End Sub

        Protected Sub RaiseItemClick()
            Dim e As New ItemClickEventArgs(Me)
            RaiseEvent ItemClick(If(CObj(Manager), Me), e)
            If Manager IsNot Nothing Then Manager.RaiseItemClick(e)
        End Sub

        Friend Overridable Function CreateViews(ByVal inMenu As Boolean, ByVal link As LinkPersistInfo) As IEnumerable(Of ToolStripItem)
            Dim v As ToolStripItem
            If inMenu Then v = New ToolStripMenuItem() Else v = New ToolStripButton()
            AddHandler v.Click, Sub(s, e) If mEnabled Then OnClick()
            Return New ToolStripItem() {AddView(v)}
        End Function

        Protected Function AddView(ByVal v As ToolStripItem) As ToolStripItem
            v.Tag = Me
            Views.Add(v)
            UpdateView(v)
            Return v
        End Function

        Protected Sub Sync()
            For Each v As ToolStripItem In Views
                UpdateView(v)
            Next
        End Sub

        Protected Overridable Sub UpdateView(ByVal v As ToolStripItem)
            ' Every view shows the item's Caption. A caption given to the LinkPersistInfo under
            ' BarLinkUserDefines.Caption is stored on the link but never applied, whereas the
            ' library's link shows its own caption when one is set.
            v.Text = mCaption
            v.Enabled = mEnabled
            v.Available = IsShown
            Dim img As Image = mGlyph
            If img Is Nothing AndAlso Manager IsNot Nothing Then img = Manager.GetImage(mImageIndex)
            v.Image = img
            Dim tip As String = mHint
            ' A SuperToolTip becomes plain tooltip text through its ToString. The library instead
            ' shows it in its own formatted tooltip window.
            If String.IsNullOrEmpty(tip) AndAlso mSuperTip IsNot Nothing Then tip = mSuperTip.ToString()
            v.ToolTipText = If(String.IsNullOrEmpty(tip), mCaption, tip)
            If TypeOf v Is ToolStripMenuItem Then
                DirectCast(v, ToolStripMenuItem).ShortcutKeyDisplayString = If(mShortcut Is Nothing, Nothing, mShortcut.ToString())
                v.DisplayStyle = ToolStripItemDisplayStyle.ImageAndText
            ElseIf TypeOf v Is ToolStripButton OrElse TypeOf v Is ToolStripDropDownButton Then
                ' The caption always shows next to the image (the program's images are placeholders).
                v.DisplayStyle = If(img Is Nothing OrElse mPaintStyle = BarItemPaintStyle.Caption, ToolStripItemDisplayStyle.Text, ToolStripItemDisplayStyle.ImageAndText)
            End If
        End Sub

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then Views.Clear()
            MyBase.Dispose(disposing)
        End Sub
    End Class

    Public Class BarButtonItem
        Inherits BarItem
    End Class

    ' A button that stays pressed; items with the same GroupIndex (not 0) act as radio buttons.
    Public Class BarCheckItem
        Inherits BarItem
        Private mChecked As Boolean

        Public Event CheckedChanged As ItemClickEventHandler

        Public Property GroupIndex As Integer

        Public Property Checked As Boolean
            Get
                Return mChecked
            End Get
            Set(ByVal value As Boolean)
                If value = mChecked Then Return
                mChecked = value
                If value AndAlso GroupIndex <> 0 AndAlso Manager IsNot Nothing Then
                    For Each it As BarItem In Manager.Items
                        Dim c As BarCheckItem = TryCast(it, BarCheckItem)
                        If c IsNot Nothing AndAlso c IsNot Me AndAlso c.GroupIndex = GroupIndex Then c.Checked = False
                    Next
                End If
                Sync()
                If Not IsLoading Then RaiseEvent CheckedChanged(If(CObj(Manager), Me), New ItemClickEventArgs(Me))
            End Set
        End Property

        Protected Overrides Sub OnClick()
            If GroupIndex = 0 Then Checked = Not mChecked Else Checked = True
            RaiseItemClick()
        End Sub

        Protected Overrides Sub UpdateView(ByVal v As ToolStripItem)
            MyBase.UpdateView(v)
            If TypeOf v Is ToolStripMenuItem Then DirectCast(v, ToolStripMenuItem).Checked = mChecked
            If TypeOf v Is ToolStripButton Then DirectCast(v, ToolStripButton).Checked = mChecked
        End Sub
    End Class

    ' Text (or status) shown on a bar.
    Public Class BarStaticItem
        Inherits BarItem

        Public Property TextAlignment As StringAlignment = StringAlignment.Near

        Friend Overrides Function CreateViews(ByVal inMenu As Boolean, ByVal link As LinkPersistInfo) As IEnumerable(Of ToolStripItem)
            Dim v As New ToolStripStatusLabel()
            AddHandler v.Click, Sub(s, e) If Enabled Then OnClick()
            Return New ToolStripItem() {AddView(v)}
        End Function

        Protected Overrides Sub UpdateView(ByVal v As ToolStripItem)
            MyBase.UpdateView(v)
            v.DisplayStyle = If(v.Image Is Nothing, ToolStripItemDisplayStyle.Text, ToolStripItemDisplayStyle.ImageAndText)
            v.TextAlign = If(TextAlignment = StringAlignment.Center, ContentAlignment.MiddleCenter, If(TextAlignment = StringAlignment.Far, ContentAlignment.MiddleRight, ContentAlignment.MiddleLeft))
        End Sub
    End Class

    ' A sub-menu: its links drop down from it.
    Public Class BarSubItem
        Inherits BarItem
        Private ReadOnly mLinks As New LinksInfo

        Public Event Popup As EventHandler

        Public ReadOnly Property LinksPersistInfo As LinksInfo
            Get
                Return mLinks
            End Get
        End Property

        Friend Overrides Function CreateViews(ByVal inMenu As Boolean, ByVal link As LinkPersistInfo) As IEnumerable(Of ToolStripItem)
            Dim v As ToolStripDropDownItem
            If inMenu Then v = New ToolStripMenuItem() Else v = New ToolStripDropDownButton()
            If Manager IsNot Nothing Then Manager.BuildLinks(mLinks, v.DropDownItems, True, Nothing)
            AddHandler v.DropDownOpening, Sub(s, e) RaiseEvent Popup(Me, EventArgs.Empty)
            Return New ToolStripItem() {AddView(v)}
        End Function
    End Class

    ' A list of strings; picking one sets ItemIndex.
    Public Class BarListItem
        Inherits BarItem
        Private ReadOnly mStrings As New BarListItemStrings
        Private mIndex As Integer = -1

        Public Event ListItemClick As EventHandler
        Public Event CloseUp As EventHandler

        Public Property ShowChecks As Boolean

        Public ReadOnly Property Strings As BarListItemStrings
            Get
                Return mStrings
            End Get
        End Property

        Public Property ItemIndex As Integer
            Get
                Return mIndex
            End Get
            Set(ByVal value As Integer)
                mIndex = value
            End Set
        End Property

        Friend Overrides Function CreateViews(ByVal inMenu As Boolean, ByVal link As LinkPersistInfo) As IEnumerable(Of ToolStripItem)
            Dim v As ToolStripDropDownItem
            If inMenu Then v = New ToolStripMenuItem() Else v = New ToolStripDropDownButton()
            v.DropDownItems.Add(New ToolStripMenuItem())
            AddHandler v.DropDownOpening, Sub(s, e) FillList(v)
            AddHandler v.DropDownClosed, Sub(s, e) RaiseEvent CloseUp(Me, EventArgs.Empty)
            Return New ToolStripItem() {AddView(v)}
        End Function

        Private Sub FillList(ByVal v As ToolStripDropDownItem)
            v.DropDownItems.Clear()
            For i As Integer = 0 To mStrings.Count - 1
                Dim index As Integer = i
                Dim mi As New ToolStripMenuItem(Convert.ToString(mStrings(i)))
                mi.Checked = ShowChecks AndAlso i = mIndex
                AddHandler mi.Click, Sub(s, e) PickString(index)
                v.DropDownItems.Add(mi)
            Next
        End Sub

        Private Sub PickString(ByVal index As Integer)
            mIndex = index
            RaiseEvent ListItemClick(Me, EventArgs.Empty)
            RaiseItemClick()
        End Sub
    End Class

    Public Class BarListItemStrings
        Inherits DevExpress.Utils.RangeCollection(Of Object)

    End Class

    ' An editor on a bar; Edit is the repository item that describes it.
    Public Class BarEditItem
        Inherits BarItem
        Private mEditValue As Object
        Private mUpdating As Boolean

        Public Event EditValueChanged As EventHandler
        Public Event ShownEditor As ItemClickEventHandler
        Public Event HiddenEditor As ItemClickEventHandler

        Public Property Edit As RepositoryItem

        Public Property EditValue As Object
            Get
                Return mEditValue
            End Get
            Set(ByVal value As Object)
                If Object.Equals(value, mEditValue) Then Return
                mEditValue = value
                Sync()
                If Not IsLoading Then RaiseEvent EditValueChanged(Me, EventArgs.Empty)
            End Set
        End Property

        Friend Overrides Function CreateViews(ByVal inMenu As Boolean, ByVal link As LinkPersistInfo) As IEnumerable(Of ToolStripItem)
            Dim label As New ToolStripLabel()
            Dim editor As Control = EditorFactory.Create(Edit)
            Dim w As Integer = If(link IsNot Nothing AndAlso link.Width > 0, link.Width, If(Width > 0, Width, 100))
            editor.Width = w
            Dim host As New ToolStripControlHost(editor)
            host.AutoSize = False
            host.Width = w
            AddHandler editor.Enter, Sub(s, e) RaiseEvent ShownEditor(If(CObj(Manager), Me), New ItemClickEventArgs(Me))
            AddHandler editor.Leave, Sub(s, e)
                                         EditorToValue(editor)
                                         RaiseEvent HiddenEditor(If(CObj(Manager), Me), New ItemClickEventArgs(Me))
                                     End Sub
            EditorFactory.OnChange(editor, Sub() EditorToValue(editor))
            Return New ToolStripItem() {AddView(label), AddView(host)}
        End Function

        Private Sub EditorToValue(ByVal editor As Control)
            If mUpdating Then Return
            mUpdating = True
            Try
                EditValue = EditorFactory.GetValue(editor)
            Finally
                mUpdating = False
            End Try
        End Sub

        Protected Overrides Sub UpdateView(ByVal v As ToolStripItem)
            Dim host As ToolStripControlHost = TryCast(v, ToolStripControlHost)
            If host Is Nothing Then
                MyBase.UpdateView(v)
                v.DisplayStyle = If(v.Image Is Nothing, ToolStripItemDisplayStyle.Text, ToolStripItemDisplayStyle.ImageAndText)
                If String.IsNullOrEmpty(Caption) AndAlso v.Image Is Nothing Then v.Available = False
                Return
            End If
            host.Enabled = Enabled
            host.Available = IsShown
            If Not mUpdating Then
                mUpdating = True
                Try
                    EditorFactory.SetValue(host.Control, mEditValue)
                Finally
                    mUpdating = False
                End Try
            End If
        End Sub
    End Class

    ' Makes the control that edits a BarEditItem's value: the repository item's own editor
    ' (RepositoryItem.CreateEditor), else a text box.
    Friend Module EditorFactory
        Friend Function Create(ByVal repositoryItem As RepositoryItem) As Control
            Dim c As Control = Nothing
            If repositoryItem IsNot Nothing Then c = repositoryItem.CreateEditor()
            Return If(c, New TextBox())
        End Function

        Private Function ValueProperty(ByVal c As Control) As PropertyInfo
            Return c.GetType().GetProperty("EditValue")
        End Function

        Friend Function GetValue(ByVal c As Control) As Object
            Dim p As PropertyInfo = ValueProperty(c)
            If p IsNot Nothing Then Return p.GetValue(c, Nothing)
            Return c.Text
        End Function

        Friend Sub SetValue(ByVal c As Control, ByVal value As Object)
            Dim p As PropertyInfo = ValueProperty(c)
            If p IsNot Nothing Then
                If Not Object.Equals(p.GetValue(c, Nothing), value) Then p.SetValue(c, value, Nothing)
            Else
                c.Text = If(value Is Nothing, "", Convert.ToString(value))
            End If
        End Sub

        Friend Sub OnChange(ByVal c As Control, ByVal handler As Action)
            Dim ev As EventInfo = c.GetType().GetEvent("EditValueChanged")
            If ev IsNot Nothing AndAlso ev.EventHandlerType Is GetType(EventHandler) Then
                ev.AddEventHandler(c, New EventHandler(Sub(s, e) handler()))
            Else
                AddHandler c.TextChanged, Sub(s, e) handler()
            End If
        End Sub
    End Module

    ' A menu shown at a point; picking a link raises the item's ItemClick.
    <DesignTimeVisible(False)>
    Public Class PopupMenuBase
        Inherits Component
        Implements ISupportInitialize
        Private ReadOnly mLinks As New LinksInfo
        Private mMenu As ContextMenuStrip

        Public Event CloseUp As EventHandler
        Public Event Popup As EventHandler

        Public Sub New()
        End Sub

        Public Sub New(ByVal container As IContainer)
            If container IsNot Nothing Then container.Add(Me)
        End Sub

        Public Property Manager As BarManager
        Public Property Name As String = ""

        Public ReadOnly Property LinksPersistInfo As LinksInfo
            Get
                Return mLinks
            End Get
        End Property

        Public ReadOnly Property Visible As Boolean
            Get
                Return mMenu IsNot Nothing AndAlso mMenu.Visible
            End Get
        End Property

        Public Sub ShowPopup(ByVal p As Point)
            If mMenu Is Nothing Then
                mMenu = New ContextMenuStrip()
                Dim bm As BarManager = Manager
                If bm Is Nothing Then bm = New BarManager()
                bm.BuildLinks(mLinks, mMenu.Items, True, Nothing)
                AddHandler mMenu.Closed, Sub(s, e) RaiseEvent CloseUp(Me, EventArgs.Empty)
            End If
            RaiseEvent Popup(Me, EventArgs.Empty)
            mMenu.Show(p)
        End Sub

        Public Sub HidePopup()
            If mMenu IsNot Nothing Then mMenu.Close()
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing AndAlso mMenu IsNot Nothing Then mMenu.Dispose()
            MyBase.Dispose(disposing)
        End Sub
    End Class

    Public Class PopupMenu
        Inherits PopupMenuBase
        Implements DevExpress.Utils.Menu.IDXDropDownControl

        Public Sub New()
        End Sub

        Public Sub New(ByVal container As IContainer)
            MyBase.New(container)
        End Sub

        Private Sub ShowAt(ByVal screenPoint As Point) Implements DevExpress.Utils.Menu.IDXDropDownControl.ShowPopup
            ShowPopup(screenPoint)
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraBars.Ribbon

    ' A round menu in the real library; here its links drop down as a menu at the point.
    Public Class RadialMenu
        Inherits DevExpress.XtraBars.PopupMenuBase

        Public Sub New()
        End Sub

        Public Sub New(ByVal container As IContainer)
            MyBase.New(container)
        End Sub

        ''' <summary>
        ''' MenuRadius and Glyph are stored only. The links open as an ordinary ContextMenuStrip
        ''' whatever the radius, whereas the library draws a round menu of that size.
        ''' </summary>
        Public Property MenuRadius As Integer = 100
        Public Property Glyph As Image

        ' Opens the menu's items (at the mouse, when it isn't shown yet).
        Public Sub Expand()
            If Not Visible Then ShowPopup(Cursor.Position)
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraBars.ViewInfo
    Friend Module ViewInfoNote
    End Module
End Namespace
