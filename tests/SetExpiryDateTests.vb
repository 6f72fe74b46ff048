' Drives the Modify Expiry Time dialog over HTTP as a browser does, against the site that ./site test serves.
Public Class SetExpiryDateTests

    ''' <summary>
    ''' Tests need the site listening on this address and block on each request through .Result.
    ''' </summary>
    Private Shared ReadOnly Http As New Net.Http.HttpClient With {.BaseAddress = New Uri("http://127.0.0.1:8080/")}
    ''' <summary>
    ''' The ids of the inputs that each option enables, so their disabled state flips with the
    ''' choice.
    ''' </summary>
    Private Shared ReadOnly NumberIds As String() = {"TBA_Expires_In_Days", "TBA_Expires_In_Hours", "TBA_Expires_In_Minutes"}
    Private Shared ReadOnly DateTimeIds As String() = {"TBA_Expires_At_Date", "TBA_Expires_At_Time"}

    Private Shared Function GetPage() As String
        Return Http.GetStringAsync("setexpirydate.aspx").Result
    End Function

    ''' <summary>Posts the form back as a browser does: its enabled fields, the checked option, and the given changes.</summary>
    Private Shared Function PostBack(ByVal html As String, ByVal eventTarget As String, ParamArray changes As (Name As String, Value As String)()) As String
        Dim fields As New Dictionary(Of String, String)
        For Each tag As Match In Regex.Matches(html, "<input[^>]*>")
            Dim attribute = Function(name As String) Regex.Match(tag.Value, "\s" & name & "=""([^""]*)""").Groups(1).Value
            ' A browser posts neither disabled inputs nor unchecked radio buttons; any tag holding
            ' the text "disabled" is skipped.
            If tag.Value.Contains("disabled") OrElse (attribute("type") = "radio" AndAlso Not tag.Value.Contains("checked")) Then Continue For
            ' The lambda returns "" for a missing attribute, so a valueless input is posted empty.
            fields(attribute("name")) = Net.WebUtility.HtmlDecode(attribute("value"))
        Next
        ' Web Forms reads this field to know which control raised the postback.
        fields("__EVENTTARGET") = eventTarget
        For Each change In changes
            ' Applied after the scraped fields, so a change overrides the page's own value.
            fields(change.Name) = change.Value
        Next
        Return Http.PostAsync("setexpirydate.aspx", New Net.Http.FormUrlEncodedContent(fields)).Result.Content.ReadAsStringAsync().Result
    End Function

    ''' <summary>Opens the page and chooses the option at the given index, as clicking it does.</summary>
    Private Shared Function Choose(ByVal index As Integer, ByVal value As String) As String
        ' Targeting the radio item's UniqueID, such as TimeBasedRadioList$1, makes the page run
        ' the SelectedIndexChanged handler.
        Return PostBack(GetPage(), "TimeBasedRadioList$" & index, ("TimeBasedRadioList", value))
    End Function

    ''' <summary>The argument the page closes its dialog window with, or Nothing.</summary>
    Private Shared Function HandedBack(ByVal html As String) As String
        ' [^}]* stops at the first brace, so a handed-back argument can hold no "}".
        Dim close = Regex.Match(html, "GetRadWindow\(\)\.close\((\{[^}]*\})\);")
        Return If(close.Success, close.Groups(1).Value, Nothing)
    End Function

    ''' <summary>The input tag with the given id.</summary>
    Private Shared Function InputTag(ByVal html As String, ByVal id As String) As String
        ' The id is inserted into the pattern unescaped.
        Return Regex.Match(html, "<input[^>]*id=""" & id & """[^>]*>").Value
    End Function

    <Fact>
    Public Sub OpeningThePageShowsTheDialog()
        Dim html = GetPage()
        Assert.Contains("Modify Expiry Time", html)
        ' Collapsing white space lets the pattern, whose dot skips newlines, span lines and check
        ' the three labels' order.
        Assert.Matches(">Never<.*>In:<.*>At:<", Regex.Replace(html, "\s+", " "))
        ' Index 2 is the At option, so a fresh page starts with date and time enabled.
        Assert.Contains("checked", InputTag(html, "TimeBasedRadioList_2"))
        For Each id In NumberIds
            Assert.Contains("disabled", InputTag(html, id))
        Next
        Assert.Contains("type=""date""", InputTag(html, "TBA_Expires_At_Date"))
        Assert.Contains("type=""time""", InputTag(html, "TBA_Expires_At_Time"))
        For Each id In DateTimeIds
            Assert.DoesNotContain("disabled", InputTag(html, id))
        Next
        Assert.Contains(">Save</a>", html)
        Assert.Contains(">Cancel</a>", html)
    End Sub

    <Fact>
    Public Sub ChoosingInEnablesTheNumbersAndDisablesDateAndTime()
        Dim html = Choose(1, "Expires_In")
        For Each id In NumberIds
            Assert.DoesNotContain("disabled", InputTag(html, id))
        Next
        For Each id In DateTimeIds
            Assert.Contains("disabled", InputTag(html, id))
        Next
    End Sub

    <Fact>
    Public Sub SavingInHandsBackNowPlusTheDaysHoursAndMinutes()
        ' Computed before the post, so the one-minute range covers the request's time and the
        ' seconds that "s" form keeps.
        Dim expected = Date.Now.AddDays(1).AddHours(2).AddMinutes(3)
        Dim argument = Regex.Match(HandedBack(PostBack(Choose(1, "Expires_In"), "SaveChangesButton", ("TBA_Expires_In_Days", "1"), ("TBA_Expires_In_Hours", "2"), ("TBA_Expires_In_Minutes", "3"))), "^\{ type: 'Expires_In', expiry: '(.+)' \}$")
        Assert.True(argument.Success)
        Assert.InRange(Date.Parse(argument.Groups(1).Value) - expected, TimeSpan.FromMinutes(-1), TimeSpan.FromMinutes(1))
    End Sub

    <Fact>
    Public Sub SavingAtHandsBackThatDateAndTime()
        ' No Choose is needed, since a fresh page already has At checked.
        Dim html = PostBack(GetPage(), "SaveChangesButton", ("TBA_Expires_At_Date", "2027-03-04"), ("TBA_Expires_At_Time", "05:06"))
        ' The "s" format adds the zero seconds to the posted 05:06.
        Assert.Equal("{ type: 'Expires_At', expiry: '2027-03-04T05:06:00' }", HandedBack(html))
    End Sub

    <Fact>
    Public Sub SavingNeverHandsBackNoTime()
        Dim html = PostBack(Choose(0, "Expires_Never"), "SaveChangesButton")
        Assert.Equal("{ type: 'Expires_Never', expiry: '' }", HandedBack(html))
    End Sub

    <Fact>
    Public Sub ABadEntryHandsNothingBackAndSaysWhy()
        ' A fresh page posts At with an empty date, which fails to parse and leaves no date
        ' chosen.
        Dim noDate = PostBack(GetPage(), "SaveChangesButton")
        Assert.Null(HandedBack(noDate))
        Assert.Contains("alert('Please choose a date.')", noDate)
        ' Days and minutes keep the scraped values, so only the "-1" hours makes the check fail.
        Dim negative = PostBack(Choose(1, "Expires_In"), "SaveChangesButton", ("TBA_Expires_In_Hours", "-1"))
        Assert.Null(HandedBack(negative))
        Assert.Contains("alert('Days, hours and minutes must each be a whole number of zero or more.')", negative)
    End Sub

End Class
