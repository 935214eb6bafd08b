Imports Xunit

Public Class ReportTests

    <Fact>
    Public Sub TheDateRangeTakesPunchesAtBothEndsAndNoneOutside()
        UseFreshDatabase()
        AddCompany("Acme")
        AddProject(1, "Build")
        AddTask(1, 1, "Frame")
        AddEmployee(1, "Avery", 1111)
        Dim first As Date = #12/1/2026#, last As Date = #12/8/2026#
        AddPunch(2, 1, 1, 1, first.AddSeconds(-1), first.AddHours(1))
        AddPunch(2, 1, 1, 1, first, first.AddHours(2))
        AddPunch(2, 1, 1, 1, last, last.AddHours(3))
        AddPunch(2, 1, 1, 1, last.AddSeconds(1), last.AddHours(4))
        Dim criteria As New ReportCriteria With {.FromDate = first, .ToDate = last, .ReportType = "Employee", .employeeID = 2}
        Dim rows As DataRowCollection = criteria.QueryResults().Tables("ReportResults").Rows
        Assert.Equal({2.0, 3.0}, rows.Cast(Of DataRow).Select(Function(r) CDbl(r("HrsWkd"))))
        Assert.Equal("Avery, Pat", rows(0)("EmployeeName"))
    End Sub
End Class
