' The served copy of the site's database: the tests read what the page stored, and call the site's classes on it.
Public Module Database

    Public ReadOnly WebRoot As String = Environment.GetEnvironmentVariable("WEB_ROOT")

    Public Function Query(ByVal strSQL As String, ByVal ParamArray values() As Object) As DataTable
        Using connection As New SqliteConnection("Data Source=" & WebRoot & "/App_Data/passwords.db")
            Dim adapter As New SqliteDataAdapter(strSQL, connection)
            For index As Integer = 0 To values.Length - 1
                adapter.SelectCommand.Parameters.Add(New SqliteParameter("@p" & index, values(index)))
            Next
            Dim dt As New DataTable
            adapter.Fill(dt)
            Return dt
        End Using
    End Function

    ' Lets the site's classes, called directly, find the database as the site does.
    Public Sub UseSiteDataDirectory()
        AppDomain.CurrentDomain.SetData("DataDirectory", WebRoot & "/App_Data")
    End Sub

End Module
