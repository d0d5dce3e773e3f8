' Stand-in for the Telerik ASP.NET AJAX control library, written from how this project's page calls it.
' RadComboBox renders a plain <select> whose option values are the item values; with AutoPostBack a
' change posts the form, and SelectedIndexChanged is raised when the posted value differs.
Namespace Telerik.Web.UI

    Public Enum RadComboBoxFilter
        None
        Contains
    End Enum

    Public Class RadComboBox
        Inherits WebControl
        Implements IPostBackDataHandler

        Private ReadOnly _items As New RadComboBoxItemCollection()
        Private _selectedValue As String
        Private _postBackScript As String = ""

        Public Event SelectedIndexChanged As EventHandler(Of RadComboBoxSelectedIndexChangedEventArgs)

        Public Property Skin As String
        Public Property MaxHeight As Unit
        Public Property DropDownWidth As Unit
        Public Property NoWrap As Boolean
        Public Property AutoPostBack As Boolean
        Public Property CausesValidation As Boolean = True
        Public Property Filter As RadComboBoxFilter
        ''' <summary>
        ''' Filter, AllowCustomText and MarkFirstMatch are kept but never read. The native select
        ''' allows neither typed text nor filtering by typed text, both of which the Telerik combo
        ''' box offers through these settings.
        ''' </summary>
        Public Property AllowCustomText As Boolean
        Public Property MarkFirstMatch As Boolean

        Public ReadOnly Property Items As RadComboBoxItemCollection
            Get
                Return _items
            End Get
        End Property

        ' The posted value; before any post, the first item's value.
        Public ReadOnly Property SelectedValue As String
            Get
                ' In Telerik, SelectedValue can also be set. Here only a post or view state
                ' changes it, and until then the first item counts as chosen.
                If _selectedValue IsNot Nothing Then Return _selectedValue
                If _items.Count > 0 Then Return _items(0).Value
                Return ""
            End Get
        End Property

        Protected Overrides Sub OnPreRender(ByVal e As EventArgs)
            MyBase.OnPreRender(e)
            If AutoPostBack Then _postBackScript = Page.ClientScript.GetPostBackEventReference(Me, "")
        End Sub

        Protected Overrides Sub Render(ByVal writer As HtmlTextWriter)
            writer.Write("<select" & Attr("id", ClientID) & Attr("name", UniqueID))
            If AutoPostBack Then writer.Write(Attr("onchange", _postBackScript))
            If Not Enabled Then writer.Write(" disabled=""disabled""")
            Dim style As String = BoxStyle(Me, "")
            If style <> "" Then writer.Write(Attr("style", style))
            writer.Write(">")
            Dim selected As String = SelectedValue
            For Each item As RadComboBoxItem In _items
                writer.Write("<option" & Attr("value", item.Value))
                If item.Value = selected Then writer.Write(" selected=""selected""")
                writer.Write(">" & HttpUtility.HtmlEncode(item.Text) & "</option>")
            Next
            writer.Write("</select>")
        End Sub

        Public Function LoadPostData(ByVal postDataKey As String, ByVal postCollection As NameValueCollection) As Boolean Implements IPostBackDataHandler.LoadPostData
            Dim posted As String = postCollection(postDataKey)
            If posted Is Nothing Then Return False
            Dim changed As Boolean = (posted <> SelectedValue)
            _selectedValue = posted
            Return changed
        End Function

        Public Sub RaisePostDataChangedEvent() Implements IPostBackDataHandler.RaisePostDataChangedEvent
            RaiseEvent SelectedIndexChanged(Me, New RadComboBoxSelectedIndexChangedEventArgs())
        End Sub

        Protected Overrides Function SaveViewState() As Object
            Dim states As New List(Of Object)
            For Each item As RadComboBoxItem In _items
                states.Add(item.Text)
                states.Add(item.Value)
            Next
            Return New Triplet(MyBase.SaveViewState(), states.ToArray(), _selectedValue)
        End Function

        Protected Overrides Sub LoadViewState(ByVal savedState As Object)
            Dim t As Triplet = TryCast(savedState, Triplet)
            If t Is Nothing Then
                MyBase.LoadViewState(savedState)
                Return
            End If
            MyBase.LoadViewState(t.First)
            _items.Clear()
            Dim states As Object() = DirectCast(t.Second, Object())
            For i As Integer = 0 To states.Length - 2 Step 2
                _items.Add(New RadComboBoxItem(CStr(states(i)), CStr(states(i + 1))))
            Next
            _selectedValue = CStr(t.Third)
        End Sub

    End Class

    Public Class RadComboBoxItemCollection
        Inherits List(Of RadComboBoxItem)
    End Class

    Public Class RadComboBoxItem

        Public Sub New()
        End Sub

        Public Sub New(ByVal text As String, ByVal value As String)
            Me.Text = text
            Me.Value = value
        End Sub

        Public Property Text As String = ""
        Public Property Value As String = ""

    End Class

    ''' <summary>
    ''' Carries nothing in this stub, whereas Telerik's arguments give the new and old text and
    ''' value of the selection.
    ''' </summary>
    Public Class RadComboBoxSelectedIndexChangedEventArgs
        Inherits EventArgs
    End Class

End Namespace
