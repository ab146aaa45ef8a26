' Stand-in for the commercial Telerik.Web.UI library, which no package registry serves: the combo box
' and its items, with only the members that the Operating Systems page calls.
Imports System.Collections.Specialized

Namespace Telerik.Web.UI

    Public Class RadComboBoxItem
        Inherits WebControl

        Private _value As String

        Public Property Text As String = ""
        Public Property ImageUrl As String

        ' Where no value is set, the item's text is its value.
        Public Property Value As String
            Get
                Return If(_value, Text)
            End Get
            Set(value As String)
                _value = value
            End Set
        End Property
    End Class

    Public Class RadComboBoxItemCollection
        Inherits List(Of RadComboBoxItem)
    End Class

    ''' <summary>
    ''' It carries no data here, unlike Telerik's, whose arguments give the old and new text and
    ''' value.
    ''' </summary>
    Public Class RadComboBoxSelectedIndexChangedEventArgs
        Inherits EventArgs
    End Class

    Public Class RadComboBox
        Inherits WebControl
        Implements IPostBackDataHandler

        Public Event SelectedIndexChanged As EventHandler(Of RadComboBoxSelectedIndexChangedEventArgs)

        ''' <summary>
        ''' The skin is only stored, and the box renders as a plain select element, while Telerik
        ''' applies the skin's styles.
        ''' </summary>
        Public Property Skin As String
        Public Property AutoPostBack As Boolean
        Public Property OnClientSelectedIndexChanging As String
        Public ReadOnly Property Items As New RadComboBoxItemCollection()

        ' Where none is selected, the first item is.
        Public Property SelectedValue As String
            Get
                Return If(CStr(ViewState("SelectedValue")), If(Items.Count > 0, Items(0).Value, ""))
            End Get
            Set(value As String)
                ViewState("SelectedValue") = value
            End Set
        End Property

        Protected Overrides ReadOnly Property TagKey As HtmlTextWriterTag
            Get
                Return HtmlTextWriterTag.Select
            End Get
        End Property

        Protected Overrides Sub OnPreRender(e As EventArgs)
            MyBase.OnPreRender(e)
            ClientLibrary.Register(Page)
        End Sub

        ' A change calls OnClientSelectedIndexChanging and posts back unless that cancels it; a cancelled
        ' change puts the selection back.
        Protected Overrides Sub AddAttributesToRender(writer As HtmlTextWriter)
            writer.AddAttribute(HtmlTextWriterAttribute.Name, UniqueID)
            writer.AddAttribute("data-value", SelectedValue)
            If AutoPostBack Then
                writer.AddAttribute(HtmlTextWriterAttribute.Onchange, "if (RadClient('" & OnClientSelectedIndexChanging & "', this, RadItem(this, this.options[this.selectedIndex].text, this.value))) " & Page.ClientScript.GetPostBackEventReference(Me, "") & "; else this.value = this.getAttribute('data-value');")
            End If
            MyBase.AddAttributesToRender(writer)
        End Sub

        Protected Overrides Sub RenderContents(writer As HtmlTextWriter)
            For Each item As RadComboBoxItem In Items
                writer.AddAttribute(HtmlTextWriterAttribute.Value, item.Value)
                If item.Value = SelectedValue Then writer.AddAttribute(HtmlTextWriterAttribute.Selected, "selected")
                If item.ImageUrl <> "" Then writer.AddStyleAttribute(HtmlTextWriterStyle.BackgroundImage, ResolveUrl(item.ImageUrl))
                item.ControlStyle.AddAttributesToRender(writer)
                writer.RenderBeginTag(HtmlTextWriterTag.Option)
                writer.WriteEncodedText(item.Text)
                writer.RenderEndTag()
            Next
        End Sub

        Public Function LoadPostData(postDataKey As String, postCollection As NameValueCollection) As Boolean Implements IPostBackDataHandler.LoadPostData
            Dim posted As String = postCollection(postDataKey)
            If posted Is Nothing OrElse posted = SelectedValue Then Return False
            SelectedValue = posted
            Return True
        End Function

        Public Sub RaisePostDataChangedEvent() Implements IPostBackDataHandler.RaisePostDataChangedEvent
            RaiseEvent SelectedIndexChanged(Me, New RadComboBoxSelectedIndexChangedEventArgs())
        End Sub
    End Class

End Namespace
