' Drives the Modify Expiry Time dialog over HTTP as a browser does, against the site that ./site test serves.
Public Class SetExpiryDateTests

    Private Shared ReadOnly Http As New Net.Http.HttpClient With {.BaseAddress = New Uri("http://127.0.0.1:8080/")}

    Private Shared Function GetPage() As String
        Return Http.GetStringAsync("setexpirydate.aspx").Result
    End Function

    ''' <summary>The input tag with the given id.</summary>
    Private Shared Function InputTag(ByVal html As String, ByVal id As String) As String
        Return Regex.Match(html, "<input[^>]*id=""" & id & """[^>]*>").Value
    End Function

    <Fact>
    Public Sub OpeningThePageShowsTheDialog()
        Dim html = GetPage()
        Assert.Contains("Modify Expiry Time", html)
        Assert.Matches(">Never<.*>In:<.*>At:<", Regex.Replace(html, "\s+", " "))
        Assert.Contains("checked", InputTag(html, "TimeBasedRadioList_2"))
        For Each name In {"TBA_Expires_In_Days", "TBA_Expires_In_Hours", "TBA_Expires_In_Minutes"}
            Assert.Contains("disabled", InputTag(html, name))
        Next
        Assert.Contains("type=""date""", InputTag(html, "TBA_Expires_At_Date"))
        Assert.DoesNotContain("disabled", InputTag(html, "TBA_Expires_At_Date"))
        Assert.Contains("type=""time""", InputTag(html, "TBA_Expires_At_Time"))
        Assert.DoesNotContain("disabled", InputTag(html, "TBA_Expires_At_Time"))
        Assert.Contains(">Save</a>", html)
        Assert.Contains(">Cancel</a>", html)
    End Sub

End Class
