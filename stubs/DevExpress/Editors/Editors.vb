' Stand-in for DevExpress.XtraEditors editors (not the real library), written from the calls in
' GARLAVIO and QuaveDor. Each BaseEdit is a UserControl that hosts a Windows Forms control (TextBox,
' NumericUpDown, DateTimePicker, ComboBox...) and keeps EditValue; EditValueChanging (cancelable) and
' EditValueChanged are raised whenever the value changes, from code or from the user.
Imports System.ComponentModel
Imports System.Drawing
Imports System.Globalization
Imports System.Windows.Forms
Imports DevExpress.Utils
Imports DevExpress.LookAndFeel
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository

Namespace DevExpress.XtraEditors

    Public Class BaseEdit
        Inherits UserControl

        Private mProperties As RepositoryItem
        Private mEditValue As Object
        Private mShowing As Integer
        Private mToolTip As String = ""
        Private mSuperTip As SuperToolTip
        Private ReadOnly mLookAndFeel As New UserLookAndFeel
        Protected Inner As Control

        Public Event EditValueChanged As EventHandler
        Public Event EditValueChanging As ChangingEventHandler

        Public Sub New()
            Inner = CreateInner()
            If Inner IsNot Nothing Then
                AddHandler Inner.TextChanged, AddressOf InnerTextChanged
                AddHandler Inner.Click, Sub(s, e) OnClick(e)
                AddHandler Inner.DoubleClick, Sub(s, e) OnDoubleClick(e)
                AddHandler Inner.KeyDown, Sub(s, e) OnKeyDown(e)
                AddHandler Inner.KeyPress, Sub(s, e) OnKeyPress(e)
                AddHandler Inner.KeyUp, Sub(s, e) OnKeyUp(e)
                AddHandler Inner.MouseDown, Sub(s, e) OnMouseDown(e)
                AddHandler Inner.MouseUp, Sub(s, e) OnMouseUp(e)
                Controls.Add(Inner)
            End If
            Size = New Size(100, 20)
            UseProperties(CreateProperties())
        End Sub

        Protected Overridable Function CreateInner() As Control
            Return Nothing
        End Function

        Protected Overridable Function CreateProperties() As RepositoryItem
            Return New RepositoryItem
        End Function

        ' Makes the editor use the given settings (used by RepositoryItem.CreateEditor).
        Public Sub UseProperties(ByVal item As RepositoryItem)
            If mProperties IsNot Nothing Then RemoveHandler mProperties.PropertiesChanged, AddressOf PropertiesChangedHandler
            mProperties = item
            AddHandler mProperties.PropertiesChanged, AddressOf PropertiesChangedHandler
            PropertiesChangedHandler(Me, EventArgs.Empty)
        End Sub

        Private Sub PropertiesChangedHandler(ByVal sender As Object, ByVal e As EventArgs)
            mShowing += 1
            Try
                ApplyProperties()
            Finally
                mShowing -= 1
            End Try
            ShowEditValue()
        End Sub

        Public ReadOnly Property Properties As RepositoryItem
            Get
                Return mProperties
            End Get
        End Property

        ' Shows the settings in the hosted control.
        Protected Overridable Sub ApplyProperties()
        End Sub

        ' Shows EditValue in the hosted control (without feeding it back).
        Protected Sub ShowEditValue()
            mShowing += 1
            Try
                ShowValue(mEditValue)
            Finally
                mShowing -= 1
            End Try
        End Sub

        Protected Overridable Sub ShowValue(ByVal value As Object)
            If Inner IsNot Nothing Then Inner.Text = mProperties.GetDisplayText(value)
        End Sub

        ' Turns a value given from code into the kind the editor keeps.
        Protected Overridable Function ConvertValue(ByVal value As Object) As Object
            Return value
        End Function

        Protected ReadOnly Property IsShowing As Boolean
            Get
                Return mShowing > 0
            End Get
        End Property

        Public Overridable Property EditValue As Object
            Get
                Return mEditValue
            End Get
            Set(ByVal value As Object)
                ChangeEditValue(value)
                ShowEditValue()
            End Set
        End Property

        ' The user (or code) gives a new value: Changing may cancel it, then Changed is raised.
        Protected Function ChangeEditValue(ByVal newValue As Object) As Boolean
            newValue = ConvertValue(newValue)
            If EditValues.AreEqual(mEditValue, newValue) AndAlso (mEditValue Is Nothing OrElse newValue Is Nothing OrElse mEditValue.GetType() Is newValue.GetType()) Then Return True
            If mProperties IsNot Nothing AndAlso mProperties.IsLoading Then
                mEditValue = newValue
                Return True
            End If
            Dim e As New ChangingEventArgs(mEditValue, newValue)
            OnEditValueChanging(e)
            If e.Cancel Then
                ShowEditValue()
                Return False
            End If
            mEditValue = e.NewValue
            OnEditValueChanged(EventArgs.Empty)
            Return True
        End Function

        ' Called when the hosted control's value changed by the user.
        Protected Sub UserChangedValue(ByVal newValue As Object)
            If IsShowing Then Return
            If mProperties.ReadOnly Then
                ShowEditValue()
                Return
            End If
            If Not ChangeEditValue(newValue) Then ShowEditValue()
        End Sub

        Protected Overridable Sub OnEditValueChanging(ByVal e As ChangingEventArgs)
            RaiseEvent EditValueChanging(Me, e)
        End Sub

        Protected Overridable Sub OnEditValueChanged(ByVal e As EventArgs)
            RaiseEvent EditValueChanged(Me, e)
        End Sub

        Private Sub InnerTextChanged(ByVal sender As Object, ByVal e As EventArgs)
            OnInnerTextChanged()
            OnTextChanged(EventArgs.Empty)
        End Sub

        Protected Overridable Sub OnInnerTextChanged()
        End Sub

        <Browsable(True), EditorBrowsable(EditorBrowsableState.Always)>
        Public Overrides Property Text As String
            Get
                If Inner Is Nothing Then Return MyBase.Text
                Return Inner.Text
            End Get
            Set(ByVal value As String)
                If Inner Is Nothing Then
                    MyBase.Text = value
                ElseIf mProperties IsNot Nothing AndAlso mProperties.ReadOnly Then
                    ' Code may still set the text of a read-only editor; only the user can't.
                    If ChangeEditValue(value) Then ShowEditValue()
                Else
                    Inner.Text = value
                End If
            End Set
        End Property

        ' The hosted control fills the editor (Mono does not re-dock a multi-line TextBox's height).
        Protected Overrides Sub OnLayout(ByVal e As LayoutEventArgs)
            MyBase.OnLayout(e)
            LayoutInner()
        End Sub

        Protected Overridable Sub LayoutInner()
            If Inner IsNot Nothing Then Inner.SetBounds(0, 0, ClientSize.Width, ClientSize.Height)
        End Sub

        Protected Overrides Sub OnGotFocus(ByVal e As EventArgs)
            MyBase.OnGotFocus(e)
            If Inner IsNot Nothing AndAlso Inner.CanFocus Then Inner.Focus()
        End Sub

        Public Property StyleController As Object
        Public Property MenuManager As Object
        ''' <summary>
        ''' BorderStyle is only stored in this stub; the hosted control's border never follows it,
        ''' unlike DevExpress, which draws the editor's border to match.
        ''' </summary>
        Public Shadows Property BorderStyle As BorderStyles = BorderStyles.Default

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
                If Inner IsNot Nothing Then SharedToolTip.SetTip(Inner, mToolTip, mSuperTip)
            End Set
        End Property

        Public Property SuperTip As SuperToolTip
            Get
                Return mSuperTip
            End Get
            Set(ByVal value As SuperToolTip)
                mSuperTip = value
                SharedToolTip.SetTip(Me, mToolTip, mSuperTip)
                If Inner IsNot Nothing Then SharedToolTip.SetTip(Inner, mToolTip, mSuperTip)
            End Set
        End Property
    End Class

    Public Class TextEdit
        Inherits BaseEdit

        Protected Overrides Function CreateInner() As Control
            Return New TextBox
        End Function

        Protected Overrides Function CreateProperties() As RepositoryItem
            Return New RepositoryItemTextEdit
        End Function

        Public Shadows ReadOnly Property Properties As RepositoryItemTextEdit
            Get
                Return DirectCast(MyBase.Properties, RepositoryItemTextEdit)
            End Get
        End Property

        Protected ReadOnly Property TextBox As TextBox
            Get
                Return TryCast(Inner, TextBox)
            End Get
        End Property

        Protected Overrides Sub ApplyProperties()
            If TextBox Is Nothing Then Return
            Dim p As RepositoryItemTextEdit = Properties
            TextBox.ReadOnly = p.ReadOnly
            ' A MaxLength of 0 means no limit in DevExpress, but here it becomes the TextBox
            ' default of 32767 characters, so a longer text can't be typed in.
            TextBox.MaxLength = If(p.MaxLength > 0, p.MaxLength, 32767)
            TextBox.PasswordChar = p.PasswordChar
            TextBox.HideSelection = p.HideSelection
        End Sub

        Protected Overrides Sub OnInnerTextChanged()
            If TextBox IsNot Nothing Then UserChangedValue(TextBox.Text)
        End Sub

        Public Sub SelectAll()
            If TextBox IsNot Nothing Then TextBox.SelectAll()
        End Sub
    End Class

    Public Class MemoEdit
        Inherits TextEdit

        Protected Overrides Function CreateInner() As Control
            Return New TextBox With {.AutoSize = False, .Multiline = True, .AcceptsReturn = True, .ScrollBars = ScrollBars.Vertical}
        End Function

        Protected Overrides Function CreateProperties() As RepositoryItem
            Return New RepositoryItemMemoEdit
        End Function

        Public Shadows ReadOnly Property Properties As RepositoryItemMemoEdit
            Get
                Return DirectCast(MyBase.Properties, RepositoryItemMemoEdit)
            End Get
        End Property

        Protected Overrides Sub ApplyProperties()
            MyBase.ApplyProperties()
            TextBox.ScrollBars = Properties.ScrollBars
            TextBox.WordWrap = Properties.WordWrap
        End Sub
    End Class

    ' A text box with the buttons of Properties.Buttons at its right; a click raises ButtonClick.
    Public Class ButtonEdit
        Inherits TextEdit

        Private mButtonPanel As FlowLayoutPanel

        Public Event ButtonClick As ButtonPressedEventHandler

        Protected Overrides Function CreateProperties() As RepositoryItem
            Return New RepositoryItemButtonEdit
        End Function

        Public Shadows ReadOnly Property Properties As RepositoryItemButtonEdit
            Get
                Return DirectCast(MyBase.Properties, RepositoryItemButtonEdit)
            End Get
        End Property

        Protected Overrides Sub ApplyProperties()
            MyBase.ApplyProperties()
            If TextBox IsNot Nothing Then TextBox.ReadOnly = Properties.ReadOnly OrElse Properties.TextEditStyle <> TextEditStyles.Standard
            If mButtonPanel Is Nothing Then
                mButtonPanel = New FlowLayoutPanel With {.AutoSize = True, .WrapContents = False, .Margin = Padding.Empty, .Padding = Padding.Empty}
                Controls.Add(mButtonPanel)
            End If
            mButtonPanel.Controls.Clear()
            For Each eb As EditorButton In Properties.Buttons
                If Not eb.Visible Then Continue For
                Dim b As New Button With {.Text = eb.DisplayText(), .Image = eb.Image, .Enabled = eb.Enabled, .Tag = eb, .Margin = Padding.Empty,
                                          .Width = 20, .Height = Math.Max(18, Height), .TabStop = False, .FlatStyle = FlatStyle.System}
                AddHandler b.Click, Sub(s, e) PerformButtonClick(DirectCast(DirectCast(s, Button).Tag, EditorButton))
                mButtonPanel.Controls.Add(b)
            Next
            mButtonPanel.Visible = mButtonPanel.Controls.Count > 0
            LayoutInner()
        End Sub

        Protected Overrides Sub LayoutInner()
            Dim w As Integer = 0
            If mButtonPanel IsNot Nothing AndAlso mButtonPanel.Visible Then
                For Each b As Control In mButtonPanel.Controls
                    w += b.Width
                    b.Height = ClientSize.Height
                Next
                mButtonPanel.SetBounds(ClientSize.Width - w, 0, w, ClientSize.Height)
            End If
            If Inner IsNot Nothing Then Inner.SetBounds(0, 0, Math.Max(0, ClientSize.Width - w), ClientSize.Height)
        End Sub

        Public Sub PerformButtonClick(ByVal button As EditorButton)
            Dim e As New ButtonPressedEventArgs(button)
            Properties.RaiseButtonClick(Me, e)
            RaiseEvent ButtonClick(Me, e)
            OnButtonClick(e)
        End Sub

        Protected Overridable Sub OnButtonClick(ByVal e As ButtonPressedEventArgs)
        End Sub
    End Class

    ' Shows Properties.PopupControl under the editor when its button is pressed.
    Public Class PopupContainerEdit
        Inherits ButtonEdit

        Private mDropDown As ToolStripDropDown

        Protected Overrides Function CreateProperties() As RepositoryItem
            Return New RepositoryItemPopupContainerEdit
        End Function

        Public Shadows ReadOnly Property Properties As RepositoryItemPopupContainerEdit
            Get
                Return DirectCast(MyBase.Properties, RepositoryItemPopupContainerEdit)
            End Get
        End Property

        Protected Overrides Sub ApplyProperties()
            If Properties.Buttons.Count = 0 Then Properties.Buttons.Add(New EditorButton(ButtonPredefines.Combo))
            MyBase.ApplyProperties()
        End Sub

        Protected Overrides Sub OnButtonClick(ByVal e As ButtonPressedEventArgs)
            ShowPopup()
        End Sub

        ' The popup control moves once into a drop-down, at its top left (Mono's host leaves a control
        ' where it stood), and shows there each time. The drop-down, with the popup control, is disposed
        ' with the editor's window: left to the finalizer, Mono disposes them on its thread and fails.
        Public Sub ShowPopup()
            Dim pc As PopupContainerControl = Properties.PopupControl
            If pc Is Nothing Then Return
            pc.OwnerEdit = Me
            If mDropDown Is Nothing Then
                mDropDown = New ToolStripDropDown With {.AutoSize = True, .Padding = Padding.Empty}
                pc.Location = Point.Empty
                mDropDown.Items.Add(New ToolStripControlHost(pc) With {.AutoSize = False, .Size = pc.Size, .Margin = Padding.Empty, .Padding = Padding.Empty})
                AddHandler FindForm().Disposed, Sub() mDropDown.Dispose()
            End If
            pc.Visible = True
            mDropDown.Show(Me, New Point(0, Height))
        End Sub

        Public Sub ClosePopup()
            If mDropDown IsNot Nothing Then mDropDown.Close()
        End Sub
    End Class

    ' A number: Value is a Decimal within Properties.MinValue..MaxValue (no limits when both are 0).
    Public Class SpinEdit
        Inherits TextEdit

        Public Event ValueChanged As EventHandler

        Public Sub New()
            MyBase.New()
            If EditValue Is Nothing Then EditValue = 0D
        End Sub

        Protected Overrides Function CreateInner() As Control
            Dim n As New NumericUpDown With {.Minimum = Decimal.MinValue, .Maximum = Decimal.MaxValue}
            AddHandler n.ValueChanged, AddressOf NumberChanged
            Return n
        End Function

        Protected Overrides Function CreateProperties() As RepositoryItem
            Return New RepositoryItemSpinEdit
        End Function

        Public Shadows ReadOnly Property Properties As RepositoryItemSpinEdit
            Get
                Return DirectCast(MyBase.Properties, RepositoryItemSpinEdit)
            End Get
        End Property

        Private ReadOnly Property Spin As NumericUpDown
            Get
                Return DirectCast(Inner, NumericUpDown)
            End Get
        End Property

        Public Property Value As Decimal
            Get
                Dim v As Object = EditValue
                If v Is Nothing OrElse IsDBNull(v) Then Return 0D
                Return Convert.ToDecimal(v, CultureInfo.CurrentCulture)
            End Get
            Set(ByVal value As Decimal)
                EditValue = value
            End Set
        End Property

        Protected Overrides Function ConvertValue(ByVal value As Object) As Object
            If value Is Nothing OrElse IsDBNull(value) Then Return value
            Dim d As Decimal
            If TypeOf value Is String Then
                If Not Decimal.TryParse(DirectCast(value, String), NumberStyles.Any, CultureInfo.CurrentCulture, d) Then Return EditValue
            Else
                d = Convert.ToDecimal(value, CultureInfo.CurrentCulture)
            End If
            Return Properties.CheckValue(d)
        End Function

        Protected Overrides Sub ApplyProperties()
            Dim p As RepositoryItemSpinEdit = Properties
            Spin.ReadOnly = p.ReadOnly
            Spin.Increment = If(p.Increment > 0D, p.Increment, 1D)
            If p.HasLimits AndAlso p.MaxValue >= p.MinValue Then
                Spin.Minimum = Decimal.MinValue
                Spin.Maximum = p.MaxValue
                Spin.Minimum = p.MinValue
            Else
                Spin.Minimum = Decimal.MinValue
                Spin.Maximum = Decimal.MaxValue
            End If
            Spin.DecimalPlaces = DecimalPlaces()
            Spin.ThousandsSeparator = p.DisplayFormat.FormatString.Contains(",") OrElse p.Mask.EditMask.StartsWith("n", StringComparison.OrdinalIgnoreCase)
            ' a new limit applies to the value too
            If EditValue IsNot Nothing AndAlso Not IsDBNull(EditValue) Then
                Dim v As Decimal = Value
                Dim c As Decimal = p.CheckValue(v)
                If c <> v Then ChangeEditValue(c)
            End If
        End Sub

        ' Decimals shown: from the mask or display format ("0.00", "n2", "{0:0.0}"), else from Increment and value.
        Private Function DecimalPlaces() As Integer
            If Not Properties.IsFloatValue Then Return 0
            Dim f As String = Properties.Mask.EditMask
            If String.IsNullOrEmpty(f) Then f = Properties.DisplayFormat.FormatString
            If Not String.IsNullOrEmpty(f) Then
                If f.Contains("{0:") Then f = f.Substring(f.IndexOf("{0:") + 3).TrimEnd("}"c, " "c)
                Dim m As System.Text.RegularExpressions.Match = System.Text.RegularExpressions.Regex.Match(f, "^[nNfF](\d+)")
                If m.Success Then Return Math.Min(10, CInt(m.Groups(1).Value))
                Dim dot As Integer = f.IndexOf("."c)
                If dot < 0 Then Return 0
                Dim n As Integer = 0
                For i As Integer = dot + 1 To f.Length - 1
                    If f(i) = "0"c OrElse f(i) = "#"c Then n += 1 Else Exit For
                Next
                Return n
            End If
            Return Math.Min(10, Math.Max(DecimalScale(Properties.Increment), DecimalScale(Value)))
        End Function

        Private Shared Function DecimalScale(ByVal d As Decimal) As Integer
            d = d / 1.0000000000000000000000000000D
            Return (Decimal.GetBits(d)(3) >> 16) And &HFF
        End Function

        Protected Overrides Sub ShowValue(ByVal value As Object)
            Dim d As Decimal = 0D
            If value IsNot Nothing AndAlso Not IsDBNull(value) Then d = Convert.ToDecimal(value, CultureInfo.CurrentCulture)
            If d < Spin.Minimum Then d = Spin.Minimum
            If d > Spin.Maximum Then d = Spin.Maximum
            If Properties.Mask.EditMask = "" AndAlso Properties.DisplayFormat.FormatString = "" AndAlso Properties.IsFloatValue Then
                Spin.DecimalPlaces = Math.Min(10, Math.Max(DecimalScale(Properties.Increment), DecimalScale(d)))
            End If
            Spin.Value = d
        End Sub

        Private Sub NumberChanged(ByVal sender As Object, ByVal e As EventArgs)
            UserChangedValue(Spin.Value)
        End Sub

        ' Takes a number typed but not yet committed, before Leave and Validating handlers read Value.
        Private Sub CommitTypedText()
            Dim d As Decimal
            If Decimal.TryParse(Spin.Text, NumberStyles.Any, CultureInfo.CurrentCulture, d) Then
                d = Math.Max(Spin.Minimum, Math.Min(Spin.Maximum, d))
                If d <> Value Then UserChangedValue(d)
            End If
            ShowEditValue()
        End Sub

        Protected Overrides Sub OnLeave(ByVal e As EventArgs)
            CommitTypedText()
            MyBase.OnLeave(e)
        End Sub

        Protected Overrides Sub OnValidating(ByVal e As CancelEventArgs)
            CommitTypedText()
            MyBase.OnValidating(e)
        End Sub

        Protected Overrides Sub OnInnerTextChanged()
        End Sub

        Protected Overrides Sub OnEditValueChanged(ByVal e As EventArgs)
            MyBase.OnEditValueChanged(e)
            RaiseEvent ValueChanged(Me, e)
        End Sub
    End Class

    ' A number typed in: Value is a Decimal.
    Public Class CalcEdit
        Inherits TextEdit

        ''' <summary>
        ''' No calculator drops down in this stub, unlike DevExpress's CalcEdit; the number can only
        ''' be typed in.
        ''' </summary>
        Protected Overrides Function CreateProperties() As RepositoryItem
            Return New RepositoryItemCalcEdit
        End Function

        Public Shadows ReadOnly Property Properties As RepositoryItemCalcEdit
            Get
                Return DirectCast(MyBase.Properties, RepositoryItemCalcEdit)
            End Get
        End Property

        Public Property Value As Decimal
            Get
                Dim v As Object = EditValue
                If v Is Nothing OrElse IsDBNull(v) Then Return 0D
                Return Convert.ToDecimal(v, CultureInfo.CurrentCulture)
            End Get
            Set(ByVal value As Decimal)
                EditValue = value
            End Set
        End Property

        Protected Overrides Function ConvertValue(ByVal value As Object) As Object
            If value Is Nothing OrElse IsDBNull(value) Then Return value
            If TypeOf value Is String Then
                Dim d As Decimal
                If Decimal.TryParse(DirectCast(value, String), NumberStyles.Any, CultureInfo.CurrentCulture, d) Then Return d
                Return Nothing
            End If
            Return Convert.ToDecimal(value, CultureInfo.CurrentCulture)
        End Function

        Protected Overrides Sub ShowValue(ByVal value As Object)
            If TextBox.Focused AndAlso value IsNot Nothing Then
                Dim d As Decimal
                If Decimal.TryParse(TextBox.Text, NumberStyles.Any, CultureInfo.CurrentCulture, d) AndAlso d = CDec(value) Then Return
            End If
            MyBase.ShowValue(value)
        End Sub
    End Class

    ' A date and time, shown by a DateTimePicker; EditValue is a Date or Nothing.
    Public Class DateEdit
        Inherits TextEdit

        Protected Overrides Function CreateInner() As Control
            Dim p As New DateTimePicker With {.Format = DateTimePickerFormat.Custom}
            AddHandler p.ValueChanged, AddressOf PickerChanged
            Return p
        End Function

        Protected Overrides Function CreateProperties() As RepositoryItem
            Return New RepositoryItemDateEdit
        End Function

        Public Shadows ReadOnly Property Properties As RepositoryItemDateEdit
            Get
                Return DirectCast(MyBase.Properties, RepositoryItemDateEdit)
            End Get
        End Property

        Private ReadOnly Property Picker As DateTimePicker
            Get
                Return DirectCast(Inner, DateTimePicker)
            End Get
        End Property

        Public Property DateTime As Date
            Get
                Dim v As Object = EditValue
                If TypeOf v Is Date Then Return DirectCast(v, Date)
                Return Date.MinValue
            End Get
            Set(ByVal value As Date)
                EditValue = value
            End Set
        End Property

        Protected Overrides Function ConvertValue(ByVal value As Object) As Object
            If value Is Nothing OrElse IsDBNull(value) Then Return Nothing
            If TypeOf value Is Date Then Return value
            If TypeOf value Is String Then
                Dim d As Date
                If Date.TryParse(DirectCast(value, String), CultureInfo.CurrentCulture, DateTimeStyles.None, d) Then Return d
                Return Nothing
            End If
            Return Convert.ToDateTime(value, CultureInfo.CurrentCulture)
        End Function

        Protected Overrides Sub ApplyProperties()
            Dim p As RepositoryItemDateEdit = Properties
            Picker.Enabled = Not p.ReadOnly
            Picker.MinDate = DateTimePicker.MinimumDateTime
            Picker.MaxDate = DateTimePicker.MaximumDateTime
            If p.MaxValue > DateTimePicker.MinimumDateTime AndAlso p.MaxValue < DateTimePicker.MaximumDateTime Then Picker.MaxDate = p.MaxValue
            If p.MinValue > DateTimePicker.MinimumDateTime AndAlso p.MinValue <= Picker.MaxDate Then Picker.MinDate = p.MinValue
        End Sub

        Protected Overrides Sub ShowValue(ByVal value As Object)
            If TypeOf value Is Date Then
                Dim d As Date = DirectCast(value, Date)
                If d < Picker.MinDate Then d = Picker.MinDate
                If d > Picker.MaxDate Then d = Picker.MaxDate
                Picker.CustomFormat = PickerFormat(Properties.DatePattern())
                Picker.Value = d
            Else
                Picker.CustomFormat = " "
            End If
        End Sub

        ' DateTimePicker takes literal text in single quotes.
        Private Shared Function PickerFormat(ByVal pattern As String) As String
            Dim sb As New System.Text.StringBuilder
            For Each c As Char In pattern
                If c = "["c OrElse c = "]"c Then
                    sb.Append("'"c).Append(c).Append("'"c)
                Else
                    sb.Append(c)
                End If
            Next
            Return sb.ToString()
        End Function

        Private Sub PickerChanged(ByVal sender As Object, ByVal e As EventArgs)
            If IsShowing Then Return
            Picker.CustomFormat = PickerFormat(Properties.DatePattern())
            UserChangedValue(Picker.Value)
        End Sub

        Protected Overrides Sub OnInnerTextChanged()
        End Sub

        Public Overrides Property Text As String
            Get
                If TypeOf EditValue Is Date Then Return Properties.GetDisplayText(EditValue)
                Return ""
            End Get
            Set(ByVal value As String)
                EditValue = value
            End Set
        End Property
    End Class

    ' A list to choose from (Properties.Items) or, unless DisableTextEditor, a text typed in.
    Public Class ComboBoxEdit
        Inherits TextEdit

        Private mSelectedIndex As Integer = -1

        Public Event SelectedIndexChanged As EventHandler

        Protected Overrides Function CreateInner() As Control
            Dim c As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDown}
            AddHandler c.SelectedIndexChanged, AddressOf ComboIndexChanged
            Return c
        End Function

        Protected Overrides Function CreateProperties() As RepositoryItem
            Return New RepositoryItemComboBox
        End Function

        Public Shadows ReadOnly Property Properties As RepositoryItemComboBox
            Get
                Return DirectCast(MyBase.Properties, RepositoryItemComboBox)
            End Get
        End Property

        Private ReadOnly Property Combo As ComboBox
            Get
                Return DirectCast(Inner, ComboBox)
            End Get
        End Property

        Protected Overrides Sub ApplyProperties()
            Dim p As RepositoryItemComboBox = Properties
            Combo.DropDownStyle = If(p.TextEditStyle = TextEditStyles.Standard AndAlso Not p.ReadOnly, ComboBoxStyle.DropDown, ComboBoxStyle.DropDownList)
            Combo.MaxLength = If(p.MaxLength > 0, p.MaxLength, 32767)
            Combo.BeginUpdate()
            Combo.Items.Clear()
            For Each it As Object In p.Items
                Combo.Items.Add(it)
            Next
            Combo.EndUpdate()
        End Sub

        Protected Overrides Sub ShowValue(ByVal value As Object)
            Dim i As Integer = IndexOfValue(value)
            Combo.SelectedIndex = i
            If i < 0 AndAlso Combo.DropDownStyle = ComboBoxStyle.DropDown Then Combo.Text = If(value Is Nothing, "", Convert.ToString(value))
            SetSelectedIndex(i)
        End Sub

        Private Function IndexOfValue(ByVal value As Object) As Integer
            If value Is Nothing Then Return -1
            For i As Integer = 0 To Properties.Items.Count - 1
                If EditValues.AreEqual(Properties.Items(i), value) Then Return i
            Next
            Return -1
        End Function

        Private Sub SetSelectedIndex(ByVal i As Integer)
            If i = mSelectedIndex Then Return
            mSelectedIndex = i
            RaiseEvent SelectedIndexChanged(Me, EventArgs.Empty)
        End Sub

        Private Sub ComboIndexChanged(ByVal sender As Object, ByVal e As EventArgs)
            If IsShowing Then Return
            If Combo.SelectedIndex >= 0 Then UserChangedValue(Properties.Items(Combo.SelectedIndex))
            SetSelectedIndex(IndexOfValue(EditValue))
        End Sub

        Protected Overrides Sub OnInnerTextChanged()
            If IsShowing OrElse Combo.DropDownStyle <> ComboBoxStyle.DropDown Then Return
            If Combo.SelectedIndex >= 0 AndAlso Combo.Text = Convert.ToString(Combo.SelectedItem) Then Return
            UserChangedValue(Combo.Text)
            SetSelectedIndex(IndexOfValue(EditValue))
        End Sub

        Public Property SelectedIndex As Integer
            Get
                Return mSelectedIndex
            End Get
            Set(ByVal value As Integer)
                If value >= 0 AndAlso value < Properties.Items.Count Then
                    EditValue = Properties.Items(value)
                Else
                    EditValue = Nothing
                End If
            End Set
        End Property

        Public Property SelectedItem As Object
            Get
                If mSelectedIndex < 0 Then Return Nothing
                Return Properties.Items(mSelectedIndex)
            End Get
            Set(ByVal value As Object)
                EditValue = value
            End Set
        End Property
    End Class

    ' A font family name chosen from the installed fonts.
    Public Class FontEdit
        Inherits ComboBoxEdit

        Protected Overrides Function CreateProperties() As RepositoryItem
            Return New RepositoryItemFontEdit
        End Function

        Public Shadows ReadOnly Property Properties As RepositoryItemFontEdit
            Get
                Return DirectCast(MyBase.Properties, RepositoryItemFontEdit)
            End Get
        End Property
    End Class

    ' A colour: a swatch button that opens a ColorDialog. EditValue is a Color.
    Public Class ColorEdit
        Inherits TextEdit

        Protected Overrides Function CreateInner() As Control
            Dim b As New Button With {.TextAlign = ContentAlignment.MiddleRight, .FlatStyle = FlatStyle.Flat}
            AddHandler b.Click, AddressOf PickColor
            Return b
        End Function

        Protected Overrides Function CreateProperties() As RepositoryItem
            Return New RepositoryItemColorEdit
        End Function

        Public Shadows ReadOnly Property Properties As RepositoryItemColorEdit
            Get
                Return DirectCast(MyBase.Properties, RepositoryItemColorEdit)
            End Get
        End Property

        Public Property Color As Color
            Get
                Dim v As Object = EditValue
                If TypeOf v Is Color Then Return DirectCast(v, Color)
                Return Color.Empty
            End Get
            Set(ByVal value As Color)
                EditValue = value
            End Set
        End Property

        Protected Overrides Function ConvertValue(ByVal value As Object) As Object
            If value Is Nothing OrElse IsDBNull(value) Then Return Color.Empty
            If TypeOf value Is Color Then Return value
            If TypeOf value Is Integer Then Return Color.FromArgb(DirectCast(value, Integer))
            If TypeOf value Is String Then Return ColorTranslator.FromHtml(DirectCast(value, String))
            Return Color.FromArgb(Convert.ToInt32(value))
        End Function

        Protected Overrides Sub ApplyProperties()
        End Sub

        Protected Overrides Sub ShowValue(ByVal value As Object)
            Dim c As Color = If(TypeOf value Is Color, DirectCast(value, Color), Color.Empty)
            Inner.BackColor = If(c.IsEmpty, SystemColors.Window, Color.FromArgb(255, c))
            Inner.ForeColor = If(c.GetBrightness() < 0.5F AndAlso Not c.IsEmpty, Color.White, Color.Black)
            Inner.Text = If(c.IsEmpty, "", If(c.IsNamedColor, c.Name, String.Format("{0}, {1}, {2}", c.R, c.G, c.B)))
        End Sub

        Private Sub PickColor(ByVal sender As Object, ByVal e As EventArgs)
            If Properties.ReadOnly Then Return
            Using d As New ColorDialog With {.Color = Color, .FullOpen = True}
                If d.ShowDialog(FindForm()) = DialogResult.OK Then UserChangedValue(d.Color)
            End Using
        End Sub

        Protected Overrides Sub OnInnerTextChanged()
        End Sub
    End Class

    ' A set of radio buttons from Properties.Items; EditValue is the Value of the chosen item.
    Public Class RadioGroup
        Inherits BaseEdit

        Private mSelectedIndex As Integer = -1
        Private mButtons As List(Of RadioButton) ' made on first use: the base constructor already needs it

        Public Event SelectedIndexChanged As EventHandler

        Private ReadOnly Property Buttons As List(Of RadioButton)
            Get
                If mButtons Is Nothing Then mButtons = New List(Of RadioButton)
                Return mButtons
            End Get
        End Property

        Protected Overrides Function CreateInner() As Control
            Return New Panel With {.BorderStyle = Windows.Forms.BorderStyle.Fixed3D}
        End Function

        Protected Overrides Function CreateProperties() As RepositoryItem
            Return New RepositoryItemRadioGroup
        End Function

        Public Shadows ReadOnly Property Properties As RepositoryItemRadioGroup
            Get
                Return DirectCast(MyBase.Properties, RepositoryItemRadioGroup)
            End Get
        End Property

        Protected Overrides Sub ApplyProperties()
            Inner.SuspendLayout()
            For Each b As RadioButton In Buttons
                b.Dispose()
            Next
            Buttons.Clear()
            For i As Integer = 0 To Properties.Items.Count - 1
                Dim it As RadioGroupItem = Properties.Items(i)
                Dim b As New RadioButton With {.Text = it.Description, .Tag = i, .AutoCheck = Not Properties.ReadOnly, .AutoEllipsis = True}
                AddHandler b.CheckedChanged, AddressOf ButtonCheckedChanged
                Buttons.Add(b)
                Inner.Controls.Add(b)
            Next
            Inner.ResumeLayout(False)
            ArrangeButtons()
        End Sub

        ' Items fill the box: as many rows as fit (at least one), the columns share the width.
        Private Sub ArrangeButtons()
            Dim n As Integer = Buttons.Count
            If n = 0 Then Return
            Dim area As Size = Inner.ClientSize
            Dim rowH As Integer = Math.Max(18, Font.Height + 6)
            Dim rows As Integer = Math.Max(1, Math.Min(n, area.Height \ rowH))
            Dim cols As Integer = CInt(Math.Ceiling(n / rows))
            Dim rowCount As Integer = CInt(Math.Ceiling(n / cols))
            Dim colW As Integer = Math.Max(20, area.Width \ cols)
            Dim cellH As Integer = Math.Max(rowH, area.Height \ Math.Max(1, rowCount))
            For i As Integer = 0 To n - 1
                Dim r As Integer = i \ cols
                Dim c As Integer = i Mod cols
                Buttons(i).SetBounds(c * colW + 4, r * cellH + (cellH - rowH) \ 2, colW - 6, rowH)
            Next
        End Sub

        Protected Overrides Sub OnLayout(ByVal e As LayoutEventArgs)
            MyBase.OnLayout(e)
            ArrangeButtons()
        End Sub

        Protected Overrides Sub ShowValue(ByVal value As Object)
            Dim i As Integer = Properties.Items.GetItemIndexByValue(value)
            For j As Integer = 0 To Buttons.Count - 1
                Buttons(j).Checked = (j = i)
            Next
            SetSelectedIndex(i)
        End Sub

        Private Sub SetSelectedIndex(ByVal i As Integer)
            If i = mSelectedIndex Then Return
            mSelectedIndex = i
            RaiseEvent SelectedIndexChanged(Me, EventArgs.Empty)
        End Sub

        Private Sub ButtonCheckedChanged(ByVal sender As Object, ByVal e As EventArgs)
            Dim b As RadioButton = DirectCast(sender, RadioButton)
            If IsShowing OrElse Not b.Checked Then Return
            Dim i As Integer = CInt(b.Tag)
            If UserChangedValueIndex(i) Then SetSelectedIndex(i)
        End Sub

        Private Function UserChangedValueIndex(ByVal i As Integer) As Boolean
            UserChangedValue(Properties.Items(i).Value)
            Return EditValues.AreEqual(EditValue, Properties.Items(i).Value)
        End Function

        Public Property SelectedIndex As Integer
            Get
                Return mSelectedIndex
            End Get
            Set(ByVal value As Integer)
                If value >= 0 AndAlso value < Properties.Items.Count Then
                    EditValue = Properties.Items(value).Value
                Else
                    EditValue = Nothing
                End If
            End Set
        End Property

        Protected Overrides Sub OnInnerTextChanged()
        End Sub
    End Class

    ' A check box; EditValue is its Checked state (Nothing when indeterminate).
    Public Class CheckEdit
        Inherits CheckBox

        Private mProperties As RepositoryItemCheckEdit
        Private mToolTip As String = ""
        Private mSuperTip As SuperToolTip
        Private mApplying As Boolean
        Private ReadOnly mLookAndFeel As New UserLookAndFeel

        Public Event EditValueChanged As EventHandler
        Public Event EditValueChanging As ChangingEventHandler

        Public Sub New()
            UseProperties(New RepositoryItemCheckEdit)
            Size = New Size(75, 19)
        End Sub

        Public Sub UseProperties(ByVal item As RepositoryItemCheckEdit)
            If mProperties IsNot Nothing Then RemoveHandler mProperties.PropertiesChanged, AddressOf ApplyProperties
            mProperties = item
            AddHandler mProperties.PropertiesChanged, AddressOf ApplyProperties
            ApplyProperties(Me, EventArgs.Empty)
        End Sub

        Public ReadOnly Property Properties As RepositoryItemCheckEdit
            Get
                Return mProperties
            End Get
        End Property

        Private Sub ApplyProperties(ByVal sender As Object, ByVal e As EventArgs)
            mApplying = True
            Text = mProperties.Caption
            AutoCheck = Not mProperties.ReadOnly
            mApplying = False
        End Sub

        Protected Overrides Sub OnTextChanged(ByVal e As EventArgs)
            If Not mApplying AndAlso mProperties IsNot Nothing Then mProperties.SetCaptionQuietly(Text)
            MyBase.OnTextChanged(e)
        End Sub

        Public Property EditValue As Object
            Get
                Return Checked
            End Get
            Set(ByVal value As Object)
                Checked = value IsNot Nothing AndAlso Not IsDBNull(value) AndAlso CBool(value)
            End Set
        End Property

        ' The state is about to change by a click: EditValueChanging may cancel it.
        Protected Overrides Sub OnClick(ByVal e As EventArgs)
            If AutoCheck Then
                Dim nextState As CheckState
                Select Case CheckState
                    Case CheckState.Unchecked : nextState = CheckState.Checked
                    Case CheckState.Checked : nextState = CheckState.Unchecked
                    Case Else : nextState = CheckState.Unchecked
                End Select
                ' EditValueChanging is raised only here, on a click, so setting Checked or
                ' EditValue from code skips it, unlike DevExpress, which raises it for a change
                ' made by code as well.
                Dim ce As New ChangingEventArgs(Checked, nextState = CheckState.Checked)
                RaiseEvent EditValueChanging(Me, ce)
                If ce.Cancel Then Return
                If mProperties.RadioGroupIndex >= 0 AndAlso Checked Then Return
            End If
            MyBase.OnClick(e)
        End Sub

        ' No events while the designer initializes the settings (between Properties.BeginInit and EndInit).
        Protected Overrides Sub OnCheckedChanged(ByVal e As EventArgs)
            If Not mProperties.IsLoading Then MyBase.OnCheckedChanged(e)
        End Sub

        Protected Overrides Sub OnCheckStateChanged(ByVal e As EventArgs)
            If mProperties.IsLoading Then Return
            MyBase.OnCheckStateChanged(e)
            ' check edits with the same RadioGroupIndex in one container act as radio buttons
            If Checked AndAlso mProperties.RadioGroupIndex >= 0 AndAlso Parent IsNot Nothing Then
                For Each c As Control In Parent.Controls
                    Dim other As CheckEdit = TryCast(c, CheckEdit)
                    If other IsNot Nothing AndAlso other IsNot Me AndAlso other.Properties.RadioGroupIndex = mProperties.RadioGroupIndex Then other.Checked = False
                Next
            End If
            RaiseEvent EditValueChanged(Me, EventArgs.Empty)
        End Sub

        Public Property StyleController As Object
        Public Property MenuManager As Object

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

    Public Enum HighlightStyle
        [Default] = 0
        Standard = 1
        Skinned = 2
    End Enum

    Public Class ListBoxControl
        Inherits ListBox
        Implements ISupportInitialize

        Private ReadOnly mAppearance As New AppearanceObject
        Private ReadOnly mLookAndFeel As New UserLookAndFeel

        Public Sub New()
            IntegralHeight = False
        End Sub

        Public ReadOnly Property ItemCount As Integer
            Get
                Return Items.Count
            End Get
        End Property

        ''' <summary>
        ''' HotTrackItems and HighlightedItemStyle are only stored in this stub; the item under the
        ''' mouse is never highlighted, unlike DevExpress's ListBoxControl.
        ''' </summary>
        Public Property HotTrackItems As Boolean
        Public Property HighlightedItemStyle As HighlightStyle = HighlightStyle.Default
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

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ' Items of a CheckedListBoxControl; CheckState is read from the list box that holds the item.
    Public Class CheckedListBoxItem
        Private mCheckState As CheckState
        Friend Owner As CheckedListBoxControl

        Public Sub New()
        End Sub

        Public Sub New(ByVal value As Object)
            Me.Value = value
        End Sub

        Public Sub New(ByVal value As Object, ByVal isChecked As Boolean)
            Me.New(value)
            mCheckState = If(isChecked, CheckState.Checked, CheckState.Unchecked)
        End Sub

        Public Sub New(ByVal value As Object, ByVal description As String)
            Me.New(value)
            Me.Description = description
        End Sub

        Public Property Value As Object
        Public Property Description As String

        Public Property CheckState As CheckState
            Get
                If Owner IsNot Nothing Then
                    Dim i As Integer = Owner.BaseItems.IndexOf(Me)
                    If i >= 0 Then Return Owner.GetItemCheckState(i)
                End If
                Return mCheckState
            End Get
            Set(ByVal value As CheckState)
                mCheckState = value
                If Owner IsNot Nothing Then
                    Dim i As Integer = Owner.BaseItems.IndexOf(Me)
                    If i >= 0 Then Owner.SetItemCheckState(i, value)
                End If
            End Set
        End Property

        Public Overrides Function ToString() As String
            If Not String.IsNullOrEmpty(Description) Then Return Description
            Return Convert.ToString(Value)
        End Function
    End Class

    Public Class CheckedListBoxItemCollection
        Implements IEnumerable(Of CheckedListBoxItem)

        Private ReadOnly mOwner As CheckedListBoxControl

        Friend Sub New(ByVal owner As CheckedListBoxControl)
            mOwner = owner
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return mOwner.BaseItems.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As CheckedListBoxItem
            Get
                Return DirectCast(mOwner.BaseItems(index), CheckedListBoxItem)
            End Get
        End Property

        Public Function Add(ByVal item As CheckedListBoxItem) As Integer
            item.Owner = Nothing
            Dim state As CheckState = item.CheckState
            item.Owner = mOwner
            Dim i As Integer = mOwner.BaseItems.Add(item)
            mOwner.SetItemCheckState(i, state)
            Return i
        End Function

        Public Function Add(ByVal value As Object) As Integer
            If TypeOf value Is CheckedListBoxItem Then Return Add(DirectCast(value, CheckedListBoxItem))
            Return Add(New CheckedListBoxItem(value))
        End Function

        Public Function Add(ByVal value As Object, ByVal isChecked As Boolean) As Integer
            Return Add(New CheckedListBoxItem(value, isChecked))
        End Function

        Public Function Add(ByVal value As Object, ByVal state As CheckState) As Integer
            Dim it As New CheckedListBoxItem(value)
            it.CheckState = state
            Return Add(it)
        End Function

        Public Function Add(ByVal value As Object, ByVal description As String) As Integer
            Return Add(New CheckedListBoxItem(value, description))
        End Function

        Public Sub AddRange(ByVal items As CheckedListBoxItem())
            For Each it As CheckedListBoxItem In items
                Add(it)
            Next
        End Sub

        Public Sub RemoveAt(ByVal index As Integer)
            mOwner.BaseItems.RemoveAt(index)
        End Sub

        Public Sub Clear()
            mOwner.BaseItems.Clear()
        End Sub

        Public Function GetEnumerator() As IEnumerator(Of CheckedListBoxItem) Implements IEnumerable(Of CheckedListBoxItem).GetEnumerator
            Dim l As New List(Of CheckedListBoxItem)
            For Each o As Object In mOwner.BaseItems
                l.Add(DirectCast(o, CheckedListBoxItem))
            Next
            Return l.GetEnumerator()
        End Function

        Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return GetEnumerator()
        End Function
    End Class

    Public Class CheckedListBoxControl
        Inherits CheckedListBox
        Implements ISupportInitialize

        Private ReadOnly mItems As CheckedListBoxItemCollection
        Private ReadOnly mAppearance As New AppearanceObject
        Private ReadOnly mLookAndFeel As New UserLookAndFeel

        Public Sub New()
            mItems = New CheckedListBoxItemCollection(Me)
            CheckOnClick = True
            IntegralHeight = False
        End Sub

        Public Shadows ReadOnly Property Items As CheckedListBoxItemCollection
            Get
                Return mItems
            End Get
        End Property

        Friend ReadOnly Property BaseItems As ObjectCollection
            Get
                Return MyBase.Items
            End Get
        End Property

        Public ReadOnly Property ItemCount As Integer
            Get
                Return MyBase.Items.Count
            End Get
        End Property

        ''' <summary>
        ''' HotTrackItems and HighlightedItemStyle are only stored in this stub; the item under the
        ''' mouse is never highlighted, unlike DevExpress's CheckedListBoxControl.
        ''' </summary>
        Public Property HotTrackItems As Boolean
        Public Property HighlightedItemStyle As HighlightStyle = HighlightStyle.Default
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

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ' Position within Properties.Minimum..Maximum; PerformStep moves by Properties.Step.
    Public Class ProgressBarControl
        Inherits ProgressBar

        Private mProperties As RepositoryItemProgressBar
        Private ReadOnly mLookAndFeel As New UserLookAndFeel

        Public Event EditValueChanged As EventHandler

        Public Sub New()
            UseProperties(New RepositoryItemProgressBar)
            Size = New Size(100, 18)
        End Sub

        Public Sub UseProperties(ByVal item As RepositoryItemProgressBar)
            If mProperties IsNot Nothing Then RemoveHandler mProperties.PropertiesChanged, AddressOf ApplyProperties
            mProperties = item
            AddHandler mProperties.PropertiesChanged, AddressOf ApplyProperties
            ApplyProperties(Me, EventArgs.Empty)
        End Sub

        Public ReadOnly Property Properties As RepositoryItemProgressBar
            Get
                Return mProperties
            End Get
        End Property

        Private Sub ApplyProperties(ByVal sender As Object, ByVal e As EventArgs)
            Dim v As Integer = Value
            Dim mn As Integer = mProperties.Minimum
            Dim mx As Integer = Math.Max(mProperties.Minimum, mProperties.Maximum)
            MyBase.Minimum = Math.Min(MyBase.Minimum, mn)
            MyBase.Maximum = mx
            MyBase.Minimum = mn
            MyBase.Step = mProperties.Step
            Position = v
        End Sub

        Public Property Position As Integer
            Get
                Return Value
            End Get
            Set(ByVal v As Integer)
                v = Math.Max(Minimum, Math.Min(Maximum, v))
                If v = Value Then Return
                Value = v
                RaiseEvent EditValueChanged(Me, EventArgs.Empty)
            End Set
        End Property

        Public Property EditValue As Object
            Get
                Return Position
            End Get
            Set(ByVal v As Object)
                Position = If(v Is Nothing OrElse IsDBNull(v), 0, Convert.ToInt32(v))
            End Set
        End Property

        Public Shadows Sub PerformStep()
            Position += mProperties.Step
        End Sub

        Public Shadows Sub Increment(ByVal value As Integer)
            Position += value
        End Sub

        Public Property StyleController As Object

        Public ReadOnly Property LookAndFeel As UserLookAndFeel
            Get
                Return mLookAndFeel
            End Get
        End Property
    End Class

    ' Value within Properties.Minimum..Maximum; EditValue is the Value.
    Public Class TrackBarControl
        Inherits TrackBar

        Private mProperties As RepositoryItemTrackBar
        Private ReadOnly mLookAndFeel As New UserLookAndFeel

        Public Event EditValueChanged As EventHandler
        ''' <summary>
        ''' Nothing in this stub raises EditValueChanging, so a handler can't cancel a move, unlike
        ''' DevExpress, which raises it before the value changes.
        ''' </summary>
        Public Event EditValueChanging As ChangingEventHandler

        Public Sub New()
            UseProperties(CreateProperties())
        End Sub

        Protected Overridable Function CreateProperties() As RepositoryItemTrackBar
            Return New RepositoryItemTrackBar
        End Function

        Public Sub UseProperties(ByVal item As RepositoryItemTrackBar)
            If mProperties IsNot Nothing Then RemoveHandler mProperties.PropertiesChanged, AddressOf ApplyProperties
            mProperties = item
            AddHandler mProperties.PropertiesChanged, AddressOf ApplyProperties
            ApplyProperties(Me, EventArgs.Empty)
        End Sub

        Public ReadOnly Property Properties As RepositoryItemTrackBar
            Get
                Return mProperties
            End Get
        End Property

        Private Sub ApplyProperties(ByVal sender As Object, ByVal e As EventArgs)
            Dim mn As Integer = mProperties.Minimum
            Dim mx As Integer = Math.Max(mProperties.Minimum, mProperties.Maximum)
            SetRange(mn, mx)
            If mPending.HasValue Then MyBase.Value = Math.Max(Minimum, Math.Min(Maximum, mPending.Value))
            mPending = Nothing
        End Sub

        Private mPending As Integer?

        ' While the designer sets up the range, the value waits for it.
        Public Shadows Property Value As Integer
            Get
                Return MyBase.Value
            End Get
            Set(ByVal v As Integer)
                If mProperties.IsLoading Then mPending = v
                MyBase.Value = Math.Max(Minimum, Math.Min(Maximum, v))
            End Set
        End Property

        Public Property EditValue As Object
            Get
                Return MyBase.Value
            End Get
            Set(ByVal v As Object)
                Value = If(v Is Nothing OrElse IsDBNull(v), Minimum, Convert.ToInt32(v))
            End Set
        End Property

        Private Sub BaseValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.ValueChanged
            If Not mProperties.IsLoading Then RaiseEvent EditValueChanged(Me, e)
        End Sub

        Public Property StyleController As Object

        Public ReadOnly Property LookAndFeel As UserLookAndFeel
            Get
                Return mLookAndFeel
            End Get
        End Property
    End Class

    Public Class ZoomTrackBarControl
        Inherits TrackBarControl

        Protected Overrides Function CreateProperties() As RepositoryItemTrackBar
            Return New RepositoryItemZoomTrackBar
        End Function

        Public Shadows ReadOnly Property Properties As RepositoryItemZoomTrackBar
            Get
                Return DirectCast(MyBase.Properties, RepositoryItemZoomTrackBar)
            End Get
        End Property
    End Class

End Namespace
