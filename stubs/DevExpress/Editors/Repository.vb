' Stand-in for DevExpress.XtraEditors.Repository, .Controls and .Mask (not the real library): the editors'
' settings ("Properties"), their buttons, items and event arguments, written from the calls in
' GARLAVIO and QuaveDor. A RepositoryItem raises PropertiesChanged when a setting that an editor
' shows changes; CreateEditor makes a Windows Forms editor that uses the item (for bars and grids).
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms
Imports DevExpress.Utils
Imports DevExpress.LookAndFeel
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Mask

Namespace DevExpress.XtraEditors.Controls

    Public Enum BorderStyles
        [Default] = 0
        NoBorder = 1
        Simple = 2
        Flat = 3
        HotFlat = 4
        UltraFlat = 5
        Style3D = 6
        Office2003 = 7
    End Enum

    Public Enum ButtonPredefines
        Glyph = 0
        Close = 1
        Right = 2
        Left = 3
        Up = 4
        Down = 5
        OK = 6
        Plus = 7
        Minus = 8
        Ellipsis = 9
        Delete = 10
        Undo = 11
        Redo = 12
        Combo = 13
        SpinUp = 14
        SpinDown = 15
        SpinRight = 16
        SpinLeft = 17
        Clear = 18
        Separator = 19
    End Enum

    Public Enum CheckStyles
        Standard = 0
        Radio = 1
    End Enum

    Public Enum ProgressKind
        Horizontal = 0
        Vertical = 1
    End Enum

    Public Enum ShowDropDown
        Never = 0
        SingleClick = 1
        DoubleClick = 2
    End Enum

    Public Enum TextEditStyles
        Standard = 0
        DisableTextEditor = 1
        HideTextEditor = 2
    End Enum

    ' A Collection that tells when it changes.
    Public Class ChangeNotifyingCollection(Of T)
        Inherits System.Collections.ObjectModel.Collection(Of T)

        Public Event CollectionChanged As EventHandler

        Public Sub AddRange(ByVal values As IEnumerable(Of T))
            For Each it As T In values
                Items.Add(it)
            Next
            OnCollectionChanged()
        End Sub

        Protected Overridable Sub OnCollectionChanged()
            RaiseEvent CollectionChanged(Me, EventArgs.Empty)
        End Sub

        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As T)
            MyBase.InsertItem(index, item)
            OnCollectionChanged()
        End Sub

        Protected Overrides Sub RemoveItem(ByVal index As Integer)
            MyBase.RemoveItem(index)
            OnCollectionChanged()
        End Sub

        Protected Overrides Sub SetItem(ByVal index As Integer, ByVal item As T)
            MyBase.SetItem(index, item)
            OnCollectionChanged()
        End Sub

        Protected Overrides Sub ClearItems()
            MyBase.ClearItems()
            OnCollectionChanged()
        End Sub
    End Class

    Public Class EditorButton
        Public Sub New()
            Me.New(ButtonPredefines.Combo)
        End Sub

        Public Sub New(ByVal kind As ButtonPredefines)
            Me.Kind = kind
        End Sub

        Public Property Kind As ButtonPredefines
        Public Property Caption As String = ""
        Public Property Visible As Boolean = True
        Public Property Enabled As Boolean = True
        Public Property Image As Image
        Public Property Tag As Object

        ' What the button shows: its caption, or a sign for its kind.
        Public Function DisplayText() As String
            If Caption <> "" Then Return Caption
            Select Case Kind
                Case ButtonPredefines.Combo, ButtonPredefines.Down, ButtonPredefines.SpinDown : Return "v"
                Case ButtonPredefines.Up, ButtonPredefines.SpinUp : Return "^"
                Case ButtonPredefines.Plus : Return "+"
                Case ButtonPredefines.Minus : Return "-"
                Case ButtonPredefines.Close, ButtonPredefines.Delete, ButtonPredefines.Clear : Return "x"
                Case ButtonPredefines.OK : Return "OK"
                Case ButtonPredefines.Left, ButtonPredefines.SpinLeft : Return "<"
                Case ButtonPredefines.Right, ButtonPredefines.SpinRight : Return ">"
                Case Else : Return "..."
            End Select
        End Function
    End Class

    Public Class EditorButtonCollection
        Inherits ChangeNotifyingCollection(Of EditorButton)
    End Class

    Public Class ButtonPressedEventArgs
        Inherits EventArgs
        Public Sub New(ByVal button As EditorButton)
            Me.Button = button
        End Sub
        Public ReadOnly Property Button As EditorButton
    End Class

    Public Delegate Sub ButtonPressedEventHandler(ByVal sender As Object, ByVal e As ButtonPressedEventArgs)

    ' EditValueChanging: Cancel keeps the old value; NewValue may be replaced.
    Public Class ChangingEventArgs
        Inherits CancelEventArgs
        Public Sub New(ByVal oldValue As Object, ByVal newValue As Object)
            Me.OldValue = oldValue
            Me.NewValue = newValue
        End Sub
        Public ReadOnly Property OldValue As Object
        Public Property NewValue As Object
    End Class

    Public Delegate Sub ChangingEventHandler(ByVal sender As Object, ByVal e As ChangingEventArgs)

    Public Class RadioGroupItem
        Public Sub New()
        End Sub
        Public Sub New(ByVal value As Object, ByVal description As String)
            Me.Value = value
            Me.Description = description
        End Sub
        Public Property Value As Object
        Public Property Description As String = ""
        Public Overrides Function ToString() As String
            Return Description
        End Function
    End Class

    Public Class RadioGroupItemCollection
        Inherits ChangeNotifyingCollection(Of RadioGroupItem)

        Public Function GetItemIndexByValue(ByVal value As Object) As Integer
            For i As Integer = 0 To Count - 1
                If EditValues.AreEqual(Me(i).Value, value) Then Return i
            Next
            Return -1
        End Function
    End Class

    Public Class ComboBoxItemCollection
        Inherits ChangeNotifyingCollection(Of Object)
    End Class

    ' Equality of edit values: numbers by value whatever their type, the rest by Equals.
    Public NotInheritable Class EditValues
        Private Sub New()
        End Sub

        Public Shared Function AreEqual(ByVal a As Object, ByVal b As Object) As Boolean
            If a Is Nothing OrElse IsDBNull(a) Then Return b Is Nothing OrElse IsDBNull(b)
            If b Is Nothing OrElse IsDBNull(b) Then Return False
            If IsNumber(a) AndAlso IsNumber(b) Then Return Convert.ToDouble(a) = Convert.ToDouble(b)
            Return a.Equals(b)
        End Function

        Public Shared Function IsNumber(ByVal v As Object) As Boolean
            Select Case Type.GetTypeCode(v.GetType())
                Case TypeCode.Byte, TypeCode.SByte, TypeCode.Int16, TypeCode.UInt16, TypeCode.Int32, TypeCode.UInt32,
                     TypeCode.Int64, TypeCode.UInt64, TypeCode.Single, TypeCode.Double, TypeCode.Decimal
                    Return True
            End Select
            Return False
        End Function
    End Class

End Namespace

Namespace DevExpress.XtraEditors.Mask

    Public Enum MaskType
        None = 0
        DateTime = 1
        DateTimeAdvancingCaret = 2
        Numeric = 3
        RegEx = 4
        Regular = 5
        Simple = 6
        Custom = 7
    End Enum

    Public Class MaskProperties
        Public Property EditMask As String = ""
        Public Property MaskType As MaskType = MaskType.None
        Public Property UseMaskAsDisplayFormat As Boolean
    End Class

End Namespace

Namespace DevExpress.XtraEditors.Repository

    Public Enum ScrollThumbStyle
        ClassicThumb = 0
        Rectangle = 1
    End Enum

    ' Settings of an editor. Editors listen to PropertiesChanged and show the settings.
    Public Class RepositoryItem
        Inherits Component
        Implements ISupportInitialize

        Private mReadOnly As Boolean
        Private mInit As Integer
        Private ReadOnly mAppearance As New AppearanceObject
        Private ReadOnly mLookAndFeel As New UserLookAndFeel
        Private ReadOnly mDisplayFormat As New FormatInfo
        Private ReadOnly mEditFormat As New FormatInfo

        Public Event PropertiesChanged As EventHandler

        ''' <summary>
        ''' These settings are plain properties that raise no PropertiesChanged in this stub, so an
        ''' editor already made keeps showing the old value, whereas DevExpress updates the editors
        ''' that use the item when such a setting changes.
        ''' </summary>
        Public Property Name As String = ""
        Public Property AutoHeight As Boolean = True
        Public Property Tag As Object
        Public Property NullText As String = ""
        Public Property BorderStyle As BorderStyles = BorderStyles.Default

        Public Property [ReadOnly] As Boolean
            Get
                Return mReadOnly
            End Get
            Set(ByVal value As Boolean)
                mReadOnly = value
                OnPropertiesChanged()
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
        Public ReadOnly Property DisplayFormat As FormatInfo
            Get
                Return mDisplayFormat
            End Get
        End Property
        Public ReadOnly Property EditFormat As FormatInfo
            Get
                Return mEditFormat
            End Get
        End Property

        ' The text shown for a value, through DisplayFormat.
        Public Overridable Function GetDisplayText(ByVal value As Object) As String
            Return mDisplayFormat.GetDisplayText(value)
        End Function

        ' A Windows Forms editor that uses these settings.
        Public Overridable Function CreateEditor() As Control
            ' Gives a Windows Forms Control in this stub, whereas DevExpress CreateEditor returns
            ' a BaseEdit.
            Dim ed As New TextEdit
            ed.UseProperties(Me)
            Return ed
        End Function

        ' True between BeginInit and EndInit (the designer's InitializeComponent): editors raise no value events then.
        Public ReadOnly Property IsLoading As Boolean
            Get
                Return mInit > 0
            End Get
        End Property

        Protected Sub OnPropertiesChanged()
            If mInit = 0 Then RaiseEvent PropertiesChanged(Me, EventArgs.Empty)
        End Sub

        Protected Sub CollectionChangedHandler(ByVal sender As Object, ByVal e As EventArgs)
            OnPropertiesChanged()
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            mInit += 1
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            If mInit > 0 Then mInit -= 1
            OnPropertiesChanged()
        End Sub
    End Class

    Public Class RepositoryItemCollection
        Inherits ChangeNotifyingCollection(Of RepositoryItem)
    End Class

    Public Class RepositoryItemTextEdit
        Inherits RepositoryItem

        Private mMaxLength As Integer
        Private mPasswordChar As Char = ChrW(0)
        Private ReadOnly mMask As New MaskProperties

        Public Property NullValuePrompt As String = ""
        Public Property HideSelection As Boolean = True

        Public Property MaxLength As Integer
            Get
                Return mMaxLength
            End Get
            Set(ByVal value As Integer)
                mMaxLength = value
                OnPropertiesChanged()
            End Set
        End Property

        Public Property PasswordChar As Char
            Get
                Return mPasswordChar
            End Get
            Set(ByVal value As Char)
                mPasswordChar = value
                OnPropertiesChanged()
            End Set
        End Property

        Public ReadOnly Property Mask As MaskProperties
            Get
                Return mMask
            End Get
        End Property

        Public Overrides Function GetDisplayText(ByVal value As Object) As String
            If DisplayFormat.FormatType = FormatType.None AndAlso mMask.UseMaskAsDisplayFormat AndAlso mMask.EditMask <> "" Then
                Dim f As New FormatInfo With {.FormatType = FormatType.Custom, .FormatString = mMask.EditMask}
                Return f.GetDisplayText(value)
            End If
            Return MyBase.GetDisplayText(value)
        End Function
    End Class

    Public Class RepositoryItemButtonEdit
        Inherits RepositoryItemTextEdit

        Private ReadOnly mButtons As New EditorButtonCollection
        Private mTextEditStyle As TextEditStyles = TextEditStyles.Standard

        Public Event ButtonClick As ButtonPressedEventHandler
        Public Event ButtonPressed As ButtonPressedEventHandler

        Public Sub New()
            AddHandler mButtons.CollectionChanged, AddressOf CollectionChangedHandler
        End Sub

        Public ReadOnly Property Buttons As EditorButtonCollection
            Get
                Return mButtons
            End Get
        End Property

        Public Property TextEditStyle As TextEditStyles
            Get
                Return mTextEditStyle
            End Get
            Set(ByVal value As TextEditStyles)
                mTextEditStyle = value
                OnPropertiesChanged()
            End Set
        End Property

        Public Sub RaiseButtonClick(ByVal sender As Object, ByVal e As ButtonPressedEventArgs)
            ' Raises ButtonPressed and then ButtonClick from the one call in this stub, whereas
            ' DevExpress has separate RaiseButtonPressed and RaiseButtonClick methods.
            RaiseEvent ButtonPressed(sender, e)
            RaiseEvent ButtonClick(sender, e)
        End Sub

        Public Overrides Function CreateEditor() As Control
            Dim ed As New ButtonEdit
            ed.UseProperties(Me)
            Return ed
        End Function
    End Class

    Public Class RepositoryItemPopupBase
        Inherits RepositoryItemButtonEdit
        Public Property ShowDropDown As ShowDropDown = ShowDropDown.SingleClick
    End Class

    Public Class RepositoryItemMemoEdit
        Inherits RepositoryItemTextEdit

        Private mScrollBars As ScrollBars = ScrollBars.Vertical
        Private mWordWrap As Boolean = True

        Public Property ScrollBars As ScrollBars
            Get
                Return mScrollBars
            End Get
            Set(ByVal value As ScrollBars)
                mScrollBars = value
                OnPropertiesChanged()
            End Set
        End Property

        Public Property WordWrap As Boolean
            Get
                Return mWordWrap
            End Get
            Set(ByVal value As Boolean)
                mWordWrap = value
                OnPropertiesChanged()
            End Set
        End Property

        Public Overrides Function CreateEditor() As Control
            Dim ed As New MemoEdit
            ed.UseProperties(Me)
            Return ed
        End Function
    End Class

    ' MinValue = MaxValue = 0 means no limits.
    Public Class RepositoryItemSpinEdit
        Inherits RepositoryItemButtonEdit

        Private mMin As Decimal
        Private mMax As Decimal
        Private mIncrement As Decimal = 1D
        Private mIsFloat As Boolean = True

        Public Property MinValue As Decimal
            Get
                Return mMin
            End Get
            Set(ByVal value As Decimal)
                mMin = value
                OnPropertiesChanged()
            End Set
        End Property

        Public Property MaxValue As Decimal
            Get
                Return mMax
            End Get
            Set(ByVal value As Decimal)
                mMax = value
                OnPropertiesChanged()
            End Set
        End Property

        Public Property Increment As Decimal
            Get
                Return mIncrement
            End Get
            Set(ByVal value As Decimal)
                mIncrement = value
                OnPropertiesChanged()
            End Set
        End Property

        Public Property IsFloatValue As Boolean
            Get
                Return mIsFloat
            End Get
            Set(ByVal value As Boolean)
                mIsFloat = value
                OnPropertiesChanged()
            End Set
        End Property

        Public ReadOnly Property HasLimits As Boolean
            Get
                Return mMin <> 0D OrElse mMax <> 0D
            End Get
        End Property

        ' The value as the editor keeps it: a Decimal, whole if not IsFloatValue, within the limits.
        Public Function CheckValue(ByVal value As Decimal) As Decimal
            If Not mIsFloat Then value = Math.Round(value)
            If HasLimits Then
                If value < mMin Then value = mMin
                If value > mMax AndAlso mMax >= mMin Then value = mMax
            End If
            Return value
        End Function

        Public Overrides Function CreateEditor() As Control
            Dim ed As New SpinEdit
            ed.UseProperties(Me)
            Return ed
        End Function
    End Class

    Public Class RepositoryItemCalcEdit
        Inherits RepositoryItemPopupBase
        Public Overrides Function CreateEditor() As Control
            Dim ed As New CalcEdit
            ed.UseProperties(Me)
            Return ed
        End Function
    End Class

    ''' <summary>
    ''' Inherits CreateEditor from RepositoryItemButtonEdit, so this stub makes a ButtonEdit,
    ''' whereas DevExpress makes a TimeEdit for this item.
    ''' </summary>
    Public Class RepositoryItemTimeEdit
        Inherits RepositoryItemButtonEdit
    End Class

    ' MinValue/MaxValue = Date.MinValue means no limit.
    Public Class RepositoryItemDateEdit
        Inherits RepositoryItemPopupBase

        Private mMin As Date = Date.MinValue
        Private mMax As Date = Date.MinValue
        Private ReadOnly mVista As New RepositoryItemTimeEdit

        Public Property AllowNullInput As DefaultBoolean = DefaultBoolean.Default
        Public Property NullDate As Object
        Public Property VistaDisplayMode As DefaultBoolean = DefaultBoolean.Default
        Public Property VistaEditTime As DefaultBoolean = DefaultBoolean.Default

        Public ReadOnly Property VistaTimeProperties As RepositoryItemTimeEdit
            Get
                Return mVista
            End Get
        End Property

        Public Property MinValue As Date
            Get
                Return mMin
            End Get
            Set(ByVal value As Date)
                mMin = value
                OnPropertiesChanged()
            End Set
        End Property

        Public Property MaxValue As Date
            Get
                Return mMax
            End Get
            Set(ByVal value As Date)
                mMax = value
                OnPropertiesChanged()
            End Set
        End Property

        ' The display pattern: DisplayFormat's, else the mask's, else date and time.
        Public Function DatePattern() As String
            Dim s As String = DisplayFormat.FormatString
            If String.IsNullOrEmpty(s) Then s = Mask.EditMask
            ' With neither a display format nor a mask, this stub shows date and time, whereas a
            ' DevExpress DateEdit shows the culture's short date by default.
            If String.IsNullOrEmpty(s) Then Return "yyyy-MM-dd HH:mm:ss"
            If s.StartsWith("{0:") AndAlso s.EndsWith("}") Then s = s.Substring(3, s.Length - 4)
            Select Case s
                Case "d" : Return Globalization.CultureInfo.CurrentCulture.DateTimeFormat.ShortDatePattern
                Case "D" : Return Globalization.CultureInfo.CurrentCulture.DateTimeFormat.LongDatePattern
                Case "t" : Return Globalization.CultureInfo.CurrentCulture.DateTimeFormat.ShortTimePattern
                Case "T" : Return Globalization.CultureInfo.CurrentCulture.DateTimeFormat.LongTimePattern
                Case "g", "G", "f", "F" : Return Globalization.CultureInfo.CurrentCulture.DateTimeFormat.ShortDatePattern & " " & Globalization.CultureInfo.CurrentCulture.DateTimeFormat.LongTimePattern
            End Select
            Return s
        End Function

        Public Overrides Function CreateEditor() As Control
            Dim ed As New DateEdit
            ed.UseProperties(Me)
            Return ed
        End Function
    End Class

    Public Class RepositoryItemComboBox
        Inherits RepositoryItemPopupBase

        Private ReadOnly mItems As New ComboBoxItemCollection

        Public Sub New()
            AddHandler mItems.CollectionChanged, AddressOf CollectionChangedHandler
        End Sub

        Public ReadOnly Property Items As ComboBoxItemCollection
            Get
                Return mItems
            End Get
        End Property

        Public Overrides Function CreateEditor() As Control
            Dim ed As New ComboBoxEdit
            ed.UseProperties(Me)
            Return ed
        End Function
    End Class

    ''' <summary>
    ''' Inherits CreateEditor from RepositoryItemComboBox, so this stub makes a ComboBoxEdit,
    ''' whereas DevExpress makes an MRUEdit for this item.
    ''' </summary>
    Public Class RepositoryItemMRUEdit
        Inherits RepositoryItemComboBox
    End Class

    ' Its items are the installed font families.
    Public Class RepositoryItemFontEdit
        Inherits RepositoryItemComboBox

        Public Sub New()
            For Each ff As FontFamily In FontFamily.Families
                Items.Add(ff.Name)
            Next
        End Sub

        Public Overrides Function CreateEditor() As Control
            Dim ed As New FontEdit
            ed.UseProperties(Me)
            Return ed
        End Function
    End Class

    Public Class RepositoryItemColorEdit
        Inherits RepositoryItemPopupBase
        Public Overrides Function CreateEditor() As Control
            Dim ed As New ColorEdit
            ed.UseProperties(Me)
            Return ed
        End Function
    End Class

    Public Class RepositoryItemPopupContainerEdit
        Inherits RepositoryItemPopupBase
        Public Property PopupControl As PopupContainerControl

        Public Overrides Function CreateEditor() As Control
            Dim ed As New PopupContainerEdit
            ed.UseProperties(Me)
            Return ed
        End Function
    End Class

    Public Class RepositoryItemCheckEdit
        Inherits RepositoryItem

        Private mCaption As String = "Check"
        Private mRadioGroupIndex As Integer = -1

        Public Property CheckStyle As CheckStyles = CheckStyles.Standard
        Public Property GlyphAlignment As HorzAlignment = HorzAlignment.Default

        Public Property Caption As String
            Get
                Return mCaption
            End Get
            Set(ByVal value As String)
                mCaption = value
                OnPropertiesChanged()
            End Set
        End Property

        Friend Sub SetCaptionQuietly(ByVal value As String)
            mCaption = value
        End Sub

        Public Property RadioGroupIndex As Integer
            Get
                Return mRadioGroupIndex
            End Get
            Set(ByVal value As Integer)
                mRadioGroupIndex = value
                OnPropertiesChanged()
            End Set
        End Property

        Public Overrides Function CreateEditor() As Control
            Dim ed As New CheckEdit
            ed.UseProperties(Me)
            Return ed
        End Function
    End Class

    Public Class RepositoryItemRadioGroup
        Inherits RepositoryItem

        Private ReadOnly mItems As New RadioGroupItemCollection
        Public Property GlyphAlignment As HorzAlignment = HorzAlignment.Default

        Public Sub New()
            AddHandler mItems.CollectionChanged, AddressOf CollectionChangedHandler
        End Sub

        Public ReadOnly Property Items As RadioGroupItemCollection
            Get
                Return mItems
            End Get
        End Property

        Public Overrides Function GetDisplayText(ByVal value As Object) As String
            Dim i As Integer = mItems.GetItemIndexByValue(value)
            If i >= 0 Then Return mItems(i).Description
            Return MyBase.GetDisplayText(value)
        End Function

        Public Overrides Function CreateEditor() As Control
            Dim ed As New RadioGroup
            ed.UseProperties(Me)
            Return ed
        End Function
    End Class

    Public Class RepositoryItemProgressBar
        Inherits RepositoryItem

        Private mMin As Integer
        Private mMax As Integer = 100
        Private mStep As Integer = 10

        Public Property ShowTitle As Boolean
        Public Property StartColor As Color = Color.Empty
        Public Property EndColor As Color = Color.Empty
        Public Property ProgressKind As ProgressKind = ProgressKind.Horizontal

        Public Property Minimum As Integer
            Get
                Return mMin
            End Get
            Set(ByVal value As Integer)
                mMin = value
                OnPropertiesChanged()
            End Set
        End Property

        Public Property Maximum As Integer
            Get
                Return mMax
            End Get
            Set(ByVal value As Integer)
                mMax = value
                OnPropertiesChanged()
            End Set
        End Property

        Public Property [Step] As Integer
            Get
                Return mStep
            End Get
            Set(ByVal value As Integer)
                mStep = value
                OnPropertiesChanged()
            End Set
        End Property

        Public Overrides Function CreateEditor() As Control
            Dim ed As New ProgressBarControl
            ed.UseProperties(Me)
            Return ed
        End Function
    End Class

    Public Class RepositoryItemTrackBar
        Inherits RepositoryItem

        Private mMin As Integer
        Private mMax As Integer = 10

        Public Property Minimum As Integer
            Get
                Return mMin
            End Get
            Set(ByVal value As Integer)
                mMin = value
                OnPropertiesChanged()
            End Set
        End Property

        Public Property Maximum As Integer
            Get
                Return mMax
            End Get
            Set(ByVal value As Integer)
                mMax = value
                OnPropertiesChanged()
            End Set
        End Property

        Public Overrides Function CreateEditor() As Control
            Dim ed As New TrackBarControl
            ed.UseProperties(Me)
            Return ed
        End Function
    End Class

    Public Class RepositoryItemZoomTrackBar
        Inherits RepositoryItemTrackBar
        Public Property Middle As Integer = 5
        Public Property ScrollThumbStyle As ScrollThumbStyle = ScrollThumbStyle.ClassicThumb

        Public Overrides Function CreateEditor() As Control
            Dim ed As New ZoomTrackBarControl
            ed.UseProperties(Me)
            Return ed
        End Function
    End Class

End Namespace
