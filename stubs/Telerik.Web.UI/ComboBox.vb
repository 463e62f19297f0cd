' Stand-in for the Telerik control library (Telerik.Web.UI): RadComboBox as a plain <select>,
' written from the wizard page's calls. Its items live in view state, as the page fills them only once.

Public Class RadComboBox
    Inherits WebControl
    Implements IPostBackDataHandler

    Public Event SelectedIndexChanged As EventHandler(Of RadComboBoxSelectedIndexChangedEventArgs)

    Public Sub New()
        MyBase.New(HtmlTextWriterTag.Select)
    End Sub

    Public ReadOnly Property Items As New RadComboBoxItemCollection
    Public Property AutoPostBack As Boolean
    Public Property CausesValidation As Boolean
    Public Property Skin As String
    Public Property MaxHeight As Unit

    ' The selected item, else the first, as a browser shows a select.
    Public ReadOnly Property SelectedItem As RadComboBoxItem
        Get
            If Items.Count = 0 Then Return Nothing
            Return If(Items.FirstOrDefault(Function(item) item.Selected), Items(0))
        End Get
    End Property

    Public ReadOnly Property SelectedValue As String
        Get
            Return If(SelectedItem Is Nothing, "", SelectedItem.Value)
        End Get
    End Property

    Public Sub SortItems()
        Items.SortByText()
    End Sub

    Protected Overrides Function SaveViewState() As Object
        Dim state As New ArrayList
        For Each item As RadComboBoxItem In Items
            Dim attributes As New Hashtable
            For Each key As String In item.Attributes.Keys
                attributes(key) = item.Attributes(key)
            Next
            state.Add(New Object() {item.Text, item.Value, item.ImageUrl, item.Selected, attributes})
        Next
        Return New Pair(MyBase.SaveViewState(), state)
    End Function

    Protected Overrides Sub LoadViewState(ByVal savedState As Object)
        Dim state As Pair = CType(savedState, Pair)
        MyBase.LoadViewState(state.First)
        Items.Clear()
        For Each fields As Object() In CType(state.Second, ArrayList)
            Dim item As New RadComboBoxItem With {.Text = fields(0), .Value = fields(1), .ImageUrl = fields(2), .Selected = fields(3)}
            For Each entry As DictionaryEntry In CType(fields(4), Hashtable)
                item.Attributes.Add(entry.Key, entry.Value)
            Next
            Items.Add(item)
        Next
    End Sub

    Public Function LoadPostData(ByVal postDataKey As String, ByVal postCollection As NameValueCollection) As Boolean Implements IPostBackDataHandler.LoadPostData
        Dim posted As RadComboBoxItem = Items.FirstOrDefault(Function(item) item.Value = postCollection(postDataKey))
        If posted Is Nothing OrElse posted Is SelectedItem Then Return False
        posted.Selected = True
        Return True
    End Function

    Public Sub RaisePostDataChangedEvent() Implements IPostBackDataHandler.RaisePostDataChangedEvent
        RaiseEvent SelectedIndexChanged(Me, New RadComboBoxSelectedIndexChangedEventArgs)
    End Sub

    Protected Overrides Sub AddAttributesToRender(ByVal writer As HtmlTextWriter)
        writer.AddAttribute(HtmlTextWriterAttribute.Name, UniqueID)
        If AutoPostBack Then
            writer.AddAttribute(HtmlTextWriterAttribute.Onchange, Page.ClientScript.GetPostBackEventReference(Me, ""))
        End If
        MyBase.AddAttributesToRender(writer)
    End Sub

    Protected Overrides Sub RenderContents(ByVal writer As HtmlTextWriter)
        For Each item As RadComboBoxItem In Items
            writer.AddAttribute(HtmlTextWriterAttribute.Value, item.Value)
            If item Is SelectedItem Then writer.AddAttribute(HtmlTextWriterAttribute.Selected, "selected")
            writer.RenderBeginTag(HtmlTextWriterTag.Option)
            writer.WriteEncodedText(item.Text)
            writer.RenderEndTag()
        Next
    End Sub
End Class

Public Class RadComboBoxItem
    Inherits WebControl

    Private _selected As Boolean

    Friend Owner As RadComboBoxItemCollection

    Public Property Text As String = ""
    Public Property Value As String = ""
    Public Property ImageUrl As String = ""

    ' Selecting an item unselects the others in its list.
    Public Property Selected As Boolean
        Get
            Return _selected
        End Get
        Set(ByVal value As Boolean)
            If value AndAlso Owner IsNot Nothing Then
                For Each item As RadComboBoxItem In Owner
                    item._selected = False
                Next
            End If
            _selected = value
        End Set
    End Property
End Class

Public Class RadComboBoxItemCollection
    Inherits Collection(Of RadComboBoxItem)

    Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As RadComboBoxItem)
        MyBase.InsertItem(index, item)
        item.Owner = Me
        If item.Selected Then item.Selected = True
    End Sub

    Friend Sub SortByText()
        CType(Items, List(Of RadComboBoxItem)).Sort(Function(a, b) String.Compare(a.Text, b.Text, StringComparison.CurrentCulture))
    End Sub
End Class

''' <summary>
''' This stub's event args carry nothing, unlike Telerik's RadComboBoxSelectedIndexChangedEventArgs,
''' which carry the new and old Text and Value.
''' </summary>
Public Class RadComboBoxSelectedIndexChangedEventArgs
    Inherits EventArgs
End Class
