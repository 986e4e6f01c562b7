' Stand-in for Telerik's RadComboBox (a commercial library no registry serves): a select whose
' change runs the page's client handler, then posts back; a changed value raises
' SelectedIndexChanged.

Namespace Telerik.Web.UI

    Public Class RadComboBox
        Inherits WebControl
        Implements IPostBackDataHandler

        Public Event SelectedIndexChanged(sender As Object, e As RadComboBoxSelectedIndexChangedEventArgs)

        ''' <summary>
        ''' Skin is kept but never applied, unlike Telerik, which styles the combo box by it.
        ''' </summary>
        Public Property Skin As String
        Public Property AutoPostBack As Boolean
        Public Property OnClientSelectedIndexChanging As String
        Public ReadOnly Property Items As New RadComboBoxItemCollection

        ''' <summary>The chosen item's value; the first item's until one is chosen.</summary>
        Public Property SelectedValue As String
            Get
                Return If(ViewState("SelectedValue"), Items(0).Value)
            End Get
            Set(value As String)
                ViewState("SelectedValue") = value
            End Set
        End Property

        Public Function LoadPostData(postDataKey As String, postCollection As NameValueCollection) As Boolean Implements IPostBackDataHandler.LoadPostData
            Dim posted As String = postCollection(postDataKey)
            Page.ClientScript.ValidateEvent(UniqueID, posted)
            If posted = SelectedValue Then Return False
            SelectedValue = posted
            Return True
        End Function

        Public Sub RaisePostDataChangedEvent() Implements IPostBackDataHandler.RaisePostDataChangedEvent
            RaiseEvent SelectedIndexChanged(Me, New RadComboBoxSelectedIndexChangedEventArgs)
        End Sub

        Protected Overrides Sub OnPreRender(e As EventArgs)
            MyBase.OnPreRender(e)
            ClientEvent.Register(Me)
        End Sub

        Protected Overrides ReadOnly Property TagKey As HtmlTextWriterTag
            Get
                Return HtmlTextWriterTag.Select
            End Get
        End Property

        ''' <summary>A cancelled change puts the old choice back; otherwise, with AutoPostBack, the change posts back.</summary>
        Protected Overrides Sub AddAttributesToRender(writer As HtmlTextWriter)
            MyBase.AddAttributesToRender(writer)
            writer.AddAttribute(HtmlTextWriterAttribute.Name, UniqueID)
            writer.AddAttribute("onchange", "if (!" & ClientEvent.Raise(OnClientSelectedIndexChanging, "this.options[this.selectedIndex]") & ") this.value = " &
                ClientEvent.Quote(SelectedValue) & If(AutoPostBack, "; else " & Page.ClientScript.GetPostBackEventReference(Me, ""), "") & ";")
        End Sub

        Protected Overrides Sub RenderContents(writer As HtmlTextWriter)
            For Each item In Items
                Page.ClientScript.RegisterForEventValidation(UniqueID, item.Value)
                writer.AddAttribute(HtmlTextWriterAttribute.Value, item.Value)
                If item.Value = SelectedValue Then writer.AddAttribute(HtmlTextWriterAttribute.Selected, "selected")
                writer.RenderBeginTag(HtmlTextWriterTag.Option)
                writer.WriteEncodedText(item.Text)
                writer.RenderEndTag()
            Next
        End Sub

    End Class

    Public Class RadComboBoxItem
        Inherits WebControl

        Private valueSet As String

        Public Property Text As String
        ''' <summary>
        ''' ImageUrl is never rendered here, unlike Telerik, which shows the image beside the item's
        ''' text.
        ''' </summary>
        Public Property ImageUrl As String

        ''' <summary>The item's Text unless a value is set.</summary>
        Public Property Value As String
            Get
                Return If(valueSet, Text)
            End Get
            Set(value As String)
                valueSet = value
            End Set
        End Property

    End Class

    Public Class RadComboBoxItemCollection
        Inherits List(Of RadComboBoxItem)
    End Class

    ''' <summary>
    ''' Carries nothing here, unlike Telerik's, whose Text, Value, OldText and OldValue give the new
    ''' and the old choice.
    ''' </summary>
    Public Class RadComboBoxSelectedIndexChangedEventArgs
        Inherits EventArgs
    End Class

End Namespace
