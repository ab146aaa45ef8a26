' Stand-in for the commercial Telerik.Web.UI library, which no package registry serves: the script and
' Ajax managers, the panel, the code block and the skins' web resources, with only the members that the
' Operating Systems page calls. Postbacks are whole-page: partial updates belong to the library's
' client renderer, which is not rebuilt.

<Assembly: WebResource("Telerik.Web.UI.Skins.Metro.Common.radActionsSprite.png", "image/png")>

Namespace Telerik.Web.UI

    Public Class RadScriptManager
        Inherits ScriptManager
    End Class

    Public Class RadCodeBlock
        Inherits Control
    End Class

    Public Class RadAjaxPanel
        Inherits Panel
    End Class

    Public Class AjaxUpdatedControl
        Public Property ControlID As String
    End Class

    Public Class AjaxUpdatedControlsCollection
        Inherits List(Of AjaxUpdatedControl)
    End Class

    Public Class AjaxSetting
        Public Property AjaxControlID As String
        Public ReadOnly Property UpdatedControls As New AjaxUpdatedControlsCollection()
    End Class

    Public Class AjaxSettingsCollection
        Inherits List(Of AjaxSetting)
    End Class

    Public Class RadAjaxManager
        Inherits WebControl

        Public ReadOnly Property AjaxSettings As New AjaxSettingsCollection()

        Protected Overrides Sub Render(writer As HtmlTextWriter)
        End Sub
    End Class

    ' The client calls that the page's script and the controls' markup use: an event's args give
    ' get_item() and set_cancel(); an item gives get_text(), get_value(), set_value() and get_element().
    Friend Module ClientLibrary
        Private Const Script As String =
            "function RadClient(fn, sender, item) { var cancel = false; if (fn) window[fn](sender, { get_item: function () { return item; }, set_cancel: function (c) { cancel = c; } }); return !cancel; }" & vbLf &
            "function RadItem(element, text, value) { return { get_text: function () { return text; }, get_value: function () { return value; }, set_value: function (v) { value = v; }, get_element: function () { return element; } }; }" & vbLf &
            "function RadMenuImage(a, hover) { var img = a.getElementsByTagName('img')[0], group = a.parentNode.getElementsByTagName('ul')[0]; if (img) img.src = img.getAttribute(group && group.style.display == 'block' ? 'data-expanded' : hover ? 'data-hover' : 'data-src'); }" & vbLf &
            "function RadMenuOpen(a) { var group = a.parentNode.getElementsByTagName('ul')[0]; group.style.display = group.style.display == 'block' ? 'none' : 'block'; RadMenuImage(a, true); return false; }" & vbLf &
            "function RadMenuClick(a, fn, uniqueID, path, postBack) { var item = RadItem(a, a.getAttribute('data-text'), a.getAttribute('data-value')); if (RadClient(fn, a.closest('.RadMenu'), item) && postBack) __doPostBack(uniqueID, path + '|' + item.get_value()); return false; }"

        Sub Register(page As Page)
            page.ClientScript.RegisterClientScriptBlock(GetType(ClientLibrary), "RadClient", Script, True)
        End Sub
    End Module

End Namespace

Namespace Telerik.Web

    Public Class SkinRegistrar
        ' A URL of WebResource.axd that serves the named resource of the type's assembly.
        Public Shared Function GetWebResourceUrl(page As Page, type As Type, name As String) As String
            Return page.ClientScript.GetWebResourceUrl(type, name)
        End Function
    End Class

End Namespace
