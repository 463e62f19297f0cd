Option Strict On
Option Explicit On

Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls

Namespace ASP

    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class passwords_shared_addplwizardprivate_aspx
        Inherits Global.passwords_shared_addplwizardprivate
        Implements System.Web.SessionState.IRequiresSessionState

        Private Shared __initialized As Boolean

        Private Shared __stringResource As Object

        Private Shared __fileDependencies As Object

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            MyBase.New()
            Me.AppRelativeVirtualPath = "~/passwords/shared/addplwizardprivate.aspx"
            If Not __initialized Then
                __stringResource = Me.ReadStringResource()
                Dim dependencies(1) As String
                dependencies(0) = "~/passwords/shared/addplwizardprivate.aspx"
                dependencies(1) = "~/passwords/shared/addplwizardprivate.aspx.vb"
                __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            Me.Server.ScriptTimeout = 30000000
        End Sub

        Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
            Get
                Return False
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control2() As LiteralControl
            Dim __ctrl As New LiteralControl(vbCrLf & vbCrLf & "<!DOCTYPE html>" & vbCrLf & vbCrLf & "<html xmlns=""http://www.w3.org/1999/xhtml"">" & vbCrLf)
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As HtmlLink
            Dim __ctrl As New HtmlLink()
            __ctrl.Href = "~/App_Themes/stylesheet-8000.css"
            CType(__ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control4() As LiteralControl
            Dim __ctrl As New LiteralControl(vbCrLf &
                "    <script type=""text/javascript"" src=""/App_JScript/jquery-3.4.1.min.js""></script>" & vbCrLf &
                "    <script type=""text/javascript"" src=""/App_JScript/cs_library-8692.min.js""></script>" & vbCrLf &
                "    ")
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control5() As HtmlTitle
            Dim __ctrl As New HtmlTitle()
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllitHead() As Literal
            Dim __ctrl As New Literal()
            Me.litHead = __ctrl
            __ctrl.ID = "litHead"
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control6() As LiteralControl
            Dim __ctrl As New LiteralControl(vbCrLf &
                "    <style>" & vbCrLf &
                "     html,body,form " & vbCrLf &
                "    { " & vbCrLf &
                "    /* We need to change the autoflow here compare to stylesheet-7000.css as we are using a table to wrap all content so the Password Strength image will scroll with the page. " & vbCrLf &
                "        To ensure the image scrolls we need 'position: absolute' on the wrapping table */" & vbCrLf &
                "    overflow: hidden; " & vbCrLf &
                "    padding: 0;" & vbCrLf &
                "    margin: 0;" & vbCrLf &
                "    height: 100%; " & vbCrLf &
                "    }" & vbCrLf &
                vbCrLf &
                "    .demo-container .RadWizard {" & vbCrLf &
                "    box-shadow: 0 0 10px rgba(0, 0, 0, 0.3);" & vbCrLf &
                "    *border: 1px solid #ddd;" & vbCrLf &
                "    }" & vbCrLf &
                " " & vbCrLf &
                "    .demo-container .RadWizard_BlackMetroTouch {" & vbCrLf &
                "        border: 1px solid #333;" & vbCrLf &
                "    }" & vbCrLf &
                " " & vbCrLf &
                "    .demo-container .RadWizard_Black," & vbCrLf &
                "    .demo-container .RadWizard_Glow," & vbCrLf &
                "    .demo-container .RadWizard_Office2010Black {" & vbCrLf &
                "        *border: 0;" & vbCrLf &
                "    }" & vbCrLf &
                " " & vbCrLf &
                "    .demo-container .rwzContent {" & vbCrLf &
                "        margin: 0 -10px;" & vbCrLf &
                "        padding: 5px 20px 0px 20px;" & vbCrLf &
                "    }" & vbCrLf &
                " " & vbCrLf &
                "    .demo-container .rwzStep {" & vbCrLf &
                "        text-align: center;" & vbCrLf &
                "    }" & vbCrLf &
                " " & vbCrLf &
                "    .demo-container .rwzContent label {" & vbCrLf &
                "        text-align: left;" & vbCrLf &
                "    }" & vbCrLf &
                " " & vbCrLf &
                "    .demo-container .rwzStep label {" & vbCrLf &
                "        display: inline-block;" & vbCrLf &
                "        *display: inline;" & vbCrLf &
                "        zoom: 1;" & vbCrLf &
                "    }" & vbCrLf &
                " " & vbCrLf &
                "    .demo-container .rwzStep.projectFile label {" & vbCrLf &
                "        width: 90px;" & vbCrLf &
                "    }" & vbCrLf &
                " " & vbCrLf &
                "    .demo-container .rwzStep.confirmation label {" & vbCrLf &
                "        width: 150px;" & vbCrLf &
                "        margin: 10px 0;" & vbCrLf &
                "    }" & vbCrLf &
                " " & vbCrLf &
                "    .demo-container .rwzContent .RadInput {" & vbCrLf &
                "        width: 250px !important;" & vbCrLf &
                "        margin: 5px 0;" & vbCrLf &
                "    }" & vbCrLf &
                vbCrLf &
                "    .loadingImage" & vbCrLf &
                "    {" & vbCrLf &
                "        float: left;" & vbCrLf &
                "        padding-top: 5px;" & vbCrLf &
                "        padding-left: 5px;" & vbCrLf &
                "    }    " & vbCrLf &
                vbCrLf &
                vbCrLf &
                "    </style>" & vbCrLf &
                "    ")
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlRadCodeBlock1() As Telerik.Web.UI.RadCodeBlock
            Dim __ctrl As New Telerik.Web.UI.RadCodeBlock()
            Me.RadCodeBlock1 = __ctrl
            __ctrl.ID = "RadCodeBlock1"
            __ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf Me.__RenderRadCodeBlock1))
            Return __ctrl
        End Function

        Private Sub __RenderRadCodeBlock1(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
            __w.Write(vbCrLf & "        <script type=""text/javascript"">" & vbCrLf & "            function pageLoad() {" & vbCrLf & vbCrLf & "                var PassiveNode = '")
            __w.Write(Me.Session("PassiveNode"))
            Me.WriteUTF8ResourceString(__w, 0, 403, True)
            __w.Write(Me.PasswordList.ClientID)
            __w.Write("').focus();" & vbCrLf & "                }, 500);" & vbCrLf & vbCrLf & "                document.getElementById('")
            __w.Write(Me.HiddenSelectedTreeNode.ClientID)
            Me.WriteUTF8ResourceString(__w, 403, 1151, True)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlHead1() As HtmlHead
            Dim __ctrl As New HtmlHead("head")
            Me.Head1 = __ctrl
            __ctrl.ID = "Head1"
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(Me.__BuildControl__control3())
            __parser.AddParsedSubObject(Me.__BuildControl__control4())
            __parser.AddParsedSubObject(Me.__BuildControl__control5())
            __parser.AddParsedSubObject(Me.__BuildControllitHead())
            __parser.AddParsedSubObject(Me.__BuildControl__control6())
            __parser.AddParsedSubObject(Me.__BuildControlRadCodeBlock1())
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control7() As LiteralControl
            Dim __ctrl As New LiteralControl(vbCrLf & "<body>" & vbCrLf & "    ")
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control8() As LiteralControl
            Dim __ctrl As New LiteralControl(vbCrLf & "        ")
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlRadScriptManager1() As Telerik.Web.UI.RadScriptManager
            Dim __ctrl As New Telerik.Web.UI.RadScriptManager()
            Me.RadScriptManager1 = __ctrl
            __ctrl.ID = "RadScriptManager1"
            __ctrl.AsyncPostBackTimeout = 3600
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control9() As LiteralControl
            Dim __ctrl As New LiteralControl(vbCrLf & "        ")
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control13() As Telerik.Web.UI.AjaxUpdatedControl
            Dim __ctrl As New Telerik.Web.UI.AjaxUpdatedControl()
            __ctrl.ControlID = "MainPanel"
            __ctrl.UpdatePanelRenderMode = UpdatePanelRenderMode.Inline
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control12(ByVal __ctrl As Telerik.Web.UI.AjaxUpdatedControlsCollection)
            __ctrl.Add(Me.__BuildControl__control13())
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control11() As Telerik.Web.UI.AjaxSetting
            Dim __ctrl As New Telerik.Web.UI.AjaxSetting()
            __ctrl.AjaxControlID = "GrantViewButton"
            Me.__BuildControl__control12(__ctrl.UpdatedControls)
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control16() As Telerik.Web.UI.AjaxUpdatedControl
            Dim __ctrl As New Telerik.Web.UI.AjaxUpdatedControl()
            __ctrl.ControlID = "MainPanel"
            __ctrl.UpdatePanelRenderMode = UpdatePanelRenderMode.Inline
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control15(ByVal __ctrl As Telerik.Web.UI.AjaxUpdatedControlsCollection)
            __ctrl.Add(Me.__BuildControl__control16())
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control14() As Telerik.Web.UI.AjaxSetting
            Dim __ctrl As New Telerik.Web.UI.AjaxSetting()
            __ctrl.AjaxControlID = "RevokeViewButton"
            Me.__BuildControl__control15(__ctrl.UpdatedControls)
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control19() As Telerik.Web.UI.AjaxUpdatedControl
            Dim __ctrl As New Telerik.Web.UI.AjaxUpdatedControl()
            __ctrl.ControlID = "MainPanel"
            __ctrl.UpdatePanelRenderMode = UpdatePanelRenderMode.Inline
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control18(ByVal __ctrl As Telerik.Web.UI.AjaxUpdatedControlsCollection)
            __ctrl.Add(Me.__BuildControl__control19())
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control17() As Telerik.Web.UI.AjaxSetting
            Dim __ctrl As New Telerik.Web.UI.AjaxSetting()
            __ctrl.AjaxControlID = "GrantModifyButton"
            Me.__BuildControl__control18(__ctrl.UpdatedControls)
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control22() As Telerik.Web.UI.AjaxUpdatedControl
            Dim __ctrl As New Telerik.Web.UI.AjaxUpdatedControl()
            __ctrl.ControlID = "MainPanel"
            __ctrl.UpdatePanelRenderMode = UpdatePanelRenderMode.Inline
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control21(ByVal __ctrl As Telerik.Web.UI.AjaxUpdatedControlsCollection)
            __ctrl.Add(Me.__BuildControl__control22())
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control20() As Telerik.Web.UI.AjaxSetting
            Dim __ctrl As New Telerik.Web.UI.AjaxSetting()
            __ctrl.AjaxControlID = "RevokeModifyButton"
            Me.__BuildControl__control21(__ctrl.UpdatedControls)
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control25() As Telerik.Web.UI.AjaxUpdatedControl
            Dim __ctrl As New Telerik.Web.UI.AjaxUpdatedControl()
            __ctrl.ControlID = "MainPanel"
            __ctrl.UpdatePanelRenderMode = UpdatePanelRenderMode.Inline
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control24(ByVal __ctrl As Telerik.Web.UI.AjaxUpdatedControlsCollection)
            __ctrl.Add(Me.__BuildControl__control25())
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control23() As Telerik.Web.UI.AjaxSetting
            Dim __ctrl As New Telerik.Web.UI.AjaxSetting()
            __ctrl.AjaxControlID = "GrantListAdminButton"
            Me.__BuildControl__control24(__ctrl.UpdatedControls)
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control28() As Telerik.Web.UI.AjaxUpdatedControl
            Dim __ctrl As New Telerik.Web.UI.AjaxUpdatedControl()
            __ctrl.ControlID = "MainPanel"
            __ctrl.UpdatePanelRenderMode = UpdatePanelRenderMode.Inline
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control27(ByVal __ctrl As Telerik.Web.UI.AjaxUpdatedControlsCollection)
            __ctrl.Add(Me.__BuildControl__control28())
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control26() As Telerik.Web.UI.AjaxSetting
            Dim __ctrl As New Telerik.Web.UI.AjaxSetting()
            __ctrl.AjaxControlID = "RevokeListAdminButton"
            Me.__BuildControl__control27(__ctrl.UpdatedControls)
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control31() As Telerik.Web.UI.AjaxUpdatedControl
            Dim __ctrl As New Telerik.Web.UI.AjaxUpdatedControl()
            __ctrl.ControlID = "MainPanel"
            __ctrl.UpdatePanelRenderMode = UpdatePanelRenderMode.Inline
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control30(ByVal __ctrl As Telerik.Web.UI.AjaxUpdatedControlsCollection)
            __ctrl.Add(Me.__BuildControl__control31())
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control29() As Telerik.Web.UI.AjaxSetting
            Dim __ctrl As New Telerik.Web.UI.AjaxSetting()
            __ctrl.AjaxControlID = "CountdownTimerRadioList"
            Me.__BuildControl__control30(__ctrl.UpdatedControls)
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control10(ByVal __ctrl As Telerik.Web.UI.AjaxSettingsCollection)
            __ctrl.Add(Me.__BuildControl__control11())
            __ctrl.Add(Me.__BuildControl__control14())
            __ctrl.Add(Me.__BuildControl__control17())
            __ctrl.Add(Me.__BuildControl__control20())
            __ctrl.Add(Me.__BuildControl__control23())
            __ctrl.Add(Me.__BuildControl__control26())
            __ctrl.Add(Me.__BuildControl__control29())
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlRadAjaxManager1() As Telerik.Web.UI.RadAjaxManager
            Dim __ctrl As New Telerik.Web.UI.RadAjaxManager()
            Me.RadAjaxManager1 = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "RadAjaxManager1"
            CType(__ctrl, IAttributeAccessor).SetAttribute("AsyncPostBackTimeout", "3600")
            Me.__BuildControl__control10(__ctrl.AjaxSettings)
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control32() As LiteralControl
            Dim __ctrl As New LiteralControl(vbCrLf & "        <div id=""outerPageContainer"" class=""outerPageContainer"">" & vbCrLf & "            ")
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control33() As LiteralControl
            Dim __ctrl As New LiteralControl(vbCrLf &
                "                <div id=""innerPageContainer"" class=""innerPageContainer"" style=""overflow: visible;"">" & vbCrLf &
                "                    <div id=""paddingContainer"" class=""paddingContainer"">" & vbCrLf &
                "                        <div class=""title"">" & vbCrLf &
                "                            ")
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlImage2() As Image
            Dim __ctrl As New Image()
            Me.Image2 = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "Image2"
            __ctrl.ImageUrl = "~/images/black-wizard-16.png"
            __ctrl.ImageAlign = ImageAlign.Baseline
            CType(__ctrl, IAttributeAccessor).SetAttribute("Style", "margin-right: 7px;")
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlTitleLabel() As Label
            Dim __ctrl As New Label()
            Me.TitleLabel = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "TitleLabel"
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control34() As LiteralControl
            Dim __ctrl As New LiteralControl(vbCrLf &
                "                        </div>" & vbCrLf &
                "                        <div class=""line"" style=""width: 380px;""></div>" & vbCrLf &
                "                               " & vbCrLf &
                "                        ")
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlDescriptionLabel() As Label
            Dim __ctrl As New Label()
            Me.DescriptionLabel = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "DescriptionLabel"
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control35() As LiteralControl
            Dim __ctrl As New LiteralControl(vbCrLf &
                "                        <br /><br /><br />" & vbCrLf &
                "                        <div class=""demo-container size-medium"">" & vbCrLf &
                "                        ")
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control38() As LiteralControl
            Dim __ctrl As New LiteralControl(vbCrLf &
                "                                    " & vbCrLf &
                "                                    <table style=""text-align: left; width: 100%; padding: 0px"">" & vbCrLf &
                "                                    <tr>" & vbCrLf &
                "                                        <td style=""height: 35px; width: 135px;"">")
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlLabel12() As Label
            Dim __ctrl As New Label()
            Me.Label12 = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "Label12"
            __ctrl.Text = "Site Location: "
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control39() As LiteralControl
            Dim __ctrl As New LiteralControl("</td>" & vbCrLf &
                "                                        <td style=""height: 35px;"">" & vbCrLf &
                "                                            ")
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlSitesImage() As ImageButton
            Dim __ctrl As New ImageButton()
            Me.SitesImage = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "SitesImage"
            __ctrl.ImageUrl = "~/images/black-building-16.png"
            __ctrl.CausesValidation = False
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "margin-top: 3px;")
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control40() As LiteralControl
            Dim __ctrl As New LiteralControl("&nbsp;" & vbCrLf & "                                            ")
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlSiteLocation() As Label
            Dim __ctrl As New Label()
            Me.SiteLocation = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "SiteLocation"
            __ctrl.ForeColor = System.Drawing.Color.Black
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control41() As LiteralControl
            Dim __ctrl As New LiteralControl(vbCrLf &
                "                                        </td>" & vbCrLf &
                "                                    </tr>" & vbCrLf &
                "                                        <tr>" & vbCrLf &
                "                                        <td style=""height: 30px; width: 135px;"">")
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlLabel1() As Label
            Dim __ctrl As New Label()
            Me.Label1 = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "Label1"
            __ctrl.Text = "Password List: "
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control42() As LiteralControl
            Dim __ctrl As New LiteralControl("<span class=""requiredField"">*</span>" & vbCrLf &
                "                                        </td>" & vbCrLf &
                "                                        <td style=""height: 30px;"">")
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlPasswordList() As TextBox
            Dim __ctrl As New TextBox()
            Me.PasswordList = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "PasswordList"
            __ctrl.Width = New Unit(447, UnitType.Pixel)
            __ctrl.MaxLength = 200
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control43() As LiteralControl
            Dim __ctrl As New LiteralControl(vbCrLf &
                "                                        </td>" & vbCrLf &
                "                                    </tr>" & vbCrLf &
                "                                    <tr>" & vbCrLf &
                "                                        <td style=""height: 35px; width: 135px;"">")
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlLabel3() As Label
            Dim __ctrl As New Label()
            Me.Label3 = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "Label3"
            __ctrl.Text = "Description : "
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control44() As LiteralControl
            Dim __ctrl As New LiteralControl(vbCrLf &
                "                                        </td>" & vbCrLf &
                "                                        <td style=""height: 35px;"">")
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlDescription() As TextBox
            Dim __ctrl As New TextBox()
            Me.Description = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "Description"
            __ctrl.Width = New Unit(447, UnitType.Pixel)
            __ctrl.MaxLength = 255
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control45() As LiteralControl
            Dim __ctrl As New LiteralControl(vbCrLf &
                "                                        </td>" & vbCrLf &
                "                                    </tr>                                                                         " & vbCrLf &
                "                                     <tr>" & vbCrLf &
                "                                        <td style=""height: 30px; width: 135px; vertical-align: top;"">")
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlLabel2() As Label
            Dim __ctrl As New Label()
            Me.Label2 = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "Label2"
            __ctrl.Text = "Template: "
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control46() As LiteralControl
            Dim __ctrl As New LiteralControl(vbCrLf &
                "                                        </td>" & vbCrLf &
                "                                        <td style=""height: 30px; vertical-align: top;"">" & vbCrLf &
                "                                        ")
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlCopyTemplate() As Telerik.Web.UI.RadComboBox
            Dim __ctrl As New Telerik.Web.UI.RadComboBox()
            Me.CopyTemplate = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "CopyTemplate"
            __ctrl.Skin = "Metro"
            __ctrl.Width = New Unit(450, UnitType.Pixel)
            __ctrl.AutoPostBack = True
            __ctrl.CausesValidation = False
            __ctrl.MaxHeight = New Unit(300, UnitType.Pixel)
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control47() As LiteralControl
            Dim __ctrl As New LiteralControl(vbCrLf &
                "                                        </td>" & vbCrLf &
                "                                    </tr>                                    " & vbCrLf &
                "                                    <tr>" & vbCrLf &
                "                                        <td style=""height: 30px; width: 135px; vertical-align: top;"">")
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlLabel4() As Label
            Dim __ctrl As New Label()
            Me.Label4 = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "Label4"
            __ctrl.Text = "Image: "
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control48() As LiteralControl
            Dim __ctrl As New LiteralControl(vbCrLf &
                "                                        </td>" & vbCrLf &
                "                                        <td style=""height: 30px; vertical-align: top;"">" & vbCrLf &
                "                                        ")
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control49() As LiteralControl
            Dim __ctrl As New LiteralControl(vbCrLf & "                                        ")
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlNodeImage() As Image
            Dim __ctrl As New Image()
            Me.NodeImage = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "NodeImage"
            __ctrl.ImageAlign = ImageAlign.AbsMiddle
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control50() As LiteralControl
            Dim __ctrl As New LiteralControl(vbCrLf & "                                        ")
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control52() As Telerik.Web.UI.RadComboBoxItem
            Dim __ctrl As New Telerik.Web.UI.RadComboBoxItem()
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.Text = "- Select Image -"
            __ctrl.Font.Italic = True
            __ctrl.Value = ""
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control51(ByVal __ctrl As Telerik.Web.UI.RadComboBoxItemCollection)
            __ctrl.Add(Me.__BuildControl__control52())
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlImageComboBox() As Telerik.Web.UI.RadComboBox
            Dim __ctrl As New Telerik.Web.UI.RadComboBox()
            Me.ImageComboBox = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "ImageComboBox"
            __ctrl.Skin = "Metro"
            __ctrl.Width = New Unit(450, UnitType.Pixel)
            __ctrl.AutoPostBack = True
            __ctrl.CausesValidation = False
            __ctrl.MaxHeight = New Unit(220, UnitType.Pixel)
            Me.__BuildControl__control51(__ctrl.Items)
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control53() As LiteralControl
            Dim __ctrl As New LiteralControl(vbCrLf & "                                        ")
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlNodeImagePanel() As Telerik.Web.UI.RadAjaxPanel
            Dim __ctrl As New Telerik.Web.UI.RadAjaxPanel()
            Me.NodeImagePanel = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "NodeImagePanel"
            __ctrl.Width = New Unit(100, UnitType.Percentage)
            __ctrl.Height = New Unit(100, UnitType.Percentage)
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(Me.__BuildControl__control49())
            __parser.AddParsedSubObject(Me.__BuildControlNodeImage())
            __parser.AddParsedSubObject(Me.__BuildControl__control50())
            __parser.AddParsedSubObject(Me.__BuildControlImageComboBox())
            __parser.AddParsedSubObject(Me.__BuildControl__control53())
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control54() As LiteralControl
            Dim __ctrl As New LiteralControl(vbCrLf &
                "                                        </td>" & vbCrLf &
                "                                    </tr>" & vbCrLf &
                "                                    <tr>" & vbCrLf &
                "                                        <td style=""height: 30px; width: 135px; vertical-align: top;"">")
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlLabel5() As Label
            Dim __ctrl As New Label()
            Me.Label5 = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "Label5"
            __ctrl.Text = "Template Description: "
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control55() As LiteralControl
            Dim __ctrl As New LiteralControl(vbCrLf &
                "                                        </td>" & vbCrLf &
                "                                        <td style=""height: 30px; vertical-align: top;"">" & vbCrLf &
                "                                            ")
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlTemplateDescription() As Label
            Dim __ctrl As New Label()
            Me.TemplateDescription = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "TemplateDescription"
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control56() As LiteralControl
            Dim __ctrl As New LiteralControl(vbCrLf &
                "                                        </td>" & vbCrLf &
                "                                    </tr>    " & vbCrLf &
                "                                    <tr>" & vbCrLf &
                "                                        <td style=""height: 35px; width: 135px; vertical-align: top;"">" & vbCrLf &
                "                                        </td>" & vbCrLf &
                "                                        <td style=""height: 35px; vertical-align: top;"">" & vbCrLf &
                "                                        <div style=""float: left;"">" & vbCrLf &
                "                                            ")
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlLinkToTemplate() As CheckBox
            Dim __ctrl As New CheckBox()
            Me.LinkToTemplate = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "LinkToTemplate"
            __ctrl.Checked = False
            __ctrl.AutoPostBack = True
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control57() As LiteralControl
            Dim __ctrl As New LiteralControl(" Link this Password List to the selected Template." & vbCrLf &
                "                                        </div>" & vbCrLf &
                "                                         ")
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control58() As LiteralControl
            Dim __ctrl As New LiteralControl(vbCrLf & "                                            ")
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlDisableWizard() As CheckBox
            Dim __ctrl As New CheckBox()
            Me.DisableWizard = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "DisableWizard"
            __ctrl.Text = ""
            __ctrl.AutoPostBack = True
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control59() As LiteralControl
            Dim __ctrl As New LiteralControl("Disable future use of this Wizard" & vbCrLf & "                                        ")
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlDisableWizardDiv() As HtmlGenericControl
            Dim __ctrl As New HtmlGenericControl("div")
            Me.DisableWizardDiv = __ctrl
            __ctrl.ID = "DisableWizardDiv"
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "float: right;")
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(Me.__BuildControl__control58())
            __parser.AddParsedSubObject(Me.__BuildControlDisableWizard())
            __parser.AddParsedSubObject(Me.__BuildControl__control59())
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control60() As LiteralControl
            Dim __ctrl As New LiteralControl(vbCrLf &
                "                                        </td>" & vbCrLf &
                "                                    </tr>          " & vbCrLf &
                "                                </table>                              " & vbCrLf &
                vbCrLf &
                "                                 <div class=""line"" style=""width: 100%;""></div>" & vbCrLf &
                vbCrLf &
                "                            ")
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control37() As Telerik.Web.UI.RadWizardStep
            Dim __ctrl As New Telerik.Web.UI.RadWizardStep()
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.Title = "Password List Details"
            __ctrl.CssClass = "projectFile"
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(Me.__BuildControl__control38())
            __parser.AddParsedSubObject(Me.__BuildControlLabel12())
            __parser.AddParsedSubObject(Me.__BuildControl__control39())
            __parser.AddParsedSubObject(Me.__BuildControlSitesImage())
            __parser.AddParsedSubObject(Me.__BuildControl__control40())
            __parser.AddParsedSubObject(Me.__BuildControlSiteLocation())
            __parser.AddParsedSubObject(Me.__BuildControl__control41())
            __parser.AddParsedSubObject(Me.__BuildControlLabel1())
            __parser.AddParsedSubObject(Me.__BuildControl__control42())
            __parser.AddParsedSubObject(Me.__BuildControlPasswordList())
            __parser.AddParsedSubObject(Me.__BuildControl__control43())
            __parser.AddParsedSubObject(Me.__BuildControlLabel3())
            __parser.AddParsedSubObject(Me.__BuildControl__control44())
            __parser.AddParsedSubObject(Me.__BuildControlDescription())
            __parser.AddParsedSubObject(Me.__BuildControl__control45())
            __parser.AddParsedSubObject(Me.__BuildControlLabel2())
            __parser.AddParsedSubObject(Me.__BuildControl__control46())
            __parser.AddParsedSubObject(Me.__BuildControlCopyTemplate())
            __parser.AddParsedSubObject(Me.__BuildControl__control47())
            __parser.AddParsedSubObject(Me.__BuildControlLabel4())
            __parser.AddParsedSubObject(Me.__BuildControl__control48())
            __parser.AddParsedSubObject(Me.__BuildControlNodeImagePanel())
            __parser.AddParsedSubObject(Me.__BuildControl__control54())
            __parser.AddParsedSubObject(Me.__BuildControlLabel5())
            __parser.AddParsedSubObject(Me.__BuildControl__control55())
            __parser.AddParsedSubObject(Me.__BuildControlTemplateDescription())
            __parser.AddParsedSubObject(Me.__BuildControl__control56())
            __parser.AddParsedSubObject(Me.__BuildControlLinkToTemplate())
            __parser.AddParsedSubObject(Me.__BuildControl__control57())
            __parser.AddParsedSubObject(Me.__BuildControlDisableWizardDiv())
            __parser.AddParsedSubObject(Me.__BuildControl__control60())
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control62() As LiteralControl
            Dim __ctrl As New LiteralControl(vbCrLf &
                "                                    Please confirm the details below are correct, then click the 'Finish' button.<br /><br />" & vbCrLf &
                "                                    <table style=""text-align: left; width: 100%; padding: 0px"">" & vbCrLf &
                "                                    <tr>" & vbCrLf &
                "                                        <td style=""height: 25px; width: 95px;"">")
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlLabel6() As Label
            Dim __ctrl As New Label()
            Me.Label6 = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "Label6"
            __ctrl.Text = "Site Location: "
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control63() As LiteralControl
            Dim __ctrl As New LiteralControl("</td>" & vbCrLf &
                "                                        <td style=""height: 25px;"">" & vbCrLf &
                "                                            ")
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlImageButton1() As ImageButton
            Dim __ctrl As New ImageButton()
            Me.ImageButton1 = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "ImageButton1"
            __ctrl.ImageUrl = "~/images/black-building-16.png"
            __ctrl.CausesValidation = False
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "margin-top: 3px;")
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control64() As LiteralControl
            Dim __ctrl As New LiteralControl("&nbsp;" & vbCrLf & "                                            ")
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlSiteLocation2() As Label
            Dim __ctrl As New Label()
            Me.SiteLocation2 = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "SiteLocation2"
            __ctrl.ForeColor = System.Drawing.Color.Black
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control65() As LiteralControl
            Dim __ctrl As New LiteralControl(vbCrLf &
                "                                        </td>" & vbCrLf &
                "                                    </tr>" & vbCrLf &
                "                                        <tr>" & vbCrLf &
                "                                        <td style=""height: 25px; width: 95px;"">")
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlLabel8() As Label
            Dim __ctrl As New Label()
            Me.Label8 = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "Label8"
            __ctrl.Text = "Password List: "
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control66() As LiteralControl
            Dim __ctrl As New LiteralControl(vbCrLf &
                "                                        </td>" & vbCrLf &
                "                                        <td style=""height: 25px;"">")
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlPasswordListImage() As Image
            Dim __ctrl As New Image()
            Me.PasswordListImage = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "PasswordListImage"
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "margin-bottom: -2px;")
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control67() As LiteralControl
            Dim __ctrl As New LiteralControl("&nbsp;")
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlPasswordListLabel() As Label
            Dim __ctrl As New Label()
            Me.PasswordListLabel = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "PasswordListLabel"
            __ctrl.ForeColor = System.Drawing.Color.Black
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control68() As LiteralControl
            Dim __ctrl As New LiteralControl(vbCrLf &
                "                                        </td>" & vbCrLf &
                "                                    </tr>" & vbCrLf &
                "                                    <tr>" & vbCrLf &
                "                                        <td style=""height: 25px; width: 95px;"">")
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlLabel10() As Label
            Dim __ctrl As New Label()
            Me.Label10 = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "Label10"
            __ctrl.Text = "Description : "
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control69() As LiteralControl
            Dim __ctrl As New LiteralControl(vbCrLf &
                "                                        </td>" & vbCrLf &
                "                                        <td style=""height: 25px;"">")
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlPasswordListDescriptionLabel() As Label
            Dim __ctrl As New Label()
            Me.PasswordListDescriptionLabel = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "PasswordListDescriptionLabel"
            __ctrl.ForeColor = System.Drawing.Color.Black
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control70() As LiteralControl
            Dim __ctrl As New LiteralControl(vbCrLf &
                "                                        </td>" & vbCrLf &
                "                                    </tr>                                     " & vbCrLf &
                "                                     <tr>" & vbCrLf &
                "                                        <td style=""height: 25px; width: 95px; vertical-align: top;"">")
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlLabel13() As Label
            Dim __ctrl As New Label()
            Me.Label13 = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "Label13"
            __ctrl.Text = "Template: "
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control71() As LiteralControl
            Dim __ctrl As New LiteralControl(vbCrLf &
                "                                        </td>" & vbCrLf &
                "                                        <td style=""height: 25px; vertical-align: top;"">" & vbCrLf &
                "                                        ")
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlTemplateLabel() As Label
            Dim __ctrl As New Label()
            Me.TemplateLabel = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "TemplateLabel"
            __ctrl.ForeColor = System.Drawing.Color.Black
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control72() As LiteralControl
            Dim __ctrl As New LiteralControl(vbCrLf &
                "                                        </td>" & vbCrLf &
                "                                    </tr>" & vbCrLf &
                "                                    <tr>" & vbCrLf &
                "                                        <td style=""height: 25px; width: 95px; vertical-align: top;"">")
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlLabel7() As Label
            Dim __ctrl As New Label()
            Me.Label7 = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "Label7"
            __ctrl.Text = "Permissions: "
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control73() As LiteralControl
            Dim __ctrl As New LiteralControl(vbCrLf &
                "                                        </td>" & vbCrLf &
                "                                        <td style=""height: 25px; vertical-align: top;"">" & vbCrLf &
                "                                        ")
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlPermissionsLabel() As Label
            Dim __ctrl As New Label()
            Me.PermissionsLabel = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "PermissionsLabel"
            __ctrl.ForeColor = System.Drawing.Color.Black
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control74() As LiteralControl
            Dim __ctrl As New LiteralControl(vbCrLf &
                "                                        </td>" & vbCrLf &
                "                                    </tr>" & vbCrLf &
                "                                </table>                              " & vbCrLf &
                vbCrLf &
                "                                 <div class=""line"" style=""width: 100%;""></div>" & vbCrLf &
                "                                 ")
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control61() As Telerik.Web.UI.RadWizardStep
            Dim __ctrl As New Telerik.Web.UI.RadWizardStep()
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.Title = "Confirmation"
            __ctrl.CssClass = "confirmation"
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "text-align: left;")
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(Me.__BuildControl__control62())
            __parser.AddParsedSubObject(Me.__BuildControlLabel6())
            __parser.AddParsedSubObject(Me.__BuildControl__control63())
            __parser.AddParsedSubObject(Me.__BuildControlImageButton1())
            __parser.AddParsedSubObject(Me.__BuildControl__control64())
            __parser.AddParsedSubObject(Me.__BuildControlSiteLocation2())
            __parser.AddParsedSubObject(Me.__BuildControl__control65())
            __parser.AddParsedSubObject(Me.__BuildControlLabel8())
            __parser.AddParsedSubObject(Me.__BuildControl__control66())
            __parser.AddParsedSubObject(Me.__BuildControlPasswordListImage())
            __parser.AddParsedSubObject(Me.__BuildControl__control67())
            __parser.AddParsedSubObject(Me.__BuildControlPasswordListLabel())
            __parser.AddParsedSubObject(Me.__BuildControl__control68())
            __parser.AddParsedSubObject(Me.__BuildControlLabel10())
            __parser.AddParsedSubObject(Me.__BuildControl__control69())
            __parser.AddParsedSubObject(Me.__BuildControlPasswordListDescriptionLabel())
            __parser.AddParsedSubObject(Me.__BuildControl__control70())
            __parser.AddParsedSubObject(Me.__BuildControlLabel13())
            __parser.AddParsedSubObject(Me.__BuildControl__control71())
            __parser.AddParsedSubObject(Me.__BuildControlTemplateLabel())
            __parser.AddParsedSubObject(Me.__BuildControl__control72())
            __parser.AddParsedSubObject(Me.__BuildControlLabel7())
            __parser.AddParsedSubObject(Me.__BuildControl__control73())
            __parser.AddParsedSubObject(Me.__BuildControlPermissionsLabel())
            __parser.AddParsedSubObject(Me.__BuildControl__control74())
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control36(ByVal __ctrl As Telerik.Web.UI.RadWizardStepCollection)
            __ctrl.Add(Me.__BuildControl__control37())
            __ctrl.Add(Me.__BuildControl__control61())
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlRadWizard1() As Telerik.Web.UI.RadWizard
            Dim __ctrl As New Telerik.Web.UI.RadWizard()
            Me.RadWizard1 = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.RenderMode = Telerik.Web.UI.RenderMode.Lightweight
            __ctrl.ID = "RadWizard1"
            __ctrl.Skin = "Metro"
            __ctrl.Width = New Unit(700, UnitType.Pixel)
            __ctrl.DisplayCancelButton = True
            __ctrl.DisplayNavigationButtons = True
            Me.__BuildControl__control36(__ctrl.WizardSteps)
            AddHandler __ctrl.CancelButtonClick, AddressOf Me.CancelButton_Click
            AddHandler __ctrl.NextButtonClick, AddressOf Me.NextButton_Click
            AddHandler __ctrl.NavigationBarButtonClick, AddressOf Me.NextButton_Click
            AddHandler __ctrl.FinishButtonClick, AddressOf Me.FinishButton_Click
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control75() As LiteralControl
            Dim __ctrl As New LiteralControl(vbCrLf &
                "                        </div>" & vbCrLf &
                "                        <div style=""float: left; padding-top: 10px;"">" & vbCrLf &
                "                            <strong>Note: </strong>" & vbCrLf &
                "                            ")
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlGranualLabel() As Label
            Dim __ctrl As New Label()
            Me.GranualLabel = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "GranualLabel"
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control76() As LiteralControl
            Dim __ctrl As New LiteralControl("                            " & vbCrLf &
                "                        </div>" & vbCrLf &
                "                    </div>" & vbCrLf &
                "                </div>" & vbCrLf &
                vbCrLf &
                "                ")
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlloadingImage1() As Image
            Dim __ctrl As New Image()
            Me.loadingImage1 = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "loadingImage1"
            __ctrl.ImageUrl = "~/images/loading.gif"
            __ctrl.CssClass = "loadingImage"
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlRadAjaxLoadingPanel1() As Telerik.Web.UI.RadAjaxLoadingPanel
            Dim __ctrl As New Telerik.Web.UI.RadAjaxLoadingPanel()
            Me.RadAjaxLoadingPanel1 = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "RadAjaxLoadingPanel1"
            __ctrl.Width = New Unit(220, UnitType.Pixel)
            __ctrl.Height = New Unit(300, UnitType.Pixel)
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(Me.__BuildControlloadingImage1())
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control77() As LiteralControl
            Dim __ctrl As New LiteralControl(vbCrLf & "                ")
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlloadingImage2() As Image
            Dim __ctrl As New Image()
            Me.loadingImage2 = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "loadingImage2"
            __ctrl.ImageUrl = "~/images/loading.gif"
            __ctrl.CssClass = "loadingImage"
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlRadAjaxLoadingPanel2() As Telerik.Web.UI.RadAjaxLoadingPanel
            Dim __ctrl As New Telerik.Web.UI.RadAjaxLoadingPanel()
            Me.RadAjaxLoadingPanel2 = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "RadAjaxLoadingPanel2"
            __ctrl.Width = New Unit(220, UnitType.Pixel)
            __ctrl.Height = New Unit(300, UnitType.Pixel)
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(Me.__BuildControlloadingImage2())
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control78() As LiteralControl
            Dim __ctrl As New LiteralControl(" " & vbCrLf & vbCrLf & "            ")
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlMainPanel() As Telerik.Web.UI.RadAjaxPanel
            Dim __ctrl As New Telerik.Web.UI.RadAjaxPanel()
            Me.MainPanel = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "MainPanel"
            __ctrl.Width = New Unit(100, UnitType.Percentage)
            __ctrl.Height = New Unit(100, UnitType.Percentage)
            __ctrl.CssClass = "mainPanel"
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(Me.__BuildControl__control33())
            __parser.AddParsedSubObject(Me.__BuildControlImage2())
            __parser.AddParsedSubObject(Me.__BuildControlTitleLabel())
            __parser.AddParsedSubObject(Me.__BuildControl__control34())
            __parser.AddParsedSubObject(Me.__BuildControlDescriptionLabel())
            __parser.AddParsedSubObject(Me.__BuildControl__control35())
            __parser.AddParsedSubObject(Me.__BuildControlRadWizard1())
            __parser.AddParsedSubObject(Me.__BuildControl__control75())
            __parser.AddParsedSubObject(Me.__BuildControlGranualLabel())
            __parser.AddParsedSubObject(Me.__BuildControl__control76())
            __parser.AddParsedSubObject(Me.__BuildControlRadAjaxLoadingPanel1())
            __parser.AddParsedSubObject(Me.__BuildControl__control77())
            __parser.AddParsedSubObject(Me.__BuildControlRadAjaxLoadingPanel2())
            __parser.AddParsedSubObject(Me.__BuildControl__control78())
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control79() As LiteralControl
            Dim __ctrl As New LiteralControl(vbCrLf &
                "        </div>" & vbCrLf &
                vbCrLf &
                "        <!-- Beginning Hidden Fields -->" & vbCrLf &
                "        ")
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlPrivatePasswordList() As CheckBox
            Dim __ctrl As New CheckBox()
            Me.PrivatePasswordList = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "PrivatePasswordList"
            __ctrl.Visible = False
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control80() As LiteralControl
            Dim __ctrl As New LiteralControl(vbCrLf & "        ")
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlHiddenSelectedTreeNode() As TextBox
            Dim __ctrl As New TextBox()
            Me.HiddenSelectedTreeNode = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "HiddenSelectedTreeNode"
            CType(__ctrl, IAttributeAccessor).SetAttribute("Style", "display: none;")
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control81() As LiteralControl
            Dim __ctrl As New LiteralControl(vbCrLf &
                "        <!-- Used so we can store the selected tree node value from the page /navigation/passwords.aspx -->" & vbCrLf &
                vbCrLf &
                "        <!-- End Hidden Fields -->" & vbCrLf &
                vbCrLf &
                "    ")
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlform1() As HtmlForm
            Dim __ctrl As New HtmlForm()
            Me.form1 = __ctrl
            __ctrl.ID = "form1"
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(Me.__BuildControl__control8())
            __parser.AddParsedSubObject(Me.__BuildControlRadScriptManager1())
            __parser.AddParsedSubObject(Me.__BuildControl__control9())
            __parser.AddParsedSubObject(Me.__BuildControlRadAjaxManager1())
            __parser.AddParsedSubObject(Me.__BuildControl__control32())
            __parser.AddParsedSubObject(Me.__BuildControlMainPanel())
            __parser.AddParsedSubObject(Me.__BuildControl__control79())
            __parser.AddParsedSubObject(Me.__BuildControlPrivatePasswordList())
            __parser.AddParsedSubObject(Me.__BuildControl__control80())
            __parser.AddParsedSubObject(Me.__BuildControlHiddenSelectedTreeNode())
            __parser.AddParsedSubObject(Me.__BuildControl__control81())
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control82() As LiteralControl
            Dim __ctrl As New LiteralControl(vbCrLf & "</body>" & vbCrLf & "</html>" & vbCrLf)
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As passwords_shared_addplwizardprivate_aspx)
            __ctrl.ViewStateEncryptionMode = ViewStateEncryptionMode.Always
            Me.InitializeCulture()
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(Me.__BuildControl__control2())
            __parser.AddParsedSubObject(Me.__BuildControlHead1())
            __parser.AddParsedSubObject(Me.__BuildControl__control7())
            __parser.AddParsedSubObject(Me.__BuildControlform1())
            __parser.AddParsedSubObject(Me.__BuildControl__control82())
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            Me.SetStringResourcePointer(__stringResource, 0)
            Me.__BuildControlTree(Me)
            Me.AddWrappedFileDependencies(__fileDependencies)
            Me.Request.ValidateInput()
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            Return 335658280
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub

    End Class

End Namespace
