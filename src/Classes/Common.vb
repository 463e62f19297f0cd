Namespace Passwordstate

    Public Class Common

        ' Redirects a browser whose session has no signed-in user to the sign-in page, which sends it back to strPath with the request's query.
        Public Shared Sub QuerySessionStatus(ByVal strPath As String)
            If CStr(HttpContext.Current.Session("UserID")) = "" Then
                HttpContext.Current.Response.Redirect("~/signin.aspx?ReturnUrl=" & HttpUtility.UrlEncode(strPath & HttpContext.Current.Request.Url.Query))
            End If
        End Sub

        ' The site's styling, from the system settings, for the head of a page.
        Public Shared Function ReturnCSSStyling() As String
            Using dt As DataTable = QueryDataTable("SELECT FontFamily, FontSize, TitleColour FROM SystemSettings")
                Dim row As DataRow = dt.Rows(0)
                Return "<style type=""text/css"">" & Environment.NewLine &
                    "    body, input, select, button { font-family: " & row("FontFamily") & "; font-size: " & row("FontSize") & "; }" & Environment.NewLine &
                    "    .title { color: " & row("TitleColour") & "; }" & Environment.NewLine &
                    "</style>"
            End Using
        End Function

        Friend Shared Function QueryDataTable(ByVal strSQL As String, ByVal ParamArray parameters() As SqliteParameter) As DataTable
            Using connection As New SqliteConnection(ConfigurationManager.ConnectionStrings("Database").ConnectionString)
                Dim dt As New DataTable
                Dim adapter As New SqliteDataAdapter(strSQL, connection)
                adapter.SelectCommand.Parameters.AddRange(parameters)
                adapter.Fill(dt)
                Return dt
            End Using
        End Function

        ' Runs strSQL and returns the first column of its first row, if any.
        Friend Shared Function ExecuteSQL(ByVal strSQL As String, ByVal ParamArray parameters() As SqliteParameter) As Object
            Using connection As New SqliteConnection(ConfigurationManager.ConnectionStrings("Database").ConnectionString)
                connection.Open()
                Using command As New SqliteCommand(strSQL, connection)
                    command.Parameters.AddRange(parameters)
                    Return command.ExecuteScalar()
                End Using
            End Using
        End Function

    End Class

End Namespace
