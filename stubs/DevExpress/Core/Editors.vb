' Stands in for the editors of DevExpress.XtraEditors of the DevExpress WinForms suite. Each editor is the nearest
' WinForms control with EditValue (bindable, raises EditValueChanged, Text kept in step) and Properties. A value the user
' or the code gives an editor (a date or spin editor too, a spin editor's typed text before its bindings take it, the
' focused editor's value before a shortcut's item does its work) reaches its bindings, a value the code gives only the
' bound row is not overwritten, an empty spin editor stays empty, a click on its arrows is a click on it, a combo box
' selects the item whose text is shown (none for a text of no item), and a form opens at least at its designer's size.
Imports System.ComponentModel
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository

Namespace DevExpress.Utils.Menu

    ''' <summary>What gives editors their context menus (the ribbon does).</summary>
    Public Interface IDXMenuManager
    End Interface

End Namespace

Namespace DevExpress.XtraEditors

    ''' <summary>What gives editors a shared look (the layout control does).</summary>
    Public Interface IStyleController
    End Interface

    Public Class XtraForm
        Inherits Form

        ''' <summary>
        ''' Hiding a modal form ends its dialog and enables the other forms again on .NET; Mono
        ''' enables them only when the form closes, so a hidden dialog without a result closes here
        ''' with Cancel.
        ''' </summary>
        Protected Overrides Sub OnVisibleChanged(e As EventArgs)
            MyBase.OnVisibleChanged(e)
            If Modal AndAlso Not Visible AndAlso DialogResult = DialogResult.None Then DialogResult = DialogResult.Cancel
        End Sub

        ''' <summary>
        ''' A size the code gives the form in its Load is in the designer's pixels; Mono's font is larger
        ''' than the designer's, so Mono has scaled the form and its controls up already. So the form
        ''' opens no smaller than the (scaled) size its designer gives it, with every control inside.
        ''' </summary>
        Protected Overrides Sub OnLoad(e As EventArgs)
            Dim designed = ClientSize
            MyBase.OnLoad(e)
            ClientSize = New Size(Math.Max(ClientSize.Width, designed.Width), Math.Max(ClientSize.Height, designed.Height))
        End Sub
    End Class

    Public Class XtraUserControl
        Inherits UserControl
    End Class

    ''' <summary>Helpers the editors share.</summary>
    Friend Module EditHelper
        Private _tips As ToolTip

        Friend Function IsNull(ByVal v As Object) As Boolean
            Return v Is Nothing OrElse IsDBNull(v)
        End Function

        Friend Function SameValue(ByVal a As Object, ByVal b As Object) As Boolean
            If IsNull(a) AndAlso IsNull(b) Then Return IsDBNull(a) = IsDBNull(b)
            If IsNull(a) OrElse IsNull(b) Then Return False
            Return a.Equals(b)
        End Function

        Friend Sub SetTip(ByVal c As Control, ByVal tip As DevExpress.Utils.SuperToolTip)
            If _tips Is Nothing Then _tips = New ToolTip
            _tips.SetToolTip(c, If(tip Is Nothing, "", tip.ToString()))
        End Sub

        Friend Function ToDecimal(ByVal v As Object) As Decimal
            If IsNull(v) Then Return 0D
            Dim d As Decimal
            If Decimal.TryParse(v.ToString(), d) Then Return d
            Return 0D
        End Function

        Private ReadOnly _shown As New HashSet(Of Tuple(Of Control, Boolean))

        ''' <summary>
        ''' .NET's BindingSource.EndEdit writes the value of every bound control to the data source;
        ''' Mono's does not, it writes a binding only when its control is validated. So an editor whose
        ''' value (or, with tag, whose Tag) the code changed while it had not the focus is noted here,
        ''' and once the code is done (the application is idle) each of its bindings of what changed
        ''' whose source value differs is written; a binding of what the code left alone is not.
        ''' </summary>
        Friend Sub WriteBound(ByVal c As Control, Optional ByVal tag As Boolean = False)
            If c.Focused OrElse c.DataBindings.Count = 0 Then Return
            If _shown.Count = 0 Then AddHandler Application.Idle, AddressOf WriteShown
            _shown.Add(Tuple.Create(c, tag))
        End Sub

        Private Sub WriteShown(ByVal sender As Object, ByVal e As EventArgs)
            RemoveHandler Application.Idle, AddressOf WriteShown
            Dim shown = _shown.ToList()
            _shown.Clear()
            For Each t In shown
                If Not t.Item1.IsDisposed Then WriteChanged(t.Item1, t.Item2)
            Next
        End Sub

        ''' <summary>
        ''' A shortcut moves no focus, so Mono validates no editor before its item does its work (a click on the
        ''' item does): the value of the editor that has the focus in the form is written first, where it changed.
        ''' </summary>
        Friend Sub WriteFocused(ByVal form As Control)
            Dim c As Control = form
            Do While c IsNot Nothing AndAlso c.DataBindings.Count = 0
                c = c.Controls.Cast(Of Control)().FirstOrDefault(Function(x) x.ContainsFocus)
            Loop
            If TypeOf c Is SpinEdit Then DirectCast(c, SpinEdit).TakeText()
            If c IsNot Nothing Then WriteChanged(c, False)
        End Sub

        ''' <summary>Writes each binding of the control's value (or, with tag, of its Tag) whose source value differs.</summary>
        Private Sub WriteChanged(ByVal c As Control, ByVal tag As Boolean)
            For Each b As Binding In c.DataBindings
                If Not b.IsBinding OrElse b.DataSourceUpdateMode = DataSourceUpdateMode.Never Then Continue For
                If (b.PropertyName = "Tag") <> tag Then Continue For
                Dim m = b.BindingManagerBase
                If m.Position < 0 OrElse m.Position >= m.Count Then Continue For
                Dim field = m.GetItemProperties().Find(b.BindingMemberInfo.BindingField, True)
                Dim prop = TypeDescriptor.GetProperties(c).Find(b.PropertyName, True)
                If field Is Nothing OrElse prop Is Nothing Then Continue For
                Dim value = prop.GetValue(c), stored = field.GetValue(m.Current)
                If b.PropertyName = "SelectedIndex" AndAlso CInt(value) < 0 Then value = Nothing
                If If(IsNull(value), "", value.ToString()) <> If(IsNull(stored), "", stored.ToString()) Then b.WriteValue()
            Next
        End Sub

        ''' <summary>
        ''' .NET's binding stores an empty text as the source's null in a column that is not text;
        ''' Mono's fails to parse it and so fails the validation (the focus cannot leave the editor,
        ''' the form cannot close). Joined to an editor's bindings, this does what .NET does.
        ''' </summary>
        Friend Sub ParseEmptyAsNull(ByVal c As Control)
            AddHandler c.DataBindings.CollectionChanged, Sub(s, e)
                                                             Dim b = TryCast(e.Element, Binding)
                                                             If e.Action = CollectionChangeAction.Add AndAlso b IsNot Nothing Then AddHandler b.Parse, AddressOf EmptyAsNull
                                                         End Sub
        End Sub

        Private Sub EmptyAsNull(ByVal sender As Object, ByVal e As ConvertEventArgs)
            If TypeOf e.Value Is String AndAlso CStr(e.Value) = "" AndAlso e.DesiredType IsNot GetType(String) Then e.Value = DBNull.Value
        End Sub
    End Module

    ''' <summary>The base of the text editors: a TextBox whose EditValue follows its Text.</summary>
    Public Class BaseEdit
        Inherits TextBox

        Private _editValue As Object
        Private _syncing As Boolean
        Private _properties As RepositoryItem
        Private _superTip As DevExpress.Utils.SuperToolTip

        Public Event EditValueChanged As EventHandler

        Public Sub New()
            _properties = CreateRepositoryItem()
            AddHandler _properties.Changed, Sub() ApplyProperties()
            ParseEmptyAsNull(Me)
        End Sub

        Protected Overridable Function CreateRepositoryItem() As RepositoryItem
            Return New RepositoryItem
        End Function

        <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
        Public ReadOnly Property Properties As RepositoryItem
            Get
                Return _properties
            End Get
        End Property

        <Bindable(True)>
        Public Property EditValue As Object
            Get
                Return _editValue
            End Get
            Set(value As Object)
                If SameValue(_editValue, value) Then Return
                _editValue = value
                _syncing = True
                Try
                    MyBase.Text = FormatEditValue(value)
                Finally
                    _syncing = False
                End Try
                OnEditValueChanged(EventArgs.Empty)
            End Set
        End Property

        Public Property MenuManager As DevExpress.Utils.Menu.IDXMenuManager
        Public Property StyleController As IStyleController

        Public Property SuperTip As DevExpress.Utils.SuperToolTip
            Get
                Return _superTip
            End Get
            Set(value As DevExpress.Utils.SuperToolTip)
                _superTip = value
                SetTip(Me, value)
            End Set
        End Property

        ''' <summary>The text shown for a value.</summary>
        Protected Overridable Function FormatEditValue(ByVal value As Object) As String
            If IsNull(value) Then Return ""
            Return value.ToString()
        End Function

        ''' <summary>The value the typed text stands for.</summary>
        Protected Overridable Function ParseEditValue(ByVal text As String, ByVal current As Object) As Object
            If text = "" AndAlso IsNull(current) Then Return current
            Return text
        End Function

        Protected Overrides Sub OnTextChanged(e As EventArgs)
            If Not _syncing Then
                Dim v = ParseEditValue(MyBase.Text, _editValue)
                If Not SameValue(_editValue, v) Then
                    _editValue = v
                    OnEditValueChanged(EventArgs.Empty)
                End If
            End If
            MyBase.OnTextChanged(e)
            WriteBound(Me)
        End Sub

        ''' <summary>The forms bind Tag too; a value the code sets is written (see WriteBound).</summary>
        Public Shadows Property Tag As Object
            Get
                Return MyBase.Tag
            End Get
            Set(value As Object)
                MyBase.Tag = value
                WriteBound(Me, True)
            End Set
        End Property

        Protected Overridable Sub OnEditValueChanged(ByVal e As EventArgs)
            If Not Properties.IsLoading Then RaiseEvent EditValueChanged(Me, e)
        End Sub

        ''' <summary>Shows the settings of Properties on the control.</summary>
        Protected Overridable Sub ApplyProperties()
            MyBase.ReadOnly = _properties.ReadOnly
            ' A read-only editor keeps the look of an editable one.
            If Not _properties.Appearance.Options.UseBackColor Then BackColor = SystemColors.Window
            _properties.Appearance.ApplyTo(Me)
            If _properties.Appearance.Options.UseTextOptions Then TextAlign = _properties.Appearance.TextOptions.ToHorizontalAlignment()
            If _properties.BorderStyle = BorderStyles.NoBorder Then BorderStyle = System.Windows.Forms.BorderStyle.None
        End Sub

        Public Shadows Property [ReadOnly] As Boolean
            Get
                Return _properties.ReadOnly
            End Get
            Set(value As Boolean)
                _properties.ReadOnly = value
            End Set
        End Property
    End Class

    Public Class TextEdit
        Inherits BaseEdit

        Protected Overrides Function CreateRepositoryItem() As RepositoryItem
            Return New RepositoryItemTextEdit
        End Function

        <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
        Public Shadows ReadOnly Property Properties As RepositoryItemTextEdit
            Get
                Return CType(MyBase.Properties, RepositoryItemTextEdit)
            End Get
        End Property

    End Class

    Public Class MemoEdit
        Inherits TextEdit

        Public Sub New()
            Multiline = True
            AcceptsReturn = True
            ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        End Sub

        Protected Overrides Function CreateRepositoryItem() As RepositoryItem
            Return New RepositoryItemMemoEdit
        End Function

        <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
        Public Shadows ReadOnly Property Properties As RepositoryItemMemoEdit
            Get
                Return CType(MyBase.Properties, RepositoryItemMemoEdit)
            End Get
        End Property

        Public Property UseOptimizedRendering As Boolean
    End Class

    ''' <summary>A text box with the buttons of Properties.Buttons at its right; a click raises ButtonClick.</summary>
    Public Class ButtonEdit
        Inherits TextEdit

        Private ReadOnly _panel As New FlowLayoutPanel With {.Dock = DockStyle.Right, .AutoSize = True, .AutoSizeMode = AutoSizeMode.GrowAndShrink,
                                                             .WrapContents = False, .Margin = Padding.Empty, .Padding = Padding.Empty}

        Public Event ButtonClick As ButtonPressedEventHandler

        Public Sub New()
            Controls.Add(_panel)
        End Sub

        Protected Overrides Function CreateRepositoryItem() As RepositoryItem
            Return New RepositoryItemButtonEdit
        End Function

        <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
        Public Shadows ReadOnly Property Properties As RepositoryItemButtonEdit
            Get
                Return CType(MyBase.Properties, RepositoryItemButtonEdit)
            End Get
        End Property

        ''' <summary>Whether the editor shows its buttons.</summary>
        Protected Overridable ReadOnly Property ShowButtons As Boolean
            Get
                Return True
            End Get
        End Property

        Protected Overrides Sub ApplyProperties()
            MyBase.ApplyProperties()
            If Properties.TextEditStyle <> TextEditStyles.Standard Then MyBase.ReadOnly = True
            For Each old In _panel.Controls.Cast(Of Control)().ToList()
                old.Dispose()
            Next
            If Not ShowButtons Then Return
            For Each b In Properties.Buttons
                If Not b.Visible Then Continue For
                Dim eb = b
                Dim btn As New EditorButtonGlyph With {.Text = b.DisplayText(), .Enabled = b.Enabled, .Width = If(b.Width > 0, b.Width, 18),
                                                       .Height = Math.Max(ClientSize.Height, 10), .Margin = Padding.Empty, .Image = b.Image}
                AddHandler btn.Click, Sub() PerformButtonClick(eb)
                _panel.Controls.Add(btn)
            Next
        End Sub

        Protected Overrides Sub OnSizeChanged(e As EventArgs)
            MyBase.OnSizeChanged(e)
            For Each c As Control In _panel.Controls
                c.Height = Math.Max(ClientSize.Height, 10)
            Next
        End Sub

        ''' <summary>Runs what a click on the button does.</summary>
        Protected Overridable Sub PerformButtonClick(ByVal button As EditorButton)
            OnButtonClick(New ButtonPressedEventArgs(button))
        End Sub

        Protected Overridable Sub OnButtonClick(ByVal e As ButtonPressedEventArgs)
            RaiseEvent ButtonClick(Me, e)
        End Sub
    End Class

    ''' <summary>A button inside a button editor: draws its glyph or image centred, whatever its height.</summary>
    Friend Class EditorButtonGlyph
        Inherits Control

        Friend Property Image As Image

        Public Sub New()
            SetStyle(ControlStyles.Selectable, False)
            BackColor = SystemColors.Control
            Cursor = Cursors.Default
            Font = New Font(FontFamily.GenericSansSerif, 7.0F)
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim r = ClientRectangle
            ControlPaint.DrawBorder(e.Graphics, r, SystemColors.ControlDark, ButtonBorderStyle.Solid)
            If Image IsNot Nothing Then
                e.Graphics.DrawImage(Image, (r.Width - Image.Width) \ 2, (r.Height - Image.Height) \ 2)
            Else
                TextRenderer.DrawText(e.Graphics, Text, Font, r, If(Enabled, SystemColors.ControlText, SystemColors.GrayText),
                                      TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter Or TextFormatFlags.NoPadding)
            End If
        End Sub
    End Class

    ''' <summary>A numeric editor: EditValue is a Decimal parsed from the text.</summary>
    Public Class CalcEdit
        Inherits ButtonEdit

        Public Sub New()
            TextAlign = HorizontalAlignment.Right
        End Sub

        Protected Overrides Function CreateRepositoryItem() As RepositoryItem
            Return New RepositoryItemCalcEdit
        End Function

        <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
        Public Shadows ReadOnly Property Properties As RepositoryItemCalcEdit
            Get
                Return CType(MyBase.Properties, RepositoryItemCalcEdit)
            End Get
        End Property

        Protected Overrides ReadOnly Property ShowButtons As Boolean
            Get
                Return False
            End Get
        End Property

        Public Property Value As Decimal
            Get
                Return ToDecimal(EditValue)
            End Get
            Set(value As Decimal)
                EditValue = value
            End Set
        End Property

        Protected Overrides Function ParseEditValue(ByVal text As String, ByVal current As Object) As Object
            If text.Trim() = "" Then Return If(IsNull(current), current, CObj(0D))
            Dim d As Decimal
            If Decimal.TryParse(text, d) Then Return d
            Return current
        End Function
    End Class

    ''' <summary>A colour editor: EditValue is a Color, the button opens a colour dialog.</summary>
    Public Class ColorEdit
        Inherits ButtonEdit

        Protected Overrides Function CreateRepositoryItem() As RepositoryItem
            Return New RepositoryItemColorEdit
        End Function

        <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
        Public Shadows ReadOnly Property Properties As RepositoryItemColorEdit
            Get
                Return CType(MyBase.Properties, RepositoryItemColorEdit)
            End Get
        End Property

        Private Shared Function ToColor(ByVal v As Object) As Color
            If IsNull(v) Then Return Color.Empty
            If TypeOf v Is Color Then Return CType(v, Color)
            If TypeOf v Is Integer Then Return Color.FromArgb(CInt(v))
            Dim n As Integer
            If Integer.TryParse(v.ToString(), n) Then Return Color.FromArgb(n)
            Return Color.FromName(v.ToString())
        End Function

        Protected Overrides Function FormatEditValue(ByVal value As Object) As String
            If IsNull(value) Then Return ""
            Dim c = ToColor(value)
            If c.IsEmpty Then Return ""
            If Properties.ColorText = ColorText.Integer Then Return c.ToArgb().ToString()
            If c.IsNamedColor Then Return c.Name
            Return c.R & ", " & c.G & ", " & c.B
        End Function

        Protected Overrides Function ParseEditValue(ByVal text As String, ByVal current As Object) As Object
            Return current
        End Function

        Protected Overrides Sub OnEditValueChanged(e As EventArgs)
            ShowColor()
            MyBase.OnEditValueChanged(e)
        End Sub

        Protected Overrides Sub ApplyProperties()
            MyBase.ApplyProperties()
            ShowColor()
        End Sub

        ''' <summary>Paints the box in the chosen colour.</summary>
        Private Sub ShowColor()
            Dim c = ToColor(EditValue)
            If Not c.IsEmpty Then
                BackColor = c
                ForeColor = If(c.GetBrightness() < 0.5, Color.White, Color.Black)
            End If
        End Sub

        Protected Overrides Sub PerformButtonClick(ByVal button As EditorButton)
            If Not Properties.ReadOnly Then
                Using dlg As New ColorDialog With {.Color = ToColor(EditValue)}
                    If dlg.ShowDialog(Me) = DialogResult.OK Then EditValue = dlg.Color
                End Using
            End If
            MyBase.PerformButtonClick(button)
        End Sub
    End Class

    ''' <summary>A NumericUpDown: EditValue is its Decimal value (Nothing/DBNull until a value is set).</summary>
    Public Class SpinEdit
        Inherits NumericUpDown

        Private _editValue As Object
        Private _syncing As Boolean
        Private ReadOnly _properties As New RepositoryItemSpinEdit

        Public Event EditValueChanged As EventHandler

        Public Sub New()
            AddHandler _properties.Changed, Sub() ApplyProperties()
            ApplyProperties()
            ParseEmptyAsNull(Me)
            ' A click on the arrows is a click on the editor, as they are a part of it.
            For Each arrows In Controls.Cast(Of Control)().Where(Function(c) Not TypeOf c Is TextBox)
                AddHandler arrows.Click, Sub() OnClick(EventArgs.Empty)
            Next
        End Sub

        <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
        Public ReadOnly Property Properties As RepositoryItemSpinEdit
            Get
                Return _properties
            End Get
        End Property

        Public Property MenuManager As DevExpress.Utils.Menu.IDXMenuManager
        Public Property StyleController As IStyleController

        <Bindable(True)>
        Public Property EditValue As Object
            Get
                Return _editValue
            End Get
            Set(value As Object)
                If SameValue(_editValue, value) Then Return
                _editValue = value
                _syncing = True
                Try
                    Dim d = ToDecimal(value)
                    If d < Minimum Then Minimum = d
                    If d > Maximum Then Maximum = d
                    ShowDecimals(d)
                    MyBase.Value = d
                    If IsNull(value) Then MyBase.Text = _properties.NullText
                Finally
                    _syncing = False
                End Try
                If Not Properties.IsLoading Then RaiseEvent EditValueChanged(Me, EventArgs.Empty)
            End Set
        End Property

        Public Shadows Property Value As Decimal
            Get
                Return MyBase.Value
            End Get
            Set(value As Decimal)
                EditValue = value
            End Set
        End Property

        Protected Overrides Sub OnValueChanged(e As EventArgs)
            MyBase.OnValueChanged(e)
            If Not _syncing AndAlso Not SameValue(_editValue, MyBase.Value) Then
                _editValue = MyBase.Value
                If Not Properties.IsLoading Then RaiseEvent EditValueChanged(Me, EventArgs.Empty)
            End If
            WriteBound(Me)
        End Sub

        ''' <summary>An empty text (a binding on Text gives one for an empty value) is the empty value, shown empty.</summary>
        Public Overrides Property Text As String
            Get
                Return MyBase.Text
            End Get
            Set(value As String)
                If value = "" Then EditValue = Nothing
                MyBase.Text = If(value = "", _properties.NullText, value)
            End Set
        End Property

        ''' <summary>A text the user left empty stays empty, as the empty value.</summary>
        Protected Overrides Sub ValidateEditText()
            If MyBase.Text.Trim() <> "" Then
                MyBase.ValidateEditText()
            Else
                EditValue = Nothing
                UserEdit = False
            End If
        End Sub

        ''' <summary>The typed text is the value before the bindings take it (Mono takes it only after).</summary>
        Protected Overrides Sub OnValidating(e As CancelEventArgs)
            TakeText()
            MyBase.OnValidating(e)
        End Sub

        ''' <summary>A text the user typed becomes the value (a shortcut writes the value without a validation).</summary>
        Friend Sub TakeText()
            If UserEdit Then ValidateEditText()
        End Sub

        ''' <summary>
        ''' Mono's NumericUpDown leaves ChangingText set when the text it shows stays the same, so the
        ''' next typed text is not taken as typed and never becomes the value; it is cleared here.
        ''' </summary>
        Protected Overrides Sub UpdateEditText()
            MyBase.UpdateEditText()
            ChangingText = False
        End Sub

        ''' <summary>Shows as many decimals as the value or the increment has (none unless IsFloatValue).</summary>
        Private Sub ShowDecimals(ByVal d As Decimal)
            Dim places = Math.Max(Decimal.GetBits(d)(3) >> 16 And &HFF, Decimal.GetBits(_properties.Increment)(3) >> 16 And &HFF)
            DecimalPlaces = If(_properties.IsFloatValue, Math.Min(places, 6), 0)
        End Sub

        Private Sub ApplyProperties()
            _syncing = True
            Try
                If _properties.MinValue = 0D AndAlso _properties.MaxValue = 0D Then
                    Minimum = Decimal.MinValue
                    Maximum = Decimal.MaxValue
                Else
                    Minimum = _properties.MinValue
                    Maximum = Math.Max(_properties.MinValue, _properties.MaxValue)
                End If
                Increment = _properties.Increment
                ShowDecimals(MyBase.Value)
                MyBase.ReadOnly = _properties.ReadOnly
                _properties.Appearance.ApplyTo(Me)
            Finally
                _syncing = False
            End Try
        End Sub
    End Class

    ''' <summary>A DateTimePicker: EditValue is its date, or Nothing/DBNull when it shows blank.</summary>
    Public Class DateEdit
        Inherits DateTimePicker

        Private _editValue As Object
        Private _syncing As Boolean
        Private _droppedDown As Boolean
        Private ReadOnly _properties As New RepositoryItemDateEdit
        Private _superTip As DevExpress.Utils.SuperToolTip

        Public Event EditValueChanged As EventHandler
        Public Event Closed As ClosedEventHandler

        Public Sub New()
            Format = DateTimePickerFormat.Custom
            CustomFormat = " "
            AddHandler DropDown, Sub() _droppedDown = True
        End Sub

        <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
        Public ReadOnly Property Properties As RepositoryItemDateEdit
            Get
                Return _properties
            End Get
        End Property

        Public Property StyleController As IStyleController

        Public Property SuperTip As DevExpress.Utils.SuperToolTip
            Get
                Return _superTip
            End Get
            Set(value As DevExpress.Utils.SuperToolTip)
                _superTip = value
                SetTip(Me, value)
            End Set
        End Property

        <Bindable(True)>
        Public Property EditValue As Object
            Get
                Return _editValue
            End Get
            Set(value As Object)
                If TypeOf value Is String Then
                    If Trim(CStr(value)) = "" Then
                        value = Nothing
                    ElseIf IsDate(value) Then
                        value = CDate(value)
                    End If
                End If
                If SameValue(_editValue, value) Then Return
                _editValue = value
                _syncing = True
                Try
                    If TypeOf value Is Date Then
                        Dim d = CDate(value)
                        If d < MinDate Then d = MinDate
                        If d > MaxDate Then d = MaxDate
                        MyBase.Value = d
                        CustomFormat = Nothing
                        Format = DateTimePickerFormat.Short
                    Else
                        Format = DateTimePickerFormat.Custom
                        CustomFormat = " "
                    End If
                Finally
                    _syncing = False
                End Try
                OnEditValueChanged(EventArgs.Empty)
            End Set
        End Property

        ''' <summary>The shown date as text ("" when blank); setting it sets EditValue.</summary>
        Public Overrides Property Text As String
            Get
                If Not TypeOf _editValue Is Date Then Return ""
                Return CDate(_editValue).ToShortDateString()
            End Get
            Set(value As String)
                EditValue = value
            End Set
        End Property

        Protected Overridable Sub OnEditValueChanged(ByVal e As EventArgs)
            If Not Properties.IsLoading Then RaiseEvent EditValueChanged(Me, e)
            OnTextChanged(EventArgs.Empty)
            WriteBound(Me)
        End Sub

        Protected Overrides Sub OnValueChanged(e As EventArgs)
            MyBase.OnValueChanged(e)
            If _syncing Then Return
            If _properties.ReadOnly Then
                ' A read-only editor shows its value again.
                If TypeOf _editValue Is Date Then
                    _syncing = True
                    MyBase.Value = CDate(_editValue)
                    _syncing = False
                End If
                Return
            End If
            Dim v As Date = MyBase.Value
            If Not TypeOf _editValue Is Date Then v = v.Date
            EditValue = v
        End Sub

        ''' <summary>
        ''' Mono's drop-down takes the focus into its month calendar and gives it back once a date is picked;
        ''' the editor counts as focused while it is open.
        ''' </summary>
        Public Overrides ReadOnly Property Focused As Boolean
            Get
                Return MyBase.Focused OrElse _droppedDown
            End Get
        End Property

        Protected Overrides Sub OnGotFocus(e As EventArgs)
            _droppedDown = False
            MyBase.OnGotFocus(e)
        End Sub

        Protected Overrides Sub OnCloseUp(eventargs As EventArgs)
            MyBase.OnCloseUp(eventargs)
            RaiseEvent Closed(Me, New ClosedEventArgs)
        End Sub

        Protected Overrides Sub OnKeyDown(e As KeyEventArgs)
            If (e.KeyCode = Keys.Delete OrElse e.KeyCode = Keys.Back) AndAlso Not _properties.ReadOnly Then
                EditValue = Nothing
                e.Handled = True
            End If
            MyBase.OnKeyDown(e)
        End Sub
    End Class

    ''' <summary>A ComboBox listing Properties.Items; EditValue is its text (DisableTextEditor blocks typing).</summary>
    Public Class ComboBoxEdit
        Inherits ComboBox

        Private _editValue As Object
        Private _syncing As Boolean
        Private _properties As RepositoryItemComboBox
        Private _superTip As DevExpress.Utils.SuperToolTip

        Public Event EditValueChanged As EventHandler
        Public Event Closed As ClosedEventHandler

        Public Sub New()
            _properties = CreateRepositoryItem()
            AddHandler _properties.Changed, Sub() ApplyProperties()
        End Sub

        Protected Overridable Function CreateRepositoryItem() As RepositoryItemComboBox
            Return New RepositoryItemComboBox
        End Function

        <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
        Public ReadOnly Property Properties As RepositoryItemComboBox
            Get
                Return _properties
            End Get
        End Property

        Public Property MenuManager As DevExpress.Utils.Menu.IDXMenuManager
        Public Property StyleController As IStyleController

        Public Property SuperTip As DevExpress.Utils.SuperToolTip
            Get
                Return _superTip
            End Get
            Set(value As DevExpress.Utils.SuperToolTip)
                _superTip = value
                SetTip(Me, value)
            End Set
        End Property

        <Bindable(True)>
        Public Property EditValue As Object
            Get
                Return _editValue
            End Get
            Set(value As Object)
                If SameValue(_editValue, value) Then Return
                _editValue = value
                _syncing = True
                Try
                    ShowEditValue(value)
                Finally
                    _syncing = False
                End Try
                OnEditValueChanged(EventArgs.Empty)
            End Set
        End Property

        ''' <summary>Selects the item for the value, or shows its text.</summary>
        Protected Overridable Sub ShowEditValue(ByVal value As Object)
            Dim s = If(IsNull(value), "", value.ToString())
            Dim i = FindStringExact(s)
            If i >= 0 Then
                SelectedIndex = i
            Else
                SelectedIndex = -1
                MyBase.Text = s
            End If
        End Sub

        ''' <summary>The value the shown item or text stands for.</summary>
        Protected Overridable Function CurrentValue() As Object
            If MyBase.Text = "" AndAlso IsNull(_editValue) Then Return _editValue
            Return MyBase.Text
        End Function

        Private Sub TakeValue()
            If _syncing Then Return
            Dim v = CurrentValue()
            If Not SameValue(_editValue, v) Then
                _editValue = v
                OnEditValueChanged(EventArgs.Empty)
            End If
        End Sub

        Protected Overridable Sub OnEditValueChanged(ByVal e As EventArgs)
            If Not Properties.IsLoading Then RaiseEvent EditValueChanged(Me, e)
        End Sub

        Protected Overrides Sub OnTextChanged(e As EventArgs)
            TakeValue()
            ' The item whose text is typed is selected, as SelectedIndex follows EditValue; the caret stays.
            ' A text of no item selects none (Mono's ComboBox blanks its text for that, so it is put back).
            Dim i = FindStringExact(MyBase.Text), caret = SelectionStart, shown = MyBase.Text
            If Not _syncing AndAlso i <> SelectedIndex Then
                If i >= 0 Then
                    SelectedIndex = i
                Else
                    _syncing = True
                    SelectedIndex = -1
                    MyBase.Text = shown
                    _syncing = False
                End If
                SelectionStart = caret
            End If
            MyBase.OnTextChanged(e)
            WriteBound(Me)
        End Sub

        Protected Overrides Sub OnSelectedIndexChanged(e As EventArgs)
            TakeValue()
            MyBase.OnSelectedIndexChanged(e)
            WriteBound(Me)
        End Sub

        ''' <summary>An index outside the items selects nothing, as the editor does; it does not throw.</summary>
        Public Shadows Property SelectedIndex As Integer
            Get
                Return MyBase.SelectedIndex
            End Get
            Set(value As Integer)
                MyBase.SelectedIndex = If(value < -1 OrElse value >= Items.Count, -1, value)
            End Set
        End Property

        Public Shadows Property Tag As Object
            Get
                Return MyBase.Tag
            End Get
            Set(value As Object)
                MyBase.Tag = value
                WriteBound(Me, True)
            End Set
        End Property

        Protected Overrides Sub OnDropDownClosed(e As EventArgs)
            MyBase.OnDropDownClosed(e)
            RaiseEvent Closed(Me, New ClosedEventArgs)
        End Sub

        Protected Overrides Sub OnKeyPress(e As KeyPressEventArgs)
            If _properties.ReadOnly OrElse _properties.TextEditStyle <> TextEditStyles.Standard Then e.Handled = True
            MyBase.OnKeyPress(e)
        End Sub

        Protected Overridable Sub ApplyProperties()
            Dim keep = MyBase.Text
            _syncing = True
            Try
                BeginUpdate()
                Items.Clear()
                For Each i In _properties.Items
                    Items.Add(i)
                Next
                Sorted = _properties.Sorted
                EndUpdate()
                If Not IsNull(_editValue) Then ShowEditValue(_editValue) Else MyBase.Text = keep
            Finally
                _syncing = False
            End Try
            Enabled = Enabled
            _properties.Appearance.ApplyTo(Me)
        End Sub
    End Class

    ''' <summary>A combo box of ImageComboBoxItem: shows Description, EditValue is the chosen item's Value.</summary>
    Public Class ImageComboBoxEdit
        Inherits ComboBoxEdit

        Protected Overrides Function CreateRepositoryItem() As RepositoryItemComboBox
            Return New RepositoryItemImageComboBox
        End Function

        <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
        Public Shadows ReadOnly Property Properties As RepositoryItemImageComboBox
            Get
                Return CType(MyBase.Properties, RepositoryItemImageComboBox)
            End Get
        End Property

        Protected Overrides Sub ShowEditValue(ByVal value As Object)
            Dim item = Properties.Items.GetItem(value)
            SelectedIndex = If(item Is Nothing, -1, Items.IndexOf(item))
        End Sub

        Protected Overrides Function CurrentValue() As Object
            Dim item = TryCast(SelectedItem, ImageComboBoxItem)
            If item Is Nothing Then Return Nothing
            Return item.Value
        End Function

        Protected Overrides Sub OnKeyPress(e As KeyPressEventArgs)
            e.Handled = True
            MyBase.OnKeyPress(e)
        End Sub
    End Class

    ''' <summary>A CheckBox: EditValue is its Checked state; Properties.Caption is its text.</summary>
    Public Class CheckEdit
        Inherits CheckBox

        Private _editValue As Object = False
        Private _syncing As Boolean
        Private ReadOnly _properties As New RepositoryItemCheckEdit

        Public Event EditValueChanged As EventHandler

        Public Sub New()
            AddHandler _properties.Changed, Sub() ApplyProperties()
            ApplyProperties()
        End Sub

        <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
        Public ReadOnly Property Properties As RepositoryItemCheckEdit
            Get
                Return _properties
            End Get
        End Property

        Public Property MenuManager As DevExpress.Utils.Menu.IDXMenuManager
        Public Property StyleController As IStyleController

        <Bindable(True)>
        Public Property EditValue As Object
            Get
                Return _editValue
            End Get
            Set(value As Object)
                If SameValue(_editValue, value) Then Return
                _editValue = value
                _syncing = True
                Try
                    Checked = Not IsNull(value) AndAlso CBool(value)
                Finally
                    _syncing = False
                End Try
                If Not Properties.IsLoading Then RaiseEvent EditValueChanged(Me, EventArgs.Empty)
            End Set
        End Property

        Protected Overrides Sub OnCheckedChanged(e As EventArgs)
            If Not _syncing AndAlso Not SameValue(_editValue, Checked) Then
                _editValue = Checked
                If Not Properties.IsLoading Then RaiseEvent EditValueChanged(Me, EventArgs.Empty)
            End If
            MyBase.OnCheckedChanged(e)
        End Sub

        Protected Overrides Sub OnClick(e As EventArgs)
            If _properties.ReadOnly Then Return
            MyBase.OnClick(e)
        End Sub

        Private Sub ApplyProperties()
            Text = _properties.Caption
            AutoCheck = Not _properties.ReadOnly
            _properties.Appearance.ApplyTo(Me)
        End Sub
    End Class

End Namespace
