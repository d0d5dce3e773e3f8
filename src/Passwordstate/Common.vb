Imports System.Web

Namespace Passwordstate

    Public Class Common

        ''' <summary>
        ''' A session with no signed-in user is sent to the session-expired page.
        ''' </summary>
        Public Shared Sub QuerySessionStatus(ByVal strPagePath As String)

            If HttpContext.Current.Session("UserID") Is Nothing Then
                HttpContext.Current.Response.Redirect("/error/sessionexpired.aspx")
            End If

        End Sub

        ''' <summary>
        ''' The stored CSS styling as head markup.
        ''' </summary>
        Public Shared Function ReturnCSSStyling() As String

            Dim dt As DataTable = Database.Query("SELECT CSSStyling FROM SystemSettings")
            If dt.Rows.Count = 0 Then
                Return ""
            End If
            Return "<style type=""text/css"">" + System.Environment.NewLine + dt.Rows(0)("CSSStyling").ToString() + System.Environment.NewLine + "</style>"

        End Function

        Public Shared Function GetCurrentDateTime() As DateTime

            Return DateTime.Now

        End Function

    End Class

End Namespace
