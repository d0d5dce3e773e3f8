' Stand-in for the Telerik ASP.NET AJAX control library, written from how this project's page calls it.
' RadButton is a plain submit button: when its name is in the post, the page raises its Click.
Namespace Telerik.Web.UI

    Public Class RadButton
        Inherits WebControl
        Implements IPostBackEventHandler

        Public Event Click As EventHandler

        Public Property Text As String = ""
        Public Property Skin As String
        Public Property CausesValidation As Boolean = True

        Protected Overrides Sub Render(ByVal writer As HtmlTextWriter)
            writer.Write("<input type=""submit""" & Attr("name", UniqueID) & Attr("id", ClientID) & Attr("value", Text))
            If ToolTip <> "" Then writer.Write(Attr("title", ToolTip))
            If Not Enabled Then writer.Write(" disabled=""disabled""")
            Dim style As String = BoxStyle(Me, "")
            If style <> "" Then writer.Write(Attr("style", style))
            writer.Write(" />")
        End Sub

        Public Sub RaisePostBackEvent(ByVal eventArgument As String) Implements IPostBackEventHandler.RaisePostBackEvent
            If CausesValidation Then Page.Validate()
            RaiseEvent Click(Me, EventArgs.Empty)
        End Sub

    End Class

End Namespace
