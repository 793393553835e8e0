' Stand-in for the Infragistics Windows Forms controls: the editors (Infragistics.Win.UltraWinEditors:
' text, numeric, combo and check editors with editor buttons), UltraButton and the two components of
' Infragistics.Win.Misc, UltraCalendarCombo (Infragistics.Win.UltraWinSchedule) and UltraStatusBar
' (Infragistics.Win.UltraWinStatusBar), each on the matching Windows Forms control.

Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms
Imports Infragistics.Win

Namespace Infragistics.Win.UltraWinEditors
    Public Enum NumericType
        [Integer] = 0
        [Double] = 1
        [Decimal] = 2
    End Enum

    ''' <summary>A keyed button beside an editor's text; a click raises the editor's EditorButtonClick.</summary>
    Public MustInherit Class EditorButtonBase
        Friend ReadOnly Button As New Label With {.Width = 22, .Dock = DockStyle.Right, .Text = "...", .BorderStyle = BorderStyle.FixedSingle, .TextAlign = ContentAlignment.MiddleCenter}
        Public Property Key As String
        Public Property Editor As EmbeddableEditorBase
        Public Property Text As String
            Get
                Return Button.Text
            End Get
            Set(value As String)
                Button.Text = value
            End Set
        End Property
    End Class

    Public Class EditorButton
        Inherits EditorButtonBase
        Public Sub New()
        End Sub
        Public Sub New(key As String)
            Me.Key = key
        End Sub
    End Class

    Public Class EditorButtonEventArgs
        Inherits EventArgs
        Public ReadOnly Property Button As EditorButtonBase
        Public Sub New(button As EditorButtonBase)
            Me.Button = button
        End Sub
    End Class

    Public Class EditorButtonsCollection
        Inherits Infragistics.Shared.KeyedItems(Of EditorButtonBase)
        Private ReadOnly _owner As UltraEditorHost
        Private ReadOnly _side As DockStyle
        Friend Sub New(owner As UltraEditorHost, side As DockStyle)
            _owner = owner
            _side = side
        End Sub
        Friend Overrides Function KeyOf(item As EditorButtonBase) As String
            Return item.Key
        End Function
        Public Sub Add(button As EditorButtonBase)
            List.Add(button)
            _owner.AttachButton(button, _side)
        End Sub
    End Class

    ''' <summary>Common part of the text-like editors: the inner control, editor buttons, edit-mode events.</summary>
    Public MustInherit Class UltraEditorHost
        Inherits UserControl
        Implements ISupportInitialize
        Protected ReadOnly Inner As Control
        Private _autoSize As Boolean = True
        Private _inEditMode As Boolean
        Public ReadOnly Property ButtonsLeft As EditorButtonsCollection
        Public ReadOnly Property ButtonsRight As EditorButtonsCollection
        Public ReadOnly Property Editor As EmbeddableEditorBase

        Public Event EditorButtonClick(sender As Object, e As EditorButtonEventArgs)
        Public Event AfterEnterEditMode As EventHandler
        Public Event ValueChanged As EventHandler

        Protected Sub New(inner As Control, editor As EmbeddableEditorBase)
            Me.Inner = inner
            Me.Editor = editor
            editor.Getter = Function() Value
            editor.Setter = Sub(v) Value = v
            ButtonsLeft = New EditorButtonsCollection(Me, DockStyle.Left)
            ButtonsRight = New EditorButtonsCollection(Me, DockStyle.Right)
            inner.Dock = DockStyle.Fill
            Controls.Add(inner)
            Size = New Size(120, inner.Height)
            AddHandler inner.Enter, Sub()
                                        _inEditMode = True
                                        RaiseEvent AfterEnterEditMode(Me, EventArgs.Empty)
                                    End Sub
            AddHandler inner.Leave, Sub() _inEditMode = False
            AddHandler inner.KeyDown, Sub(s, e) OnKeyDown(e)
            AddHandler inner.KeyUp, Sub(s, e) OnKeyUp(e)
            AddHandler inner.KeyPress, Sub(s, e) OnKeyPress(e)
            AddHandler inner.MouseDown, Sub(s, e) OnMouseDown(e)
            AddHandler inner.MouseUp, Sub(s, e) OnMouseUp(e)
            AddHandler inner.Click, Sub(s, e) OnClick(e)
            AddHandler inner.TextChanged, Sub(s, e) OnTextChanged(e)
        End Sub

        Public MustOverride Property Value As Object
        Protected Sub OnValueChanged()
            RaiseEvent ValueChanged(Me, EventArgs.Empty)
        End Sub

        Friend Sub AttachButton(button As EditorButtonBase, side As DockStyle)
            button.Editor = Editor
            button.Button.Dock = side
            AddHandler button.Button.MouseDown, Sub() Inner.Focus()
            AddHandler button.Button.Click, Sub() RaiseEvent EditorButtonClick(Me, New EditorButtonEventArgs(button))
            Controls.Add(button.Button)
            Inner.BringToFront()
        End Sub

        <Browsable(True), EditorBrowsable(EditorBrowsableState.Always)>
        Public Overrides Property Text As String
            Get
                Return Inner.Text
            End Get
            Set(value As String)
                Inner.Text = value
            End Set
        End Property
        ''' <summary>Kept as set; the editor keeps the height it is given.</summary>
        Public Overrides Property AutoSize As Boolean
            Get
                Return _autoSize
            End Get
            Set(value As Boolean)
                _autoSize = value
            End Set
        End Property
        ''' <summary>From entering the editor (a click on it or on its buttons) until focus leaves it for another control of the form.</summary>
        Public ReadOnly Property IsInEditMode As Boolean
            Get
                Return _inEditMode
            End Get
        End Property
        Public MustOverride Sub SelectAll()
        Protected Overrides Sub OnGotFocus(e As EventArgs)
            MyBase.OnGotFocus(e)
            Inner.Focus()
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            If TypeOf Inner Is ISupportInitialize Then DirectCast(Inner, ISupportInitialize).BeginInit()
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
            If TypeOf Inner Is ISupportInitialize Then DirectCast(Inner, ISupportInitialize).EndInit()
        End Sub
    End Class

    ''' <summary>A text editor on a TextBox; Value is the text.</summary>
    Public Class UltraTextEditor
        Inherits UltraEditorHost
        Private ReadOnly _box As TextBox

        Public Sub New()
            MyBase.New(New TextBox, New EditorWithText)
            _box = DirectCast(Inner, TextBox)
            AddHandler _box.TextChanged, Sub() OnValueChanged()
        End Sub
        Public Overrides Property Value As Object
            Get
                Return _box.Text
            End Get
            Set(value As Object)
                _box.Text = If(value Is Nothing OrElse TypeOf value Is DBNull, "", value.ToString())
            End Set
        End Property
        Public Property MaxLength As Integer
            Get
                Return _box.MaxLength
            End Get
            Set(value As Integer)
                _box.MaxLength = value
            End Set
        End Property
        Public Property Multiline As Boolean
            Get
                Return _box.Multiline
            End Get
            Set(value As Boolean)
                _box.Multiline = value
            End Set
        End Property
        Public Overrides Sub SelectAll()
            _box.SelectAll()
        End Sub
    End Class

    ''' <summary>A numeric editor on a NumericUpDown. Value, MinValue and MaxValue are of NumericType.</summary>
    Public Class UltraNumericEditor
        Inherits UltraEditorHost
        Private ReadOnly _box As NumericUpDown
        Private _type As NumericType
        Private _mask As String
        ''' <summary>
        ''' FormatString, PromptChar, SpinButtonDisplayStyle and UseFlatMode are only stored here
        ''' and change nothing on screen. The NumericUpDown beneath always shows its own up-down
        ''' buttons and its own number format, whereas the library's editor applies these properties
        ''' to what it displays.
        ''' </summary>
        Public Property FormatString As String
        Public Property PromptChar As Char
        Public Property SpinButtonDisplayStyle As ButtonDisplayStyle
        Public Property UseFlatMode As DefaultableBoolean

        Public Sub New()
            MyBase.New(New NumericUpDown With {.Minimum = Integer.MinValue, .Maximum = Integer.MaxValue, .InterceptArrowKeys = False}, New EditorWithMask)
            _box = DirectCast(Inner, NumericUpDown)
            DirectCast(Editor, EditorWithMask).SelectAllAction = AddressOf SelectAll
            AddHandler _box.ValueChanged, Sub() OnValueChanged()
        End Sub

        Private Function Typed(d As Decimal) As Object
            Select Case _type
                Case NumericType.Double : Return CDbl(d)
                Case NumericType.Decimal : Return d
                Case Else : Return CInt(d)
            End Select
        End Function
        Private Shared Function ToDecimal(value As Object) As Decimal
            If value Is Nothing OrElse TypeOf value Is DBNull Then Return 0D
            Return Convert.ToDecimal(value)
        End Function
        ''' <summary>A value outside MinValue..MaxValue throws, as NumericUpDown does.</summary>
        Public Overrides Property Value As Object
            Get
                Return Typed(_box.Value)
            End Get
            Set(value As Object)
                _box.Value = ToDecimal(value)
            End Set
        End Property
        Public Property MinValue As Object
            Get
                Return Typed(_box.Minimum)
            End Get
            Set(value As Object)
                _box.Minimum = ToDecimal(value)
            End Set
        End Property
        Public Property MaxValue As Object
            Get
                Return Typed(_box.Maximum)
            End Get
            Set(value As Object)
                _box.Maximum = ToDecimal(value)
            End Set
        End Property
        Public Property NumericType As NumericType
            Get
                Return _type
            End Get
            Set(value As NumericType)
                _type = value
                ApplyDecimals()
            End Set
        End Property
        ''' <summary>The digits after the point in the mask ("nnn.nn") are the decimal places shown.</summary>
        Public Property MaskInput As String
            Get
                Return _mask
            End Get
            Set(value As String)
                _mask = value
                ApplyDecimals()
            End Set
        End Property
        ''' <summary>
        ''' Only the number of decimal places is taken from the mask. The library's editor also uses
        ''' the mask to limit input, for example to three digits before the point for "nnn.nn",
        ''' which this stub never does.
        ''' </summary>
        Private Sub ApplyDecimals()
            Dim places = If(_type = NumericType.Integer, 0, 2)
            If _type <> NumericType.Integer AndAlso _mask IsNot Nothing AndAlso _mask.Contains(".") Then places = _mask.Length - _mask.IndexOf("."c) - 1
            _box.DecimalPlaces = places
        End Sub
        Public Overrides Sub SelectAll()
            _box.Select(0, _box.Text.Length)
        End Sub
        ''' <summary>Up and Down spin by one unless a KeyDown handler marks the key handled (SuppressKeyPress).</summary>
        Protected Overrides Sub OnKeyDown(e As KeyEventArgs)
            MyBase.OnKeyDown(e)
            If e.Handled Then Return
            If e.KeyCode = Keys.Up Then _box.UpButton()
            If e.KeyCode = Keys.Down Then _box.DownButton()
        End Sub
    End Class

    ''' <summary>A combo editor on a ComboBox whose items are ValueListItems.</summary>
    Public Class UltraComboEditor
        Inherits ComboBox
        Implements ISupportInitialize
        Public Shadows ReadOnly Property Items As ValueListItemsCollection
        ''' <summary>
        ''' ButtonStyle, DisplayStyle and UseOsThemes are only stored. The ComboBox beneath draws in
        ''' its own style whatever they hold, whereas the library's editor draws its button and
        ''' border by them.
        ''' </summary>
        Public Property ButtonStyle As UIElementButtonStyle
        Public Property DisplayStyle As EmbeddableElementDisplayStyle
        Public Property UseOsThemes As DefaultableBoolean
        Public Event ValueChanged As EventHandler
        Public Event SelectionChanged As EventHandler

        Public Sub New()
            Items = New ValueListItemsCollection(Me, AddressOf ItemTextChanged)
            AddHandler SelectedIndexChanged, Sub()
                                                 RaiseEvent SelectionChanged(Me, EventArgs.Empty)
                                                 RaiseEvent ValueChanged(Me, EventArgs.Empty)
                                             End Sub
        End Sub
        Private Sub ItemTextChanged(item As ValueListItem)
            Dim i = MyBase.Items.IndexOf(item)
            If i >= 0 Then MyBase.Items(i) = item
        End Sub

        Public Shadows Property DropDownStyle As DropDownStyle
            Get
                Return If(MyBase.DropDownStyle = ComboBoxStyle.DropDownList, DropDownStyle.DropDownList, DropDownStyle.DropDown)
            End Get
            Set(value As DropDownStyle)
                MyBase.DropDownStyle = If(value = DropDownStyle.DropDownList, ComboBoxStyle.DropDownList, ComboBoxStyle.DropDown)
            End Set
        End Property
        ''' <summary>The selected ValueListItem. Setting another value selects the item whose DataValue or text equals it.</summary>
        Public Shadows Property SelectedItem As Object
            Get
                Return MyBase.SelectedItem
            End Get
            Set(value As Object)
                SelectedIndex = IndexOfValue(value)
            End Set
        End Property
        ''' <summary>The DataValue of the selected item, else the typed text (Nothing in a drop-down list).</summary>
        Public Property Value As Object
            Get
                Dim item = TryCast(MyBase.SelectedItem, ValueListItem)
                If item IsNot Nothing Then Return item.DataValue
                Return If(MyBase.DropDownStyle = ComboBoxStyle.DropDownList OrElse Text = "", Nothing, Text)
            End Get
            Set(value As Object)
                Dim i = IndexOfValue(value)
                SelectedIndex = i
                If i < 0 AndAlso MyBase.DropDownStyle <> ComboBoxStyle.DropDownList Then Text = If(value Is Nothing, "", value.ToString())
            End Set
        End Property
        Private Function IndexOfValue(value As Object) As Integer
            If TypeOf value Is ValueListItem Then Return MyBase.Items.IndexOf(value)
            If value Is Nothing OrElse TypeOf value Is DBNull Then Return -1
            For i = 0 To MyBase.Items.Count - 1
                Dim item = DirectCast(MyBase.Items(i), ValueListItem)
                If Object.Equals(item.DataValue, value) OrElse item.DisplayText = value.ToString() Then Return i
            Next
            Return -1
        End Function

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>A check box; CheckedValue is True, False, or Nothing for the indeterminate state.</summary>
    Public Class UltraCheckEditor
        Inherits CheckBox
        Implements ISupportInitialize
        Public Property CheckedValue As Object
            Get
                If CheckState = CheckState.Indeterminate Then Return Nothing
                Return Checked
            End Get
            Set(value As Object)
                If value Is Nothing OrElse TypeOf value Is DBNull Then CheckState = CheckState.Indeterminate Else Checked = CBool(value)
            End Set
        End Property
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class
End Namespace

Namespace Infragistics.Win.Misc
    Public Class UltraButton
        Inherits Button
        ''' <summary>
        ''' ButtonStyle and UseHotTracking are only stored. The Windows Forms Button draws as it
        ''' always does, while the library's button changes its look by these properties.
        ''' </summary>
        Public Property ButtonStyle As UIElementButtonStyle
        Public Property UseHotTracking As DefaultableBoolean
    End Class

    ''' <summary>Declared by the program as a field only; it calls none of its members.</summary>
    Public Class UltraGridBagLayoutManager
        Inherits Component
        ''' <summary>
        ''' Nothing is ever laid out here. Unlike the library's component, which arranges the
        ''' controls of the container it is given to manage, this one only joins the IContainer
        ''' passed to it.
        ''' </summary>
        Public Sub New()
        End Sub
        Public Sub New(container As IContainer)
            container.Add(Me)
        End Sub
    End Class

    ''' <summary>Declared by the program as a field only; it calls none of its members.</summary>
    Public Class UltraPopupControlContainer
        Inherits Component
        ''' <summary>
        ''' No popup is ever shown by this stub. The library's component displays a control assigned
        ''' to it in a drop-down window, and this stub has no member for such a control.
        ''' </summary>
        Public Sub New()
        End Sub
        Public Sub New(container As IContainer)
            container.Add(Me)
        End Sub
    End Class
End Namespace

Namespace Infragistics.Win.UltraWinSchedule.CalendarCombo
    Public Class DateButton
        Public Property [Date] As Date
    End Class
End Namespace

Namespace Infragistics.Win.UltraWinSchedule
    Public Enum SpinIncrementUnit
        Days = 0
        Weeks = 1
        Months = 2
        Years = 3
    End Enum

    Public Class DateButtonsCollection
        Inherits System.Collections.ObjectModel.Collection(Of CalendarCombo.DateButton)
    End Class

    ''' <summary>A date drop-down on a DateTimePicker. With AllowNull, an empty Value unticks the picker's box.</summary>
    Public Class UltraCalendarCombo
        Inherits DateTimePicker
        Implements ISupportInitialize
        Private _allowNull As Boolean = True
        ''' <summary>
        ''' These buttons are only kept in the collection and never drawn. The library's control
        ''' shows them, such as a today button, in its drop-down.
        ''' </summary>
        Public ReadOnly Property DateButtons As New DateButtonsCollection
        Public Property ButtonStyle As UIElementButtonStyle
        Public Property NonAutoSizeHeight As Integer
        ''' <summary>
        ''' This label is only stored. An empty Value here shows the picker's unticked check box
        ''' beside a greyed date, where the library's control shows this label text instead.
        ''' </summary>
        Public Property NullDateLabel As String
        Public Property SpinButtonIncrement As SpinIncrementUnit
        Public Property SpinButtonsVisible As Boolean

        Public Property AllowNull As Boolean
            Get
                Return _allowNull
            End Get
            Set(value As Boolean)
                _allowNull = value
                If Not value Then ShowCheckBox = False
            End Set
        End Property
        Public Shadows Property Value As Object
            Get
                If ShowCheckBox AndAlso Not Checked Then Return Nothing
                Return MyBase.Value
            End Get
            Set(value As Object)
                Dim empty = value Is Nothing OrElse TypeOf value Is DBNull OrElse (TypeOf value Is String AndAlso CStr(value) = "")
                If empty AndAlso _allowNull Then
                    ShowCheckBox = True
                    Checked = False
                    Return
                End If
                MyBase.Value = CDate(value)
                If ShowCheckBox Then Checked = True
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class
End Namespace

Namespace Infragistics.Win.UltraWinStatusBar
    Public Enum PanelStyle
        Text = 0
        Progress = 1
    End Enum

    Public Class ProgressBarInfo
        Private ReadOnly _panel As UltraStatusPanel
        Private _value As Integer
        ''' <summary>
        ''' A change of Minimum or Maximum reaches the progress bar only at the next Update, which
        ''' comes from setting Value, Style or Visible. The library's panel redraws as soon as
        ''' either limit is set.
        ''' </summary>
        Public Property Minimum As Integer = 0
        Public Property Maximum As Integer = 100
        Friend Sub New(panel As UltraStatusPanel)
            _panel = panel
        End Sub
        ''' <summary>Shown by the panel's progress bar when its Style is Progress.</summary>
        Public Property Value As Integer
            Get
                Return _value
            End Get
            Set(value As Integer)
                _value = value
                _panel.Update()
            End Set
        End Property
    End Class

    ''' <summary>A keyed panel: a status label, or a progress bar when Style is Progress.</summary>
    Public Class UltraStatusPanel
        Private ReadOnly _label As New ToolStripStatusLabel With {.AutoSize = True}
        Private ReadOnly _bar As New ToolStripProgressBar
        Private _style As PanelStyle
        Private _visible As Boolean = True
        Private _strip As StatusStrip
        Public ReadOnly Property Key As String
        Public ReadOnly Property ProgressBarInfo As ProgressBarInfo

        Public Sub New(key As String)
            Me.Key = key
            ProgressBarInfo = New ProgressBarInfo(Me)
        End Sub
        Friend Sub Attach(strip As StatusStrip)
            _strip = strip
            strip.Items.Add(_label)
            Update()
        End Sub
        Public Property Text As String
            Get
                Return If(_label.Text, "")
            End Get
            Set(value As String)
                _label.Text = value
            End Set
        End Property
        Public Property Style As PanelStyle
            Get
                Return _style
            End Get
            Set(value As PanelStyle)
                _style = value
                Update()
            End Set
        End Property
        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                _visible = value
                Update()
            End Set
        End Property
        ''' <summary>Puts the label or the progress bar (by Style) into the strip and shows the progress value.</summary>
        Friend Sub Update()
            _bar.Minimum = ProgressBarInfo.Minimum
            _bar.Maximum = ProgressBarInfo.Maximum
            _bar.Value = Math.Max(_bar.Minimum, Math.Min(_bar.Maximum, ProgressBarInfo.Value))
            If _strip Is Nothing Then Return
            Dim shown As ToolStripItem = If(_style = PanelStyle.Progress, CType(_bar, ToolStripItem), _label)
            Dim other As ToolStripItem = If(shown Is _bar, CType(_label, ToolStripItem), _bar)
            If _strip.Items.Contains(other) Then
                _strip.Items.Insert(_strip.Items.IndexOf(other), shown)
                _strip.Items.Remove(other)
            End If
            shown.Available = _visible
        End Sub
    End Class

    Public Class UltraStatusPanelsCollection
        Inherits Infragistics.Shared.KeyedItems(Of UltraStatusPanel)
        Private ReadOnly _strip As StatusStrip
        Friend Sub New(strip As StatusStrip)
            _strip = strip
        End Sub
        Friend Overrides Function KeyOf(item As UltraStatusPanel) As String
            Return item.Key
        End Function
        Public Function Add(key As String) As UltraStatusPanel
            CheckNewKey(key)
            Dim panel As New UltraStatusPanel(key)
            List.Add(panel)
            panel.Attach(_strip)
            Return panel
        End Function
    End Class

    ''' <summary>A status bar on a StatusStrip with keyed panels.</summary>
    Public Class UltraStatusBar
        Inherits StatusStrip
        Implements ISupportInitialize
        Public ReadOnly Property Panels As UltraStatusPanelsCollection
        Public Sub New()
            Panels = New UltraStatusPanelsCollection(Me)
        End Sub
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class
End Namespace
