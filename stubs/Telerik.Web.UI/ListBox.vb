' Stand-in for the Telerik ASP.NET AJAX control library, written from how this project's page calls it.
' RadListBox renders a plain <select>; the option values are item indices and the post sets each
' item's Selected from them. Items live in view state. Adding an item that belongs to another list
' box moves it there.
Namespace Telerik.Web.UI

    Public Enum ListBoxSelectionMode
        [Single]
        Multiple
    End Enum

    Public Enum RadListBoxSort
        None
        Ascending
    End Enum

    <ValidationProperty("SelectedValue")>
    Public Class RadListBox
        Inherits WebControl
        Implements IPostBackDataHandler

        Private ReadOnly _items As RadListBoxItemCollection

        Public Sub New()
            _items = New RadListBoxItemCollection(Me)
        End Sub

        Public Property Skin As String
        Public Property SelectionMode As ListBoxSelectionMode
        Public Property Sort As RadListBoxSort
        ''' <summary>
        ''' AutoPostBack is kept but never read. No onchange script is rendered and no selection
        ''' event is raised, whereas the Telerik list box posts back when its selection changes with
        ''' this set.
        ''' </summary>
        Public Property AutoPostBack As Boolean
        Public Property CausesValidation As Boolean = True

        Public ReadOnly Property Items As RadListBoxItemCollection
            Get
                Return _items
            End Get
        End Property

        ' The first selected item, or Nothing.
        Public ReadOnly Property SelectedItem As RadListBoxItem
            Get
                For i As Integer = 0 To _items.Count - 1
                    If _items(i).Selected Then Return _items(i)
                Next
                Return Nothing
            End Get
        End Property

        Public ReadOnly Property SelectedValue As String
            Get
                Dim item As RadListBoxItem = SelectedItem
                If item Is Nothing Then Return ""
                Return item.Value
            End Get
        End Property

        Public Sub ClearSelection()
            For i As Integer = 0 To _items.Count - 1
                _items(i).Selected = False
            Next
        End Sub

        ' Sorts by Text, ascending.
        Public Sub SortItems()
            _items.SortByText()
        End Sub

        Protected Overrides Sub OnPreRender(ByVal e As EventArgs)
            MyBase.OnPreRender(e)
            ' So LoadPostData runs on the next post even when no option is selected.
            Page.RegisterRequiresPostBack(Me)
        End Sub

        Protected Overrides Sub Render(ByVal writer As HtmlTextWriter)
            ' A native select of ten rows stands in for the list. The Telerik control renders its
            ' own scrollable list of items, not a select element.
            writer.Write("<select" & Attr("id", ClientID) & Attr("name", UniqueID) & Attr("size", "10"))
            If SelectionMode = ListBoxSelectionMode.Multiple Then writer.Write(" multiple=""multiple""")
            If Not Enabled Then writer.Write(" disabled=""disabled""")
            Dim style As String = BoxStyle(Me, "")
            If style <> "" Then writer.Write(Attr("style", style))
            writer.Write(">")
            For i As Integer = 0 To _items.Count - 1
                Dim item As RadListBoxItem = _items(i)
                writer.Write("<option" & Attr("value", i.ToString(CultureInfo.InvariantCulture)))
                If item.ToolTip <> "" Then writer.Write(Attr("title", item.ToolTip))
                If item.Selected Then writer.Write(" selected=""selected""")
                If Not item.Enabled Then writer.Write(" disabled=""disabled""")
                Dim itemStyle As String = item.StyleText()
                If itemStyle <> "" Then writer.Write(Attr("style", itemStyle))
                writer.Write(">" & HttpUtility.HtmlEncode(item.Text) & "</option>")
            Next
            writer.Write("</select>")
        End Sub

        Public Function LoadPostData(ByVal postDataKey As String, ByVal postCollection As NameValueCollection) As Boolean Implements IPostBackDataHandler.LoadPostData
            ClearSelection()
            Dim posted As String() = postCollection.GetValues(postDataKey)
            If posted IsNot Nothing Then
                For Each s As String In posted
                    Dim index As Integer
                    If Integer.TryParse(s, NumberStyles.Integer, CultureInfo.InvariantCulture, index) AndAlso index >= 0 AndAlso index < _items.Count Then
                        _items(index).Selected = True
                    End If
                Next
            End If
            Return False
        End Function

        ''' <summary>
        ''' Nothing is raised here, and LoadPostData always reports no change. This stub has no
        ''' selection-changed event, unlike Telerik's list box, which raises SelectedIndexChanged.
        ''' </summary>
        Public Sub RaisePostDataChangedEvent() Implements IPostBackDataHandler.RaisePostDataChangedEvent
        End Sub

        Protected Overrides Function SaveViewState() As Object
            Dim states(_items.Count - 1) As Object
            For i As Integer = 0 To _items.Count - 1
                states(i) = _items(i).SaveState()
            Next
            Return New Pair(MyBase.SaveViewState(), states)
        End Function

        Protected Overrides Sub LoadViewState(ByVal savedState As Object)
            Dim p As Pair = TryCast(savedState, Pair)
            If p Is Nothing Then
                MyBase.LoadViewState(savedState)
                Return
            End If
            MyBase.LoadViewState(p.First)
            _items.Clear()
            For Each state As Object In DirectCast(p.Second, Object())
                Dim item As New RadListBoxItem()
                item.LoadState(DirectCast(state, Object()))
                _items.Add(item)
            Next
        End Sub

    End Class

    Public Class RadListBoxItemCollection

        Private ReadOnly _owner As RadListBox
        Private _list As New List(Of RadListBoxItem)

        Friend Sub New(ByVal owner As RadListBox)
            _owner = owner
        End Sub

        Default Public ReadOnly Property Item(ByVal index As Integer) As RadListBoxItem
            Get
                Return _list(index)
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return _list.Count
            End Get
        End Property

        ' An item that belongs to another list box is taken out of it first (a move).
        Public Sub Add(ByVal item As RadListBoxItem)
            If item.ListBox IsNot Nothing Then item.ListBox.Items.Remove(item)
            item.ListBox = _owner
            _list.Add(item)
        End Sub

        Public Sub Clear()
            For Each i As RadListBoxItem In _list
                i.ListBox = Nothing
            Next
            _list.Clear()
        End Sub

        ''' <summary>
        ''' Friend here, so items leave a list only through an item's own Remove or a move by Add.
        ''' Telerik's item collection offers public Remove, Insert and IndexOf.
        ''' </summary>
        Friend Sub Remove(ByVal item As RadListBoxItem)
            _list.Remove(item)
            item.ListBox = Nothing
        End Sub

        ' A stable sort by Text.
        Friend Sub SortByText()
            _list = _list.OrderBy(Function(i) i.Text, StringComparer.CurrentCultureIgnoreCase).ToList()
        End Sub

    End Class

    Public Class RadListBoxItem

        Private _value As String
        Private ReadOnly _style As New Style()
        Private ReadOnly _attributes As New AttributeCollection(New StateBag(True))

        Friend Sub New()
        End Sub

        Public Sub New(ByVal text As String)
            Me.Text = text
        End Sub

        Public Sub New(ByVal text As String, ByVal value As String)
            Me.Text = text
            _value = value
        End Sub

        Friend Property ListBox As RadListBox

        Public Property Text As String = ""
        Public Property ToolTip As String = ""
        ''' <summary>
        ''' ImageUrl is kept in view state but never rendered, so no image shows beside the item, as
        ''' it does in the Telerik list box.
        ''' </summary>
        Public Property ImageUrl As String = ""
        Public Property Enabled As Boolean = True
        Public Property Selected As Boolean

        ' As with a ListItem, an item given no value has its text as value.
        Public ReadOnly Property Value As String
            Get
                If _value Is Nothing Then Return Text
                Return _value
            End Get
        End Property

        Public ReadOnly Property Attributes As AttributeCollection
            Get
                Return _attributes
            End Get
        End Property

        Public Property ForeColor As Color
            Get
                Return _style.ForeColor
            End Get
            Set(ByVal v As Color)
                _style.ForeColor = v
            End Set
        End Property

        Public Property BackColor As Color
            Get
                Return _style.BackColor
            End Get
            Set(ByVal v As Color)
                _style.BackColor = v
            End Set
        End Property

        Public Property BorderColor As Color
            Get
                Return _style.BorderColor
            End Get
            Set(ByVal v As Color)
                _style.BorderColor = v
            End Set
        End Property

        Public ReadOnly Property Font As FontInfo
            Get
                Return _style.Font
            End Get
        End Property

        ' Takes the item out of its list box.
        Public Sub Remove()
            If ListBox IsNot Nothing Then ListBox.Items.Remove(Me)
        End Sub

        Friend Function StyleText() As String
            Dim s As String = ""
            If Not ForeColor.IsEmpty Then s = s & "color:" & ColorTranslator.ToHtml(ForeColor) & ";"
            If Not BackColor.IsEmpty Then s = s & "background-color:" & ColorTranslator.ToHtml(BackColor) & ";"
            If Not BorderColor.IsEmpty Then s = s & "border-color:" & ColorTranslator.ToHtml(BorderColor) & ";"
            If Font.Italic Then s = s & "font-style:italic;"
            Return s
        End Function

        Friend Function SaveState() As Object()
            Dim attrs As New List(Of Object)
            For Each key As String In _attributes.Keys
                attrs.Add(key)
                attrs.Add(_attributes(key))
            Next
            Return New Object() {Text, Value, ToolTip, ImageUrl, Enabled, Selected, attrs.ToArray(),
                ColorText(ForeColor), ColorText(BackColor), ColorText(BorderColor), Font.Italic}
        End Function

        Friend Sub LoadState(ByVal state As Object())
            Text = CStr(state(0))
            _value = CStr(state(1))
            ToolTip = CStr(state(2))
            ImageUrl = CStr(state(3))
            Enabled = CBool(state(4))
            Selected = CBool(state(5))
            Dim attrs As Object() = DirectCast(state(6), Object())
            For i As Integer = 0 To attrs.Length - 2 Step 2
                _attributes.Add(CStr(attrs(i)), CStr(attrs(i + 1)))
            Next
            If CStr(state(7)) <> "" Then ForeColor = TextColor(CStr(state(7)))
            If CStr(state(8)) <> "" Then BackColor = TextColor(CStr(state(8)))
            If CStr(state(9)) <> "" Then BorderColor = TextColor(CStr(state(9)))
            If CBool(state(10)) Then Font.Italic = True
        End Sub

        ' A colour as text for view state: its name when it has one, else its ARGB number.
        Private Shared Function ColorText(ByVal c As Color) As String
            If c.IsEmpty Then Return ""
            If c.IsNamedColor Then Return c.Name
            Return c.ToArgb().ToString(CultureInfo.InvariantCulture)
        End Function

        Private Shared Function TextColor(ByVal s As String) As Color
            Dim argb As Integer
            If Integer.TryParse(s, NumberStyles.Integer, CultureInfo.InvariantCulture, argb) Then Return Color.FromArgb(argb)
            Return Color.FromName(s)
        End Function

    End Class

End Namespace
