Partial Public Class admin_privilegedaccounts_setexpirydate
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Each click posts back and enables only the inputs of the chosen option; any other option,
    ''' such as Expires_Never, leaves all five disabled, and disabled inputs are not posted back.
    ''' </summary>
    Protected Sub TimeBasedRadioList_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TimeBasedRadioList.SelectedIndexChanged
        Dim expiresIn As Boolean = TimeBasedRadioList.SelectedValue = "Expires_In"
        Dim expiresAt As Boolean = TimeBasedRadioList.SelectedValue = "Expires_At"
        TBA_Expires_In_Days.Enabled = expiresIn
        TBA_Expires_In_Hours.Enabled = expiresIn
        TBA_Expires_In_Minutes.Enabled = expiresIn
        TBA_Expires_At_Date.Enabled = expiresAt
        TBA_Expires_At_Time.Enabled = expiresAt
    End Sub

    ''' <summary>Hands the chosen expiry type and time back to the dialog window, or says what is wrong.</summary>
    Protected Sub SaveChangesButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SaveChangesButton.Click
        ' Stays empty for any option other than the two below, so the dialog gets expiry '' for
        ' Expires_Never.
        Dim expiry As String = ""
        Select Case TimeBasedRadioList.SelectedValue
            Case "Expires_In"
                Dim days, hours, minutes As Integer
                ' AndAlso stops at the first field that fails, and all three must pass before
                ' anything is computed.
                If Not (WholeNumber(TBA_Expires_In_Days.Text, days) AndAlso WholeNumber(TBA_Expires_In_Hours.Text, hours) AndAlso WholeNumber(TBA_Expires_In_Minutes.Text, minutes)) Then
                    RunScript("alert('Days, hours and minutes must each be a whole number of zero or more.');")
                    Return
                End If
                ' Adds to the server's local time; 1, 2, 3 at 10:00 on the 1st gives the 2nd at
                ' 12:03, written in "s" form as yyyy-MM-ddTHH:mm:ss with no zone.
                expiry = Date.Now.AddDays(days).AddHours(hours).AddMinutes(minutes).ToString("s")
            Case "Expires_At"
                If Not TBA_Expires_At_Date.SelectedDate.HasValue Then
                    RunScript("alert('Please choose a date.');")
                    Return
                End If
                ' With no time posted the expiry is midnight of that date; 2027-03-04 with 05:06
                ' gives 2027-03-04T05:06:00.
                Dim expiresAt As Date = TBA_Expires_At_Date.SelectedDate.Value.Date
                If TBA_Expires_At_Time.SelectedDate.HasValue Then expiresAt = expiresAt.Add(TBA_Expires_At_Time.SelectedDate.Value.TimeOfDay)
                expiry = expiresAt.ToString("s")
        End Select
        ' The selected value goes into the script as it stands; the handler reaches this line only
        ' after every check has passed.
        RunScript("GetRadWindow().close({ type: '" & TimeBasedRadioList.SelectedValue & "', expiry: '" & expiry & "' });")
    End Sub

    ''' <summary>
    ''' NumberStyles.None accepts digits only, so a sign, spaces, an empty text or a value above
    ''' Integer.MaxValue all fail, and a success is never negative.
    ''' </summary>
    Private Shared Function WholeNumber(ByVal text As String, ByRef value As Integer) As Boolean
        Return Integer.TryParse(text, Globalization.NumberStyles.None, Globalization.CultureInfo.InvariantCulture, value)
    End Function

    ''' <summary>
    ''' Every call registers under the same key, and each path above calls this at most once per
    ''' postback.
    ''' </summary>
    Private Sub RunScript(ByVal script As String)
        ScriptManager.RegisterStartupScript(Me, Me.GetType(), "SaveChanges", script, True)
    End Sub

End Class
