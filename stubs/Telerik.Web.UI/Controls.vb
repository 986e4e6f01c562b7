' Stand-in for Telerik UI for ASP.NET AJAX (a commercial library no registry serves): the page's
' script manager, code block, AJAX panel and manager, and the settings that only configure the
' browser. Full postbacks stand where the library would update by AJAX.

Namespace Telerik.Web

    Public Class SkinRegistrar

        Public Shared Function GetWebResourceUrl(page As Page, type As Type, resourceName As String) As String
            Return page.ClientScript.GetWebResourceUrl(type, resourceName)
        End Function

    End Class

End Namespace

Namespace Telerik.Web.UI

    ''' <summary>The page's ScriptManager, which ScriptManager.RegisterStartupScript needs.</summary>
    Public Class RadScriptManager
        Inherits ScriptManager
    End Class

    ''' <summary>Renders its content, code blocks included.</summary>
    Public Class RadCodeBlock
        Inherits Control
    End Class

    ''' <summary>A div holding its controls.</summary>
    Public Class RadAjaxPanel
        Inherits Panel
    End Class

    ''' <summary>Keeps its AJAX settings and shows nothing.</summary>
    Public Class RadAjaxManager
        Inherits WebControl

        Public ReadOnly Property AjaxSettings As New AjaxSettingsCollection

        Protected Overrides Sub Render(writer As HtmlTextWriter)
        End Sub

    End Class

    Public Class AjaxSettingsCollection
        Inherits List(Of AjaxSetting)
    End Class

    Public Class AjaxSetting
        Public Property AjaxControlID As String
        Public ReadOnly Property UpdatedControls As New AjaxUpdatedControlsCollection
    End Class

    Public Class AjaxUpdatedControlsCollection
        Inherits List(Of AjaxUpdatedControl)
    End Class

    Public Class AjaxUpdatedControl
        Public Property ControlID As String
    End Class

    Public Enum AnimationType
        OutQuint
    End Enum

    Public Class AnimationSettings
        Public Property Type As AnimationType
        Public Property Duration As Integer
    End Class

    ''' <summary>
    ''' The client side of the menu's and the combo box's events: calls the page's client handler
    ''' with (sender, args), where args.get_item() has get_text() and get_value(), and
    ''' args.set_cancel(true) stops the action.
    ''' </summary>
    Friend Module ClientEvent

        Private Const Script As String =
            "function standInClientEvent(sender, handler, item) {" &
            " var cancel = false; var args = { get_item: function () { return { get_text: function () { return item.text; }, get_value: function () { return item.value; } }; }," &
            " set_cancel: function (value) { cancel = value; } };" &
            " if (handler) window[handler](sender, args); return !cancel; }"

        ''' <summary>Puts the script on the page; call it before the page renders.</summary>
        Sub Register(control As Control)
            control.Page.ClientScript.RegisterClientScriptBlock(GetType(ClientEvent), "standInClientEvent", Script, True)
        End Sub

        ''' <summary>A script expression that is true unless the handler cancels; item is a script object with text and value.</summary>
        Function Raise(handler As String, item As String) As String
            Return "standInClientEvent(this, " & Quote(handler) & ", " & item & ")"
        End Function

        Function Quote(text As String) As String
            Return "'" & HttpUtility.JavaScriptStringEncode(text) & "'"
        End Function

    End Module

End Namespace
