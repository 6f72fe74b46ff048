' Stand-in for Telerik UI for ASP.NET AJAX: the controls the site's pages use, as plain Web Forms controls.
Namespace Telerik.Web.UI

    ''' <summary>Renders its content, code blocks included, where it stands (in a page's head too).</summary>
    Public Class RadCodeBlock
        Inherits Control
    End Class

    ''' <summary>ASP.NET's own ScriptManager; postbacks stay full ones.</summary>
    Public Class RadScriptManager
        Inherits ScriptManager
    End Class

    Public Class RadAjaxManager
        Inherits Control

        Public Property AsyncPostBackTimeout As Integer
    End Class

    ''' <summary>The panel that holds a page; it posts back in full.</summary>
    Public Class RadAjaxPanel
        Inherits Panel
    End Class

    ''' <summary>Only named in GetType(...) by the pages.</summary>
    Public Class RadGrid
    End Class

    ''' <summary>A date picker as an HTML date input; SelectedDate is read back from the post and kept across postbacks.</summary>
    Public Class RadDatePicker
        Inherits WebControl
        Implements IPostBackDataHandler

        Public Property Skin As String

        ''' <summary>The inner DateInput element of the markup.</summary>
        <PersistenceMode(PersistenceMode.InnerProperty)>
        Public ReadOnly Property DateInput As New Control

        Public Property SelectedDate As Date?
            Get
                Return ViewState("SelectedDate")
            End Get
            Set(ByVal value As Date?)
                ViewState("SelectedDate") = value
            End Set
        End Property

        Protected Overridable ReadOnly Property InputType As String
            Get
                Return "date"
            End Get
        End Property

        Protected Overridable ReadOnly Property ValueFormat As String
            Get
                Return "yyyy-MM-dd"
            End Get
        End Property

        Protected Overrides Sub Render(ByVal writer As HtmlTextWriter)
            AddAttributesToRender(writer)
            writer.AddAttribute(HtmlTextWriterAttribute.Type, InputType)
            writer.AddAttribute(HtmlTextWriterAttribute.Name, UniqueID)
            writer.AddAttribute(HtmlTextWriterAttribute.Class, "RadPicker_" & Skin)
            If SelectedDate.HasValue Then writer.AddAttribute(HtmlTextWriterAttribute.Value, SelectedDate.Value.ToString(ValueFormat, Globalization.CultureInfo.InvariantCulture))
            writer.RenderBeginTag(HtmlTextWriterTag.Input)
            writer.RenderEndTag()
        End Sub

        Public Function LoadPostData(ByVal postDataKey As String, ByVal postCollection As Specialized.NameValueCollection) As Boolean Implements IPostBackDataHandler.LoadPostData
            Dim posted As Date
            If Date.TryParse(postCollection(postDataKey), Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, posted) Then SelectedDate = posted Else SelectedDate = Nothing
            Return False
        End Function

        Public Sub RaisePostDataChangedEvent() Implements IPostBackDataHandler.RaisePostDataChangedEvent
        End Sub
    End Class

    ''' <summary>A time picker as an HTML time input; SelectedDate holds the chosen time of day.</summary>
    Public Class RadTimePicker
        Inherits RadDatePicker

        Public Property PopupDirection As String

        Protected Overrides ReadOnly Property InputType As String
            Get
                Return "time"
            End Get
        End Property

        Protected Overrides ReadOnly Property ValueFormat As String
            Get
                Return "HH:mm"
            End Get
        End Property

        Protected Overrides Sub AddAttributesToRender(ByVal writer As HtmlTextWriter)
            MyBase.AddAttributesToRender(writer)
            writer.AddAttribute("data-popup-direction", PopupDirection)
        End Sub
    End Class

End Namespace

Namespace Telerik.Web

    Public Class SkinRegistrar

        Public Shared Function GetWebResourceUrl(ByVal page As Page, ByVal type As Type, ByVal name As String) As String
            Return page.ClientScript.GetWebResourceUrl(type, name)
        End Function

    End Class

End Namespace
