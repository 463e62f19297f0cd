Namespace Passwordstate

    Public Class PasswordListTemplate

        ''' <summary>
        ''' Ends with a space so that WHERE or JOIN can follow directly.
        ''' </summary>
        Private Const TemplateColumns As String = "SELECT t.PasswordListTemplateID, t.PasswordList, t.Description, t.ImageFileName, t.Inbuilt FROM PasswordListTemplates t "
        ''' <summary>
        ''' An empty name matches every template; any other text matches as a substring, so "Web"
        ''' finds "Web Servers". The % and _ characters in the input act as LIKE wildcards.
        ''' </summary>
        Private Const NameFilter As String = "(@PasswordList = '' OR t.PasswordList LIKE '%' || @PasswordList || '%') "

        ' Every template; arrList(0) filters on the template's name ("" for none).
        Public Shared Function QueryAllPasswordListTemplates(ByVal arrList() As String) As DataTable
            ' arrList needs at least one element, or indexing it throws.
            Return Common.QueryDataTable(TemplateColumns & "WHERE " & NameFilter, New SqliteParameter("@PasswordList", arrList(0)))
        End Function

        ' The templates that the user arrList(1) may use; arrList(0) filters on the template's name ("" for none).
        Public Shared Function QueryPasswordListTemplates(ByVal arrList() As String) As DataTable
            ' arrList needs at least two elements. Only templates joined to that user through
            ' PasswordListTemplateUsers are returned.
            Return Common.QueryDataTable(TemplateColumns & "JOIN PasswordListTemplateUsers u ON u.PasswordListTemplateID = t.PasswordListTemplateID " &
                "WHERE u.UserID = @UserID AND " & NameFilter, New SqliteParameter("@PasswordList", arrList(0)), New SqliteParameter("@UserID", arrList(1)))
        End Function

        Public Shared Function QueryStandardPasswordListTemplate() As DataTable
            ' Both conditions must hold, so a user's own template named "Standard Password List"
            ' isn't picked, only the inbuilt one.
            Return Common.QueryDataTable(TemplateColumns & "WHERE t.PasswordList = 'Standard Password List' AND t.Inbuilt = 1")
        End Function

    End Class

End Namespace
