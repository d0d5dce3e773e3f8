' Stand-in for the Telerik ASP.NET AJAX control library, written from how this project's page calls it.
' Small helpers the controls use to write their markup as plain text.
Namespace Telerik.Web.UI

    Friend Module Html

        ' Returns  name="value"  with the value attribute-encoded.
        Function Attr(ByVal name As String, ByVal value As String) As String
            Return " " & name & "=""" & HttpUtility.HtmlAttributeEncode(value) & """"
        End Function

        ' The inline style of a control: what comes first, its width and height as set, then the
        ' style attribute given to it in the markup.
        Function BoxStyle(ByVal c As WebControl, ByVal first As String) As String
            Dim s As String = first
            If Not c.Width.IsEmpty Then s = s & "width:" & c.Width.ToString(CultureInfo.InvariantCulture) & ";"
            If Not c.Height.IsEmpty Then s = s & "height:" & c.Height.ToString(CultureInfo.InvariantCulture) & ";"
            s = s & c.Attributes("style")
            Return s
        End Function

        ' <div id="..." class="..." style="..."> for a panel-like control.
        Function BeginDiv(ByVal c As WebControl, ByVal firstStyle As String) As String
            Dim s As String = "<div" & Attr("id", c.ClientID)
            If c.CssClass <> "" Then s = s & Attr("class", c.CssClass)
            Dim style As String = BoxStyle(c, firstStyle)
            If style <> "" Then s = s & Attr("style", style)
            Return s & ">"
        End Function

    End Module

End Namespace
