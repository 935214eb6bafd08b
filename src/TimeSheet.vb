' ActiveReports report that loads its layout from an embedded rpx resource and binds its section
' and control fields from that layout. It then sets the header labels from the constructor
' arguments. The constructor calls InitializeReport before touching any label, because every
' control field stays Nothing until the layout is loaded and bound. Rows pass through project and
' task group headers, a detail band and two group footers. The report footer closes the report.
' The data source is exposed through the public ds field.
Imports DataDynamics.ActiveReports
Imports DataDynamics.ActiveReports.Document

Public Class TimeSheet
    Inherits ActiveReport
#Region "ActiveReport Designer generated code"

    Private _title As String

    Public Property Title() As String
        Get
            Return _title
        End Get
        Set(ByVal value As String)
            _title = value
        End Set
    End Property

    ''' <summary>
    ''' Example: ("Project", "Week 1", "Website") gives "Project TimeSheet" and "For Project
    ''' Website". A ReportType outside the four cases leaves both labels with their layout text.
    ''' </summary>
    Public Sub New(ByVal ReportType As String, ByVal TimeRange As String, ByVal ReportTitleString As String)
        MyBase.New()

        'This call is required by the ActiveReports Designer.
        InitializeReport()

        Select Case ReportType
            Case "Employee"
                lblReportHeader.Text = "Employee TimeSheet"
                lblHeader.Text = "For Employee " & ReportTitleString
            Case "Company"
                lblReportHeader.Text = "Company TimeSheet"
                lblHeader.Text = "For Company " & ReportTitleString
            Case "Project"
                lblReportHeader.Text = "Project TimeSheet"
                lblHeader.Text = "For Project " & ReportTitleString
            Case "Task"
                lblReportHeader.Text = "Task TimeSheet"
                lblHeader.Text = "For Task " & ReportTitleString
        End Select
        ' The time range label is set whatever ReportType is.
        lblTimeRange.Text = TimeRange

    End Sub
    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    Private WithEvents ReportHeader As DataDynamics.ActiveReports.ReportHeader = Nothing
    Private WithEvents PageHeader As DataDynamics.ActiveReports.PageHeader = Nothing
    Private WithEvents ghProject As DataDynamics.ActiveReports.GroupHeader = Nothing
    Private WithEvents ghTask As DataDynamics.ActiveReports.GroupHeader = Nothing
    Private WithEvents Detail As DataDynamics.ActiveReports.Detail = Nothing
    Private WithEvents GroupFooter2 As DataDynamics.ActiveReports.GroupFooter = Nothing
    Private WithEvents GroupFooter1 As DataDynamics.ActiveReports.GroupFooter = Nothing
    Private WithEvents PageFooter As DataDynamics.ActiveReports.PageFooter = Nothing
    Private WithEvents ReportFooter As DataDynamics.ActiveReports.ReportFooter = Nothing
    ''' <summary>
    ''' Holds the data source that comes with the loaded layout. It is public, so code outside the
    ''' report can reach it before the report runs.
    ''' </summary>
    Public ds As DataDynamics.ActiveReports.DataSources.OleDBDataSource = Nothing
    Private txtCompanyName As DataDynamics.ActiveReports.TextBox = Nothing
    Private lblReportHeader As DataDynamics.ActiveReports.Label = Nothing
    Private txtAddressLine1 As DataDynamics.ActiveReports.TextBox = Nothing
    Private txtAddressLine2 As DataDynamics.ActiveReports.TextBox = Nothing
    Private txtCity As DataDynamics.ActiveReports.TextBox = Nothing
    Private txtStateCode As DataDynamics.ActiveReports.TextBox = Nothing
    Private txtExpr1 As DataDynamics.ActiveReports.TextBox = Nothing
    Private lblTimeRange As DataDynamics.ActiveReports.Label = Nothing
    Private Picture As DataDynamics.ActiveReports.Picture = Nothing
    Private lblHeader As DataDynamics.ActiveReports.Label = Nothing
    Private txtProjectName As DataDynamics.ActiveReports.TextBox = Nothing
    Private txtTaskName As DataDynamics.ActiveReports.TextBox = Nothing
    Private txtEmployeeName As DataDynamics.ActiveReports.TextBox = Nothing
    Private txtPunchInTime As DataDynamics.ActiveReports.TextBox = Nothing
    Private txtPunchOutTime As DataDynamics.ActiveReports.TextBox = Nothing
    Private txtHrsWkd As DataDynamics.ActiveReports.TextBox = Nothing
    Private txtHrsWkd1 As DataDynamics.ActiveReports.TextBox = Nothing
    Private Label2 As DataDynamics.ActiveReports.Label = Nothing
    Private txtHrsWkd2 As DataDynamics.ActiveReports.TextBox = Nothing
    Private Label1 As DataDynamics.ActiveReports.Label = Nothing
    Private txtHrsWkd3 As DataDynamics.ActiveReports.TextBox = Nothing
    Private Label As DataDynamics.ActiveReports.Label = Nothing

    Public Sub InitializeReport()
        ' The resource name must match the embedded rpx exactly. That file defines every section
        ' and control bound below.
        Me.LoadLayout(Me.GetType, "RENBEDOR.TimeClock.TimeSheet.rpx")
        ' This converts the layout's DataSource to an OleDB source. A layout carrying another kind
        ' of source would fail here at runtime.
        Me.ds = DataSource
        ' Sections are looked up by name, so each name must exist in the rpx.
        Me.ReportHeader = Me.Sections("ReportHeader")
        Me.PageHeader = Me.Sections("PageHeader")
        Me.ghProject = Me.Sections("ghProject")
        Me.ghTask = Me.Sections("ghTask")
        Me.Detail = Me.Sections("Detail")
        Me.GroupFooter2 = Me.Sections("GroupFooter2")
        Me.GroupFooter1 = Me.Sections("GroupFooter1")
        Me.PageFooter = Me.Sections("PageFooter")
        Me.ReportFooter = Me.Sections("ReportFooter")
        ' Controls are taken by position within their section, not by name. Reordering or
        ' inserting controls in the designer shifts these indexes and binds the wrong control or
        ' fails the cast.
        Me.txtCompanyName = Me.ReportHeader.Controls(0)
        Me.lblReportHeader = Me.ReportHeader.Controls(1)
        Me.txtAddressLine1 = Me.ReportHeader.Controls(2)
        Me.txtAddressLine2 = Me.ReportHeader.Controls(3)
        Me.txtCity = Me.ReportHeader.Controls(4)
        Me.txtStateCode = Me.ReportHeader.Controls(5)
        Me.txtExpr1 = Me.ReportHeader.Controls(6)
        Me.lblTimeRange = Me.ReportHeader.Controls(7)
        Me.Picture = Me.ReportHeader.Controls(8)
        Me.lblHeader = Me.ReportHeader.Controls(9)
        ' Each group header contributes a single text box at index 0.
        Me.txtProjectName = Me.ghProject.Controls(0)
        Me.txtTaskName = Me.ghTask.Controls(0)
        Me.txtEmployeeName = Me.Detail.Controls(0)
        Me.txtPunchInTime = Me.Detail.Controls(1)
        Me.txtPunchOutTime = Me.Detail.Controls(2)
        Me.txtHrsWkd = Me.Detail.Controls(3)
        ' Each group footer holds a text box at index 0 followed by a label at index 1.
        Me.txtHrsWkd1 = Me.GroupFooter2.Controls(0)
        Me.Label2 = Me.GroupFooter2.Controls(1)
        Me.txtHrsWkd2 = Me.GroupFooter1.Controls(0)
        Me.Label1 = Me.GroupFooter1.Controls(1)
        ' The report footer follows the same text box then label order.
        Me.txtHrsWkd3 = Me.ReportFooter.Controls(0)
        Me.Label = Me.ReportFooter.Controls(1)
    End Sub
#End Region

End Class
