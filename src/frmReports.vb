' A form that lets the user pick one employee, project, task or company and a date range, then
' runs a TimeSheet report for that choice and shows it in the viewer. A popup menu saves the shown
' report in one of five file formats. The constructor fixes the report kind and fills the filter
' list. btnOK_Click reads that same kind back from _reporttype to decide which ID field of
' ReportCriteria gets the selected value. Each export writes whatever document the viewer holds at
' that moment.
Imports DataDynamics
Public Class frmReports

    ''' <summary>
    ''' Set once in the constructor. Only "Employee", "Project" and "Company" get their own branch
    ''' in btnOK_Click; any other value is treated as a task.
    ''' </summary>
    Private _reporttype As String

    Public Sub New(ByVal reportType As String)
        Dim utils As New clsUtilities
        _reporttype = reportType
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' A reportType matching none of the four cases leaves the label and the list as the
        ' designer set them.
        Select Case reportType
            Case "Employee"
                lblFilter.Text = "Employee Name:"
                Dim employees As DataSet = utils.ReturnAllEmployees
                cboFilter.Text = ""
                cboFilter.DataSource = employees.Tables("AllEmployees")
                cboFilter.DisplayMember = "EmployeeName"
                cboFilter.ValueMember = "EmployeeID"
            Case "Project"
                lblFilter.Text = "Project Name:"
                Dim Projects As DataSet = utils.ReturnAllProjects
                cboFilter.DataSource = Projects.Tables("AllProjects")
                cboFilter.ValueMember = "ProjectID"
                cboFilter.DisplayMember = "ProjectName"
            Case "Task"
                lblFilter.Text = "Task Name:"
                Dim Tasks As DataSet = utils.ReturnAllTasks
                cboFilter.DataSource = Tasks.Tables("Alltasks")
                cboFilter.ValueMember = "TaskID"
                cboFilter.DisplayMember = "TaskName"
            Case "Company"
                lblFilter.Text = "Compnay Name:"
                Dim allcompanies As DataSet = utils.ReturnCompanies
                cboFilter.DataSource = allcompanies.Tables("Companies")
                cboFilter.ValueMember = "CompanyID"
                cboFilter.DisplayMember = "CompanyName"
        End Select
    End Sub

    Private Sub frmReports_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The default range runs from six days before now to one day after now, so opening the
        ' form on day 10 gives day 4 to day 11.
        dtStartDate.Value = DateAdd(DateInterval.Day, -6, Now)
        dtEndDate.Value = DateAdd(DateInterval.Day, 1, Now)
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Cursor = Cursors.WaitCursor
        Dim qryResults As New ReportCriteria
        ' The title part is both dates in short-date form joined by " To ". The last argument is
        ' the filter's shown text, not its ID.
        Dim report As New TimeSheet(_reporttype, Format(dtStartDate.Value, "d") & " To " & Format(dtEndDate.Value, "d"), cboFilter.Text)
        With qryResults
            ' Formatting to a short date and converting back drops the time of day, so both
            ' criteria dates hold midnight of the chosen day.
            .FromDate = CDate(Format(dtStartDate.Value, "d"))
            .ToDate = CDate(Format(dtEndDate.Value, "d"))
            .ReportType = _reporttype
            Select Case _reporttype
                Case "Employee"
                    .employeeID = CInt(cboFilter.SelectedValue)
                Case "Project"
                    .ProjectID = CInt(cboFilter.SelectedValue)
                Case "Company"
                    .CompanyID = CInt(cboFilter.SelectedValue)
                ' This branch covers "Task" and any other kind. If nothing is selected,
                ' SelectedValue is Nothing and CInt gives 0.
                Case Else
                    .TaskID = CInt(cboFilter.SelectedValue)
            End Select
        End With

        ' The results must hold a table named "ReportResults", which DataMember selects.
        report.DataSource = qryResults.QueryResults
        report.DataMember = "ReportResults"
        ' The report is run before its document goes to the viewer, so the viewer gets the
        ' finished pages.
        report.Run(False)
        rptViewer.Document = report.Document
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub mnuPopup_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles mnuPopup.Opening

    End Sub

    Private Sub ExportToExcelToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportToExcelToolStripMenuItem.Click
        ' Excel uses the form's XlsExport1 component; the other formats create a new exporter for
        ' each save.
        SaveShownReport("Excel Files (*.xls)|*.xls", Sub(file) XlsExport1.Export(rptViewer.Document, file))
    End Sub

    Private Sub ExportToPDFToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportToPDFToolStripMenuItem.Click
        SaveShownReport("PDF Files (*.pdf)|*.pdf", Sub(file) Call New ActiveReports.Export.Pdf.PdfExport().Export(rptViewer.Document, file))
    End Sub

    Private Sub ExportToTextToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportToTextToolStripMenuItem.Click
        SaveShownReport("Text Files (*.txt)|*.txt", Sub(file) Call New ActiveReports.Export.Text.TextExport().Export(rptViewer.Document, file))
    End Sub

    Private Sub ExportToHTMLToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportToHTMLToolStripMenuItem.Click
        SaveShownReport("HTML Files (*.html)|*.html", Sub(file) Call New ActiveReports.Export.Html.HtmlExport().Export(rptViewer.Document, file))
    End Sub

    Private Sub ExportToTIFFToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportToTIFFToolStripMenuItem.Click
        SaveShownReport("TIFF Files (*.tif)|*.tif", Sub(file) Call New ActiveReports.Export.Tiff.TiffExport().Export(rptViewer.Document, file))
    End Sub

    ''' <summary>
    ''' Asks for the file with Dialog and writes the shown report there in that format; cancelling
    ''' the dialog writes nothing.
    ''' </summary>
    Private Sub SaveShownReport(ByVal filter As String, ByVal write As Action(Of String))
        ' The one Dialog is shared by all five exports, so its filter is reset each time to match
        ' the chosen format.
        Dialog.Filter = filter
        If Dialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then write(Dialog.FileName)
    End Sub
End Class
