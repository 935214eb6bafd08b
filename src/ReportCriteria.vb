' Holds the filter values for an hours report (report type, date range and one ID per filter kind)
' and turns them into an Access SQL query. The query joins the state, employee, company, project,
' task and timecard tables. QueryResults reads the SQL property, which calls BuildQuery, which
' appends WhereClause, so every criterion must be set before QueryResults is called or SQL is
' read. The connection string comes from the AppConfiguration created in the constructor.
Imports System.Data
Imports System.Data.OleDb

Public Class ReportCriteria
    ''' <summary>
    ''' Created once in New and read only by QueryResults for its connection string.
    ''' </summary>
    Private Config As AppConfiguration
    Private _reportType As String
    Private _fromDate As Date
    Private _toDate As Date
    Private _employeeID As Integer
    Private _taskID As Integer
    Private _companyID As Integer
    ''' <summary>
    ''' IDs left unset stay 0; only the one matching ReportType is used in the filter.
    ''' </summary>
    Private _projectID As Integer

    Public Property ProjectID() As Integer
        Get
            Return _projectID
        End Get
        Set(ByVal Value As Integer)
            _projectID = Value
        End Set
    End Property

    Public Property TaskID() As Integer
        Get
            Return _taskID
        End Get
        Set(ByVal Value As Integer)
            _taskID = Value
        End Set
    End Property

    Public Property CompanyID() As Integer
        Get
            Return _companyID
        End Get
        Set(ByVal Value As Integer)
            _companyID = Value
        End Set
    End Property

    Public Property employeeID() As Integer
        Get
            Return _employeeID
        End Get
        Set(ByVal Value As Integer)
            _employeeID = Value
        End Set
    End Property

    Public Property ReportType() As String
        Get
            Return _reportType
        End Get
        Set(ByVal Value As String)
            _reportType = Value
        End Set
    End Property

    Public Property FromDate() As Date
        Get
            Return _fromDate
        End Get
        Set(ByVal Value As Date)
            _fromDate = Value
        End Set
    End Property

    Public Property ToDate() As Date
        Get
            Return _toDate
        End Get
        Set(ByVal Value As Date)
            _toDate = Value
        End Set
    End Property

    ''' <summary>
    ''' Rebuilt on every read from the current property values, so a change to any criterion shows
    ''' up in the next read.
    ''' </summary>
    Public ReadOnly Property SQL() As String
        Get
            Return BuildQuery()
        End Get
    End Property

    Public Sub New()

        Config = New AppConfiguration()

    End Sub

    ''' <summary>
    ''' The connection is opened before the Try, so a failure to open reaches the caller. A failure
    ''' in Fill is only shown in a message box, and the empty or partly filled DataSet is still
    ''' returned after the connection is closed.
    ''' </summary>
    Friend Function QueryResults() As DataSet
        Dim conString As String
        conString = Config.ConnectionString


        Dim OLECnn As OleDbConnection
        Dim OLEDAp As OleDbDataAdapter
        Dim DS As DataSet

        'connect to the db
        OLECnn = New OleDbConnection(conString)

        OLECnn.Open()
        'The data Adapter object is the Active Object
        OLEDAp = New OleDbDataAdapter(SQL, OLECnn)

        DS = New DataSet
        Try
            ' Callers find the rows under the table name "ReportResults".
            OLEDAp.Fill(DS, "ReportResults")
        Catch e As Exception
            MessageBox.Show(e.Message)
        End Try
        OLECnn.Close()

        Return DS
    End Function

    ''' <summary>
    ''' HrsWkd is the DateDiff in seconds divided by 60 twice, so a punch from 08:00 to 16:30 gives
    ''' 30600 s, which becomes 8.5 hours. Every selected expression is repeated in GROUP BY and
    ''' there are no aggregates, so the grouping only merges identical rows.
    ''' </summary>
    Friend Function BuildQuery() As String
        'EMPLOYEE HOURS BY PROJECT BY TIMES REPORT
        Dim strQuery As String = "SELECT c.CompanyName, c.AddressLine1, c.AddressLine2, c.City, s.StateCode , Format([Zip],""00000-0000"") AS Expr1, Format$([Phone],""(000) 000-0000"") AS Expr2, Format$([Fax],""(000) 000-0000"") AS Expr3, p.ProjectName, t.TaskName, e.LastName+', '+e.FirstName AS EmployeeName, e.RegPayRate, e.OTPayRate, et.PunchInTime, et.PunchOutTime, (DateDiff(""s"",[PunchInTime],[PunchOutTime])/60)/60 AS HrsWkd, et.CompanyID, et.ProjectID, et.TaskID, et.EmployeeID"
        strQuery &= "  FROM tblState s, tblemployee e, tblcompanyinfo c, tblproject p, tbltask t, tblemployeetimecard et where(c.companyid = p.companyid) and t.projectid = p.projectid and s.stateid = c.state and e.employeeid = et.employeeid and t.taskid = et.taskid "
        strQuery &= WhereClause()
        strQuery &= " GROUP BY c.CompanyName, c.AddressLine1, c.AddressLine2, c.City, s.StateCode, Format([Zip],""00000-0000""), Format$([Phone],""(000) 000-0000""), Format$([Fax],""(000) 000-0000""), p.ProjectName, t.TaskName, e.RegPayRate, e.OTPayRate, et.PunchInTime, et.PunchOutTime, (DateDiff(""s"",[PunchInTime],[PunchOutTime])/60)/60, et.CompanyID, et.ProjectID, et.TaskID, et.EmployeeID, e.LastName, e.FirstName"
        strQuery &= " ORDER BY c.CompanyName, p.ProjectName, t.TaskName, e.LastName+', '+e.FirstName, et.PunchInTime"

        Return strQuery
    End Function
    ''' <summary>
    ''' Starts with " and" because the FROM part already opens the WHERE. BETWEEN includes both
    ''' ends, so a ToDate with no time part stops at midnight at the start of that day. Jet reads
    ''' a #date# month first, so the dates are written that way whatever the regional settings.
    ''' </summary>
    Private Function WhereClause() As String
        Dim strWC As String = ""

        'DATE QUALIFIERS ARE INCLUDED IN THIS REPORTS QUERY
        strWC = " and PunchInTime between #" & FromDate.ToString("MM/dd/yyyy HH:mm:ss", Globalization.CultureInfo.InvariantCulture) & "# and #" & ToDate.ToString("MM/dd/yyyy HH:mm:ss", Globalization.CultureInfo.InvariantCulture) & "#"

        ' Any other ReportType, including an unset one, adds no ID filter, so the report covers
        ' every company, project, task and employee within the dates.
        Select Case ReportType
            Case "Employee" 'thru employeesbox control
                ' The integer ID is joined to the query as plain digits, with no quoting.
                strWC = strWC & " and e.employeeid = " & employeeID
            Case "Company" 'thru companybox control
                strWC = strWC & " and c.CompanyID = " & CompanyID
            Case "Project" 'through projectID from projectcntrl when projectbox is clicked
                strWC = strWC & " and p.ProjectID = " & ProjectID
            Case "Task"
                strWC = strWC & " and t.TaskID = " & TaskID
        End Select

        Return strWC
    End Function

End Class
