' Stand-in for the site's sign-in, which is another program's job: it signs in the user configured
' in Web.config by copying that user's session values from the app settings "SignIn:<name>" into
' the session, then sends the browser back to ReturnUrl.

Public Class SignInHandler
    Implements IHttpHandler, SessionState.IRequiresSessionState

    Private Shared ReadOnly SessionNames As String() = {"UserID", "FirstName", "Surname", "SiteLocation", "ParentSiteID", "ShowAllTemplates",
        "AllowDisableAddPLWizard", "AutoSelectLinkTemplate", "AllowUnlinkingTemplate", "PassiveNode", "InheritingPermissions", "PasswordsLoadOnDemand"}

    Public ReadOnly Property IsReusable As Boolean Implements IHttpHandler.IsReusable
        Get
            Return True
        End Get
    End Property

    Public Sub ProcessRequest(ByVal context As HttpContext) Implements IHttpHandler.ProcessRequest
        For Each name As String In SessionNames
            context.Session(name) = ConfigurationManager.AppSettings("SignIn:" & name)
        Next
        context.Response.Redirect(context.Request.QueryString("ReturnUrl"), False)
    End Sub
End Class
