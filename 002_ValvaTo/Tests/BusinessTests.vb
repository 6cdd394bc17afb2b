Imports ValvaTo.Business

''' <summary>
''' The five tables' business calls, on the fresh database that the site fixture made from the
''' shipped schema. Each test keeps to keys of its own.
''' </summary>
<Collection("Site")>
Public Class BusinessTests
    ''' <summary>
    ''' xUnit passes in the shared SiteFixture; it is not kept, but asking for it means the site and
    ''' its database are up before any test here runs.
    ''' </summary>
    Public Sub New(ByVal site As SiteFixture)
    End Sub

    <Fact>
    Public Sub EachTableCreatesAndReadsBackRecords()
        ' Each row uses a code starting with B, so nothing here touches the other tests' keys.
        TrainingTypeTable.Instance.NewRecord("BT", "Safety", "notes")
        TrainingInstructorTable.Instance.NewRecord("BI", "Ann Smith", "")
        ' Numbers go in as text: "2.5" is read back as the Duration 2.5 and "3" as the Short
        ' Recertification 3.
        TrainingCourseTable.Instance.NewRecord("BC", "Welding", "BT", "2.5", "ISO", "goals", "3", "")
        ' EmployeeTable's NewRecord is invoked through reflection with 37 strings, one per
        ' argument, all blank except the four set on the next line.
        Dim employeeValues As String() = Enumerable.Repeat("", 37).ToArray()
        ' Index 1 comes back as FullName and index 15 as BirthDate, with the date text read month
        ' first, as the assertion shows.
        employeeValues(0) = "BE" : employeeValues(1) = "Bo Berg" : employeeValues(15) = "1/2/1980" : employeeValues(20) = "TX"
        GetType(EmployeeTable).GetMethod("NewRecord").Invoke(EmployeeTable.Instance, employeeValues)

        Assert.Equal("Safety", TrainingTypeTable.Instance.GetRecord("BT", False).TypeDescription)
        Assert.Equal("Ann Smith", TrainingInstructorTable.GetRecord(TrainingInstructorTable.InstructorCodeName & " = 'BI'").InstructorName)
        Dim course As TrainingCourseRecord = TrainingCourseTable.Instance.GetRecord("BC", False)
        Assert.Equal(2.5, course.Duration)
        Assert.Equal(CShort(3), course.Recertification)
        Dim employee As EmployeeRecord = EmployeeTable.Instance.GetRecord("BE", False)
        Assert.Equal("Bo Berg", employee.FullName)
        Assert.Equal(New Date(1980, 1, 2), employee.BirthDate)
    End Sub

    <Fact>
    Public Sub TrainingRequestGetsItsIdentityKeyAndSavesChanges()
        ' The returned key holds the identity the database gave RequestID, and its text parses as
        ' an Integer.
        Dim first As Integer = CInt(TrainingRequestTable.Instance.NewRecord("RE", "1/5/2020", "RC", "", "Hall", "", "", "", "100", "", "", "", "", "").ToString())
        Dim second As TrainingRequestRecord = TrainingRequestTable.Instance.GetRecord(CStr(first + 0), True)
        Assert.Equal(100.0, second.BudgetCost)
        Dim other As Integer = CInt(TrainingRequestTable.Instance.NewRecord("RE", "1/6/2020", "RC", "", "Lab", "", "", "", "", "", "", "", "", "").ToString())
        ' The next insert gets first + 1, which holds only while no other request is inserted
        ' between the two calls.
        Assert.Equal(first + 1, other)

        second.Location = "Room 2"
        second.Approval1 = "Boss"
        second.Save()
        ' A new read by key shows the saved edits, and RequestDate, left alone, still holds the
        ' value NewRecord stored.
        Dim read As TrainingRequestRecord = TrainingRequestTable.Instance.GetRecord(CStr(first), False)
        Assert.Equal("Room 2", read.Location)
        Assert.Equal("Boss", read.Approval1)
        Assert.Equal(New Date(2020, 1, 5), read.RequestDate)
    End Sub

    <Fact>
    Public Sub WhereOrderAndPagingSelectTheRightRows()
        For Each code As String In {"PC", "PA", "PB", "PD"}
            TrainingTypeTable.Instance.NewRecord(code, "Type " & code, "")
        Next
        Dim where As String = TrainingTypeTable.TypeCodeName & " LIKE 'P%'"
        Assert.Equal(4L, TrainingTypeTable.GetRecordCount(where))
        Dim order As New BaseClasses.Data.SqlBuilderSortOrder()
        ' False sorts descending, giving PD, PC, PB, PA, as the DataTable check below shows.
        order.Add(TrainingTypeTable.Instance.TypeCodeColumn, False)
        ' Page index 1 with size 3 is the second page: page 0 holds PD, PC and PB, and this one
        ' holds only PA, so pages count from zero.
        Dim page As TrainingTypeRecord() = TrainingTypeTable.GetRecords(where, order, 1, 3)
        Assert.Equal({"PA"}, page.Select(Function(r) r.TypeCode).ToArray())
        Assert.Equal("PD", TrainingTypeTable.GetRecord(where, order).TypeCode)
        Dim table As DataTable = TrainingTypeTable.GetDataTable(where, order)
        Assert.Equal({"PD", "PC", "PB", "PA"}, table.Rows.Cast(Of DataRow)().Select(Function(r) CStr(r("TypeCode"))).ToArray())
    End Sub

    <Fact>
    Public Sub DeleteRecordsRemovesOnlyWhatItsClauseSelects()
        TrainingInstructorTable.Instance.NewRecord("DA", "Del A", "")
        TrainingInstructorTable.Instance.NewRecord("DB", "Del B", "")
        ' A clause of only spaces deletes nothing, so both D rows remain.
        TrainingInstructorTable.DeleteRecords("   ")
        Assert.Equal(2L, TrainingInstructorTable.GetRecordCount("InstructorCode LIKE 'D%'"))
        TrainingInstructorTable.DeleteRecords("InstructorCode = 'DA'")
        Assert.Equal({"DB"}, TrainingInstructorTable.GetRecords("InstructorCode LIKE 'D%'").Select(Function(r) r.InstructorCode).ToArray())
    End Sub

    <Fact>
    Public Sub ExportWritesTheMatchingRowsAsXml()
        TrainingTypeTable.Instance.NewRecord("XA", "Export me", "")
        TrainingTypeTable.Instance.NewRecord("XB", "Not me", "")
        ' Only the row the clause selects is written, with one element per column.
        Dim xml As String = TrainingTypeTable.Export("TypeCode = 'XA'")
        Assert.Contains("<TypeDescription>Export me</TypeDescription>", xml)
        Assert.DoesNotContain("Not me", xml)
    End Sub
End Class
