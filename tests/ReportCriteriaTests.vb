Imports Xunit

Public Class ReportCriteriaTests

    <Fact>
    Public Sub EachReportTypeFiltersOnItsOwnIDWithinTheDateRange()
        ' Both bounds are at midnight. The SQL is expected to write them month first with a time,
        ' as #12/01/2026 00:00:00#.
        Dim criteria As New ReportCriteria With {.FromDate = #12/1/2026#, .ToDate = #12/8/2026#,
            .employeeID = 3, .CompanyID = 4, .ProjectID = 5, .TaskID = 6}
        Dim filters As New Dictionary(Of String, String) From {
            {"Employee", "e.employeeid = 3"}, {"Company", "c.CompanyID = 4"},
            {"Project", "p.ProjectID = 5"}, {"Task", "t.TaskID = 6"}}
        For Each type As String In filters.Keys
            criteria.ReportType = type
            Dim sql As String = criteria.SQL
            Assert.Contains(" and PunchInTime between #12/01/2026 00:00:00# and #12/08/2026 00:00:00#", sql)
            For Each other As String In filters.Keys
                ' For each report type, the SQL holds its own ID filter and none of the other
                ' three.
                Assert.Equal(other = type, sql.Contains(filters(other)))
            Next
        Next
    End Sub

    <Fact>
    Public Sub TheDateRangeIsReadMonthFirstWhateverTheRegionalFormat()
        UseFreshDatabase()
        AddCompany("Acme")
        AddProject(1, "Build")
        AddTask(1, 1, "Frame")
        AddEmployee(1, "Avery", 1111)
        ' The punch falls on 5 December. If the bounds were read day first under en-GB, the range
        ' would run from 12 January to 12 August and miss it.
        AddPunch(2, 1, 1, 1, #12/5/2026 8:00:00 AM#, #12/5/2026 10:00:00 AM#)
        Dim criteria As New ReportCriteria With {.FromDate = #12/1/2026#, .ToDate = #12/8/2026#, .ReportType = "Company", .CompanyID = 1}
        InCulture("en-GB", Sub() Assert.Equal(1, criteria.QueryResults().Tables("ReportResults").Rows.Count))
    End Sub
End Class
