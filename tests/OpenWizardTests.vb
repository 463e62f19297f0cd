<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' Opening the wizard, choosing a template and choosing an image; and the rules they rest on.
Public Class OpenWizardTests

    <Fact>
    Public Sub OpeningTheWizardShowsTheUsersTemplatesImagesAndDetails()
        ' The test adds two files to the image folder to check which files the image list
        ' includes. The expected list shows "Photo.JPG" as "photo.jpg" and does not contain
        ' readme.txt. The Finally block deletes both files even when an assertion fails.
        Dim folder As String = WebRoot & "/images/LookupImages/"
        IO.File.WriteAllText(folder & "Photo.JPG", "")
        IO.File.WriteAllText(folder & "readme.txt", "")
        Try
            Dim browser As Browser = Browser.OpenWizard()

            Assert.Equal("Add Private Password List Wizard", browser.Text("TitleLabel"))
            Assert.StartsWith("To create your Private Password List", browser.Text("DescriptionLabel"))
            Assert.Equal("Additional settings can be changed after the Password List has been created.", browser.Text("GranualLabel"))
            Assert.Equal("Internal", browser.Text("SiteLocation"))
            Assert.Equal("Internal", browser.Text("SiteLocation2"))
            Assert.Contains(".title { color: #1b75bb; }", browser.Html)

            ' The templates are expected in name order, with option value "1" selected by default
            ' and its description shown below the list.
            Assert.Equal({"Personal Notes", "Server Accounts", "Standard Password List", "Web Logins"}, browser.Options("CopyTemplate"))
            Assert.Equal("1", browser.SelectedOption("CopyTemplate"))
            Assert.Equal("The standard fields for a list of passwords.", browser.Text("TemplateDescription"))

            ' The first option is a placeholder. The remaining image names are sorted before the
            ' comparison, so the test does not depend on the order in which the page lists them.
            Dim images As String() = browser.Options("ImageComboBox")
            Assert.Equal("- Select Image -", images(0))
            Assert.Equal({"database.png", "globe.png", "key.png", "photo.jpg", "server.png"}, images.Skip(1).OrderBy(Function(image) image))
            Assert.Equal("key.png", browser.SelectedOption("ImageComboBox"))
            Assert.Equal("/images/LookupImages/key.png", browser.Attribute("NodeImage", "src"))

            ' Attribute returns Nothing for an absent attribute, which the Assert.Null check
            ' relies on to show that the disable box is not disabled.
            Assert.Equal("checked", browser.Attribute("LinkToTemplate", "checked"))
            Assert.Null(browser.Attribute("DisableWizard", "disabled"))
            Assert.Equal("First Surname (Admin)", browser.Text("PermissionsLabel"))
        Finally
            ' Tests in this assembly run one at a time, as set at the top of the file, so no other
            ' test sees these files while they exist.
            IO.File.Delete(folder & "Photo.JPG")
            IO.File.Delete(folder & "readme.txt")
        End Try
    End Sub

    <Fact>
    Public Sub ChoosingATemplateShowsItsDescriptionAndImage()
        Dim browser As Browser = Browser.OpenWizard()
        ' The image is cleared first, so the globe.png that follows must come from choosing
        ' template 2.
        browser.PostBack("ImageComboBox", "", "ImageComboBox", "")

        browser.PostBack("CopyTemplate", "", "CopyTemplate", "2")
        Assert.Equal("Logins for web sites, with their URLs.", browser.Text("TemplateDescription"))
        Assert.Equal("globe.png", browser.SelectedOption("ImageComboBox"))
        Assert.Equal("/images/LookupImages/globe.png", browser.Attribute("NodeImage", "src"))

        ' Template 3 has no description, so the page shows the fallback text. Its image,
        ' server.png, still replaces globe.png.
        browser.PostBack("CopyTemplate", "", "CopyTemplate", "3")
        Assert.Equal("No description specified", browser.Text("TemplateDescription"))
        Assert.Equal("server.png", browser.SelectedOption("ImageComboBox"))
    End Sub

    <Fact>
    Public Sub ChoosingAnImageShowsItInThePreview()
        Dim browser As Browser = Browser.OpenWizard()

        browser.PostBack("ImageComboBox", "", "ImageComboBox", "database.png")
        Assert.Equal("/images/LookupImages/database.png", browser.Attribute("NodeImage", "src"))

        ' An empty image choice removes src from the preview. The template list survives the
        ' postback unchanged.
        browser.PostBack("ImageComboBox", "", "ImageComboBox", "")
        Assert.Null(browser.Attribute("NodeImage", "src"))
        Assert.Equal({"Personal Notes", "Server Accounts", "Standard Password List", "Web Logins"}, browser.Options("CopyTemplate"))
    End Sub

    <Fact>
    Public Sub ASessionWithNoUserIsSentToSignInAndBack()
        Dim browser As Browser = Browser.OpenWizard()

        ' Visited holds every address the browser loaded in order: the wizard, then sign-in with
        ' the wizard path URL-encoded in ReturnUrl, then the wizard again. PathAndQuery drops
        ' scheme, host and port.
        Assert.Equal({"/passwords/shared/addplwizardprivate.aspx", "/signin.aspx?ReturnUrl=%2fpasswords%2fshared%2faddplwizardprivate.aspx", "/passwords/shared/addplwizardprivate.aspx"},
            browser.Visited.Select(Function(address) New Uri(address).PathAndQuery))
    End Sub

    <Fact>
    Public Sub AUserGetsTheTemplatesTheyMayUseAndTheNameFilters()
        UseSiteDataDirectory()

        ' The first array element is a name filter and the second a user ID, and an empty filter
        ' matches every name. User fsurname gets templates 1 to 4 and jdoe gets 1 and 5, while the
        ' all-templates query returns 1 to 5 for any user.
        Assert.Equal({1L, 2L, 3L, 4L}, TemplateIDs(Passwordstate.PasswordListTemplate.QueryPasswordListTemplates({"", "fsurname"})))
        Assert.Equal({1L, 5L}, TemplateIDs(Passwordstate.PasswordListTemplate.QueryPasswordListTemplates({"", "jdoe"})))
        Assert.Equal({1L, 2L, 3L, 4L, 5L}, TemplateIDs(Passwordstate.PasswordListTemplate.QueryAllPasswordListTemplates({""})))

        ' "Database" matches template 5 for jdoe but returns nothing for fsurname, because
        ' template 5 is not among that user's templates.
        Assert.Equal({2L}, TemplateIDs(Passwordstate.PasswordListTemplate.QueryAllPasswordListTemplates({"Logins"})))
        Assert.Equal({5L}, TemplateIDs(Passwordstate.PasswordListTemplate.QueryPasswordListTemplates({"Database", "jdoe"})))
        Assert.Empty(TemplateIDs(Passwordstate.PasswordListTemplate.QueryPasswordListTemplates({"Database", "fsurname"})))
    End Sub

    <Fact>
    Public Sub TheStandardTemplateIsTheInbuiltOne()
        UseSiteDataDirectory()

        ' Single fails unless the query returns exactly one row. The Inbuilt value is compared as
        ' the text "True".
        Dim row As DataRow = Passwordstate.PasswordListTemplate.QueryStandardPasswordListTemplate().Rows.Cast(Of DataRow)().Single()
        Assert.Equal("Standard Password List", row("PasswordList"))
        Assert.True(row("Inbuilt") = "True")
    End Sub

    ''' <summary>
    ''' The IDs are sorted so that the assertions do not depend on row order. An empty table yields
    ''' an empty array.
    ''' </summary>
    Private Shared Function TemplateIDs(ByVal dt As DataTable) As Long()
        Return dt.Rows.Cast(Of DataRow)().Select(Function(row) CLng(row("PasswordListTemplateID"))).OrderBy(Function(id) id).ToArray()
    End Function

End Class
