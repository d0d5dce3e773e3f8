' Stand-in for the Telerik ASP.NET AJAX control library, written from how this project's page calls it.
' RadTabStrip renders its tabs as links; a click shows the matching RadPageView of the RadMultiPage
' in the browser (no postback) and notes the tab in a hidden field, so a later postback comes back
' on the same tab.
Namespace Telerik.Web.UI

    Public Enum TabStripOrientation
        ''' <summary>
        ''' Only the top layout exists in this stub. Telerik's enum also has bottom and vertical
        ''' orientations.
        ''' </summary>
        HorizontalTop
    End Enum

    Public Class RadTabStrip
        Inherits WebControl
        Implements IPostBackDataHandler

        Private ReadOnly _tabs As New RadTabCollection()

        Public Property Orientation As TabStripOrientation
        Public Property SelectedIndex As Integer
        Public Property MultiPageID As String
        Public Property Skin As String
        Public Property CausesValidation As Boolean
        ''' <summary>
        ''' CausesValidation, AutoPostBack and ClickSelectedTab, like RadTab.PostBack, are kept but
        ''' never read, and a tab click never posts back. Telerik's strip posts back on a click when
        ''' AutoPostBack is set.
        ''' </summary>
        Public Property AutoPostBack As Boolean
        Public Property ClickSelectedTab As Boolean

        Public ReadOnly Property Tabs As RadTabCollection
            Get
                Return _tabs
            End Get
        End Property

        Private Function MultiPage() As RadMultiPage
            Return TryCast(NamingContainer.FindControl(MultiPageID), RadMultiPage)
        End Function

        Private Const Script As String =
            "function RadTabStrip_Select(stripId, index) {" & vbLf &
            "  var strip = document.getElementById(stripId);" & vbLf &
            "  var views = strip.getAttribute('data-views').split(',');" & vbLf &
            "  for (var i = 0; i < views.length; i++) {" & vbLf &
            "    var v = document.getElementById(views[i]);" & vbLf &
            "    if (v) v.style.display = (i == index) ? '' : 'none';" & vbLf &
            "  }" & vbLf &
            "  var tabs = strip.getElementsByTagName('a');" & vbLf &
            "  for (var j = 0; j < tabs.length; j++) {" & vbLf &
            "    tabs[j].style.fontWeight = (j == index) ? 'bold' : 'normal';" & vbLf &
            "    tabs[j].style.backgroundColor = (j == index) ? '#ffffff' : '#e8e8e8';" & vbLf &
            "  }" & vbLf &
            "  document.getElementById(stripId + '_SelectedIndex').value = index;" & vbLf &
            "  return false;" & vbLf &
            "}"

        Protected Overrides Sub OnPreRender(ByVal e As EventArgs)
            MyBase.OnPreRender(e)
            Page.ClientScript.RegisterClientScriptBlock(GetType(RadTabStrip), "RadTabStrip_Select", Script, True)
        End Sub

        Protected Overrides Sub Render(ByVal writer As HtmlTextWriter)
            Dim views As New List(Of String)
            Dim mp As RadMultiPage = MultiPage()
            If mp IsNot Nothing Then
                For Each v As RadPageView In mp.PageViews()
                    views.Add(v.ClientID)
                Next
            End If
            writer.Write("<div" & Attr("id", ClientID) & Attr("data-views", String.Join(",", views)) & Attr("style", BoxStyle(Me, "border-bottom:1px solid #c8c8c8;")) & ">")
            writer.Write("<input type=""hidden""" & Attr("id", ClientID & "_SelectedIndex") & Attr("name", UniqueID) & Attr("value", SelectedIndex.ToString(CultureInfo.InvariantCulture)) & " />")
            For i As Integer = 0 To _tabs.Count - 1
                Dim style As String = "display:inline-block;padding:6px 14px;margin-right:2px;border:1px solid #c8c8c8;border-bottom:none;color:#333;text-decoration:none;"
                If i = SelectedIndex Then
                    style = style & "font-weight:bold;background-color:#ffffff;"
                Else
                    style = style & "font-weight:normal;background-color:#e8e8e8;"
                End If
                writer.Write("<a href=""#""" & Attr("onclick", "return RadTabStrip_Select('" & ClientID & "', " & i.ToString(CultureInfo.InvariantCulture) & ");") & Attr("style", style) & ">" & HttpUtility.HtmlEncode(_tabs(i).Text) & "</a>")
            Next
            writer.Write("</div>")
        End Sub

        ' The hidden field holds the tab shown when the form was posted.
        Public Function LoadPostData(ByVal postDataKey As String, ByVal postCollection As NameValueCollection) As Boolean Implements IPostBackDataHandler.LoadPostData
            Dim index As Integer
            If Integer.TryParse(postCollection(postDataKey), NumberStyles.Integer, CultureInfo.InvariantCulture, index) AndAlso index >= 0 AndAlso index < _tabs.Count Then
                SelectedIndex = index
                Dim mp As RadMultiPage = MultiPage()
                If mp IsNot Nothing Then mp.SelectedIndex = index
            End If
            Return False
        End Function

        Public Sub RaisePostDataChangedEvent() Implements IPostBackDataHandler.RaisePostDataChangedEvent
        End Sub

    End Class

    Public Class RadTabCollection
        Inherits List(Of RadTab)
    End Class

    Public Class RadTab
        Inherits Control

        Public Property Text As String = ""
        Public Property PostBack As Boolean = True
    End Class

    Public Class RadMultiPage
        Inherits WebControl

        Public Property SelectedIndex As Integer

        Friend Function PageViews() As List(Of RadPageView)
            Dim views As New List(Of RadPageView)
            For Each c As Control In Controls
                If TypeOf c Is RadPageView Then views.Add(DirectCast(c, RadPageView))
            Next
            Return views
        End Function

        Protected Overrides Sub Render(ByVal writer As HtmlTextWriter)
            writer.Write(BeginDiv(Me, ""))
            RenderChildren(writer)
            writer.Write("</div>")
        End Sub

    End Class

    ' Shown when it is its multipage's selected view, else rendered hidden (its inputs still post).
    Public Class RadPageView
        Inherits Control

        Protected Overrides Sub Render(ByVal writer As HtmlTextWriter)
            Dim shown As Boolean = True
            Dim mp As RadMultiPage = TryCast(Parent, RadMultiPage)
            If mp IsNot Nothing Then shown = (mp.PageViews().IndexOf(Me) = mp.SelectedIndex)
            writer.Write("<div" & Attr("id", ClientID))
            If Not shown Then writer.Write(" style=""display:none""")
            writer.Write(">")
            RenderChildren(writer)
            writer.Write("</div>")
        End Sub

    End Class

End Namespace
