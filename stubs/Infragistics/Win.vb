' Stand-in for the Infragistics Windows Forms controls: the shared Infragistics.Win types (enums,
' value list items, appearances, UI elements and their creation filter, embeddable editors) and
' AppStyling's StyleManager. Only what the program calls.

Imports System.Collections.Generic
Imports System.Windows.Forms

Namespace Infragistics.Shared
    ''' <summary>List of keyed items: by index, or by key (case-insensitive; an unknown key throws).</summary>
    Public MustInherit Class KeyedItems(Of T As Class)
        Implements IEnumerable(Of T)
        Friend ReadOnly List As New List(Of T)
        Friend MustOverride Function KeyOf(item As T) As String

        Public ReadOnly Property Count As Integer
            Get
                Return List.Count
            End Get
        End Property
        Default Public ReadOnly Property Item(index As Integer) As T
            Get
                Return List(index)
            End Get
        End Property
        Default Public ReadOnly Property Item(key As String) As T
            Get
                Dim i = IndexOf(key)
                If i < 0 Then Throw New KeyNotFoundException("Key not found: " & key)
                Return List(i)
            End Get
        End Property
        Public Function IndexOf(key As String) As Integer
            If String.IsNullOrEmpty(key) Then Return -1
            Return List.FindIndex(Function(x) String.Equals(KeyOf(x), key, StringComparison.OrdinalIgnoreCase))
        End Function
        Public Function Exists(key As String) As Boolean
            Return IndexOf(key) >= 0
        End Function
        Friend Sub CheckNewKey(key As String)
            If Exists(key) Then Throw New ArgumentException("Key already exists: " & key)
        End Sub
        Public Function GetEnumerator() As IEnumerator(Of T)
            Return List.ToList().GetEnumerator()
        End Function
        Private Function GetTypedEnumerator() As IEnumerator(Of T) Implements IEnumerable(Of T).GetEnumerator
            Return GetEnumerator()
        End Function
        Private Function GetPlainEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return GetEnumerator()
        End Function
    End Class
End Namespace

Namespace Infragistics.Win
    Public Enum DefaultableBoolean
        [Default] = 0
        [True] = 1
        [False] = 2
    End Enum

    Public Enum ButtonDisplayStyle
        Always = 0
        OnMouseEnter = 1
        OnMouseEnterOrFocus = 2
        OnFocus = 3
        Never = 4
    End Enum

    Public Enum UIElementButtonStyle
        [Default] = 0
        VisualStudio2005Button = 15
    End Enum

    Public Enum EmbeddableElementDisplayStyle
        [Default] = 0
        Standard = 1
        Office2000 = 2
        Office2003 = 3
    End Enum

    Public Enum DropDownStyle
        DropDown = 0
        DropDownList = 1
    End Enum

    ''' <summary>An entry of a combo editor: the value it stands for and the text it shows.</summary>
    Public Class ValueListItem
        Private _displayText As String
        Friend Owner As Action(Of ValueListItem)
        Public Property DataValue As Object

        Public Sub New()
        End Sub
        Public Sub New(dataValue As Object, displayText As String)
            Me.DataValue = dataValue
            _displayText = displayText
        End Sub

        Public Property DisplayText As String
            Get
                Return If(_displayText, If(DataValue Is Nothing, "", DataValue.ToString()))
            End Get
            Set(value As String)
                _displayText = value
                If Owner IsNot Nothing Then Owner(Me)
            End Set
        End Property
        Public Overrides Function ToString() As String
            Return DisplayText
        End Function
    End Class

    ''' <summary>Items of a combo editor, kept in the combo box's own item list.</summary>
    Public Class ValueListItemsCollection
        Implements IEnumerable(Of ValueListItem)
        Private ReadOnly _box As ComboBox
        Private ReadOnly _changed As Action(Of ValueListItem)

        Friend Sub New(box As ComboBox, changed As Action(Of ValueListItem))
            _box = box
            _changed = changed
        End Sub
        Public ReadOnly Property Count As Integer
            Get
                Return _box.Items.Count
            End Get
        End Property
        Default Public ReadOnly Property Item(index As Integer) As ValueListItem
            Get
                Return DirectCast(_box.Items(index), ValueListItem)
            End Get
        End Property
        ''' <summary>Adds a ValueListItem as it is; any other value becomes an item showing its text.</summary>
        Public Function Add(dataValue As Object) As ValueListItem
            Dim it = TryCast(dataValue, ValueListItem)
            If it Is Nothing Then it = New ValueListItem(dataValue, Nothing)
            it.Owner = _changed
            _box.Items.Add(it)
            Return it
        End Function
        Public Function Add(dataValue As Object, displayText As String) As ValueListItem
            Return Add(New ValueListItem(dataValue, displayText))
        End Function
        Public Sub AddRange(items As ValueListItem())
            For Each it In items
                Add(it)
            Next
        End Sub
        Public Sub Clear()
            _box.Items.Clear()
        End Sub
        Public Function GetEnumerator() As IEnumerator(Of ValueListItem) Implements IEnumerable(Of ValueListItem).GetEnumerator
            Return _box.Items.Cast(Of ValueListItem)().ToList().GetEnumerator()
        End Function
        Private Function GetPlainEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return GetEnumerator()
        End Function
    End Class

    Public Class FontData
        Friend Changed As Action
        Private _bold As DefaultableBoolean
        Public Property Bold As DefaultableBoolean
            Get
                Return _bold
            End Get
            Set(value As DefaultableBoolean)
                _bold = value
                If Changed IsNot Nothing Then Changed()
            End Set
        End Property
    End Class

    ''' <summary>Look of a node: an image (an Image, or an index into the tree's image list) and bold text.</summary>
    Public Class Appearance
        Friend Changed As Action
        Private _image As Object
        Public ReadOnly Property FontData As New FontData With {.Changed = Sub() Notify()}
        Public Property Image As Object
            Get
                Return _image
            End Get
            Set(value As Object)
                _image = value
                Notify()
            End Set
        End Property
        Private Sub Notify()
            If Changed IsNot Nothing Then Changed()
        End Sub
    End Class

    ''' <summary>A piece of a control's surface; a control builds a tree of them and lets a creation filter change it.</summary>
    Public Class UIElement
        Private _enabled As Boolean = True
        Friend Control As Control
        Public ReadOnly Property ChildElements As New UIElementsCollection
        Private _parent As UIElement
        Public Property Parent As UIElement
            Get
                Return _parent
            End Get
            Friend Set(value As UIElement)
                _parent = value
            End Set
        End Property

        Public Overridable Property Enabled As Boolean
            Get
                Return _enabled
            End Get
            Set(value As Boolean)
                _enabled = value
            End Set
        End Property
        Public Sub Invalidate()
            If Control IsNot Nothing Then Control.Invalidate(True)
        End Sub

        ''' <summary>The default children of this element (none).</summary>
        Protected Overridable Function DefaultChildElements() As IEnumerable(Of UIElement)
            Return New UIElement() {}
        End Function

        ''' <summary>Builds the children; the filter may keep them from being made (Before) and change them after (After).</summary>
        Friend Sub CreateChildElements(filter As IUIElementCreationFilter)
            ChildElements.Clear()
            If filter Is Nothing OrElse Not filter.BeforeCreateChildElements(Me) Then
                For Each child In DefaultChildElements()
                    child.Parent = Me
                    child.Control = Control
                    ChildElements.Add(child)
                Next
            End If
            For Each child In ChildElements.ToList()
                child.CreateChildElements(filter)
            Next
            If filter IsNot Nothing Then filter.AfterCreateChildElements(Me)
        End Sub
    End Class

    Public Class UIElementsCollection
        Inherits System.Collections.ObjectModel.Collection(Of UIElement)
    End Class

    Public Interface IUIElementCreationFilter
        Sub AfterCreateChildElements(parent As UIElement)
        Function BeforeCreateChildElements(parent As UIElement) As Boolean
    End Interface

    Public Class UIElementEventArgs
        Inherits EventArgs
        Public ReadOnly Property Element As UIElement
        Public Sub New(element As UIElement)
            Me.Element = element
        End Sub
    End Class

    ''' <summary>The editor inside an editor control: reads and writes that control's value.</summary>
    Public MustInherit Class EmbeddableEditorBase
        Friend Getter As Func(Of Object)
        Friend Setter As Action(Of Object)
        Public Property Value As Object
            Get
                Return Getter()
            End Get
            Set(value As Object)
                Setter(value)
            End Set
        End Property
    End Class

    Public Class EditorWithText
        Inherits EmbeddableEditorBase
    End Class

    Public Class EditorWithMask
        Inherits EmbeddableEditorBase
        Friend SelectAllAction As Action
        Public Sub SelectAll()
            SelectAllAction()
        End Sub
    End Class
End Namespace

Namespace Infragistics.Win.AppStyling
    ''' <summary>Holds the style library last loaded. Styles are not applied to the controls.</summary>
    Public NotInheritable Class StyleManager
        Private Sub New()
        End Sub
        Public Shared Property Library As System.Xml.Linq.XDocument
        ''' <summary>Reads the library file (an XML document); a missing or unreadable file throws.</summary>
        Public Shared Sub Load(fileName As String)
            Library = System.Xml.Linq.XDocument.Load(fileName)
        End Sub
    End Class
End Namespace

Namespace Infragistics.Win.AppStyling.Runtime
    ''' <summary>The program imports this namespace and uses nothing from it; this marker keeps the import valid.</summary>
    Public NotInheritable Class NamespaceMarker
        Private Sub New()
        End Sub
    End Class
End Namespace

Namespace Infragistics.Win.UltraWinDataSource
    ''' <summary>The program imports this namespace and uses nothing from it; this marker keeps the import valid.</summary>
    Public NotInheritable Class NamespaceMarker
        Private Sub New()
        End Sub
    End Class
End Namespace
