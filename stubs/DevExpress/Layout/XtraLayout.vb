' Stand-in for DevExpress.XtraLayout (not the real library): a layout control that places each control
' where its layout item puts it, draws the items' captions and label items, and raises their Click.
' Built on Windows Forms. Written from the calls in GARLAVIO and QuaveDor.
Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms
Imports DevExpress.Utils

Namespace DevExpress.XtraLayout.Utils

    ''' <summary>
    ''' A LayoutControl owns a root LayoutControlGroup, and setting Root, assigning an item's
    ''' Control or calling EndInit triggers PerformLayout. OnLayout gives the root the client
    ''' rectangle, and Arrange then walks down the tree. Each group scales its items' designer
    ''' Location and Size by the ratio of its padded client area to its designer size. Each
    ''' LayoutControlItem reserves a strip for its caption, adds its control to the host and sets
    ''' the control's Bounds. OnPaint walks the same tree to draw captions, separators and nested
    ''' group borders. Mouse events hit-test through ItemAt, which looks inside nested groups, to
    ''' raise a label's Click and to switch the tooltip.
    ''' </summary>
    Public Structure Padding
        Friend Left, Right, Top, Bottom As Integer

        Public Sub New(ByVal left As Integer, ByVal right As Integer, ByVal top As Integer, ByVal bottom As Integer)
            Me.Left = left
            Me.Right = right
            Me.Top = top
            Me.Bottom = bottom
        End Sub
    End Structure

End Namespace

Namespace DevExpress.XtraLayout

    Public Enum SizeConstraintsType
        [Default] = 0
        Custom = 1
    End Enum

    Public Class OptionsCustomizationForm
        Public Property DesignTimeCustomizationFormPositionAndSize As Rectangle
    End Class

    Public Class BaseLayoutItemOptionsToolTip
        Public Property ToolTip As String = ""
    End Class

    ' An item of a group: its Location and Size are in the group's client area, as the designer gives them.
    Public MustInherit Class BaseLayoutItem
        Inherits Component
        Implements ISupportInitialize

        Private mText As String = ""
        Private mContentVisible As Boolean = True
        Private ReadOnly mAppearance As New AppearanceObject
        Private ReadOnly mToolTip As New BaseLayoutItemOptionsToolTip
        Friend Parent As LayoutControlGroup
        Friend Bounds As Rectangle

        Public Property Name As String = ""
        Public Property CustomizationFormText As String = ""
        Public Property Location As Point
        Public Property Size As Size
        Public Property TextSize As Size
        Public Property MinSize As Size
        Public Property MaxSize As Size
        ''' <summary>
        ''' MinSize, MaxSize and this setting are only stored here: Arrange scales the designer
        ''' rectangles without bounding them. In DevExpress, a Custom value keeps the item within
        ''' MinSize and MaxSize.
        ''' </summary>
        Public Property SizeConstraintsType As SizeConstraintsType = SizeConstraintsType.Default
        Public Property AllowHotTrack As Boolean = True
        Public Property TextVisible As Boolean = True
        Public Property Padding As Utils.Padding = New Utils.Padding(2, 2, 2, 2)

        Public Property Text As String
            Get
                Return mText
            End Get
            Set(ByVal value As String)
                mText = If(value, "")
                Repaint()
            End Set
        End Property

        Public Property ContentVisible As Boolean
            Get
                Return mContentVisible
            End Get
            Set(ByVal value As Boolean)
                mContentVisible = value
                Dim item As LayoutControlItem = TryCast(Me, LayoutControlItem)
                If item IsNot Nothing AndAlso item.Control IsNot Nothing Then item.Control.Visible = value
                Repaint()
            End Set
        End Property

        Public ReadOnly Property AppearanceItemCaption As AppearanceObject
            Get
                Return mAppearance
            End Get
        End Property

        Public ReadOnly Property OptionsToolTip As BaseLayoutItemOptionsToolTip
            Get
                Return mToolTip
            End Get
        End Property

        Friend Overridable ReadOnly Property OwnerControl As LayoutControl
            Get
                If Parent Is Nothing Then Return Nothing
                Return Parent.OwnerControl
            End Get
        End Property

        Friend Sub Repaint()
            Dim owner As LayoutControl = OwnerControl
            If owner IsNot Nothing Then owner.Invalidate()
        End Sub

        ' The item's area less its padding.
        Friend ReadOnly Property ClientBounds As Rectangle
            Get
                Return New Rectangle(Bounds.X + Padding.Left, Bounds.Y + Padding.Top,
                                     Math.Max(0, Bounds.Width - Padding.Left - Padding.Right),
                                     Math.Max(0, Bounds.Height - Padding.Top - Padding.Bottom))
            End Get
        End Property

        Friend Overridable Sub Arrange(ByVal host As LayoutControl)
        End Sub

        Friend Overridable Sub Paint(ByVal g As Graphics, ByVal host As LayoutControl)
        End Sub

        ' Draws text with the item's caption appearance; fills its back colour when one is set.
        Friend Sub DrawCaption(ByVal g As Graphics, ByVal host As LayoutControl, ByVal area As Rectangle, ByVal vertical As StringAlignment)
            If area.Width <= 0 OrElse area.Height <= 0 Then Return
            If Not mAppearance.BackColor.IsEmpty Then
                Using b As New SolidBrush(mAppearance.BackColor)
                    g.FillRectangle(b, area)
                End Using
            End If
            Dim fore As Color = If(mAppearance.ForeColor.IsEmpty, host.ForeColor, mAppearance.ForeColor)
            Using sf As New StringFormat(StringFormatFlags.NoWrap), b As New SolidBrush(fore)
                sf.Trimming = StringTrimming.EllipsisCharacter
                sf.LineAlignment = vertical
                Select Case mAppearance.TextOptions.HAlignment
                    Case HorzAlignment.Center : sf.Alignment = StringAlignment.Center
                    Case HorzAlignment.Far : sf.Alignment = StringAlignment.Far
                    Case Else : sf.Alignment = StringAlignment.Near
                End Select
                If mAppearance.TextOptions.VAlignment = VertAlignment.Top Then sf.LineAlignment = StringAlignment.Near
                g.DrawString(mText, If(mAppearance.Font, host.Font), b, area, sf)
            End Using
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            Dim owner As LayoutControl = OwnerControl
            If owner IsNot Nothing Then owner.PerformLayout()
        End Sub
    End Class

    Public Class LayoutGroupItemCollection
        Inherits Collection(Of BaseLayoutItem)

        Private ReadOnly mGroup As LayoutControlGroup

        Friend Sub New(ByVal group As LayoutControlGroup)
            mGroup = group
        End Sub

        Public Sub AddRange(ByVal items As BaseLayoutItem())
            For Each item As BaseLayoutItem In items
                Add(item)
            Next
        End Sub

        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As BaseLayoutItem)
            MyBase.InsertItem(index, item)
            item.Parent = mGroup
        End Sub

        Protected Overrides Sub RemoveItem(ByVal index As Integer)
            Me(index).Parent = Nothing
            MyBase.RemoveItem(index)
        End Sub
    End Class

    Public Class LayoutControlGroup
        Inherits BaseLayoutItem

        Private ReadOnly mItems As LayoutGroupItemCollection
        Friend Owner As LayoutControl

        Public Property GroupBordersVisible As Boolean = True
        Public Property EnableIndentsWithoutBorders As DefaultBoolean = DefaultBoolean.Default

        Public Sub New()
            mItems = New LayoutGroupItemCollection(Me)
            Padding = New Utils.Padding(10, 10, 10, 10)
        End Sub

        Public ReadOnly Property Items As LayoutGroupItemCollection
            Get
                Return mItems
            End Get
        End Property

        Friend Overrides ReadOnly Property OwnerControl As LayoutControl
            Get
                If Owner IsNot Nothing Then Return Owner
                Return MyBase.OwnerControl
            End Get
        End Property

        ' Gives every item its place: the designer's rectangles, stretched in proportion when the
        ' client area differs from the size the designer gave the group.
        Friend Overrides Sub Arrange(ByVal host As LayoutControl)
            Dim area As Rectangle = ClientBounds
            Dim design As Size = New Size(Size.Width - Padding.Left - Padding.Right, Size.Height - Padding.Top - Padding.Bottom)
            If design.Width <= 0 OrElse design.Height <= 0 Then
                For Each item As BaseLayoutItem In mItems
                    design.Width = Math.Max(design.Width, item.Location.X + item.Size.Width)
                    design.Height = Math.Max(design.Height, item.Location.Y + item.Size.Height)
                Next
            End If
            Dim sx As Double = If(design.Width > 0, area.Width / design.Width, 1.0)
            Dim sy As Double = If(design.Height > 0, area.Height / design.Height, 1.0)
            For Each item As BaseLayoutItem In mItems
                Dim x1 As Integer = area.X + CInt(item.Location.X * sx)
                Dim y1 As Integer = area.Y + CInt(item.Location.Y * sy)
                Dim x2 As Integer = area.X + CInt((item.Location.X + item.Size.Width) * sx)
                Dim y2 As Integer = area.Y + CInt((item.Location.Y + item.Size.Height) * sy)
                item.Bounds = New Rectangle(x1, y1, x2 - x1, y2 - y1)
                item.Arrange(host)
            Next
        End Sub

        Friend Overrides Sub Paint(ByVal g As Graphics, ByVal host As LayoutControl)
            If GroupBordersVisible AndAlso Owner Is Nothing Then
                g.DrawRectangle(SystemPens.ControlDark, Bounds.X, Bounds.Y, Bounds.Width - 1, Bounds.Height - 1)
            End If
            For Each item As BaseLayoutItem In mItems
                item.Paint(g, host)
            Next
        End Sub

        Friend Function ItemAt(ByVal p As Point) As BaseLayoutItem
            For Each item As BaseLayoutItem In mItems
                Dim group As LayoutControlGroup = TryCast(item, LayoutControlGroup)
                If group IsNot Nothing Then
                    Dim inner As BaseLayoutItem = group.ItemAt(p)
                    If inner IsNot Nothing Then Return inner
                ElseIf item.Bounds.Contains(p) Then
                    Return item
                End If
            Next
            Return Nothing
        End Function
    End Class

    ' An item that holds a control, with its caption to the left (or on top) of it.
    Public Class LayoutControlItem
        Inherits BaseLayoutItem

        Private mControl As Control
        Private mTextBounds As Rectangle

        Public Property TextLocation As Locations = Locations.Default
        Public Property TextToControlDistance As Integer = 3

        Public Property Control As Control
            Get
                Return mControl
            End Get
            Set(ByVal value As Control)
                mControl = value
                Dim owner As LayoutControl = OwnerControl
                If owner IsNot Nothing Then owner.PerformLayout()
            End Set
        End Property

        Friend Overrides Sub Arrange(ByVal host As LayoutControl)
            Dim area As Rectangle = ClientBounds
            Dim gap As Integer = 0
            mTextBounds = Rectangle.Empty
            If TextVisible AndAlso Text.Length > 0 Then
                gap = TextToControlDistance
                Select Case TextLocation
                    Case Locations.Top
                        mTextBounds = New Rectangle(area.X, area.Y, area.Width, TextSize.Height)
                        area = New Rectangle(area.X, area.Y + TextSize.Height + gap, area.Width, Math.Max(0, area.Height - TextSize.Height - gap))
                    Case Locations.Bottom
                        mTextBounds = New Rectangle(area.X, area.Bottom - TextSize.Height, area.Width, TextSize.Height)
                        area = New Rectangle(area.X, area.Y, area.Width, Math.Max(0, area.Height - TextSize.Height - gap))
                    Case Locations.Right
                        mTextBounds = New Rectangle(area.Right - TextSize.Width, area.Y, TextSize.Width, area.Height)
                        area = New Rectangle(area.X, area.Y, Math.Max(0, area.Width - TextSize.Width - gap), area.Height)
                    Case Else
                        mTextBounds = New Rectangle(area.X, area.Y, TextSize.Width, area.Height)
                        area = New Rectangle(area.X + TextSize.Width + gap, area.Y, Math.Max(0, area.Width - TextSize.Width - gap), area.Height)
                End Select
            End If
            If mControl IsNot Nothing Then
                If mControl.Parent IsNot host Then host.Controls.Add(mControl)
                mControl.Bounds = area
            End If
        End Sub

        Friend Overrides Sub Paint(ByVal g As Graphics, ByVal host As LayoutControl)
            If ContentVisible AndAlso Not mTextBounds.IsEmpty Then
                DrawCaption(g, host, mTextBounds, If(TextLocation = Locations.Top, StringAlignment.Far, StringAlignment.Center))
            End If
        End Sub
    End Class

    Public Class EmptySpaceItem
        Inherits BaseLayoutItem
    End Class

    Public Class SimpleSeparator
        Inherits BaseLayoutItem

        Public Sub New()
            Padding = New Utils.Padding(0, 0, 0, 0)
        End Sub

        Friend Overrides Sub Paint(ByVal g As Graphics, ByVal host As LayoutControl)
            Dim r As Rectangle = Bounds
            If r.Width >= r.Height Then
                g.DrawLine(SystemPens.ControlDark, r.Left, r.Top + r.Height \ 2, r.Right - 1, r.Top + r.Height \ 2)
            Else
                g.DrawLine(SystemPens.ControlDark, r.Left + r.Width \ 2, r.Top, r.Left + r.Width \ 2, r.Bottom - 1)
            End If
        End Sub
    End Class

    ' A text line of the layout; a click on it raises Click.
    Public Class SimpleLabelItem
        Inherits BaseLayoutItem

        Public Property FillControlToClientArea As Boolean = True
        Public Property TrimClientAreaToControl As Boolean = True

        Public Event Click As EventHandler

        Friend Sub RaiseClick()
            RaiseEvent Click(Me, EventArgs.Empty)
        End Sub

        Friend Overrides Sub Paint(ByVal g As Graphics, ByVal host As LayoutControl)
            If ContentVisible Then DrawCaption(g, host, ClientBounds, StringAlignment.Center)
        End Sub
    End Class

    Public Class LayoutControl
        Inherits Panel
        Implements ISupportInitialize

        Private mRoot As LayoutControlGroup
        Private ReadOnly mCustomization As New OptionsCustomizationForm
        Private ReadOnly mTip As New ToolTip
        Private mTipItem As BaseLayoutItem

        Public Sub New()
            DoubleBuffered = True
            ResizeRedraw = True
        End Sub

        Public Property Root As LayoutControlGroup
            Get
                Return mRoot
            End Get
            Set(ByVal value As LayoutControlGroup)
                If mRoot IsNot Nothing Then mRoot.Owner = Nothing
                mRoot = value
                If mRoot IsNot Nothing Then mRoot.Owner = Me
                PerformLayout()
            End Set
        End Property

        Public ReadOnly Property OptionsCustomizationForm As OptionsCustomizationForm
            Get
                Return mCustomization
            End Get
        End Property

        Protected Overrides Sub OnLayout(ByVal levent As LayoutEventArgs)
            MyBase.OnLayout(levent)
            If mRoot Is Nothing Then Return
            mRoot.Bounds = ClientRectangle
            mRoot.Arrange(Me)
            Invalidate()
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            If mRoot IsNot Nothing Then mRoot.Paint(e.Graphics, Me)
        End Sub

        Protected Overrides Sub OnMouseClick(ByVal e As MouseEventArgs)
            MyBase.OnMouseClick(e)
            If mRoot Is Nothing Then Return
            Dim label As SimpleLabelItem = TryCast(mRoot.ItemAt(e.Location), SimpleLabelItem)
            If label IsNot Nothing AndAlso label.ContentVisible Then label.RaiseClick()
        End Sub

        Protected Overrides Sub OnMouseMove(ByVal e As MouseEventArgs)
            MyBase.OnMouseMove(e)
            Dim item As BaseLayoutItem = If(mRoot Is Nothing, Nothing, mRoot.ItemAt(e.Location))
            If item Is mTipItem Then Return
            mTipItem = item
            mTip.SetToolTip(Me, If(item Is Nothing, "", item.OptionsToolTip.ToolTip))
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            PerformLayout()
        End Sub

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then mTip.Dispose()
            MyBase.Dispose(disposing)
        End Sub
    End Class

End Namespace
