' Stand-in for the Telerik ASP.NET AJAX control library, written from how this project's page calls it.
' Full postbacks take the place of AJAX: the manager and the panels only render plain markup, the
' script manager supplies the client calls the page makes ($find(id).get_items().get_count() and
' $find(id).get_selectedItem()).
Namespace Telerik.Web.UI

    ' Renders nothing; Alert shows its text in a browser alert once the page is back.
    Public Class RadAjaxManager
        Inherits WebControl

        Private ReadOnly _ajaxSettings As New AjaxSettingsCollection()
        Private _alerts As Integer

        Public ReadOnly Property AjaxSettings As AjaxSettingsCollection
            Get
                Return _ajaxSettings
            End Get
        End Property

        Public Sub Alert(ByVal text As String)
            _alerts = _alerts + 1
            Page.ClientScript.RegisterStartupScript(GetType(RadAjaxManager), "RadAjaxManager_Alert" & _alerts.ToString(CultureInfo.InvariantCulture), "alert(""" & HttpUtility.JavaScriptStringEncode(text) & """);", True)
        End Sub

        Protected Overrides Sub Render(ByVal writer As HtmlTextWriter)
        End Sub

    End Class

    Public Class AjaxSettingsCollection
        Inherits List(Of AjaxSetting)
    End Class

    Public Class AjaxSetting
        Private ReadOnly _updatedControls As New AjaxUpdatedControlsCollection()

        Public Property AjaxControlID As String

        Public ReadOnly Property UpdatedControls As AjaxUpdatedControlsCollection
            Get
                Return _updatedControls
            End Get
        End Property
    End Class

    Public Class AjaxUpdatedControlsCollection
        Inherits List(Of AjaxUpdatedControl)
    End Class

    Public Class AjaxUpdatedControl
        Public Property ControlID As String
        Public Property UpdatePanelRenderMode As UpdatePanelRenderMode
    End Class

    ' <div id="...">children</div>
    Public Class RadAjaxPanel
        Inherits WebControl

        Protected Overrides Sub Render(ByVal writer As HtmlTextWriter)
            writer.Write(BeginDiv(Me, ""))
            RenderChildren(writer)
            writer.Write("</div>")
        End Sub
    End Class

    ' Hidden until the page's script shows it.
    Public Class RadAjaxLoadingPanel
        Inherits WebControl

        Protected Overrides Sub Render(ByVal writer As HtmlTextWriter)
            writer.Write(BeginDiv(Me, "display:none;"))
            RenderChildren(writer)
            writer.Write("</div>")
        End Sub
    End Class

    ' Renders its children, or what its render method delegate writes.
    Public Class RadCodeBlock
        Inherits Control
    End Class

    ' Renders the client function $find(id): for the element with that id it answers
    ' get_items().get_count() with its number of <option> elements, counted at each call, and
    ' get_selectedItem() with its first selected <option>, or null.
    Public Class RadScriptManager
        Inherits Control

        Public Property AsyncPostBackTimeout As Integer

        Protected Overrides Sub Render(ByVal writer As HtmlTextWriter)
            writer.Write("<script type=""text/javascript"">" & vbLf &
                "function $find(id) {" & vbLf &
                "  if (!document.getElementById(id)) return null;" & vbLf &
                "  return { get_items: function () { return { get_count: function () {" & vbLf &
                "    var e = document.getElementById(id);" & vbLf &
                "    return e ? e.getElementsByTagName('option').length : 0;" & vbLf &
                "  } }; }," & vbLf &
                "  get_selectedItem: function () {" & vbLf &
                "    var e = document.getElementById(id);" & vbLf &
                "    return e && e.selectedIndex >= 0 ? e.options[e.selectedIndex] : null;" & vbLf &
                "  } };" & vbLf &
                "}" & vbLf &
                "</script>")
        End Sub
    End Class

    ' Only its type is named by the page.
    Public Class RadGrid
        Inherits WebControl
    End Class

End Namespace

Namespace Telerik.Web

    Public NotInheritable Class SkinRegistrar

        ' The page asks for a skin image; this site has none, so it gets its spacer image.
        Public Shared Function GetWebResourceUrl(ByVal page As Page, ByVal type As Type, ByVal name As String) As String
            Return page.ResolveUrl("~/images/spacer.gif")
        End Function

    End Class

End Namespace
