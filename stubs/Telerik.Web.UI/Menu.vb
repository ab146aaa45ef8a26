' Stand-in for the commercial Telerik.Web.UI library, which no package registry serves: the menu and
' its items, with only the members that the Operating Systems page calls.

Namespace Telerik.Web.UI

    ''' <summary>
    ''' The offsets are stored only: child groups render as nested lists in the flow of the page,
    ''' not positioned as in Telerik's menu.
    ''' </summary>
    Public Class RadMenuItemGroupSettings
        Public Property OffsetX As Integer
        Public Property OffsetY As Integer
    End Class

    Public Class RadMenuItem
        Inherits WebControl

        Public Property Text As String = ""
        Public Property Value As String = ""
        Public Property ImageUrl As String
        Public Property HoveredImageUrl As String
        Public Property ExpandedImageUrl As String
        Public Property FocusedCssClass As String
        Public Property PostBack As Boolean = True
        Public ReadOnly Property GroupSettings As New RadMenuItemGroupSettings()
        Public ReadOnly Property Items As New RadMenuItemCollection()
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

    Public Class RadMenu
        Inherits WebControl
        Implements IPostBackEventHandler

        Public Event ItemClick As EventHandler(Of RadMenuEventArgs)

        ''' <summary>
        ''' Skin, ClickToOpen and both animations are only stored; groups always open on click and
        ''' without animation, while Telerik's menu opens them on hover unless ClickToOpen is set.
        ''' </summary>
        Public Property Skin As String
        Public Property OnClientItemClicking As String
        Public Property ClickToOpen As Boolean
        Public ReadOnly Property ExpandAnimation As New AnimationSettings()
        Public ReadOnly Property CollapseAnimation As New AnimationSettings()
        Public ReadOnly Property Items As New RadMenuItemCollection()

        Protected Overrides ReadOnly Property TagKey As HtmlTextWriterTag
            Get
                Return HtmlTextWriterTag.Div
            End Get
        End Property

        Protected Overrides Sub OnPreRender(e As EventArgs)
            MyBase.OnPreRender(e)
            ClientLibrary.Register(Page)
            Page.ClientScript.GetPostBackEventReference(Me, "")
        End Sub

        Protected Overrides Sub AddAttributesToRender(writer As HtmlTextWriter)
            writer.AddAttribute(HtmlTextWriterAttribute.Class, "RadMenu")
            MyBase.AddAttributesToRender(writer)
        End Sub

        Protected Overrides Sub RenderContents(writer As HtmlTextWriter)
            RenderItems(writer, Items, "")
        End Sub

        ' A click on an item with children opens them; any other calls OnClientItemClicking and, unless that cancels,
        ' posts back its path ("0-0") and the value that the client script left on it.
        Private Sub RenderItems(writer As HtmlTextWriter, items As RadMenuItemCollection, path As String)
            writer.RenderBeginTag(HtmlTextWriterTag.Ul)
            For index As Integer = 0 To items.Count - 1
                Dim item As RadMenuItem = items(index)
                writer.RenderBeginTag(HtmlTextWriterTag.Li)
                item.Attributes.AddAttributes(writer)
                writer.AddAttribute(HtmlTextWriterAttribute.Href, "#")
                writer.AddAttribute("onmouseover", "RadMenuImage(this, true);")
                writer.AddAttribute("onmouseout", "RadMenuImage(this, false);")
                If item.FocusedCssClass <> "" Then
                    writer.AddAttribute("onfocus", "this.className = '" & item.FocusedCssClass & "';")
                    writer.AddAttribute("onblur", "this.className = '';")
                End If
                If item.Items.Count > 0 Then
                    writer.AddAttribute("onclick", "return RadMenuOpen(this);")
                Else
                    writer.AddAttribute("data-text", item.Text)
                    writer.AddAttribute("data-value", item.Value)
                    writer.AddAttribute("onclick", String.Format("return RadMenuClick(this, '{0}', '{1}', '{2}', {3});", OnClientItemClicking, UniqueID, path & index, item.PostBack.ToString().ToLower()))
                End If
                writer.RenderBeginTag(HtmlTextWriterTag.A)
                If item.ImageUrl <> "" Then
                    writer.AddAttribute("data-src", ResolveUrl(item.ImageUrl))
                    writer.AddAttribute("data-hover", ResolveUrl(If(item.HoveredImageUrl, item.ImageUrl)))
                    writer.AddAttribute("data-expanded", ResolveUrl(If(item.ExpandedImageUrl, item.ImageUrl)))
                    writer.AddAttribute(HtmlTextWriterAttribute.Src, ResolveUrl(item.ImageUrl))
                    writer.RenderBeginTag(HtmlTextWriterTag.Img)
                    writer.RenderEndTag()
                End If
                writer.WriteEncodedText(item.Text)
                writer.RenderEndTag()
                If item.Items.Count > 0 Then
                    writer.AddStyleAttribute(HtmlTextWriterStyle.Display, "none")
                    RenderItems(writer, item.Items, path & index & "-")
                End If
                writer.RenderEndTag()
            Next
            writer.RenderEndTag()
        End Sub

        Public Sub RaisePostBackEvent(eventArgument As String) Implements IPostBackEventHandler.RaisePostBackEvent
            ' The posted value replaces the server item's Value before ItemClick, so handlers see
            ' whatever value the client script left on the item.
            Dim separator As Integer = eventArgument.IndexOf("|"c)
            Dim level As RadMenuItemCollection = Items
            Dim item As RadMenuItem = Nothing
            For Each index As String In eventArgument.Substring(0, separator).Split("-"c)
                item = level(CInt(index))
                level = item.Items
            Next
            item.Value = eventArgument.Substring(separator + 1)
            RaiseEvent ItemClick(Me, New RadMenuEventArgs(item))
        End Sub
    End Class

End Namespace
