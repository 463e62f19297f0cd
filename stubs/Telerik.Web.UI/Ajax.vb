' Stand-in for the Telerik control library (Telerik.Web.UI): the AJAX controls the wizard page uses,
' written from the page's calls. There is no AJAX layer: every request is a full postback.

Public Class RadScriptManager
    Inherits ScriptManager
End Class

Public Class RadCodeBlock
    Inherits Control
End Class

Public Class RadAjaxPanel
    Inherits WebControl

    Public Sub New()
        MyBase.New(HtmlTextWriterTag.Div)
    End Sub
End Class

' Shown only while an AJAX request runs, so never in a full postback.
Public Class RadAjaxLoadingPanel
    Inherits RadAjaxPanel

    Protected Overrides Sub AddAttributesToRender(ByVal writer As HtmlTextWriter)
        MyBase.AddAttributesToRender(writer)
        writer.AddStyleAttribute(HtmlTextWriterStyle.Display, "none")
    End Sub
End Class

Public Class RadAjaxManager
    Inherits Control
    Implements IAttributeAccessor

    Private ReadOnly _attributes As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)

    Public ReadOnly Property AjaxSettings As New AjaxSettingsCollection

    Public Function GetAttribute(ByVal key As String) As String Implements IAttributeAccessor.GetAttribute
        Dim value As String = Nothing
        _attributes.TryGetValue(key, value)
        Return value
    End Function

    Public Sub SetAttribute(ByVal key As String, ByVal value As String) Implements IAttributeAccessor.SetAttribute
        _attributes(key) = value
    End Sub

    Public Sub Alert(ByVal text As String)
        ScriptManager.RegisterStartupScript(Page, GetType(RadAjaxManager), "RadAjaxManagerAlert", "alert('" & HttpUtility.JavaScriptStringEncode(text) & "');", True)
    End Sub

    Protected Overrides Sub Render(ByVal writer As HtmlTextWriter)
    End Sub
End Class

Public Class AjaxSetting
    Public Property AjaxControlID As String
    Public ReadOnly Property UpdatedControls As New AjaxUpdatedControlsCollection
End Class

Public Class AjaxSettingsCollection
    Inherits Collection(Of AjaxSetting)
End Class

Public Class AjaxUpdatedControl
    Public Property ControlID As String
    Public Property UpdatePanelRenderMode As UpdatePanelRenderMode
End Class

Public Class AjaxUpdatedControlsCollection
    Inherits Collection(Of AjaxUpdatedControl)
End Class
