' Stand-in for Telerik's RadMenu (a commercial library no registry serves): its items as a plain
' nested list, child items always shown; an item with PostBack posts back its ItemClick.

Namespace Telerik.Web.UI

    Public Class RadMenu
        Inherits WebControl
        Implements IPostBackEventHandler

        Public Event ItemClick(sender As Object, e As RadMenuEventArgs)

        ''' <summary>
        ''' Skin is kept but never applied, unlike Telerik, which styles the menu by it.
        ''' </summary>
        Public Property Skin As String
        ''' <summary>
        ''' ClickToOpen and both animations are ignored, unlike Telerik, where children open on
        ''' hover or, with ClickToOpen, on click, animated by these settings.
        ''' </summary>
        Public Property ClickToOpen As Boolean
        Public Property OnClientItemClicking As String
        Public ReadOnly Property ExpandAnimation As New AnimationSettings
        Public ReadOnly Property CollapseAnimation As New AnimationSettings
        Public ReadOnly Property Items As New RadMenuItemCollection

        ''' <summary>Every item, each before its children; a postback names an item by its index here.</summary>
        Public Function GetAllItems() As List(Of RadMenuItem)
            Dim all As New List(Of RadMenuItem)
            Dim add As Action(Of RadMenuItemCollection) =
                Sub(items)
                    For Each item In items
                        all.Add(item)
                        add(item.Items)
                    Next
                End Sub
            add(Items)
            Return all
        End Function

        Public Sub RaisePostBackEvent(eventArgument As String) Implements IPostBackEventHandler.RaisePostBackEvent
            Page.ClientScript.ValidateEvent(UniqueID, eventArgument)
            RaiseEvent ItemClick(Me, New RadMenuEventArgs(GetAllItems()(CInt(eventArgument))))
        End Sub

        Protected Overrides Sub OnPreRender(e As EventArgs)
            MyBase.OnPreRender(e)
            ClientEvent.Register(Me)
        End Sub

        Protected Overrides ReadOnly Property TagKey As HtmlTextWriterTag
            Get
                Return HtmlTextWriterTag.Div
            End Get
        End Property

        Protected Overrides Sub RenderContents(writer As HtmlTextWriter)
            RenderItems(writer, Items, GetAllItems())
        End Sub

        Private Sub RenderItems(writer As HtmlTextWriter, items As RadMenuItemCollection, all As List(Of RadMenuItem))
            If items.Count = 0 Then Return
            writer.RenderBeginTag(HtmlTextWriterTag.Ul)
            For Each item In items
                writer.RenderBeginTag(HtmlTextWriterTag.Li)
                If item.PostBack Then
                    Dim clientItem As String = "{ text: " & ClientEvent.Quote(item.Text) & ", value: " & ClientEvent.Quote(item.Value) & " }"
                    writer.AddAttribute(HtmlTextWriterAttribute.Href, "#")
                    writer.AddAttribute(HtmlTextWriterAttribute.Onclick, "if (" & ClientEvent.Raise(OnClientItemClicking, clientItem) & ") " &
                        Page.ClientScript.GetPostBackEventReference(Me, CStr(all.IndexOf(item)), True) & "; return false;")
                End If
                writer.RenderBeginTag(If(item.PostBack, HtmlTextWriterTag.A, HtmlTextWriterTag.Span))
                If item.ImageUrl <> "" Then
                    writer.AddAttribute(HtmlTextWriterAttribute.Src, ResolveClientUrl(item.ImageUrl))
                    writer.AddAttribute(HtmlTextWriterAttribute.Alt, "")
                    writer.RenderBeginTag(HtmlTextWriterTag.Img)
                    writer.RenderEndTag()
                End If
                writer.WriteEncodedText(item.Text)
                writer.RenderEndTag()
                RenderItems(writer, item.Items, all)
                writer.RenderEndTag()
            Next
            writer.RenderEndTag()
        End Sub

    End Class

    Public Class RadMenuItem
        Inherits WebControl

        Public Property Text As String = ""
        Public Property Value As String = ""
        Public Property ImageUrl As String
        ''' <summary>
        ''' HoveredImageUrl and ExpandedImageUrl are never rendered, unlike Telerik, which swaps to
        ''' them on hover and on expand; FocusedCssClass and the GroupSettings offsets are likewise
        ''' ignored.
        ''' </summary>
        Public Property HoveredImageUrl As String
        Public Property ExpandedImageUrl As String
        Public Property FocusedCssClass As String
        Public Property PostBack As Boolean = True
        Public ReadOnly Property GroupSettings As New MenuItemGroupSettings
        Public ReadOnly Property Items As New RadMenuItemCollection
    End Class

    Public Class MenuItemGroupSettings
        Public Property OffsetX As Integer
        Public Property OffsetY As Integer
    End Class

    Public Class RadMenuItemCollection
        Inherits List(Of RadMenuItem)
    End Class

    Public Class RadMenuEventArgs
        Inherits EventArgs

        Public Sub New(item As RadMenuItem)
            Me.Item = item
        End Sub

        Public ReadOnly Property Item As RadMenuItem
    End Class

End Namespace
