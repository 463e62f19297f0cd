Imports Telerik.Web.UI
Imports System.Data
Imports System.Collections.Generic
Imports System.IO

''' <summary>
''' Server side of a wizard that creates a private password list, with details taken from the
''' current session user. On first load it fills the template and image combo boxes and applies
''' settings read from session values. Selection events keep the preview image and template
''' description in step with the user's choices. NextButton_Click copies the entered values into the
''' review labels. FinishButton_Click creates the list, records where it sits in the tree and its
''' access, optionally links it to the chosen template, then passes the new ID to client script
''' through a registered startup script.
''' </summary>
Public Class passwords_shared_addplwizardprivate
    Inherits System.Web.UI.Page

    Protected WithEvents litHead As System.Web.UI.WebControls.Literal
    Protected WithEvents RadCodeBlock1 As Telerik.Web.UI.RadCodeBlock
    Protected WithEvents Head1 As System.Web.UI.HtmlControls.HtmlHead
    Protected WithEvents RadScriptManager1 As Telerik.Web.UI.RadScriptManager
    Protected WithEvents RadAjaxManager1 As Telerik.Web.UI.RadAjaxManager
    Protected WithEvents Image2 As System.Web.UI.WebControls.Image
    Protected WithEvents TitleLabel As System.Web.UI.WebControls.Label
    Protected WithEvents DescriptionLabel As System.Web.UI.WebControls.Label
    Protected WithEvents Label12 As System.Web.UI.WebControls.Label
    Protected WithEvents SitesImage As System.Web.UI.WebControls.ImageButton
    Protected WithEvents SiteLocation As System.Web.UI.WebControls.Label
    Protected WithEvents Label1 As System.Web.UI.WebControls.Label
    Protected WithEvents PasswordList As System.Web.UI.WebControls.TextBox
    Protected WithEvents Label3 As System.Web.UI.WebControls.Label
    Protected WithEvents Description As System.Web.UI.WebControls.TextBox
    Protected WithEvents Label2 As System.Web.UI.WebControls.Label
    Protected WithEvents CopyTemplate As Telerik.Web.UI.RadComboBox
    Protected WithEvents Label4 As System.Web.UI.WebControls.Label
    Protected WithEvents NodeImage As System.Web.UI.WebControls.Image
    Protected WithEvents ImageComboBox As Telerik.Web.UI.RadComboBox
    Protected WithEvents NodeImagePanel As Telerik.Web.UI.RadAjaxPanel
    Protected WithEvents Label5 As System.Web.UI.WebControls.Label
    Protected WithEvents TemplateDescription As System.Web.UI.WebControls.Label
    Protected WithEvents LinkToTemplate As System.Web.UI.WebControls.CheckBox
    Protected WithEvents DisableWizard As System.Web.UI.WebControls.CheckBox
    Protected WithEvents DisableWizardDiv As System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents Label6 As System.Web.UI.WebControls.Label
    Protected WithEvents ImageButton1 As System.Web.UI.WebControls.ImageButton
    Protected WithEvents SiteLocation2 As System.Web.UI.WebControls.Label
    Protected WithEvents Label8 As System.Web.UI.WebControls.Label
    Protected WithEvents PasswordListImage As System.Web.UI.WebControls.Image
    Protected WithEvents PasswordListLabel As System.Web.UI.WebControls.Label
    Protected WithEvents Label10 As System.Web.UI.WebControls.Label
    Protected WithEvents PasswordListDescriptionLabel As System.Web.UI.WebControls.Label
    Protected WithEvents Label13 As System.Web.UI.WebControls.Label
    Protected WithEvents TemplateLabel As System.Web.UI.WebControls.Label
    Protected WithEvents Label7 As System.Web.UI.WebControls.Label
    Protected WithEvents PermissionsLabel As System.Web.UI.WebControls.Label
    Protected WithEvents RadWizard1 As Telerik.Web.UI.RadWizard
    Protected WithEvents GranualLabel As System.Web.UI.WebControls.Label
    Protected WithEvents loadingImage1 As System.Web.UI.WebControls.Image
    Protected WithEvents RadAjaxLoadingPanel1 As Telerik.Web.UI.RadAjaxLoadingPanel
    Protected WithEvents loadingImage2 As System.Web.UI.WebControls.Image
    Protected WithEvents RadAjaxLoadingPanel2 As Telerik.Web.UI.RadAjaxLoadingPanel
    Protected WithEvents MainPanel As Telerik.Web.UI.RadAjaxPanel
    Protected WithEvents PrivatePasswordList As System.Web.UI.WebControls.CheckBox
    ''' <summary>
    ''' Holds the parent tree node ID that FinishButton_Click uses when the query string has no
    ''' NodeID; when its text is "0", FinishButton_Click expands no node at all, even if the query
    ''' string does carry a NodeID.
    ''' </summary>
    Protected WithEvents HiddenSelectedTreeNode As System.Web.UI.WebControls.TextBox
    Protected WithEvents form1 As System.Web.UI.HtmlControls.HtmlForm

    ''' <summary>
    ''' Runs its setup only on the first request, because the combo boxes keep their items across
    ''' postbacks; running it again would insert every template and image a second time.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Not Page.IsPostBack Then
            Passwordstate.Common.QuerySessionStatus(Page.Request.Url.AbsolutePath)
            litHead.Text = Environment.NewLine & Passwordstate.Common.ReturnCSSStyling()

            TitleLabel.Text = "Add Private Password List Wizard"
            DescriptionLabel.Text = "To create your Private Password List, please specify details below and select the type of Password List you would like based off the available Templates."
            GranualLabel.Text = "Additional settings can be changed after the Password List has been created."
            SiteLocation.Text = HttpUtility.HtmlEncode(Session("SiteLocation"))
            SiteLocation2.Text = HttpUtility.HtmlEncode(Session("SiteLocation"))

            ' The order matters: SelectCustomImageType matches entries in both combo boxes, so
            ' both must be filled before it runs. Passing an empty name matches no file, so no
            ' image is preselected here and NodeImage starts hidden.
            PopulateImageComboBox("")
            Populate_PasswordListTemplates_Combo()
            SelectCustomImageType()

            ' The session flags are compared differently: this one as the string "False", the next
            ' two against Boolean values, and "PassiveNode" likewise.
            If Session("AllowDisableAddPLWizard") = "False" Then
                DisableWizardDiv.Visible = False
            End If

            If Session("AutoSelectLinkTemplate") = True Then
                LinkToTemplate.Checked = True
            End If

            If Session("AllowUnlinkingTemplate") = False Then
                LinkToTemplate.Enabled = False
                LinkToTemplate.ToolTip = "A System Settings is preventing you from changing this option."
            End If

            ' Shows the current user's name with " (Admin)" on the permissions step; it is
            ' HTML-encoded because it comes from session data.
            Dim strPrincipal As String = Session("FirstName") & " " & Session("Surname") & " (Admin)"
            PermissionsLabel.Text = HttpUtility.HtmlEncode(strPrincipal)

            If Session("PassiveNode") = True Then
                DisableWizard.Enabled = False
            End If

        End If
    End Sub

    ''' <summary>
    ''' Fills CopyTemplate with the available templates and preselects the inbuilt one named
    ''' "Standard Password List". If the first query returns no rows, it falls back to the standard
    ''' template alone. If that also returns nothing, it turns off the client-side Next button so
    ''' the wizard cannot move past this step.
    ''' </summary>
    Sub Populate_PasswordListTemplates_Combo()
        Dim dt As DataTable
        Dim cnt As Integer
        Dim SelectedPasswordListTemplate As String = ""
        Dim SelectedPasswordListTemplateFound As Boolean = False

        ' When "ShowAllTemplates" is the string "True", every template is queried with a single
        ' empty argument; otherwise the query also receives the session UserID, which scopes the
        ' result to that user.
        If HttpContext.Current.Session("ShowAllTemplates") = "True" Then
            Dim arrList(0) As String
            arrList(0) = ""
            dt = Passwordstate.PasswordListTemplate.QueryAllPasswordListTemplates(arrList)
        Else
            Dim arrList(1) As String
            arrList(0) = ""
            arrList(1) = Session("UserID")
            dt = Passwordstate.PasswordListTemplate.QueryPasswordListTemplates(arrList)
        End If

        cnt = 0

        For Each row As DataRow In dt.Rows
            Dim comboItem As RadComboBoxItem = New RadComboBoxItem
            comboItem.Text = row("PasswordList")
            comboItem.Value = row("PasswordListTemplateID").ToString()
            comboItem.Attributes.Add("Description", row("Description").ToString())

            If SelectedPasswordListTemplate = row("PasswordListTemplateID").ToString() Then
                SelectedPasswordListTemplateFound = True
            End If

            ' Templates with no image file get the bullet_key icon. Every other template points
            ' into LookupImages using the file name exactly as stored. This URL is what
            ' SelectCustomImageType and CopyTemplate_SelectedIndexChanged compare against the
            ' image list.
            If row("ImageFileName").ToString() = "" Then
                comboItem.ImageUrl = "~/images/bullet_key.png"
            Else
                comboItem.ImageUrl = "/images/LookupImages/" & row("ImageFileName").ToString()
            End If
            ' Each item is inserted at the running count, so the items keep query order until
            ' SortItems runs below.
            CopyTemplate.Items.Insert(cnt, comboItem)

            ' Both conditions are required, so a user template that happens to be named "Standard
            ' Password List" but is not inbuilt is not preselected.
            If row("PasswordList") = "Standard Password List" And row("Inbuilt") = "True" Then
                comboItem.Selected = True
            End If

            cnt = cnt + 1
        Next

        ' Reached only when the first query returned no rows. This block repeats the loop above
        ' for the standard template query, so cnt again counts the items that were added.
        If cnt = 0 Then
            dt = Passwordstate.PasswordListTemplate.QueryStandardPasswordListTemplate()

            For Each row As DataRow In dt.Rows
                Dim comboItem As RadComboBoxItem = New RadComboBoxItem
                comboItem.Text = row("PasswordList")
                comboItem.Value = row("PasswordListTemplateID").ToString()
                comboItem.Attributes.Add("Description", row("Description").ToString())

                If SelectedPasswordListTemplate = row("PasswordListTemplateID").ToString() Then
                    SelectedPasswordListTemplateFound = True
                End If

                If row("ImageFileName").ToString() = "" Then
                    comboItem.ImageUrl = "~/images/bullet_key.png"
                Else
                    comboItem.ImageUrl = "/images/LookupImages/" & row("ImageFileName").ToString()
                End If
                CopyTemplate.Items.Insert(cnt, comboItem)

                If row("PasswordList") = "Standard Password List" And row("Inbuilt") = "True" Then
                    comboItem.Selected = True
                End If

                cnt = cnt + 1
            Next

        End If

        dt.Dispose()

        ' Fills TemplateDescription for the preselected template, using the text stored in each
        ' item's "Description" attribute. An empty description shows a fixed placeholder instead.
        If cnt <> 0 Then
            If CopyTemplate.SelectedItem.Attributes("Description") <> "" Then
                TemplateDescription.Text = CopyTemplate.SelectedItem.Attributes("Description")
            Else
                TemplateDescription.Text = "No description specified"
            End If
        End If

        CopyTemplate.DataBind()

        CopyTemplate.SortItems()

        ' A zero count here means both queries came back empty, so the combo is empty and
        ' disableNextButton() is sent to the browser.
        If cnt = 0 Then
            Dim strScript As String

            strScript = "disableNextButton();"
            System.Web.UI.ScriptManager.RegisterStartupScript(Me, Me.GetType(), "CloseWindow", strScript, True)
        End If

    End Sub

    ''' <summary>
    ''' Selects, in ImageComboBox, the image whose URL equals the selected template's ImageUrl, then
    ''' sizes the combo and shows or hides NodeImage. The image list holds lower-cased file names,
    ''' so a template image stored as "Server.png" becomes ".../Server.png", never equals
    ''' ".../server.png", and leaves the image selection unchanged.
    ''' </summary>
    Sub SelectCustomImageType()
        Dim strTemplateID As String = ""

        ' Which template is selected
        strTemplateID = CopyTemplate.SelectedValue

        ' Select that Image in the Images ComboBox
        Dim x As Integer = 0
        For x = 0 To ImageComboBox.Items.Count - 1
            ' An empty template value skips every match, leaving the image combo as
            ' PopulateImageComboBox left it.
            If strTemplateID <> "" AndAlso ImageComboBox.Items(x).ImageUrl = CopyTemplate.SelectedItem.ImageUrl Then
                ImageComboBox.Items(x).Selected = True

                ' An entry with an empty value hides the preview and widens the combo to 450 to
                ' use the freed space. A real image shrinks it to 430 and shows the picture beside
                ' it.
                If ImageComboBox.SelectedValue = "" Then
                    ImageComboBox.Width = 450
                    NodeImage.Visible = False
                Else
                    ImageComboBox.Width = 430
                    NodeImage.ImageUrl = ImageComboBox.SelectedItem.ImageUrl
                    NodeImage.Visible = True
                End If

                Exit For

            End If
        Next

    End Sub

    ''' <summary>
    ''' Lists the image files in ~/images/LookupImages as combo items, using lower-cased names for
    ''' text, value and URL. It selects and previews the file whose name matches strImageFileName,
    ''' ignoring case, and hides NodeImage when nothing matches.
    ''' </summary>
    Protected Sub PopulateImageComboBox(ByVal strImageFileName As String)
        ' Get all the files in the image directory
        Dim extensions As New List(Of String)()
        ' The extension check uses IndexOf, which is case-sensitive, so only these six spellings
        ' pass; a file ending ".Jpg", for example, is skipped.
        extensions.Add(".jpg")
        extensions.Add(".png")
        extensions.Add(".gif")
        extensions.Add(".JPG")
        extensions.Add(".PNG")
        extensions.Add(".GIF")

        Dim dirInfo As New DirectoryInfo(Server.MapPath("~/images/LookupImages/"))
        Dim filesInDir As FileInfo() = dirInfo.GetFiles("*.*")

        ' Insertion starts at index 1, so the found images follow whatever item already sits at
        ' index 0 of ImageComboBox, in the order GetFiles returns them.
        Dim cnt As Integer = 1
        Dim ImageSelected As Boolean = False

        For Each foundFile As FileInfo In filesInDir
            ' Check for proper file extension - we dont want to allow .aspx or .html etc as these could be used to hack the system
            If extensions.IndexOf(foundFile.Extension) >= 0 Then
                Dim comboItem As RadComboBoxItem = New RadComboBoxItem
                comboItem.Text = foundFile.Name.ToLower()
                comboItem.Value = foundFile.Name.ToLower()
                If strImageFileName.ToLower() = foundFile.Name.ToLower() Then
                    comboItem.Selected = True
                    NodeImage.ImageUrl = "/images/LookupImages/" & foundFile.Name.ToLower()
                    ImageSelected = True
                Else
                    comboItem.Selected = False
                End If
                comboItem.ImageUrl = "/images/LookupImages/" & foundFile.Name.ToLower()
                ImageComboBox.Items.Insert(cnt, comboItem)
                cnt = cnt + 1
            End If
        Next

        If ImageSelected = False Then
            NodeImage.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Keeps the width and preview in step with a manual image choice, using the same 450/430 rule
    ''' as SelectCustomImageType.
    ''' </summary>
    Protected Sub ImageComboBox_SelectedIndexChanged(ByVal o As Object, ByVal e As RadComboBoxSelectedIndexChangedEventArgs) Handles ImageComboBox.SelectedIndexChanged
        ' Show the newly selected Image in the textbox
        If ImageComboBox.SelectedValue = "" Then
            ImageComboBox.Width = 450
            NodeImage.Visible = False
        Else
            ImageComboBox.Width = 430
            NodeImage.ImageUrl = ImageComboBox.SelectedItem.ImageUrl
            NodeImage.Visible = True
        End If
    End Sub

    Public Sub CancelButton_Click()
        Dim strScript As String = "CancelButtonClicked();"

        System.Web.UI.ScriptManager.RegisterStartupScript(Me, Me.GetType(), "CloseWindow2", strScript, True)
    End Sub

    ''' <summary>
    ''' Fills the review step from the current inputs, HTML-encoding the user-entered text before it
    ''' goes into the labels. An empty name only shows a red prompt here; creation is blocked later,
    ''' in FinishButton_Click. The preview image is shown only when a non-empty image value is
    ''' selected.
    ''' </summary>
    Public Sub NextButton_Click()
        If PasswordList.Text = "" Then
            PasswordListLabel.Text = "Not specified - please name your Password List"
            PasswordListLabel.ForeColor = System.Drawing.Color.Red
        Else
            PasswordListLabel.Text = HttpUtility.HtmlEncode(PasswordList.Text)
            PasswordListLabel.ForeColor = System.Drawing.Color.Black
        End If
        PasswordListDescriptionLabel.Text = HttpUtility.HtmlEncode(Description.Text)
        TemplateLabel.Text = HttpUtility.HtmlEncode(CopyTemplate.SelectedItem.Text)
        PasswordListImage.ImageUrl = NodeImage.ImageUrl
        PasswordListImage.Visible = ImageComboBox.SelectedValue <> ""
    End Sub

    ''' <summary>
    ''' Creates the list and then runs each follow-up call with the new ID, so the steps after
    ''' AddPasswordListFromWizard depend on its returned ID. Folder access is synchronised only when
    ''' the session is not inheriting permissions.
    ''' </summary>
    Public Sub FinishButton_Click()
        If PasswordList.Text = "" Then
            RadAjaxManager1.Alert("Please name your Password List before proceeding.")
        Else
            Dim intPasswordListID As Integer = 0
            Dim boolPrivate As Boolean = True
            intPasswordListID = Passwordstate.PasswordList.AddPasswordListFromWizard(boolPrivate, CopyTemplate.SelectedValue, PasswordList.Text, Description.Text, ImageComboBox.SelectedValue, Session("FirstName"), Session("Surname"), Session("UserID"), Session("ParentSiteID"))
            Session("PasswordList") = PasswordList.Text
            Session("PasswordListID") = intPasswordListID

            ' A NodeID in the query string takes priority over the hidden field as the tree node
            ' recorded for the new list.
            If Request.QueryString("NodeID") <> "" Then
                Passwordstate.PasswordList.AddTreeViewStateRecord(intPasswordListID, Request.QueryString("NodeID"))
            Else
                Passwordstate.PasswordList.AddTreeViewStateRecord(intPasswordListID, HiddenSelectedTreeNode.Text)
            End If

            If Session("InheritingPermissions") = False Then
                Passwordstate.PasswordList.SynchronizeFolderAccess(intPasswordListID)
            End If

            Passwordstate.PasswordList.UpdateTreePath(intPasswordListID)

            ' Example: with NodeID=12 in the query string and the hidden field at "5", node 12 is
            ' marked expanded. With load-on-demand on, it is also stored as ParentNodeID so the
            ' client can refresh that branch.
            If HiddenSelectedTreeNode.Text <> "0" Then
                If Request.QueryString("NodeID") <> "" Then
                    Passwordstate.PasswordList.UpdateTreeViewExpandStatus(Request.QueryString("NodeID"), True)
                    If Session("PasswordsLoadOnDemand") = "True" Then
                        Session("ParentNodeID") = Request.QueryString("NodeID")
                    End If
                Else
                    Passwordstate.PasswordList.UpdateTreeViewExpandStatus(HiddenSelectedTreeNode.Text, True)
                    If Session("PasswordsLoadOnDemand") = "True" Then
                        Session("ParentNodeID") = HiddenSelectedTreeNode.Text
                    End If
                End If
            End If

            ' Linking is optional and uses the same template ID that AddPasswordListFromWizard
            ' copied from, and passes the private flag again.
            If LinkToTemplate.Checked = True Then
                Passwordstate.PasswordList.LinkPasswordListToTemplate(CopyTemplate.SelectedValue, CStr(intPasswordListID), PasswordList.Text, True, boolPrivate)
            End If

            Dim strScript As String
            Dim strEncryptedQueryString As String

            ' Pass the PasswordList ID to the URL
            strEncryptedQueryString = Passwordstate.Crypto.XOREncryption("9119", CStr(intPasswordListID))

            strScript = "PasswordListSaved(" & intPasswordListID & ", '" & strEncryptedQueryString & "');"
            System.Web.UI.ScriptManager.RegisterStartupScript(Me, Me.GetType(), "CloseWindow", strScript, True)
        End If
    End Sub

    ''' <summary>
    ''' Unlike SelectCustomImageType, this matches even when the template value is empty. A match
    ''' always sets the 430 width and shows the preview. When nothing matches, the previous image
    ''' selection and preview stay as they were.
    ''' </summary>
    Private Sub CopyTemplate_SelectedIndexChanged(sender As Object, e As Telerik.Web.UI.RadComboBoxSelectedIndexChangedEventArgs) Handles CopyTemplate.SelectedIndexChanged
        Dim intIndex As Integer = 0

        For intIndex = 0 To ImageComboBox.Items.Count - 1
            If ImageComboBox.Items(intIndex).ImageUrl = CopyTemplate.SelectedItem.ImageUrl Then
                ImageComboBox.Items(intIndex).Selected = True
                ImageComboBox.Width = 430
                NodeImage.ImageUrl = ImageComboBox.SelectedItem.ImageUrl
                NodeImage.Visible = True
                Exit For
            End If
        Next

        If CopyTemplate.SelectedItem.Attributes("Description") <> "" Then
            TemplateDescription.Text = CopyTemplate.SelectedItem.Attributes("Description")
        Else
            TemplateDescription.Text = "No description specified"
        End If
    End Sub

    ''' <summary>
    ''' The stored setting is the opposite of the checkbox: ticking "disable" saves False, and
    ''' clearing it saves True. A confirmation popup is then triggered through client script.
    ''' </summary>
    Private Sub DisableWizard_CheckedChanged(sender As Object, e As System.EventArgs) Handles DisableWizard.CheckedChanged
        If DisableWizard.Checked Then
            Passwordstate.User.UpdatePasswordListWizardSetting(False)
        Else
            Passwordstate.User.UpdatePasswordListWizardSetting(True)
        End If

        Dim strScript As String = "displayPopupMessage('Setting Successfully Saved...');"
        System.Web.UI.ScriptManager.RegisterStartupScript(Me, Me.GetType(), "SettingSaved", strScript, True)
    End Sub

End Class
