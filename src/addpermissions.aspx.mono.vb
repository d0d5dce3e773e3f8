' Mono's System.Web lacks Control.ValidateRequestMode, which the compiled page sets in
' FrameworkInitialize; without this property the page cannot be created under Mono. The setting
' it carries (request validation off for this page) is made in Web.config (pages validateRequest).
Partial Class passwords_Shared_addpermissions

    Public Shadows Property ValidateRequestMode As System.Web.UI.ValidateRequestMode

End Class
