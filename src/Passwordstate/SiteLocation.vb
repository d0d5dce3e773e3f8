Namespace Passwordstate

    Public Class SiteLocation

        ''' <summary>
        ''' Site locations whose name contains strFilter(0); "" returns all.
        ''' </summary>
        Public Shared Function QuerySiteLocations(ByVal strFilter() As String) As DataTable

            Return Database.Query("SELECT SiteID, SiteLocation FROM SiteLocations WHERE SiteLocation LIKE @p0 ORDER BY SiteLocation", "%" + strFilter(0) + "%")

        End Function

    End Class

End Namespace
