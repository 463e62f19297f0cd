Namespace Passwordstate

    Public Class User

        ' Stores whether the signed-in user uses the Add Password List wizard.
        Public Shared Sub UpdatePasswordListWizardSetting(ByVal boolEnabled As Boolean)
            Common.ExecuteSQL("UPDATE Users SET AddPasswordListWizard = @Enabled WHERE UserID = @UserID",
                New SqliteParameter("@Enabled", boolEnabled), New SqliteParameter("@UserID", HttpContext.Current.Session("UserID")))
        End Sub

    End Class

End Namespace
