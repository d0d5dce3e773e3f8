Namespace __ASP
''' <summary>
''' Supplies new addpermissions page objects through one shared method, so no factory instance is
''' ever needed.
''' </summary>
Friend Class FastObjectFactory_app_web_addpermissions_aspx_408d15b8

    Private Sub New()
    End Sub

    Public Shared Function Create_ASP_passwords_shared_addpermissions_aspx() As Object
        ' Each call builds a separate page object, which the caller receives typed only as Object.
        Return New ASP.passwords_shared_addpermissions_aspx()
    End Function

End Class
End Namespace
