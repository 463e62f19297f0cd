' Stand-in for the Telerik control library (Telerik.Web.UI): RadWizard as plain HTML, written from
' the wizard page's calls. Every step is rendered and only the active one shown, so all inputs post back.

Public Enum RenderMode
    Classic
    Lightweight
End Enum

Public Class RadWizard
    Inherits WebControl
    Implements IPostBackEventHandler

    ''' <summary>
    ''' These events pass no sender or arguments in this stub. In Telerik's RadWizard the handlers
    ''' get the wizard and a WizardEventArgs.
    ''' </summary>
    Public Event NextButtonClick()
    Public Event NavigationBarButtonClick()
    Public Event FinishButtonClick()
    Public Event CancelButtonClick()

    Public Sub New()
        MyBase.New(HtmlTextWriterTag.Div)
        WizardSteps = New RadWizardStepCollection(Me)
    End Sub

    Public ReadOnly Property WizardSteps As RadWizardStepCollection
    Public Property RenderMode As RenderMode
    Public Property Skin As String
    Public Property DisplayCancelButton As Boolean
    Public Property DisplayNavigationButtons As Boolean

    Public Property ActiveStepIndex As Integer
        Get
            Return If(ViewState("ActiveStepIndex"), 0)
        End Get
        Set(ByVal value As Integer)
            ViewState("ActiveStepIndex") = value
        End Set
    End Property

    Public Sub RaisePostBackEvent(ByVal eventArgument As String) Implements IPostBackEventHandler.RaisePostBackEvent
        Select Case eventArgument
            Case "next"
                RaiseEvent NextButtonClick()
                ActiveStepIndex = Math.Min(ActiveStepIndex + 1, WizardSteps.Count - 1)
            ' "previous" raises no event in this stub, unlike Telerik's RadWizard, which raises
            ' PreviousButtonClick.
            Case "previous"
                ActiveStepIndex = Math.Max(ActiveStepIndex - 1, 0)
            Case "finish"
                RaiseEvent FinishButtonClick()
            Case "cancel"
                RaiseEvent CancelButtonClick()
            Case Else
                RaiseEvent NavigationBarButtonClick()
                ActiveStepIndex = CInt(eventArgument)
        End Select
    End Sub

    Protected Overrides Sub AddAttributesToRender(ByVal writer As HtmlTextWriter)
        writer.AddAttribute(HtmlTextWriterAttribute.Class, "RadWizard RadWizard_" & Skin)
        MyBase.AddAttributesToRender(writer)
    End Sub

    Protected Overrides Sub RenderContents(ByVal writer As HtmlTextWriter)
        writer.AddAttribute(HtmlTextWriterAttribute.Class, "rwzNav")
        writer.RenderBeginTag(HtmlTextWriterTag.Div)
        For index As Integer = 0 To WizardSteps.Count - 1
            RenderButton(writer, WizardSteps(index).Title, CStr(index), If(index = ActiveStepIndex, "rwzNavButton rwzSelected", "rwzNavButton"))
        Next
        writer.RenderEndTag()

        writer.AddAttribute(HtmlTextWriterAttribute.Class, "rwzContent")
        writer.RenderBeginTag(HtmlTextWriterTag.Div)
        For index As Integer = 0 To WizardSteps.Count - 1
            If index <> ActiveStepIndex Then WizardSteps(index).Style(HtmlTextWriterStyle.Display) = "none"
            WizardSteps(index).RenderControl(writer)
        Next
        writer.RenderEndTag()

        If DisplayNavigationButtons Then
            writer.AddAttribute(HtmlTextWriterAttribute.Class, "rwzButtons")
            writer.RenderBeginTag(HtmlTextWriterTag.Div)
            If ActiveStepIndex > 0 Then RenderButton(writer, "Previous", "previous", "rwzPrevious")
            If ActiveStepIndex < WizardSteps.Count - 1 Then
                RenderButton(writer, "Next", "next", "rwzNext")
            Else
                RenderButton(writer, "Finish", "finish", "rwzFinish")
            End If
            If DisplayCancelButton Then RenderButton(writer, "Cancel", "cancel", "rwzCancel")
            writer.RenderEndTag()
        End If
    End Sub

    Private Sub RenderButton(ByVal writer As HtmlTextWriter, ByVal text As String, ByVal argument As String, ByVal cssClass As String)
        writer.AddAttribute(HtmlTextWriterAttribute.Type, "button")
        writer.AddAttribute(HtmlTextWriterAttribute.Class, cssClass)
        writer.AddAttribute(HtmlTextWriterAttribute.Onclick, Page.ClientScript.GetPostBackEventReference(Me, argument))
        writer.RenderBeginTag(HtmlTextWriterTag.Button)
        writer.WriteEncodedText(text)
        writer.RenderEndTag()
    End Sub
End Class

Public Class RadWizardStep
    Inherits WebControl

    Public Sub New()
        MyBase.New(HtmlTextWriterTag.Div)
    End Sub

    Public Property Title As String
End Class

' Adds each step to the wizard's controls, so that the step's inputs take part in postbacks.
Public Class RadWizardStepCollection
    Inherits Collection(Of RadWizardStep)

    Private ReadOnly _wizard As RadWizard

    Public Sub New(ByVal wizard As RadWizard)
        _wizard = wizard
    End Sub

    Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As RadWizardStep)
        MyBase.InsertItem(index, item)
        _wizard.Controls.AddAt(index, item)
    End Sub
End Class
