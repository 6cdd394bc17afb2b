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

    Private Shared Function Fields(ParamArray pairs As String()) As Dictionary(Of String, String)
        Dim d As New Dictionary(Of String, String)
        For i As Integer = 0 To pairs.Length - 1 Step 2
            d(pairs(i)) = pairs(i + 1)
        Next
        Return d
    End Function

    <Fact>
    Public Sub AddTrainingCoursePageShowsItsForm()
        Dim html As String = Site.NewBrowser().Get("AddTrainingCoursePage.aspx")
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
        b.Post("SaveButton$_Button", Fields("CourseCode", "AC1", "CourseName", "First Aid", "CourseTypeCode", "T1", "Duration", "8", "TrainingGoals", "Help"))
        Dim course As TrainingCourseRecord = TrainingCourseTable.Instance.GetRecord("AC1", False)
        Assert.Equal("First Aid", course.CourseName)
        Assert.Equal(8.0, course.Duration)

        Assert.Contains("First Aid", b.Get("ShowTrainingCoursePage.aspx?TrainingCourse=AC1"))
        b.Get("EditTrainingCoursePage.aspx?TrainingCourse=AC1")
        Assert.Contains("value=""First Aid""", b.Html)
        b.Post("SaveButton$_Button", Fields("CourseName", "First Aid 2", "Duration", "9"))
        Assert.Equal("First Aid 2", TrainingCourseTable.Instance.GetRecord("AC1", False).CourseName)
    End Sub

    <Fact>
    Public Sub InvalidCourseShowsTheValidatorsMessageAndStoresNothing()
        Dim b As Browser = Site.NewBrowser()
        b.Get("AddTrainingCoursePage.aspx")
        b.Post("SaveButton$_Button", Fields("CourseCode", "", "CourseName", "Nameless"))
        Assert.Contains("Course Code is required.", b.Html)
        b.Post("SaveButton$_Button", Fields("CourseCode", "AC2", "Duration", "abc"))
        Assert.Contains("Duration is not valid.", b.Html)
        Assert.Equal(0L, TrainingCourseTable.GetRecordCount("CourseCode = 'AC2' OR CourseName = 'Nameless'"))
    End Sub
End Class
