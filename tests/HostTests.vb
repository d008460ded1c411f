Imports System.IO

''' <summary>Each job of the page, through the host, as a browser sends it.</summary>
Public Class HostTests
    Implements IClassFixture(Of Host)

    ''' <summary>
    ''' Each test appends a visit number. The tests expect sample visits 101 to 104 and the users
    ''' nurse and head.
    ''' </summary>
    Private Const Page As String = "/Dialysis/HemoDialysisFlowSheet.aspx?VisitNo="

    <Fact>
    Public Sub SendsAVisitorWithoutSessionToSignInAndBack()
        Dim browser As New Browser
        browser.Open(Page & "103")
        ' Without a session, the page sends the browser to sign-in with ReturnUrl.
        Assert.Contains("/Login.aspx?ReturnUrl=", browser.Url)
        browser = Browser.SignedIn("nurse", Page & "103")
        Assert.EndsWith(Page & "103", browser.Url)
    End Sub

    <Fact>
    Public Sub OpensAVisitWithItsRowsInTimeOrderTheRangesAndTheStart()
        ' SignedIn has already loaded the page; Open fetches it again to get the HTML.
        Dim html As String = Browser.SignedIn("head", Page & "103").Open(Page & "103")
        ' The 08:30 reading must be listed before the 09:00 one, in the dd MMM yyyy hh:mm tt form.
        Assert.True(html.IndexOf("01 Dec 2026 08:30 AM") < html.IndexOf("01 Dec 2026 09:00 AM"))
        Assert.Contains("140-90", html)
        ' The entry row's temperature box carries the range limits and the unit as data
        ' attributes; the unit markup arrives HTML-encoded.
        Assert.Matches("id=""RepFlowSheet_ctl00_txtTemp""[^>]* data-min=""36.1"" data-max=""37.5"" data-unit=""&lt;sup>o&lt;/sup>C""", html)
        Assert.Matches("id=""lblstTime""[^>]*>01/12/2026 08:00 AM</label>", html)
        Assert.Matches("id=""lblstby""[^>]*>Ravi Kumar</label>", html)
        ' The flow sheet is shown once dialysis has started.
        Assert.Contains("$('#DivFlowSheeet').show();", html)
    End Sub

    <Fact>
    Public Sub StartsDialysisOnlyWithAPlanAValidTimeAndAStaffMember()
        Dim browser As Browser = Browser.SignedIn("nurse", Page & "102")
        ' Visit 102 has no plan, so starting only shows the info box.
        Assert.Contains("$('#infodiv').show();", browser.PostBack("BtnStartDialysis"))
        browser.Open(Page & "101")
        ' Hour 25 does not parse.
        browser.SetField("txtDialStartTime", "16/12/2026 25:00")
        Assert.Contains("Error in dialysis start date", browser.PostBack("BtnStartDialysis"))
        browser.SetField("txtDialStartTime", "16/12/2026 09:15 AM")
        ' A valid time is still refused while hiddialStart holds no staff code.
        Assert.Contains("Please Select The User", browser.PostBack("BtnStartDialysis"))
        browser.SetField("hiddialStart", "ST03")
        Dim delta As String = browser.PostBack("BtnStartDialysis")
        Assert.Matches("id=""lblstTime""[^>]*>16/12/2026 09:15 AM</label>", delta)
        Assert.Matches("id=""lblstby""[^>]*>Susan George</label>", delta)
        Assert.Contains("$('#DivFlowSheeet').show();", delta)
    End Sub

    <Fact>
    Public Sub AddsAReadingWithAtLeastOneValueAtANewTime()
        Dim browser As Browser = Browser.SignedIn("nurse", Page & "104")
        browser.SetField("txtDate", "16/12/2026 10:00 AM")
        ' ctl00 is the repeater's entry row, and a time with no reading is refused. The double
        ' space is part of the page's message text.
        Assert.Contains("Must enter at least  one reading", browser.PostBack("RepFlowSheet$ctl00$imgSave", True))
        browser.SetField("txtDate", "15/12/2026 08:00 AM")
        browser.SetField("txtPulse", "80")
        ' Visit 104 already has a reading at 08:00 AM on 15/12/2026.
        Assert.Contains("Data already entered for selected date", browser.PostBack("RepFlowSheet$ctl00$imgSave", True))
        browser.SetField("txtDate", "16/12/2026 10:00 AM")
        browser.SetField("txtComplication", "patient's cramps")
        Dim delta As String = browser.PostBack("RepFlowSheet$ctl00$imgSave", True)
        Assert.Contains("ShowSuccess();", delta)
        Assert.Contains("ClearFields();", delta)
        Assert.Contains("16 Dec 2026 10:00 AM", delta)
        ' The apostrophe comes back HTML-encoded in the list.
        Assert.Contains("patient&#39;s cramps", delta)
    End Sub

    <Fact>
    Public Sub LogsADateThatDoesNotParseAndSavesNothing()
        ' Only log text past this length is checked, so older entries cannot satisfy the test; a
        ' missing log counts as 0.
        Dim logged As Long = If(File.Exists(Host.LogFile), New FileInfo(Host.LogFile).Length, 0)
        Dim browser As Browser = Browser.SignedIn("nurse", Page & "104")
        ' Minute 61 does not parse.
        browser.SetField("txtDate", "16/12/2026 10:61 AM")
        browser.SetField("txtPulse", "80")
        Dim delta As String = browser.PostBack("RepFlowSheet$ctl00$imgSave", True)
        Assert.DoesNotContain("ShowSuccess();", delta)
        Assert.Contains("Error in Date", File.ReadAllText(Host.LogFile).Substring(logged))
    End Sub

    <Fact>
    Public Sub EditsAReadingAndUpdatesItInPlace()
        ' Written straight to the database the host serves, so the page lists it after the 08:00
        ' reading.
        TestDatabase.Run(Host.Database, "INSERT INTO HD_FLOWSHEET (DVN_SLNO, TAKETIME, SBP, DBP, PULSE, BLODFLOW, VP, AP, TEMPDP, DSN_UFRATE) VALUES (104, '2026-12-15 09:00:00', 0, 0, 80, 0, 0, 0, 0, 0);")
        Dim browser As Browser = Browser.SignedIn("nurse", Page & "104")
        ' ctl01 is the first listed reading, 15/12/2026 08:00 AM with pulse 76. Editing copies it
        ' into the entry row and sets hidMode to E.
        browser.PostBack("RepFlowSheet$ctl01$imgEdit", True)
        Assert.Equal({"15/12/2026 08:00 AM", "76", "E"}, {browser.Fields("RepFlowSheet$ctl00$txtDate"), browser.Fields("RepFlowSheet$ctl00$txtPulse"), browser.Fields("hidMode")})
        browser.SetField("txtPulse", "88")
        Dim delta As String = browser.PostBack("RepFlowSheet$ctl00$imgSave", True)
        Assert.Contains("Data Updated Successfully", delta)
        ' The 08:00 row must show 88 before its </tr>, and the next check requires it to appear
        ' once, so it was updated rather than added.
        Assert.Matches("15 Dec 2026 08:00 AM(?:(?!</tr>).)*>\s*88\s*<", delta.Replace(vbCr, "").Replace(vbLf, ""))
        Assert.Equal(1, Text.RegularExpressions.Regex.Matches(delta, "15 Dec 2026 08:00 AM").Count)
        ' The 09:00 reading is deleted behind the page, which still lists it as ctl02. After that
        ' row is edited and saved, the 08:00 reading must still show 88.
        TestDatabase.Run(Host.Database, "DELETE FROM HD_FLOWSHEET WHERE TAKETIME = '2026-12-15 09:00:00';")
        browser.PostBack("RepFlowSheet$ctl02$imgEdit", True)
        browser.SetField("txtDate", "15/12/2026 09:00 AM")
        browser.SetField("txtPulse", "90")
        browser.PostBack("RepFlowSheet$ctl00$imgSave", True)
        Assert.Matches("15 Dec 2026 08:00 AM(?:(?!</tr>).)*>\s*88\s*<", browser.Open(Page & "104").Replace(vbCr, "").Replace(vbLf, ""))
    End Sub

    <Fact>
    Public Sub LocksACompletedVisitForAUserWithoutTheRight()
        Dim nurse As Browser = Browser.SignedIn("nurse", Page & "103")
        ' For the nurse, visit 103 opens with every field disabled by script. The test's browser
        ' runs no script, so the posts below show that the server refuses as well.
        Assert.Contains("$('input, select,  textarea').attr('disabled','disabled');", nurse.Open(Page & "103"))
        nurse.SetField("txtDate", "01/12/2026 10:00 AM")
        nurse.SetField("txtPulse", "80")
        ' The reading is not saved.
        Assert.DoesNotContain("01 Dec 2026 10:00 AM", nurse.PostBack("RepFlowSheet$ctl00$imgSave", True))
        nurse.SetField("txtDialStartTime", "01/12/2026 07:00 AM")
        nurse.SetField("hiddialStart", "ST01")
        ' The start time stays at 08:00 AM.
        Assert.Matches("id=""lblstTime""[^>]*>01/12/2026 08:00 AM</label>", nurse.PostBack("BtnStartDialysis"))

        Dim head As Browser = Browser.SignedIn("head", Page & "103")
        ' The head user gets no lock and can save.
        Assert.DoesNotContain("attr('disabled','disabled')", head.Open(Page & "103"))
        head.SetField("txtDate", "01/12/2026 10:00 AM")
        head.SetField("txtPulse", "80")
        Assert.Contains("01 Dec 2026 10:00 AM", head.PostBack("RepFlowSheet$ctl00$imgSave", True))
    End Sub

    <Fact>
    Public Sub ListsTheStaffWhoseNameHoldsTheTextToSignedInUsersOnly()
        Dim visitor As New Browser
        visitor.Open("/Dialysis/DialysisStaff.ashx?term=an")
        Assert.Contains("/Login.aspx?ReturnUrl=", visitor.Url)
        Dim nurse As Browser = Browser.SignedIn("nurse", Page & "101")
        ' Matching ignores case (Anna), Ravi Kumar is left out, and the list is sorted by name.
        Assert.Equal("[{""label"":""Anna Mathew"",""code"":""ST01""},{""label"":""Susan George"",""code"":""ST03""}]", nurse.Open("/Dialysis/DialysisStaff.ashx?term=an"))
    End Sub
End Class
