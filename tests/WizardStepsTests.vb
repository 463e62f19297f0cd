' Reviewing the details, cancelling and no longer using the wizard; and the page's head script.
Public Class WizardStepsTests

    <Fact>
    Public Sub NextShowsTheDetailsOnTheConfirmationStep()
        Dim browser As Browser = Browser.OpenWizard()

        ' After the control and its argument, PostBack takes form fields as name/value pairs. The
        ' name and description contain & and quotes, which must reach the confirmation labels
        ' unchanged.
        browser.PostBack("RadWizard1", "next", "PasswordList", "Web & 'Servers'", "Description", "Logins & keys")

        Assert.Equal("Web & 'Servers'", browser.Text("PasswordListLabel"))
        ' A given name is shown in black. The default template and its key.png image carry over to
        ' the confirmation step.
        Assert.Equal("color:Black;", browser.Attribute("PasswordListLabel", "style"))
        Assert.Equal("Logins & keys", browser.Text("PasswordListDescriptionLabel"))
        Assert.Equal("Standard Password List", browser.Text("TemplateLabel"))
        Assert.Equal("/images/LookupImages/key.png", browser.Attribute("PasswordListImage", "src"))
        Assert.Contains("<div class=""confirmation"" style=""text-align: left;"">", browser.Html)
    End Sub

    <Fact>
    Public Sub TheNavigationBarShowsAnEmptyNameInRedAndNoImage()
        Dim browser As Browser = Browser.OpenWizard()
        browser.PostBack("ImageComboBox", "", "ImageComboBox", "")

        ' Posting step "1" reaches the confirmation step through the navigation bar. An empty name
        ' gets the red prompt, and with the image cleared earlier, the image has no src.
        browser.PostBack("RadWizard1", "1", "PasswordList", "")

        Assert.Equal("Not specified - please name your Password List", browser.Text("PasswordListLabel"))
        Assert.Equal("color:Red;", browser.Attribute("PasswordListLabel", "style"))
        Assert.Null(browser.Attribute("PasswordListImage", "src"))
        Assert.Contains("<div class=""confirmation"" style=""text-align: left;"">", browser.Html)
    End Sub

    <Fact>
    Public Sub CancelClosesTheWizard()
        Dim browser As Browser = Browser.OpenWizard()

        ' Cancel writes a call to the client function into the page instead of moving to another
        ' address.
        browser.PostBack("RadWizard1", "cancel")

        Assert.Contains("CancelButtonClicked();", browser.Html)
    End Sub

    <Fact>
    Public Sub TheDisableBoxStoresTheUsersWizardSetting()
        Dim browser As Browser = Browser.OpenWizard()

        ' Checking the box ("on") stores False for the current user and shows the saved message.
        ' Posting Nothing, an unchecked box, stores True again. The check on jdoe's row expects
        ' True there as well.
        browser.PostBack("DisableWizard", "", "DisableWizard", "on")
        Assert.Equal(False, Query("SELECT AddPasswordListWizard FROM Users WHERE UserID = 'fsurname'").Rows(0)(0))
        Assert.Contains("displayPopupMessage('Setting Successfully Saved...');", browser.Html)

        browser.PostBack("DisableWizard", "", "DisableWizard", Nothing)
        Assert.Equal(True, Query("SELECT AddPasswordListWizard FROM Users WHERE UserID = 'fsurname'").Rows(0)(0))
        Assert.Equal(True, Query("SELECT AddPasswordListWizard FROM Users WHERE UserID = 'jdoe'").Rows(0)(0))
    End Sub

    <Fact>
    Public Sub TheHeadScriptHoldsTheResourceAroundTheClientIDs()
        ' The expected head script is the resource text split at character 403. The script that
        ' focuses the name field after 500 ms and refers to the hidden tree node goes between the
        ' two halves, and the vbCrLf breaks must match exactly.
        Dim resource As String = IO.File.ReadAllText(WebRoot & "/ASP/addplwizardprivate.aspx.resource.txt")
        Dim browser As Browser = Browser.OpenWizard()

        Assert.Contains("var PassiveNode = 'False" & resource.Substring(0, 403) & "PasswordList').focus();" & vbCrLf & "                }, 500);" & vbCrLf & vbCrLf &
            "                document.getElementById('HiddenSelectedTreeNode" & resource.Substring(403), browser.Html)
    End Sub

End Class
