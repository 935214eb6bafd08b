Imports Xunit

Public Class ReportCriteriaTests

    <Fact>
    Public Sub EachReportTypeFiltersOnItsOwnIDWithinTheDateRange()
        Dim criteria As New ReportCriteria With {.FromDate = #12/1/2026#, .ToDate = #12/8/2026#,
            .employeeID = 3, .CompanyID = 4, .ProjectID = 5, .TaskID = 6}
        Dim filters As New Dictionary(Of String, String) From {
            {"Employee", "e.employeeid = 3"}, {"Company", "c.CompanyID = 4"},
            {"Project", "p.ProjectID = 5"}, {"Task", "t.TaskID = 6"}}
        For Each type As String In filters.Keys
            criteria.ReportType = type
            Dim sql As String = criteria.SQL
            Assert.Contains(" and PunchInTime between #" & criteria.FromDate & "# and #" & criteria.ToDate & "#", sql)
            For Each other As String In filters.Keys
                Assert.Equal(other = type, sql.Contains(filters(other)))
            Next
        Next
    End Sub
End Class
