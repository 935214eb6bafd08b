Imports System.IO
Imports System.Text.RegularExpressions
Imports Xunit

''' <summary>
''' These tests seed companies, projects, tasks and punches, then check each report's grouped hours
''' and totals, its date bounds and its export to file.
''' </summary>
Public Class ReportTests

    ''' <summary>
    ''' Acme (1): Build (1) with Frame (1) and Roof (2), Paint (2) with Walls (3); Globex (2): Mine (3)
    ''' with Dig (4). Avery (2) and Blake (3) work for Acme, Casey (4) for Globex.
    ''' </summary>
    Private Shared Sub AddPunches()
        UseFreshDatabase()
        AddCompany("Acme")
        AddCompany("Globex")
        AddProject(1, "Build")
        AddProject(1, "Paint")
        AddProject(2, "Mine")
        AddTask(1, 1, "Frame")
        AddTask(1, 1, "Roof")
        AddTask(1, 2, "Walls")
        AddTask(2, 3, "Dig")
        AddEmployee(1, "Avery", 1111)
        AddEmployee(1, "Blake", 2222)
        AddEmployee(2, "Casey", 3333)
        ' Yesterday at 08:00 keeps every punch but the last inside the report's seven days. The
        ' hours are Avery Frame 2, Blake Frame 1.5, Avery Roof 3 (09:00 to 14:00 less 08:00
        ' offsets, so 3 to 6 hours), Avery Walls 0.25 and Casey Dig 4.
        Dim day As Date = Today.AddDays(-1).AddHours(8)
        AddPunch(2, 1, 1, 1, day, day.AddHours(2))
        AddPunch(3, 1, 1, 1, day, day.AddHours(1.5))
        AddPunch(2, 1, 1, 2, day.AddHours(3), day.AddHours(6))
        AddPunch(2, 1, 2, 3, day.AddHours(7), day.AddHours(7.25))
        ' Casey's Globex punch must appear in none of the Acme reports below.
        AddPunch(4, 2, 3, 4, day, day.AddHours(4))
        ' Before the report's seven days.
        AddPunch(2, 1, 1, 1, day.AddDays(-9), day.AddDays(-9).AddHours(5))
    End Sub

    ''' <summary>
    ''' Runs the report from the Reports menu for the chosen item and gives its lines from the
    ''' "For ..." title on, spaces collapsed and punch times left out.
    ''' </summary>
    Private Shared Function RunReport(ByVal type As String, ByVal item As String) As String
        Dim main As frmMain = StartMain()
        ' The Reports menu is only used after the administrator logs in.
        LoginAsAdmin(main)
        ' The menu item is found by its text, for example "Company TimeSheet" for type "Company".
        Dim menu As ToolStripMenuItem = main.ToolStripMenuItem1.DropDownItems.Cast(Of ToolStripMenuItem)().Single(Function(m) m.Text = type & " TimeSheet")
        Dim text As String = Nothing
        Answering(Sub() menu.PerformClick(),
                  Sub(f)
                      Dim form As frmReports = DirectCast(f, frmReports)
                      ' The item is chosen by its exact display text, such as "Avery, Pat" or
                      ' "Frame", before OK runs the report.
                      form.cboFilter.SelectedIndex = form.cboFilter.FindStringExact(item)
                      form.btnOK.PerformClick()
                      Dim file As String = Path.GetTempFileName()
                      ' The viewer's document is exported as plain text to a temporary file so its
                      ' lines can be compared.
                      Call New DataDynamics.ActiveReports.Export.Text.TextExport().Export(form.rptViewer.Document, file)
                      text = System.IO.File.ReadAllText(file)
                      form.Close()
                  End Sub)
        main.Close()
        ' Each line has its date-time stamps removed (for example "12/5/2026 8:00 AM"), its runs
        ' of spaces collapsed to one, and blank lines dropped.
        Dim lines = text.Split({vbLf}, StringSplitOptions.None).
            Select(Function(l) String.Join(" ", Regex.Replace(l, "\d+/\d+/\d+ \d+:\d+( [AP]M)?", "").Split({" "c}, StringSplitOptions.RemoveEmptyEntries))).
            Where(Function(l) l <> "")
        ' Lines before the "For ..." title are skipped, so page headers do not affect the
        ' comparison.
        Return String.Join("|", lines.SkipWhile(Function(l) Not l.StartsWith("For ")))
    End Function

    ''' <summary>
    ''' These totals are derived from the punches above. For Avery, Build is 2 + 3 = 5 and Paint is
    ''' 0.25, giving 5.25, and the punch nine days back is left out. For Acme, 3.5 + 3 + 0.25 =
    ''' 6.75.
    ''' </summary>
    <Theory>
    <InlineData("Employee", "Avery, Pat", "For Employee Avery, Pat|Employee Punch In Punch Out Hours|Project: Build|Task: Frame|Avery, Pat 2.00|Task Total: 2.00|Task: Roof|Avery, Pat 3.00|Task Total: 3.00|Project Total: 5.00|Project: Paint|Task: Walls|Avery, Pat 0.25|Task Total: 0.25|Project Total: 0.25|Report Total: 5.25")>
    <InlineData("Task", "Frame", "For Task Frame|Employee Punch In Punch Out Hours|Project: Build|Task: Frame|Avery, Pat 2.00|Blake, Pat 1.50|Task Total: 3.50|Project Total: 3.50|Report Total: 3.50")>
    <InlineData("Project", "Build", "For Project Build|Employee Punch In Punch Out Hours|Project: Build|Task: Frame|Avery, Pat 2.00|Blake, Pat 1.50|Task Total: 3.50|Task: Roof|Avery, Pat 3.00|Task Total: 3.00|Project Total: 6.50|Report Total: 6.50")>
    <InlineData("Company", "Acme", "For Company Acme|Employee Punch In Punch Out Hours|Project: Build|Task: Frame|Avery, Pat 2.00|Blake, Pat 1.50|Task Total: 3.50|Task: Roof|Avery, Pat 3.00|Task Total: 3.00|Project Total: 6.50|Project: Paint|Task: Walls|Avery, Pat 0.25|Task Total: 0.25|Project Total: 0.25|Report Total: 6.75")>
    Public Sub EachReportShowsItsPunchesGroupedWithTotals(ByVal type As String, ByVal item As String, ByVal expected As String)
        AddPunches()
        Assert.Equal(expected, RunReport(type, item))
    End Sub

    ''' <summary>Answers Mono's save dialog: types the file name and saves, or cancels.</summary>
    Private Shared Function SaveAs(ByVal file As String) As Action(Of Form)
        Return Sub(d)
                   If file Is Nothing Then
                       d.Controls.OfType(Of Button)().Single(Function(b) b.Text = "Cancel").PerformClick()
                   Else
                       ' The exact-type check skips ComboBox subclasses, and the last plain
                       ' ComboBox takes the file name.
                       d.Controls.OfType(Of ComboBox)().Last(Function(c) c.GetType() Is GetType(ComboBox)).Text = file
                       d.Controls.OfType(Of Button)().Single(Function(b) b.Text = "Save").PerformClick()
                   End If
               End Sub
    End Function

    <Fact>
    Public Sub TheShownReportIsExportedToTheChosenFileAndCancelWritesNothing()
        AddPunches()
        ' A fresh name per run avoids old files. The .xls path shares that name, so its absence
        ' shows the cancelled export wrote nothing.
        Dim pdf As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".pdf")
        Dim xls As String = Path.ChangeExtension(pdf, ".xls")
        Dim form As New frmReports("Company")
        Answering(Sub() form.ShowDialog(),
                  Sub(f)
                      form.btnOK.PerformClick()
                      ' The PDF export's dialog takes SaveAs(pdf) and the Excel export's dialog
                      ' takes SaveAs(Nothing), because Answering hands out answers in the order
                      ' the dialogs appear.
                      form.ExportToPDFToolStripMenuItem.PerformClick()
                      form.ExportToExcelToolStripMenuItem.PerformClick()
                      form.Close()
                  End Sub,
                  SaveAs(pdf), SaveAs(Nothing))
        Dim content As String = File.ReadAllText(pdf)
        Assert.StartsWith("%PDF-", content)
        ' PDF stores text as parenthesised literals, and 6.75 is Acme's report total.
        Assert.Contains("(Report Total:)", content)
        Assert.Contains("(6.75)", content)
        Assert.False(File.Exists(xls))
    End Sub

    <Fact>
    Public Sub TheDateRangeTakesPunchesAtBothEndsAndNoneOutside()
        UseFreshDatabase()
        AddCompany("Acme")
        AddProject(1, "Build")
        AddTask(1, 1, "Frame")
        AddEmployee(1, "Avery", 1111)
        Dim first As Date = #12/1/2026#, last As Date = #12/8/2026#
        ' The punches start one second before the first bound, at each bound, and one second after
        ' the last. Only the 2-hour and 3-hour punches should be returned.
        AddPunch(2, 1, 1, 1, first.AddSeconds(-1), first.AddHours(1))
        AddPunch(2, 1, 1, 1, first, first.AddHours(2))
        AddPunch(2, 1, 1, 1, last, last.AddHours(3))
        AddPunch(2, 1, 1, 1, last.AddSeconds(1), last.AddHours(4))
        Dim criteria As New ReportCriteria With {.FromDate = first, .ToDate = last, .ReportType = "Employee", .employeeID = 2}
        Dim rows As DataRowCollection = criteria.QueryResults().Tables("ReportResults").Rows
        Assert.Equal({2.0, 3.0}, rows.Cast(Of DataRow).Select(Function(r) CDbl(r("HrsWkd"))))
        ' The employee name comes back as last name, comma, first name.
        Assert.Equal("Avery, Pat", rows(0)("EmployeeName"))
    End Sub
End Class
