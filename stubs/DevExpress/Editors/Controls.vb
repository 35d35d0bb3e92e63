' Stand-in for DevExpress.XtraEditors forms, containers, labels and buttons (not the real library),
' written from the calls in GARLAVIO and QuaveDor; each is the Windows Forms control of the
' same role (XtraForm is a Form, SimpleButton a Button, PanelControl a Panel...).
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms
Imports DevExpress.Utils
Imports DevExpress.LookAndFeel
Imports DevExpress.XtraEditors.Controls

Namespace DevExpress.XtraEditors

    Public Enum ImageLocation
        [Default] = 0
        TopLeft = 1
        TopCenter = 2
        TopRight = 3
        MiddleLeft = 4
        MiddleCenter = 5
        MiddleRight = 6
        BottomLeft = 7
        BottomCenter = 8
        BottomRight = 9
    End Enum

    Public Enum LabelAutoSizeMode
        [Default] = 0
        None = 1
        Horizontal = 2
        Vertical = 3
    End Enum

    Public Enum SplitFixedPanel
        None = 0
        Panel1 = 1
        Panel2 = 2
    End Enum

    Public Enum SplitPanelVisibility
        Both = 0
        Panel1 = 1
        Panel2 = 2
    End Enum

    Public Enum TileItemContentAlignment
        [Default] = 0
        TopLeft = 1
        TopCenter = 2
        TopRight = 3
        MiddleLeft = 4
        MiddleCenter = 5
        MiddleRight = 6
        BottomLeft = 7
        BottomCenter = 8
        BottomRight = 9
        Manual = 10
    End Enum

    Public Enum TileItemImageScaleMode
        [Default] = 0
        NoScale = 1
        Stretch = 2
        ZoomInside = 3
        ZoomOutside = 4
    End Enum

    Public Class XtraForm
        Inherits Form

        Private ReadOnly mAppearance As New AppearanceObject
        Private ReadOnly mLookAndFeel As New UserLookAndFeel

        Public Sub New()
            MyBase.New()
        End Sub

        Public ReadOnly Property Appearance As AppearanceObject
            Get
                Return mAppearance
            End Get
        End Property

        Public ReadOnly Property LookAndFeel As UserLookAndFeel
            Get
                Return mLookAndFeel
            End Get
        End Property

        ' A modal form that is only hidden ends ShowDialog with Cancel, as in .NET. Mono re-enables the
        ' windows that ShowDialog disabled (its owner among them) only when the form's DialogResult is
        ' set, so hiding it alone would leave them disabled.
        Protected Overrides Sub OnVisibleChanged(ByVal e As EventArgs)
            If Modal AndAlso Not Visible AndAlso DialogResult = DialogResult.None Then DialogResult = DialogResult.Cancel
            MyBase.OnVisibleChanged(e)
        End Sub

    End Class

    Public Class XtraUserControl
        Inherits UserControl

        Private ReadOnly mAppearance As New AppearanceObject
        Private ReadOnly mLookAndFeel As New UserLookAndFeel

        Public Sub New()
            MyBase.New()
        End Sub

        Public ReadOnly Property Appearance As AppearanceObject
            Get
                Return mAppearance
            End Get
        End Property

        Public ReadOnly Property LookAndFeel As UserLookAndFeel
            Get
                Return mLookAndFeel
            End Get
        End Property
    End Class

    Public Class XtraScrollableControl
        Inherits ScrollableControl

        Private ReadOnly mAppearance As New AppearanceObject
        Private ReadOnly mLookAndFeel As New UserLookAndFeel

        Public Sub New()
            AutoScroll = True
        End Sub

        Public ReadOnly Property Appearance As AppearanceObject
            Get
                Return mAppearance
            End Get
        End Property

        Public ReadOnly Property LookAndFeel As UserLookAndFeel
            Get
                Return mLookAndFeel
            End Get
        End Property
    End Class

    ' A Label. AutoSizeMode: Default/Horizontal grow with the text, Vertical keeps the width and wraps.
    Public Class LabelControl
        Inherits Label

        Private mAutoSizeMode As LabelAutoSizeMode = LabelAutoSizeMode.Default
        Private mBorderStyle As BorderStyles = BorderStyles.Default
        Private mToolTip As String = ""
        Private mSuperTip As SuperToolTip
        Private ReadOnly mAppearance As New AppearanceObject
        Private ReadOnly mLookAndFeel As New UserLookAndFeel

        Public Sub New()
            AutoSize = True
        End Sub

        Public Shadows Property AutoSizeMode As LabelAutoSizeMode
            Get
                Return mAutoSizeMode
            End Get
            Set(ByVal value As LabelAutoSizeMode)
                mAutoSizeMode = value
                AutoSize = (value = LabelAutoSizeMode.Default OrElse value = LabelAutoSizeMode.Horizontal)
                FitHeight()
            End Set
        End Property

        Public Shadows Property BorderStyle As BorderStyles
            Get
                Return mBorderStyle
            End Get
            Set(ByVal value As BorderStyles)
                mBorderStyle = value
                Select Case value
                    Case BorderStyles.NoBorder, BorderStyles.Default : MyBase.BorderStyle = Windows.Forms.BorderStyle.None
                    Case BorderStyles.Style3D : MyBase.BorderStyle = Windows.Forms.BorderStyle.Fixed3D
                    Case Else : MyBase.BorderStyle = Windows.Forms.BorderStyle.FixedSingle
                End Select
            End Set
        End Property

        ' Vertical mode: the height follows the wrapped text.
        Private Sub FitHeight()
            If mAutoSizeMode <> LabelAutoSizeMode.Vertical OrElse Width <= 0 Then Return
            Dim sz As Size = TextRenderer.MeasureText(Text, Font, New Size(Width - Padding.Horizontal, Integer.MaxValue), TextFormatFlags.WordBreak)
            Dim h As Integer = sz.Height + Padding.Vertical
            If Height <> h Then Height = h
        End Sub

        Protected Overrides Sub OnTextChanged(ByVal e As EventArgs)
            MyBase.OnTextChanged(e)
            FitHeight()
        End Sub

        Protected Overrides Sub OnFontChanged(ByVal e As EventArgs)
            MyBase.OnFontChanged(e)
            FitHeight()
        End Sub

        Protected Overrides Sub OnSizeChanged(ByVal e As EventArgs)
            MyBase.OnSizeChanged(e)
            FitHeight()
        End Sub

        Public Property LineVisible As Boolean

        Public ReadOnly Property Appearance As AppearanceObject
            Get
                Return mAppearance
            End Get
        End Property

        Public ReadOnly Property LookAndFeel As UserLookAndFeel
            Get
                Return mLookAndFeel
            End Get
        End Property

        Public Property ToolTip As String
            Get
                Return mToolTip
            End Get
            Set(ByVal value As String)
                mToolTip = value
                SharedToolTip.SetTip(Me, mToolTip, mSuperTip)
            End Set
        End Property

        Public Property SuperTip As SuperToolTip
            Get
                Return mSuperTip
            End Get
            Set(ByVal value As SuperToolTip)
                mSuperTip = value
                SharedToolTip.SetTip(Me, mToolTip, mSuperTip)
            End Set
        End Property
    End Class

    Public Class PanelControl
        Inherits Panel
        Implements ISupportInitialize

        Private mBorderStyle As BorderStyles = BorderStyles.Default
        Private ReadOnly mAppearance As New AppearanceObject
        Private ReadOnly mLookAndFeel As New UserLookAndFeel

        Public Sub New()
            MyBase.BorderStyle = Windows.Forms.BorderStyle.FixedSingle
        End Sub

        Public Shadows Property BorderStyle As BorderStyles
            Get
                Return mBorderStyle
            End Get
            Set(ByVal value As BorderStyles)
                mBorderStyle = value
                Select Case value
                    Case BorderStyles.NoBorder : MyBase.BorderStyle = Windows.Forms.BorderStyle.None
                    Case BorderStyles.Style3D : MyBase.BorderStyle = Windows.Forms.BorderStyle.Fixed3D
                    Case Else : MyBase.BorderStyle = Windows.Forms.BorderStyle.FixedSingle
                End Select
            End Set
        End Property

        Public ReadOnly Property Appearance As AppearanceObject
            Get
                Return mAppearance
            End Get
        End Property

        Public ReadOnly Property LookAndFeel As UserLookAndFeel
            Get
                Return mLookAndFeel
            End Get
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ' A GroupBox; its caption is Text, hidden when ShowCaption is False.
    Public Class GroupControl
        Inherits GroupBox
        Implements ISupportInitialize

        Private mCaption As String = ""
        Private mShowCaption As Boolean = True
        Private ReadOnly mAppearance As New AppearanceObject
        Private ReadOnly mAppearanceCaption As New AppearanceObject
        Private ReadOnly mLookAndFeel As New UserLookAndFeel

        <Browsable(True)>
        Public Overrides Property Text As String
            Get
                Return mCaption
            End Get
            Set(ByVal value As String)
                mCaption = If(value, "")
                MyBase.Text = If(mShowCaption, mCaption, "")
                OnTextChanged(EventArgs.Empty)
            End Set
        End Property

        Public Property ShowCaption As Boolean
            Get
                Return mShowCaption
            End Get
            Set(ByVal value As Boolean)
                mShowCaption = value
                MyBase.Text = If(mShowCaption, mCaption, "")
            End Set
        End Property

        Public ReadOnly Property Appearance As AppearanceObject
            Get
                Return mAppearance
            End Get
        End Property

        Public ReadOnly Property AppearanceCaption As AppearanceObject
            Get
                Return mAppearanceCaption
            End Get
        End Property

        Public ReadOnly Property LookAndFeel As UserLookAndFeel
            Get
                Return mLookAndFeel
            End Get
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ' A Button. ImageList may be an ImageCollection: ImageIndex then shows that image.
    Public Class SimpleButton
        Inherits Button

        Private mImageList As Object
        Private mImageIndex As Integer = -1
        Private mImageLocation As ImageLocation = ImageLocation.Default
        Private mToolTip As String = ""
        Private mSuperTip As SuperToolTip
        Private ReadOnly mAppearance As New AppearanceObject
        Private ReadOnly mLookAndFeel As New UserLookAndFeel

        Public Sub New()
            TextImageRelation = TextImageRelation.ImageBeforeText
            UseVisualStyleBackColor = True
        End Sub

        Public Shadows Property ImageList As Object
            Get
                Return mImageList
            End Get
            Set(ByVal value As Object)
                mImageList = value
                ShowListImage()
            End Set
        End Property

        Public Shadows Property ImageIndex As Integer
            Get
                Return mImageIndex
            End Get
            Set(ByVal value As Integer)
                mImageIndex = value
                ShowListImage()
            End Set
        End Property

        Private Sub ShowListImage()
            If mImageList Is Nothing OrElse mImageIndex < 0 Then Return
            Dim img As Image = ImageCollectionHelper.GetImage(mImageList, mImageIndex)
            If img IsNot Nothing Then Image = img
        End Sub

        Public Property ImageLocation As ImageLocation
            Get
                Return mImageLocation
            End Get
            Set(ByVal value As ImageLocation)
                mImageLocation = value
                Select Case value
                    Case ImageLocation.MiddleCenter
                        TextImageRelation = TextImageRelation.Overlay
                        ImageAlign = ContentAlignment.MiddleCenter
                    Case ImageLocation.TopCenter, ImageLocation.TopLeft, ImageLocation.TopRight
                        TextImageRelation = TextImageRelation.ImageAboveText
                        ImageAlign = ContentAlignment.TopCenter
                    Case ImageLocation.BottomCenter, ImageLocation.BottomLeft, ImageLocation.BottomRight
                        TextImageRelation = TextImageRelation.TextAboveImage
                        ImageAlign = ContentAlignment.BottomCenter
                    Case ImageLocation.MiddleRight
                        TextImageRelation = TextImageRelation.TextBeforeImage
                        ImageAlign = ContentAlignment.MiddleRight
                    Case Else
                        TextImageRelation = TextImageRelation.ImageBeforeText
                        ImageAlign = ContentAlignment.MiddleLeft
                End Select
            End Set
        End Property

        ''' <summary>
        ''' StyleController is only stored in this stub, unlike DevExpress, where the controller's
        ''' appearance and look-and-feel settings are applied to the button.
        ''' </summary>
        Public Property StyleController As Object

        Public ReadOnly Property Appearance As AppearanceObject
            Get
                Return mAppearance
            End Get
        End Property

        Public ReadOnly Property LookAndFeel As UserLookAndFeel
            Get
                Return mLookAndFeel
            End Get
        End Property

        Public Property ToolTip As String
            Get
                Return mToolTip
            End Get
            Set(ByVal value As String)
                mToolTip = value
                SharedToolTip.SetTip(Me, mToolTip, mSuperTip)
            End Set
        End Property

        Public Property SuperTip As SuperToolTip
            Get
                Return mSuperTip
            End Get
            Set(ByVal value As SuperToolTip)
                mSuperTip = value
                SharedToolTip.SetTip(Me, mToolTip, mSuperTip)
            End Set
        End Property
    End Class

    ' A button that drops down DropDownControl (a popup menu: anything with ShowPopup(Point), or a ContextMenuStrip).
    Public Class DropDownButton
        Inherits SimpleButton

        Public Property DropDownControl As Object

        ''' <summary>
        ''' No drop-down arrow is drawn in this stub and a click never opens the menu; only a call
        ''' to ShowDropDown does, unlike DevExpress, where clicking the arrow part opens it.
        ''' </summary>
        Public Sub ShowDropDown()
            Dim pt As Point = PointToScreen(New Point(0, Height))
            If TypeOf DropDownControl Is Utils.Menu.IDXDropDownControl Then
                DirectCast(DropDownControl, Utils.Menu.IDXDropDownControl).ShowPopup(pt)
            ElseIf TypeOf DropDownControl Is ContextMenuStrip Then
                DirectCast(DropDownControl, ContextMenuStrip).Show(Me, New Point(0, Height))
            ElseIf DropDownControl IsNot Nothing Then
                CallByName(DropDownControl, "ShowPopup", CallType.Method, pt)
            End If
        End Sub
    End Class

    ' What PopupContainerEdit drops down; OwnerEdit is the editor showing it.
    Public Class PopupContainerControl
        Inherits Panel
        Implements ISupportInitialize

        Public Sub New()
            Visible = False
            BorderStyle = Windows.Forms.BorderStyle.FixedSingle
        End Sub

        Public Property OwnerEdit As PopupContainerEdit

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class SplitGroupPanel
        Inherits Panel
    End Class

    ' Two panels and a splitter between them. Horizontal: side by side. SplitterPosition is the size of the
    ' fixed panel (Panel2 when FixedPanel is Panel2, else Panel1); with FixedPanel None it keeps its proportion
    ' when the control is resized. The user drags the splitter with the mouse.
    Public Class SplitContainerControl
        Inherits Control
        Implements ISupportInitialize

        Private Const SplitterWidth As Integer = 6
        Private ReadOnly mPanel1 As New SplitGroupPanel With {.Name = "Panel1"}
        Private ReadOnly mPanel2 As New SplitGroupPanel With {.Name = "Panel2"}
        Private mHorizontal As Boolean = True
        Private mFixedPanel As SplitFixedPanel = SplitFixedPanel.Panel1
        Private mPosition As Integer = 100
        Private mVisibility As SplitPanelVisibility = SplitPanelVisibility.Both
        Private mCollapsed As Boolean
        Private mCollapsePanel As SplitCollapsePanel = SplitCollapsePanel.None
        Private mLastExtent As Integer
        Private mDragging As Boolean
        Private ReadOnly mAppearance As New AppearanceObject
        Private ReadOnly mLookAndFeel As New UserLookAndFeel

        Public Event SplitterPositionChanged As EventHandler

        Public Sub New()
            SetStyle(ControlStyles.ResizeRedraw, True)
            Controls.Add(mPanel1)
            Controls.Add(mPanel2)
            Size = New Size(400, 300)
            mLastExtent = Extent
        End Sub

        Public ReadOnly Property Panel1 As SplitGroupPanel
            Get
                Return mPanel1
            End Get
        End Property

        Public ReadOnly Property Panel2 As SplitGroupPanel
            Get
                Return mPanel2
            End Get
        End Property

        Public Property Horizontal As Boolean
            Get
                Return mHorizontal
            End Get
            Set(ByVal value As Boolean)
                mHorizontal = value
                mLastExtent = Extent
                PerformLayout()
            End Set
        End Property

        Public Property FixedPanel As SplitFixedPanel
            Get
                Return mFixedPanel
            End Get
            Set(ByVal value As SplitFixedPanel)
                mFixedPanel = value
                PerformLayout()
            End Set
        End Property

        Public Property SplitterPosition As Integer
            Get
                Return mPosition
            End Get
            Set(ByVal value As Integer)
                value = Math.Max(0, value)
                If value = mPosition Then Return
                mPosition = value
                PerformLayout()
                RaiseEvent SplitterPositionChanged(Me, EventArgs.Empty)
            End Set
        End Property

        Public Property PanelVisibility As SplitPanelVisibility
            Get
                Return mVisibility
            End Get
            Set(ByVal value As SplitPanelVisibility)
                mVisibility = value
                PerformLayout()
            End Set
        End Property

        Public Property CollapsePanel As SplitCollapsePanel
            Get
                Return mCollapsePanel
            End Get
            Set(ByVal value As SplitCollapsePanel)
                mCollapsePanel = value
                PerformLayout()
            End Set
        End Property

        ' Collapsed hides CollapsePanel (the fixed panel when none is named).
        Public Property Collapsed As Boolean
            Get
                Return mCollapsed
            End Get
            Set(ByVal value As Boolean)
                If value = mCollapsed Then Return
                mCollapsed = value
                PerformLayout()
            End Set
        End Property

        Public Property ContentImage As Image

        Public ReadOnly Property Appearance As AppearanceObject
            Get
                Return mAppearance
            End Get
        End Property

        Public ReadOnly Property LookAndFeel As UserLookAndFeel
            Get
                Return mLookAndFeel
            End Get
        End Property

        Private ReadOnly Property Extent As Integer
            Get
                Return If(mHorizontal, ClientSize.Width, ClientSize.Height)
            End Get
        End Property

        Private Function ShownPanels() As SplitPanelVisibility
            If mCollapsed Then
                Dim hide As SplitCollapsePanel = mCollapsePanel
                If hide = SplitCollapsePanel.None Then hide = If(mFixedPanel = SplitFixedPanel.Panel2, SplitCollapsePanel.Panel2, SplitCollapsePanel.Panel1)
                If mVisibility = SplitPanelVisibility.Both Then Return If(hide = SplitCollapsePanel.Panel1, SplitPanelVisibility.Panel2, SplitPanelVisibility.Panel1)
            End If
            Return mVisibility
        End Function

        ' Size of Panel1 along the split.
        Private Function Panel1Extent() As Integer
            Dim ext As Integer = Extent
            Dim p1 As Integer = If(mFixedPanel = SplitFixedPanel.Panel2, ext - SplitterWidth - mPosition, mPosition)
            Return Math.Max(0, Math.Min(ext - SplitterWidth, p1))
        End Function

        Protected Overrides Sub OnResize(ByVal e As EventArgs)
            Dim ext As Integer = Extent
            If mFixedPanel = SplitFixedPanel.None AndAlso mLastExtent > 0 AndAlso ext > 0 AndAlso ext <> mLastExtent Then
                mPosition = CInt(Math.Round(mPosition * CDbl(ext) / mLastExtent))
            End If
            If ext > 0 Then mLastExtent = ext
            MyBase.OnResize(e)
        End Sub

        Protected Overrides Sub OnLayout(ByVal e As LayoutEventArgs)
            MyBase.OnLayout(e)
            Dim r As Rectangle = ClientRectangle
            Dim shown As SplitPanelVisibility = ShownPanels()
            mPanel1.Visible = shown <> SplitPanelVisibility.Panel2
            mPanel2.Visible = shown <> SplitPanelVisibility.Panel1
            If shown = SplitPanelVisibility.Panel1 Then
                mPanel1.Bounds = r
            ElseIf shown = SplitPanelVisibility.Panel2 Then
                mPanel2.Bounds = r
            Else
                Dim p1 As Integer = Panel1Extent()
                If mHorizontal Then
                    mPanel1.SetBounds(r.Left, r.Top, p1, r.Height)
                    mPanel2.SetBounds(r.Left + p1 + SplitterWidth, r.Top, Math.Max(0, r.Width - p1 - SplitterWidth), r.Height)
                Else
                    mPanel1.SetBounds(r.Left, r.Top, r.Width, p1)
                    mPanel2.SetBounds(r.Left, r.Top + p1 + SplitterWidth, r.Width, Math.Max(0, r.Height - p1 - SplitterWidth))
                End If
            End If
        End Sub

        Private Function OnSplitter(ByVal pt As Point) As Boolean
            If ShownPanels() <> SplitPanelVisibility.Both Then Return False

            Dim p1 As Integer = Panel1Extent()
            Dim v As Integer = If(mHorizontal, pt.X, pt.Y)
            Return v >= p1 AndAlso v < p1 + SplitterWidth
        End Function

        Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            If e.Button = MouseButtons.Left AndAlso OnSplitter(e.Location) Then
                mDragging = True
                Capture = True
            End If
        End Sub

        Protected Overrides Sub OnMouseMove(ByVal e As MouseEventArgs)
            MyBase.OnMouseMove(e)
            If mDragging Then
                Dim v As Integer = Math.Max(0, Math.Min(Extent - SplitterWidth, If(mHorizontal, e.X, e.Y) - SplitterWidth \ 2))
                SplitterPosition = If(mFixedPanel = SplitFixedPanel.Panel2, Extent - SplitterWidth - v, v)
            Else
                Cursor = If(OnSplitter(e.Location), If(mHorizontal, Cursors.VSplit, Cursors.HSplit), Cursors.Default)
            End If
        End Sub

        Protected Overrides Sub OnMouseUp(ByVal e As MouseEventArgs)
            MyBase.OnMouseUp(e)
            If mDragging Then
                mDragging = False
                Capture = False
            End If
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            PerformLayout()
        End Sub
    End Class

    Public Enum SplitCollapsePanel
        None = 0
        Panel1 = 1
        Panel2 = 2
    End Enum

    ' Shows a MessageBox and returns the button pressed.
    Public NotInheritable Class XtraMessageBox
        Private Sub New()
        End Sub

        Public Shared Function Show(ByVal text As String) As DialogResult
            Return MessageBox.Show(text)
        End Function

        Public Shared Function Show(ByVal text As String, ByVal caption As String) As DialogResult
            Return MessageBox.Show(text, caption)
        End Function

        Public Shared Function Show(ByVal text As String, ByVal caption As String, ByVal buttons As MessageBoxButtons) As DialogResult
            Return MessageBox.Show(text, caption, buttons)
        End Function

        Public Shared Function Show(ByVal text As String, ByVal caption As String, ByVal buttons As MessageBoxButtons, ByVal icon As MessageBoxIcon) As DialogResult
            Return MessageBox.Show(text, caption, buttons, icon)
        End Function

        Public Shared Function Show(ByVal text As String, ByVal caption As String, ByVal buttons As MessageBoxButtons, ByVal icon As MessageBoxIcon, ByVal defaultButton As MessageBoxDefaultButton) As DialogResult
            Return MessageBox.Show(text, caption, buttons, icon, defaultButton)
        End Function

        Public Shared Function Show(ByVal owner As IWin32Window, ByVal text As String) As DialogResult
            Return MessageBox.Show(owner, text)
        End Function

        Public Shared Function Show(ByVal owner As IWin32Window, ByVal text As String, ByVal caption As String) As DialogResult
            Return MessageBox.Show(owner, text, caption)
        End Function

        Public Shared Function Show(ByVal owner As IWin32Window, ByVal text As String, ByVal caption As String, ByVal buttons As MessageBoxButtons) As DialogResult
            Return MessageBox.Show(owner, text, caption, buttons)
        End Function

        Public Shared Function Show(ByVal owner As IWin32Window, ByVal text As String, ByVal caption As String, ByVal buttons As MessageBoxButtons, ByVal icon As MessageBoxIcon) As DialogResult
            Return MessageBox.Show(owner, text, caption, buttons, icon)
        End Function

        Public Shared Function Show(ByVal owner As IWin32Window, ByVal text As String, ByVal caption As String, ByVal buttons As MessageBoxButtons, ByVal icon As MessageBoxIcon, ByVal defaultButton As MessageBoxDefaultButton) As DialogResult
            Return MessageBox.Show(owner, text, caption, buttons, icon, defaultButton)
        End Function
    End Class

    ' Tiles (of the bars part's WindowsUI view): their text and image elements.
    Public Class TileItemElement
        Public Property Text As String = ""
        Public Property Image As Image
        Public Property ImageAlignment As TileItemContentAlignment = TileItemContentAlignment.Default
        Public Property ImageScaleMode As TileItemImageScaleMode = TileItemImageScaleMode.Default
    End Class

    Public Class TileItemElementCollection
        Inherits ChangeNotifyingCollection(Of TileItemElement)
    End Class

    Public Class TileItemAppearances
        Private ReadOnly mNormal As New AppearanceObject
        Public ReadOnly Property Normal As AppearanceObject
            Get
                Return mNormal
            End Get
        End Property
    End Class

End Namespace

Namespace DevExpress.XtraEditors.ButtonPanel

    Public Interface IBaseButton
    End Interface

    Public Interface IButtonProperties
        Property Caption As String
        Property Checked As Boolean
        Property Tag As Object
    End Interface

    Public Interface IButton
        Inherits IBaseButton
        ReadOnly Property Properties As IButtonProperties
    End Interface

    Public Class BaseButtonCollection
        Inherits DevExpress.XtraEditors.Controls.ChangeNotifyingCollection(Of IBaseButton)
    End Class

End Namespace

Namespace DevExpress.XtraEditors.ViewInfo
    Friend Module ViewInfoNote
    End Module
End Namespace

Namespace DevExpress.XtraEditors.Drawing
    Friend Module DrawingNote
    End Module
End Namespace
