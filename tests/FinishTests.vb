' Finish creates the private password list; and the rules it rests on.
Public Class FinishTests

    ' Fills in the details and goes through Next to Finish, as a person does.
    Private Shared Sub CreateList(ByVal browser As Browser, ByVal strName As String, ByVal strSelectedTreeNode As String)
        ' The name, description and folder go with the "next" postback. The "finish" postback then
        ' posts the form as it came back, so those values are sent again.
        browser.PostBack("RadWizard1", "next", "PasswordList", strName, "Description", "Logins of the web servers", "HiddenSelectedTreeNode", strSelectedTreeNode)
        browser.PostBack("RadWizard1", "finish")
    End Sub

    Private Shared Function StoredList(ByVal strName As String) As DataRow
        ' Single() throws unless exactly one list has that name, so each test names its list
        ' differently.
        Return Query("SELECT * FROM PasswordLists WHERE PasswordList = @p0", strName).Rows.Cast(Of DataRow)().Single()
    End Function

    <Fact>
    Public Sub FinishStoresThePrivateListFromTheTemplateUnderTheSelectedFolder()
        UseSiteDataDirectory()
        Dim browser As Browser = Browser.OpenWizard()
        ' Targeting CopyTemplate makes the page handle a change of template to ID 2. The asserts
        ' below expect that template's ShowURL True and ShowNotes False to be copied.
        browser.PostBack("CopyTemplate", "", "CopyTemplate", "2")
        browser.PostBack("ImageComboBox", "", "ImageComboBox", "server.png")

        ' Folder node "3" gives the ParentNodeID 3 and the path "\Personal\Web Servers" asserted
        ' below.
        CreateList(browser, "Web Servers", "3")

        Dim list As DataRow = StoredList("Web Servers")
        Dim id As Long = list("PasswordListID")
        ' SQLite integers come back as Long, hence 0L and 2L.
        Assert.Equal({"Logins of the web servers", "server.png", True, 0L, 2L, True, False, "\Personal\Web Servers"},
            {list("Description"), list("ImageFileName"), list("Private"), list("SiteID"), list("PasswordListTemplateID"), list("ShowURL"), list("ShowNotes"), list("TreePath")})
        Assert.Equal(1, Query("SELECT * FROM PasswordListPermissions WHERE PasswordListID = @p0 AND UserID = 'fsurname' AND Name = 'First Surname' AND Permission = 'Admin'", id).Rows.Count)
        Assert.Equal(1, Query("SELECT * FROM NavigationTree WHERE PasswordListID = @p0 AND ParentNodeID = 3", id).Rows.Count)
        Assert.Equal(True, Query("SELECT Expanded FROM NavigationTree WHERE NodeID = 3").Rows(0)(0))
        Assert.Equal(1, Query("SELECT * FROM PasswordListTemplateLinks WHERE PasswordListID = @p0 AND PasswordListTemplateID = 2 AND Linked AND Private", id).Rows.Count)
        ' The page's script receives the ID and its XOR with key "9119". An ID of 12, for example,
        ' gives "0803".
        Assert.Contains("PasswordListSaved(" & id & ", '" & Passwordstate.Crypto.XOREncryption("9119", CStr(id)) & "');", browser.Html)
    End Sub

    <Fact>
    Public Sub AListTwoFoldersDownTheNodeIDGetsItsTreePathAndFolderAccess()
        ' A browser with no session opens the wizard on a folder, through sign-in
        Dim browser As New Browser
        ' The NodeID query survives the redirect through sign-in, since ReturnUrl carries the
        ' request's query.
        browser.Open("?NodeID=2")

        ' "0" is posted as the selected node, yet the asserts expect the list under node 2, the
        ' NodeID from the address.
        CreateList(browser, "Web Server Logins", "0")

        Dim list As DataRow = StoredList("Web Server Logins")
        Assert.Equal("\Infrastructure\Servers\Web Server Logins", list("TreePath"))
        Assert.Equal(1, Query("SELECT * FROM NavigationTree WHERE PasswordListID = @p0 AND ParentNodeID = 2", list("PasswordListID")).Rows.Count)
        ' Both folders above the list, 1 and 2, must have access rows for the user.
        Assert.Equal({1L, 2L}, Query("SELECT NodeID FROM FolderPermissions WHERE UserID = 'fsurname' AND NodeID IN (1, 2) ORDER BY NodeID").Rows.Cast(Of DataRow)().Select(Function(row) row(0)))
    End Sub

    <Fact>
    Public Sub FinishWithoutANameAsksForOne()
        Dim browser As Browser = Browser.OpenWizard()
        ' The count of lists before and after shows that nothing was stored.
        Dim intLists As Integer = Query("SELECT * FROM PasswordLists").Rows.Count

        CreateList(browser, "", "0")

        Assert.Contains("alert('Please name your Password List before proceeding.');", browser.Html)
        Assert.Equal(intLists, Query("SELECT * FROM PasswordLists").Rows.Count)
    End Sub

    <Fact>
    Public Sub AnUntickedLinkBoxLinksNoTemplate()
        Dim browser As Browser = Browser.OpenWizard()
        ' Passing Nothing drops the field, as a browser does for an unticked box.
        browser.PostBack("LinkToTemplate", "", "LinkToTemplate", Nothing)

        CreateList(browser, "Unlinked List", "0")

        Assert.Empty(Query("SELECT * FROM PasswordListTemplateLinks WHERE PasswordListID = @p0", StoredList("Unlinked List")("PasswordListID")).Rows)
    End Sub

    ''' <summary>
    ''' "X2" writes each XOR result as two hex digits, so the output is twice as long as the input.
    ''' </summary>
    <Fact>
    Public Sub XOREncryptionOfAKnownValue()
        ' "1" Xor "9" = &H08, "2" Xor "1" = &H03, "3" Xor "1" = &H02, "4" Xor "9" = &H0D, "5" Xor "9" = &H0C
        Assert.Equal("0803020D0C", Passwordstate.Crypto.XOREncryption("9119", "12345"))
    End Sub

End Class
