Imports ValvaTo.Business

''' <summary>
''' The pages, driven through the real host as a browser drives them.
''' </summary>
<Collection("Site")>
Public Class SiteTests
    Private ReadOnly Site As SiteFixture

    Public Sub New(ByVal site As SiteFixture)
        Me.Site = site
    End Sub

    ''' <summary>
    ''' Turns name, value, name, value into a form-field dictionary, so the arguments must come in
    ''' pairs.
    ''' </summary>
    Private Shared Function Fields(ParamArray pairs As String()) As Dictionary(Of String, String)
        Dim d As New Dictionary(Of String, String)
        For i As Integer = 0 To pairs.Length - 1 Step 2
            d(pairs(i)) = pairs(i + 1)
        Next
        Return d
    End Function

    <Fact>
    Public Sub AddTrainingCoursePageShowsItsForm()
        ' A desktop browser's user agent is sent, and the checks below look at the validation
        ' script the page renders for it.
        Dim html As String = Site.NewBrowser("Mozilla/5.0 (X11; Linux x86_64) AppleWebKit/537.36 (KHTML, like Gecko) Chrome/156.0.0.0 Safari/537.36").Get("AddTrainingCoursePage.aspx")
        ' The page's script runs every validator it registers on submit: each needs its evaluation function.
        Dim validators As Text.RegularExpressions.MatchCollection = Text.RegularExpressions.Regex.Matches(Text.RegularExpressions.Regex.Match(html, "Page_Validators = +new Array\((.*?)\);").Value, "getElementById \('([^']+)'\)")
        Assert.NotEmpty(validators)
        For Each v As Text.RegularExpressions.Match In validators
            Assert.Contains(v.Groups(1).Value & ".evaluationfunction = """, html)
        Next
        Assert.Contains("Course Code", html)
        Assert.Contains("name=""CourseCode""", html)
        Assert.Contains(">Save</a>", html)
        Assert.Contains(">Cancel</a>", html)
        Assert.Contains("class=""footer""", html)
    End Sub

    <Fact>
    Public Sub AddingACourseStoresItAndEditingChangesIt()
        Dim b As Browser = Site.NewBrowser()
        b.Get("AddTrainingCoursePage.aspx")
        ' Browser.Post sends SaveButton$_Button as __EVENTTARGET, as the Save link's postback
        ' would, along with the form's other inputs and these values.
        b.Post("SaveButton$_Button", Fields("CourseCode", "AC1", "CourseName", "First Aid", "CourseTypeCode", "T1", "Duration", "8", "TrainingGoals", "Help"))
        Dim course As TrainingCourseRecord = TrainingCourseTable.Instance.GetRecord("AC1", False)
        Assert.Equal("First Aid", course.CourseName)
        Assert.Equal(8.0, course.Duration)

        Assert.Contains("First Aid", b.Get("ShowTrainingCoursePage.aspx?TrainingCourse=AC1"))
        b.Get("EditTrainingCoursePage.aspx?TrainingCourse=AC1")
        Assert.Contains("value=""First Aid""", b.Html)
        ' The edit form's own inputs, including CourseCode AC1, are posted again, and only the
        ' name and duration change.
        b.Post("SaveButton$_Button", Fields("CourseName", "First Aid 2", "Duration", "9"))
        Assert.Equal("First Aid 2", TrainingCourseTable.Instance.GetRecord("AC1", False).CourseName)
    End Sub

    <Fact>
    Public Sub InvalidCourseShowsTheValidatorsMessageAndStoresNothing()
        Dim b As Browser = Site.NewBrowser()
        b.Get("AddTrainingCoursePage.aspx")
        ' A blank code fails the required check; the next post reuses this error page's form with
        ' a bad Duration instead.
        b.Post("SaveButton$_Button", Fields("CourseCode", "", "CourseName", "Nameless"))
        Assert.Contains("Course Code is required.", b.Html)
        b.Post("SaveButton$_Button", Fields("CourseCode", "AC2", "Duration", "abc"))
        Assert.Contains("Duration is not valid.", b.Html)
        ' Neither failed save stored a row, whether looked up by code or by name.
        Assert.Equal(0L, TrainingCourseTable.GetRecordCount("CourseCode = 'AC2' OR CourseName = 'Nameless'"))
    End Sub

    ''' <summary>
    ''' Creates an employee, a course and an instructor with codes prefix + E, C and I, so requests
    ''' can name them; each test passes its own prefix.
    ''' </summary>
    Private Shared Function Seed(ByVal prefix As String) As String
        Dim values As String() = Enumerable.Repeat("", 37).ToArray()
        values(0) = prefix & "E" : values(1) = prefix & " Employee"
        GetType(EmployeeTable).GetMethod("NewRecord").Invoke(EmployeeTable.Instance, values)
        TrainingCourseTable.Instance.NewRecord(prefix & "C", prefix & " Course", "", "", "", "", "", "")
        TrainingInstructorTable.Instance.NewRecord(prefix & "I", prefix & " Instructor", "")
        Return prefix
    End Function

    <Fact>
    Public Sub ShowCoursePageListsItsTrainingRequests()
        Seed("SR")
        TrainingRequestTable.Instance.NewRecord("SRE", "1/1/2021", "SRC", "", "Dock 7", "", "", "", "", "", "", "", "", "")
        TrainingRequestTable.Instance.NewRecord("SRE", "1/2/2021", "SRC", "", "Dock 8", "", "", "", "", "", "", "", "", "")
        Dim html As String = Site.NewBrowser().Get("ShowTrainingCoursePage.aspx?TrainingCourse=SRC")
        Assert.Contains("Dock 7", html)
        Assert.Contains("Dock 8", html)
        ' A course code with no requests, SRX, shows a count of 0 items in the list header.
        Assert.Matches("\(0 <span[^>]*>items<", Site.NewBrowser().Get("ShowTrainingCoursePage.aspx?TrainingCourse=SRX"))
    End Sub

    <Fact>
    Public Sub AddingARequestStoresItAndEditingChangesIt()
        Seed("RQ")
        Dim b As Browser = Site.NewBrowser()
        b.Get("AddTrainingRequestPage.aspx")
        b.Post("SaveButton$_Button", Fields("EmployeeNo", "RQE", "CourseCode", "RQC", "Instructor", "RQI", "RequestDate", "3/4/2022", "Location", "Hall A", "ScheduledStartDate", "4/1/2022", "BudgetCost", "250"))
        ' The page's new RequestID is not known here, so the record is found by its employee,
        ' which only this test uses.
        Dim request As TrainingRequestRecord = TrainingRequestTable.GetRecord("EmployeeNo = 'RQE'")
        Assert.Equal("RQI", request.Instructor)
        Assert.Equal(New Date(2022, 4, 1), request.ScheduledStartDate)
        Assert.Contains("Hall A", b.Get("ShowTrainingRequestPage.aspx?TrainingRequest=" & request.RequestID))

        b.Get("EditTrainingRequestPage.aspx?TrainingRequest=" & request.RequestID)
        b.Post("SaveButton$_Button", Fields("Location", "Hall B", "Approval1", "Boss"))
        request = TrainingRequestTable.Instance.GetRecord(CStr(request.RequestID), False)
        Assert.Equal("Hall B", request.Location)
        Assert.Equal("Boss", request.Approval1)
    End Sub

    <Fact>
    Public Sub InvalidRequestDateOrBudgetStoresNothing()
        Seed("RV")
        Dim b As Browser = Site.NewBrowser()
        b.Get("AddTrainingRequestPage.aspx")
        ' Neither 31 as month nor 31 as day makes a date, so the date check rejects it.
        b.Post("SaveButton$_Button", Fields("EmployeeNo", "RVE", "CourseCode", "RVC", "RequestDate", "31/31/2020"))
        Assert.Contains("Request Date is not valid.", b.Html)
        ' With a valid date, the budget "ten" fails as a number instead.
        b.Post("SaveButton$_Button", Fields("EmployeeNo", "RVE", "CourseCode", "RVC", "RequestDate", "1/1/2020", "BudgetCost", "ten"))
        Assert.Contains("Budget Cost is not valid.", b.Html)
        Assert.Equal(0L, TrainingRequestTable.GetRecordCount("EmployeeNo = 'RVE'"))
    End Sub

    <Fact>
    Public Sub CourseListPagesSortsSearchesFiltersAndExports()
        ' Codes run from L01 to L25 through the 00 format, names from List B to List Z because i
        ' is added to A, and even i get type EVEN while odd ones get ODD.
        For i As Integer = 1 To 25
            TrainingCourseTable.Instance.NewRecord("L" & i.ToString("00"), "List " & ChrW(AscW("A"c) + i), If(i Mod 2 = 0, "EVEN", "ODD"), "", "", "", "", "")
        Next
        Dim b As Browser = Site.NewBrowser()
        b.Get("ShowTrainingCourseTablePage.aspx")
        b.Post("", Fields("TrainingCourseSearchAreaTextBox", "List "))
        b.Post("TrainingCourseSearchButton$_Button", Fields("TrainingCourseSearchAreaTextBox", "List "))
        ' All 25 names contain "List ", and the first page shows L10 but not L11, so L11 falls on
        ' a later page.
        Assert.Contains("(25 items)", b.Html)
        Assert.Contains(">L10<", b.Html)
        Assert.DoesNotContain(">L11<", b.Html)
        ' Pagination buttons are images, so a click posts the button's name with .x and .y
        ' coordinates instead of an event target.
        b.Post("", Fields("TrainingCoursePagination$_NextButton.x", "1", "TrainingCoursePagination$_NextButton.y", "1"))
        Assert.Contains(">L11<", b.Html)
        b.Post("", Fields("TrainingCoursePagination$_LastButton.x", "1", "TrainingCoursePagination$_LastButton.y", "1"))
        Assert.Contains(">L25<", b.Html)
        b.Post("TrainingCoursePagination$_PageSizeButton$_Button", Fields("TrainingCoursePagination$_PageSizeTextBox", "5"))
        ' After the page size becomes 5, L05 shows and L06 does not, so the list is back on its
        ' first page.
        Assert.Contains(">L05<", b.Html)
        Assert.DoesNotContain(">L06<", b.Html)
        b.Post("CourseNameLabel1")
        b.Post("CourseNameLabel1")
        ' After two clicks on the name header, the five rows start from List Z (L25) and L01 (List
        ' B) is gone, so the order is descending by name.
        Assert.Contains(">L25<", b.Html)
        Assert.DoesNotContain(">L01<", b.Html)
        b.Post("CourseTypeCode1FilterDropDownList", Fields("CourseTypeCode1FilterDropDownList", "EVEN"))
        ' Even values of i from 1 to 25 give 12 courses of type EVEN.
        Assert.Contains("(12 items)", b.Html)
        b.Post("TrainingCourseSearchButton$_Button", Fields("TrainingCourseSearchAreaTextBox", "List Y"))
        ' List Y comes from i = 24, an even code, so it passes both the search and the EVEN filter
        ' and gives 1 item.
        Assert.Contains("(1 items)", b.Html)
        Dim export As String = b.Post("TrainingCourseExportButton$_Button")
        ' The export keeps the current search and filter: it holds L24 and not L22, another EVEN
        ' course.
        Assert.Contains("<CourseCode>L24</CourseCode>", export)
        Assert.DoesNotContain("<CourseCode>L22</CourseCode>", export)
    End Sub

    <Fact>
    Public Sub RequestListEditsDeletesAndAddsTheSelectedRow()
        Seed("LR")
        Dim first As String = TrainingRequestTable.Instance.NewRecord("LRE", "1/1/2021", "LRC", "", "Keep", "", "", "", "", "", "", "", "", "").ToString()
        Dim second As String = TrainingRequestTable.Instance.NewRecord("LRE", "1/2/2021", "LRC", "", "Drop", "", "", "", "", "", "", "", "", "").ToString()
        Dim b As Browser = Site.NewBrowser()
        b.Get("ShowTrainingRequestTablePage.aspx")
        b.Post("EmployeeNoFilterDropDownList", Fields("EmployeeNoFilterDropDownList", "LRE"))
        ' Each row has a radio button; the pattern captures its name and value, which are posted
        ' back later to select that row.
        Dim rows As Text.RegularExpressions.MatchCollection = Text.RegularExpressions.Regex.Matches(b.Html, "type=""radio"" id=""[^""]+"" name=""([^""]+)"" value=""([^""]+)""")
        Assert.Equal(2, rows.Count)
        ' With no row selected, Edit stays on the table page.
        b.Post("TrainingRequestEditButton$_Button")
        Assert.Contains("TrainingRequestTablePage", b.Url.ToString())
        b.Post("TrainingRequestEditButton$_Button", Fields(rows(0).Groups(1).Value, rows(0).Groups(2).Value))
        ' Posting the first row's radio value selects it, and Edit leads to that request's edit
        ' page, keyed by the identity NewRecord returned.
        Assert.Contains("EditTrainingRequestPage.aspx?TrainingRequest=" & first, b.Url.ToString())

        b.Get("ShowTrainingRequestTablePage.aspx")
        b.Post("EmployeeNoFilterDropDownList", Fields("EmployeeNoFilterDropDownList", "LRE"))
        b.Post("TrainingRequestDeleteButton$_Button")
        Assert.Equal(2L, TrainingRequestTable.GetRecordCount("EmployeeNo = 'LRE'"))
        ' The delete post reuses the radio name and value captured on the first visit, and removes
        ' only the Drop request.
        b.Post("TrainingRequestDeleteButton$_Button", Fields(rows(1).Groups(1).Value, rows(1).Groups(2).Value))
        Assert.Equal({"Keep"}, TrainingRequestTable.GetRecords("EmployeeNo = 'LRE'").Select(Function(r) r.Location).ToArray())
        b.Post("TrainingRequestNewButton$_Button")
        Assert.Contains("AddTrainingRequestPage.aspx", b.Url.ToString())
    End Sub

    <Fact>
    Public Sub LargeListSelectorNarrowsAndSelectsAnEmployee()
        ' Twelve employees, LS01 to LS12, all named Person n except LS07, who is Quinn Zed.
        For i As Integer = 1 To 12
            Dim values As String() = Enumerable.Repeat("", 37).ToArray()
            values(0) = "LS" & i.ToString("00") : values(1) = If(i = 7, "Quinn Zed", "Person " & i)
            GetType(EmployeeTable).GetMethod("NewRecord").Invoke(EmployeeTable.Instance, values)
        Next
        Dim b As Browser = Site.NewBrowser()
        Dim add As String = b.Get("AddTrainingRequestPage.aspx")
        Dim link As String = Text.RegularExpressions.Regex.Match(add, "LargeListSelector\.aspx\?Table=Employee[^""']*").Value
        Assert.NotEqual("", link)
        b.Get(Net.WebUtility.HtmlDecode(link).Replace("&", "&"))
        ' Posting the starts-with box narrows the list to names that begin with Quin.
        b.Post("StartsWithTextBoxCtl", Fields("StartsWithTextBoxCtl", "Quin"))
        Assert.Contains("Quinn Zed", b.Html)
        ' The trailing < makes the pattern match Person 1 as whole cell text, so Person 10 to 12
        ' do not count.
        Assert.DoesNotContain("Person 1<", b.Html)
        ' With starts-with cleared, searching inn Z still finds Quinn Zed, so this search matches
        ' inside names.
        b.Post("SearchButtonCtl$_Button", Fields("StartsWithTextBoxCtl", "", "SearchTextBoxTextBoxCtl", "inn Z"))
        Assert.Contains("Quinn Zed", b.Html)
        Assert.DoesNotContain("Person 1<", b.Html)
        b.Post("SearchButtonCtl$_Button", Fields("SearchTextBoxTextBoxCtl", "LS07"))
        ' Searching the code LS07 does not show Quinn Zed, so this search does not match the code.
        Assert.DoesNotContain("Quinn Zed", b.Html)
        b.Post("SearchButtonCtl$_Button", Fields("SearchTextBoxTextBoxCtl", "inn Z"))
        ' Clicks the first repeater row's select button; the response script hands that row's code
        ' and name to updateTarget.
        b.Post("ItemsTableRecordRepeater0$ctl00$SelectButton")
        Assert.Contains("updateTarget(""LS07"", ""Quinn Zed"");", b.Html)
    End Sub

    <Fact>
    Public Sub DateSelectorWritesThePickedDateIntoItsBox()
        Dim b As Browser = Site.NewBrowser()
        ' The date link's Target value names the box the picked date goes into.
        Dim link As String = Text.RegularExpressions.Regex.Match(b.Get("AddTrainingRequestPage.aspx"), "DateSelector\.aspx\?Target=([^""'&]*)").Groups(1).Value
        Assert.Equal("RequestDate", link)
        b.Get("DateSelector.aspx?Target=RequestDate")
        ' The calendar link whose text is 15 carries a day number as its postback argument.
        Dim day As Text.RegularExpressions.Match = Text.RegularExpressions.Regex.Match(b.Html, "__doPostBack\('DateCalendar','(\d+)'\)[^>]*>15<")
        b.Post("DateCalendar", Fields("__EVENTARGUMENT", day.Groups(1).Value))
        ' The argument counts days from the base date used here, so adding it gives the day that
        ' was clicked.
        Dim picked As Date = New Date(2000, 1, 1).AddDays(CInt(day.Groups(1).Value))
        ' ToShortDateString uses the test process's culture, so this matches only when the site
        ' writes dates the same way.
        Assert.Contains("getElementById(""RequestDate"").value = """ & picked.ToShortDateString() & """", b.Html)
    End Sub

    <Fact>
    Public Sub SignInChecksTheFormsCredentials()
        Dim b As Browser = Site.NewBrowser()
        b.Get("ShowTrainingCourseTablePage.aspx")
        b.Get("SignInPage.aspx")
        ' A wrong password keeps the browser on the sign-in page, shows the error and fills the
        ' user name back in.
        b.Post("SignInControl$LoginButton$_Button", Fields("SignInControl$UserName", "admin", "SignInControl$Password", "wrong"))
        Assert.Contains("SignInPage.aspx", b.Url.ToString())
        Assert.Contains("Invalid login information.<br>Please", b.Html)
        Assert.Contains("value=""admin""", b.Html)
        b.Post("SignInControl$LoginButton$_Button", Fields("SignInControl$UserName", "", "SignInControl$Password", ""))
        Assert.Contains("SignInPage.aspx", b.Url.ToString())
        ' The right credentials lead on to the course table page.
        b.Post("SignInControl$LoginButton$_Button", Fields("SignInControl$UserName", "admin", "SignInControl$Password", "admin"))
        Assert.Contains("ShowTrainingCourseTablePage.aspx", b.Url.ToString())

        ' The Message query value is shown HTML-encoded, so & arrives as &amp;.
        b.Get("SignInPage.aspx?Message=" & Uri.EscapeDataString("Names & passwords are case-sensitive."))
        Assert.Contains("Names &amp; passwords are case-sensitive.", b.Html)

        ' A URL query value decides where a successful sign-in goes next.
        b.Get("SignInPage.aspx?URL=ShowTrainingRequestTablePage.aspx")
        b.Post("SignInControl$LoginButton$_Button", Fields("SignInControl$UserName", "admin", "SignInControl$Password", "admin"))
        Assert.Contains("ShowTrainingRequestTablePage.aspx", b.Url.ToString())
    End Sub
End Class
