' Keeps one set of company, project, task and employee values that callers fill through the
' properties, then turns those values into SQL text for inserts, updates and deletes, all run
' through ExecuteQuery. The Return methods read with OLE DB either into named DataSet tables for
' binding or straight back into the same fields. The fields are shared state: CompanyID,
' ProjectID, TaskID and EmployeeID scope the filtered reads, the updates, the deletes and
' clock-in, so set them before calling those methods. Every database call opens and closes its own
' connection from Config. Two ComboBox helpers find an item by bound value or by text, and three
' methods track open time-card punches.
Imports System.Data.OleDb
Imports System.Data.SqlClient

Public Class clsUtilities

#Region "Variable Declarations"
    ''' <summary>
    ''' Backing fields for the properties; the data methods read and write these directly rather
    ''' than going through the properties.
    ''' </summary>
    Private _companyID As Integer
    Private _companyName As String
    Private _addressLine1 As String
    Private _addressLine2 As String
    Private _City As String
    ''' <summary>
    ''' Holds an integer state key, not a state code; zero is the unset value, and SaveCompanyData
    ''' rejects it.
    ''' </summary>
    Private _state As Integer
    Private _zipcode As String
    Private _phone As String
    Private _fax As String
    Private _projectID As Integer
    Private _ProjectName As String
    Private _taskID As Integer
    Private _taskName As String
    Private _firstName As String
    Private _lastName As String
    Private _supervisorID As Integer
    Private _regPayRate As Decimal
    Private _otPayRate As Decimal
    Private _employeeID As Integer
    ''' <summary>
    ''' Besides the property setter, CorrectPin and ReturnEmployee overwrite this with the PIN
    ''' stored for an employee.
    ''' </summary>
    Private _PIN As Integer
    Private _Admin As Boolean
    Private _Active As Boolean


    ''' <summary>
    ''' Used only for its connection string, which every method passes to a new OleDbConnection.
    ''' </summary>
    Private Config As New AppConfiguration

#End Region
#Region "Properties"
    Public Property Admin() As Boolean
        Get
            Return _Admin
        End Get
        Set(ByVal Value As Boolean)
            _Admin = Value
        End Set
    End Property
    Public Property Active() As Boolean
        Get
            Return _Active
        End Get
        Set(ByVal Value As Boolean)
            _Active = Value
        End Set
    End Property

    Public Property EmployeeID() As Integer
        Get
            Return _employeeID
        End Get
        Set(ByVal Value As Integer)
            _employeeID = Value
        End Set
    End Property

    Public Property LastName() As String
        Get
            Return _lastName
        End Get
        Set(ByVal Value As String)
            _lastName = Value
        End Set
    End Property

    Public Property FirstName() As String
        Get
            Return _firstName
        End Get
        Set(ByVal Value As String)
            _firstName = Value
        End Set
    End Property

    Public Property supervisorid() As Integer
        Get
            Return _supervisorID
        End Get
        Set(ByVal Value As Integer)
            _supervisorID = Value
        End Set

    End Property

    Public Property RegPayRate() As Decimal
        Get
            Return _regPayRate
        End Get
        Set(ByVal Value As Decimal)
            _regPayRate = Value
        End Set
    End Property

    Public Property OTPayRate() As Decimal
        Get
            Return _otPayRate
        End Get
        Set(ByVal Value As Decimal)
            _otPayRate = Value
        End Set
    End Property

    Public Property PIN() As Integer
        Get
            Return _PIN
        End Get
        Set(ByVal Value As Integer)
            _PIN = Value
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

    Public Property TaskName() As String
        Get
            Return _taskName
        End Get
        Set(ByVal Value As String)
            _taskName = Value
        End Set
    End Property

    Public Property ProjectID() As Integer
        Get
            Return _projectID
        End Get
        Set(ByVal Value As Integer)
            _projectID = Value
        End Set
    End Property

    Public Property ProjectName() As String
        Get
            Return _ProjectName
        End Get
        Set(ByVal Value As String)
            _ProjectName = Value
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
    Public Property CompanyName() As String
        Get
            Return _companyName
        End Get
        Set(ByVal Value As String)
            _companyName = Value
        End Set
    End Property

    Public Property AddressLine1() As String
        Get
            Return _addressLine1
        End Get
        Set(ByVal Value As String)
            _addressLine1 = Value
        End Set
    End Property

    Public Property AddressLine2() As String
        Get
            Return _addressLine2
        End Get
        Set(ByVal Value As String)
            _addressLine2 = Value
        End Set
    End Property

    Public Property City() As String
        Get
            Return _City
        End Get
        Set(ByVal Value As String)
            _City = Value
        End Set
    End Property

    Public Property State() As Integer
        Get
            Return _state
        End Get
        Set(ByVal Value As Integer)
            _state = Value
        End Set
    End Property

    Public Property zip() As String
        Get
            Return _zipcode
        End Get
        Set(ByVal Value As String)
            _zipcode = Value
        End Set
    End Property

    Public Property Phone() As String
        Get
            Return _phone
        End Get
        Set(ByVal Value As String)
            _phone = Value
        End Set
    End Property

    Public Property Fax() As String
        Get
            Return _fax
        End Get
        Set(ByVal Value As String)
            _fax = Value
        End Set
    End Property

#End Region

    ''' <summary>
    ''' Shows a warning and returns False without touching the database when a required value is
    ''' missing; otherwise returns what ExecuteQuery reports.
    ''' </summary>
    Friend Function SaveCompanyData() As Boolean
        ' VB string equality treats Nothing as "", so a name that was never set also fails this
        ' check.
        If _companyName = "" Then
            MessageBox.Show("Please Enter Company Name", "Form Incomplete", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End If
        ' Zero is the Integer default, so this catches a state that was never chosen.
        If State = 0 Then
            MessageBox.Show("Please select State", "Form Incomplete", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End If
        Dim SQL As String
        SQL = "Insert into tblcompanyInfo (CompanyName, AddressLine1, AddressLIne2, City, State, Zip, Phone, Fax) values ("
        ' Each text value has its single quotes doubled before being wrapped in quotes, so O'Hara
        ' is written as 'O''Hara'.
        SQL = SQL & "'" & Replace(_companyName, "'", "''") & "',"
        SQL = SQL & "'" & Replace(_addressLine1, "'", "''") & "',"
        SQL = SQL & "'" & Replace(_addressLine2, "'", "''") & "',"
        SQL = SQL & "'" & Replace(_City, "'", "''") & "',"
        ' The state key is numeric, so it goes in without quotes.
        SQL = SQL & _state & ","
        SQL = SQL & "'" & Replace(_zipcode, "'", "''") & "',"
        SQL = SQL & "'" & Replace(_phone, "'", "''") & "',"
        SQL = SQL & "'" & Replace(_fax, "'", "''") & "')"
        Return ExecuteQuery(SQL)
    End Function

    ''' <summary>
    ''' Rewrites every column of the one row whose key equals _companyID, with no validation, and
    ''' ignores whether ExecuteQuery succeeded.
    ''' </summary>
    Friend Sub UpdateCompanyData()
        Dim SQL As String

        SQL = "Update tblcompanyInfo set CompanyName = '" & Replace(_companyName, "'", "''") & "',"
        SQL = SQL & "AddressLine1 = '" & Replace(_addressLine1, "'", "''") & "',"
        SQL = SQL & "AddressLIne2 = '" & Replace(_addressLine2, "'", "''") & "',"
        SQL = SQL & "City='" & Replace(_City, "'", "''") & "',"
        SQL = SQL & " State= " & _state & ","
        SQL = SQL & " Zip= '" & Replace(_zipcode, "'", "''") & "',"
        SQL = SQL & " Phone= '" & Replace(_phone, "'", "''") & "',"
        SQL = SQL & " Fax= '" & Replace(Fax, "'", "''") & "'"
        SQL = SQL & "Where CompanyID = " & _companyID
        ExecuteQuery(SQL)
    End Sub

    ''' <summary>
    ''' Only the name is checked; the new project is attached to whatever _companyID holds.
    ''' </summary>
    Friend Function SaveProject() As Boolean
        If ProjectName = "" Then
            MessageBox.Show("Please Enter Project Name", "Form Incomplete", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End If
        Dim sql As String = "Insert into tblProject (CompanyID, ProjectName) values (" & _companyID & ",'" & Replace(_ProjectName, "'", "''") & "')"
        Return ExecuteQuery(sql)
    End Function

    Friend Sub UpdateProject()
        Dim sql As String
        ' Matches on both ProjectID and CompanyID, so when the company field does not match the
        ' project nothing is renamed.
        sql = "Update tblProject Set ProjectName ='" & Replace(_ProjectName, "'", "''") & "' where ProjectID = " & _projectID & " and CompanyID = " & _companyID
        ExecuteQuery(sql)
    End Sub

    Friend Function SaveTask() As Boolean
        If _taskName = "" Then
            MessageBox.Show("Please Enter Task Name", "Form Incomplete", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End If
        ' The task is tied to the current company and project fields, so both must be set first.
        Dim sql As String = "Insert into tblTask (CompanyID, ProjectID, TaskName) values (" & _companyID & "," & _projectID & ",'" & Replace(_taskName, "'", "''") & "')"
        Return ExecuteQuery(sql)
    End Function

    Friend Sub UpdateTask()
        ' Unlike UpdateProject, this matches on TaskID alone.
        Dim sql As String = "Update tblTask set TaskName = '" & Replace(_taskName, "'", "''") & "' where TaskID = " & _taskID
        ExecuteQuery(sql)
    End Sub

    Friend Function SaveEmployee() As Boolean
        Dim sql As String

        ' Only the last name is required; an empty first name is saved as it is.
        If LastName = "" Then
            MessageBox.Show("Please Enter Employee Name", "Form Incomplete", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End If

        ' Booleans turn into the text True or False, which Jet reads as boolean literals. Admin
        ' and Active reach the table as EmpActive through these. Str writes the pay rates with a
        ' decimal point whatever the regional settings.
        sql = "Insert into tblEmployee (SupervisorID, PIN, RegPayRate, LastName, FirstName, OTPayRate, CompanyID, Admin, EmpActive) " & _
              "Values (" & _supervisorID & "," & _PIN & "," & Str(_regPayRate) & ",'" & Replace(_lastName, "'", "''") & "','" & Replace(_firstName, "'", "''") & "'," & Str(_otPayRate) & "," & _companyID & "," & _Admin & ", " & _Active & ")"
        Return ExecuteQuery(sql)

    End Function

    ''' <summary>
    ''' Overwrites every column, CompanyID included, so the employee ends up under whatever
    ''' _companyID holds; the row is chosen by _employeeID only.
    ''' </summary>
    Friend Sub UpdateEmployee()
        Dim sql As String

        sql = "Update tblEmployee set SupervisorID = " & _supervisorID & ", "
        sql = sql & " PIN = " & _PIN & ", "
        ' Str puts a leading space before a positive value, so 12.5 becomes " 12.5", which the SQL
        ' parser ignores.
        sql = sql & " RegPayRate=" & Str(_regPayRate) & ","
        sql = sql & " LastName ='" & Replace(_lastName, "'", "''") & "',"
        sql = sql & " FirstName = '" & Replace(_firstName, "'", "''") & "',"
        sql = sql & " OTPayRate = " & Str(_otPayRate) & ","
        sql = sql & " CompanyID = " & _companyID & ","
        sql = sql & " Admin = " & _Admin & ","
        sql = sql & " EmpActive = " & _Active
        sql = sql & " Where EmployeeID= " & _employeeID

        ExecuteQuery(sql)

    End Sub

    ''' <summary>
    ''' This loads the stored PIN into the PIN property and then compares. If no employee matches,
    ''' no PIN is correct.
    ''' </summary>
    Friend Function CorrectPin(ByVal employeeID As Integer, ByVal Pin As Integer) As Boolean
        Dim myConnection As New OleDbConnection(Config.ConnectionString)
        ' The lookup uses the employee ID alone, with no company filter.
        Dim objCmd As New OleDbCommand("Select Pin from tblEmployee Where EmployeeID = " & employeeID, myConnection)
        myConnection.Open()
        Dim dr As OleDbDataReader = objCmd.ExecuteReader()
        Dim found As Boolean = False
        While dr.Read()
            ' Saving the stored value into _PIN means a later UpdateEmployee writes back this
            ' stored PIN unless the property is set again.
            _PIN = dr.GetInt32(0)
            found = True
            dr.NextResult()
        End While

        dr.Close()
        myConnection.Close()
        ' With a stored 1234, entering 1234 returns True. When no row is read, found stays False,
        ' so a leftover _PIN equal to the entry cannot pass.
        If found AndAlso Pin = _PIN Then
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' Returns a "Companies" table pairing ID with name, the shape a ComboBox needs when its value
    ''' member is the ID that FindKey searches.
    ''' </summary>
    Friend Function ReturnCompanies() As DataSet
        Dim myConnection As New OleDbConnection(Config.ConnectionString)
        myConnection.Open()
        Dim Adapt As New OleDbDataAdapter("Select CompanyID,CompanyName from tblCompanyInfo", myConnection)
        Dim DS As New DataSet
        Adapt.Fill(DS, "Companies")
        myConnection.Close()
        Return DS

    End Function

    ''' <summary>
    ''' Returns projects of every company; ReturnProjects is the per-company version.
    ''' </summary>
    Friend Function ReturnAllProjects() As DataSet
        Dim myConnection As New OleDbConnection(Config.ConnectionString)
        myConnection.Open()
        Dim Adapt As New OleDbDataAdapter("Select ProjectID, ProjectName from tblProject", myConnection)
        Dim DS As New DataSet
        Adapt.Fill(DS, "AllProjects")
        myConnection.Close()
        Return DS

    End Function

    Friend Function ReturnProjects() As DataSet
        Dim myConnection As New OleDbConnection(Config.ConnectionString)
        myConnection.Open()
        ' Only projects of the company in _companyID are returned.
        Dim Adapt As New OleDbDataAdapter("Select ProjectID, ProjectName from tblProject where CompanyID = " & _companyID, myConnection)
        Dim DS As New DataSet
        Adapt.Fill(DS, "Projects")
        myConnection.Close()
        Return DS

    End Function

    ''' <summary>
    ''' Returns tasks of every company and project, in the "AllTasks" table.
    ''' </summary>
    Friend Function ReturnAllTasks() As DataSet
        Dim myConnection As New OleDbConnection(Config.ConnectionString)
        myConnection.Open()
        Dim adapt As New OleDbDataAdapter("Select TaskID, TaskName from tblTask", myConnection)
        Dim DS As New DataSet
        adapt.Fill(DS, "AllTasks")
        myConnection.Close()
        Return DS
    End Function

    Friend Function ReturnTasks() As DataSet
        Dim myConnection As New OleDbConnection(Config.ConnectionString)
        myConnection.Open()
        ' Both _companyID and _projectID must be set, since each filters the rows.
        Dim adapt As New OleDbDataAdapter("Select TaskID, TaskName from tblTask where CompanyID = " & _companyID & " and ProjectID = " & _projectID, myConnection)
        Dim DS As New DataSet
        adapt.Fill(DS, "Tasks")
        myConnection.Close()
        Return DS

    End Function

    Friend Function returnStates() As DataSet
        Dim myConnection As New OleDbConnection(Config.ConnectionString)
        myConnection.Open()
        ' Rows pair StateID with StateCode in a "States" table.
        Dim Adapt As New OleDbDataAdapter("Select StateID,StateCode from tblState", myConnection)
        Dim DS As New DataSet
        Adapt.Fill(DS, "States")
        myConnection.Close()
        Return DS

    End Function

    ''' <summary>
    ''' Loads the row into the fields instead of returning it. _companyID is not set from the
    ''' argument, so set CompanyID too before calling UpdateCompanyData. If no row matches, the
    ''' fields keep their earlier values.
    ''' </summary>
    Friend Sub ReturnCompany(ByVal CompanyID As Integer)
        Dim myConnection As New OleDbConnection(Config.ConnectionString)
        Dim objCmd As New OleDbCommand("Select CompanyName, AddressLine1, AddressLine2, City, State, Zip, Phone,Fax " & _
                                       "from tblCompanyInfo where CompanyID = " & CompanyID, myConnection)
        myConnection.Open()
        Dim dr As OleDbDataReader = objCmd.ExecuteReader()
        While dr.Read()
            ' GetString and GetInt32 need non-null values, so every selected column must hold data
            ' for this row.
            _companyName = dr.GetString(0)
            _addressLine1 = dr.GetString(1)
            _addressLine2 = dr.GetString(2)
            _City = dr.GetString(3)
            _state = dr.GetInt32(4)
            _zipcode = dr.GetString(5)
            _phone = dr.GetString(6)
            _fax = dr.GetString(7)
            dr.NextResult()
        End While
        dr.Close()
        myConnection.Close()
    End Sub

    ''' <summary>
    ''' Fills the employee fields from one row; the argument does not change _employeeID.
    ''' </summary>
    Friend Sub ReturnEmployee(ByVal EmployeeID As Integer)
        Dim myConnection As New OleDbConnection(Config.ConnectionString)
        Dim dr As OleDbDataReader
        ' Besides the argument, the CompanyID here is the property, so the company must be set
        ' first, or no row is found and the fields stay unchanged.
        Dim sql As String = "SELECT  SupervisorID, PIN,  RegPayRate, " & _
                        "LastName, FirstName, OTPayRate, Admin, EmpActive FROM tblEmployee where employeeid = " & EmployeeID & " and companyID = " & CompanyID
        Dim objCmD As New OleDbCommand(sql, myConnection)
        myConnection.Open()
        dr = objCmD.ExecuteReader
        While dr.Read
            _supervisorID = dr.GetInt32(0)
            _PIN = dr.GetInt32(1)
            _regPayRate = dr.GetDecimal(2)
            _lastName = dr.GetString(3)
            _firstName = dr.GetString(4)
            _otPayRate = dr.GetDecimal(5)
            _Admin = dr.GetBoolean(6)
            _Active = dr.GetBoolean(7)
            dr.NextResult()
        End While
        dr.Close()
        myConnection.Close()
    End Sub

    Friend Function ReturnAllEmployees() As DataSet
        Dim myConnection As New OleDbConnection(Config.ConnectionString)
        myConnection.Open()
        ' Jet's & joins the names, so Smith and Ann come back as "Smith, Ann" in EmployeeName.
        Dim Adapt As New OleDbDataAdapter("Select EmployeeID, LastName &', '& FirstName as EmployeeName from tblEmployee", myConnection)
        Dim DS As New DataSet
        ' A failing Fill is shown in a message box, and the DataSet is still returned, possibly
        ' without the "AllEmployees" table.
        Try
            Adapt.Fill(DS, "AllEmployees")
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally

        End Try
        myConnection.Close()
        Return DS
    End Function

    Friend Function returnEmployees() As DataSet
        Dim myConnection As New OleDbConnection(Config.ConnectionString)
        myConnection.Open()
        ' Only active employees of _companyID are returned.
        Dim Adapt As New OleDbDataAdapter("Select EmployeeID, LastName &', '& FirstName as EmployeeName from tblEmployee where companyid = " & _companyID & " AND EmpActive = True", myConnection)
        Dim DS As New DataSet
        Try
            Adapt.Fill(DS, "Employees")
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

        myConnection.Close()
        Return DS

    End Function

    Friend Function returnAllCompanyEmployees() As DataSet
        Dim myConnection As New OleDbConnection(Config.ConnectionString)
        myConnection.Open()
        ' Same table name as returnEmployees, but inactive employees are included.
        Dim Adapt As New OleDbDataAdapter("Select EmployeeID, LastName &', '& FirstName as EmployeeName from tblEmployee where companyid = " & _companyID, myConnection)
        Dim DS As New DataSet
        Try
            Adapt.Fill(DS, "Employees")
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

        myConnection.Close()
        Return DS

    End Function


    ''' <summary>
    ''' Finds an item by setting SelectedIndex to each index in turn, so it fires selection-change
    ''' events and leaves the combo on the match, or on the last item when none matches. For bound
    ''' values 3, 7, 9, searching 7 returns 1. An empty combo returns -1 and its selection is left
    ''' alone.
    ''' </summary>
    Friend Function FindKey(ByVal KeyValue As Integer, ByVal Control As ComboBox) As Integer
        Dim i As Integer
        For i = 0 To Control.Items.Count - 1
            Control.SelectedIndex = i
            ' SelectedValue must convert to Integer, which needs a value member bound to an
            ' integer column.
            If CType(Control.SelectedValue, Integer) = KeyValue Then Return i
        Next
        Return -1
    End Function

    ''' <summary>
    ''' Works like FindKey but compares the displayed text case-insensitively, so "ohio" matches
    ''' "OHIO".
    ''' </summary>
    Friend Function FindString(ByVal ToFind As String, ByVal control As ComboBox) As Integer
        Dim i As Integer
        For i = 0 To control.Items.Count - 1
            control.SelectedIndex = i
            If UCase(control.Text) = UCase(ToFind) Then Return i
        Next
        Return -1
    End Function

    Friend Function EmployeeClockedIn(ByVal EmployeeID As Integer) As Boolean
        Dim myConnection As New OleDbConnection(Config.ConnectionString)
        ' An open card has a punch-in time and no punch-out. Grouping gives one row per distinct
        ' open punch-in time.
        Dim objcmd As New OleDbCommand("Select Max(TimeClockID), PunchInTime from tblEmployeeTimeCard where EmployeeID = " & EmployeeID & " and punchintime is not null and punchouttime is null  group by punchintime, punchouttime", myConnection)
        myConnection.Open()
        Dim dr As OleDbDataReader = objcmd.ExecuteReader()
        Dim PunchInTime As Date
        Dim timeclockID As Integer
        Dim Flag = False
        ' The result depends only on whether any row came back; the values read here are not
        ' returned.
        While dr.Read()
            timeclockID = dr.GetInt32(0)
            PunchInTime = dr.GetDateTime(1)
            Flag = True

            dr.NextResult()
        End While

        dr.Close()
        myConnection.Close()
        Return Flag
    End Function

    ''' <summary>
    ''' Inserts a new card stamped with Now, written as text in the current culture's date format.
    ''' The company, project and task come from the fields. It does not check for an open card;
    ''' EmployeeClockedIn is the method that reports one.
    ''' </summary>
    Friend Sub ClockInEmployee(ByVal EmployeeID As Integer)
        Dim sql As String
        sql = "Insert into tblEmployeeTimeCard (EmployeeID, PunchInTime, CompanyID, ProjectID, TaskID) values (" & _
        EmployeeID & ",'" & Now() & "', " & _companyID & "," & _projectID & "," & _taskID & ")"
        ExecuteQuery(sql)

    End Sub

    Friend Sub ClockOutEmployee(ByVal EmployeeID As Integer)
        Dim sql As String
        ' Every open card of this employee gets the same punch-out time, not just the latest one.
        sql = "Update tblEmployeeTimeCard Set PunchOutTime = '" & Now() & "'"
        sql = sql & " where PunchInTime is not null and punchouttime is null and EmployeeID = " & EmployeeID
        ExecuteQuery(sql)
    End Sub

    ''' <summary>
    ''' Expects "Company", "Project", "Task" or "Employee"; any other value shows an empty message.
    ''' Returns True only when Yes is clicked.
    ''' </summary>
    Public Function promptDelete(ByVal Field As String) As Boolean
        Dim Message As String = ""
        If Field = "Company" Then
            Message = "Are you sure you want to delete this Company?" & vbCrLf & _
                        " Doing so will delete all associated Projects/Tasks and Employee records."
        ElseIf Field = "Project" Then
            Message = "Are you sure you want to delete this Prject?" & vbCrLf & _
                      " Doing so will delete all associated Tasks."
        ElseIf Field = "Task" Then
            Message = "Are you sure you want to delete this Task?"

        ElseIf Field = "Employee" Then
            Message = "Are you sure you want to delete this Employee?"
        End If
        Dim msgresult As DialogResult
        msgresult = MessageBox.Show(Message, "Delete Record", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If msgresult = DialogResult.Yes Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Runs four deletes in a fixed order. Each ExecuteQuery is the left operand, so it runs even
    ''' after an earlier delete fails, and the result is True only if all four succeed. For example,
    ''' if the project delete fails, the task and employee deletes still run and False is returned.
    ''' </summary>
    Public Function deleteCompany() As Boolean
        Dim sql As String
        sql = "Delete from tblCompanyInfo where companyID = " & _companyID
        Dim deleted As Boolean = ExecuteQuery(sql)

        sql = "Delete from tblProject where companyID = " & _companyID
        deleted = ExecuteQuery(sql) And deleted

        sql = "Delete from tblTask where companyID = " & _companyID
        deleted = ExecuteQuery(sql) And deleted

        sql = "Delete from tblEmployee where companyid = " & _companyID
        Return ExecuteQuery(sql) And deleted
    End Function

    ''' <summary>
    ''' Removes the project and then its tasks in the same company; both deletes run, and True means
    ''' both succeeded.
    ''' </summary>
    Public Function deleteProject() As Boolean
        Dim sql As String
        sql = "Delete from tblProject where companyID = " & _companyID & " and ProjectID = " & _projectID
        Dim deleted As Boolean = ExecuteQuery(sql)
        sql = "Delete from tblTask where companyID = " & _companyID & " and projectid = " & _projectID
        Return ExecuteQuery(sql) And deleted
    End Function

    Public Function deleteTask() As Boolean
        Dim sql As String
        ' All three IDs must match, so a task under a different project or company is not deleted.
        sql = "Delete from tblTask where companyID = " & _companyID & " and projectid = " & _projectID & " and taskID = " & _taskID
        Return ExecuteQuery(sql)
    End Function

    Public Function deleteEmployee() As Boolean
        Dim sql As String
        ' The company filter means an employee ID from another company deletes nothing.
        sql = "Delete from tblEmployee where companyid = " & _companyID & " and employeeid = " & _employeeID
        Return ExecuteQuery(sql)
    End Function

    ''' <summary>
    ''' Returns True whenever the statement runs without error, even if no rows were affected, such
    ''' as an update with an unknown ID.
    ''' </summary>
    Private Function ExecuteQuery(ByVal sql As String) As Boolean

        'This function is designed to excute the sql query
        'parsed to the function.
        Dim myConnection As New OleDbConnection(Config.ConnectionString)
        Dim myCommand As New OleDbCommand
        myCommand.CommandType = CommandType.Text
        ' Open is outside the Try, so a connection failure reaches the caller as an exception
        ' instead of a False result.
        myConnection.Open()
        myCommand.Connection = myConnection
        myCommand.CommandText = sql
        Try
            ' ExecuteScalar runs the insert, update or delete; its return value is ignored.
            myCommand.ExecuteScalar()
        Catch ex As Exception
            ' Errors from the statement are shown to the user and reported as False, and Finally
            ' still closes the connection.
            MessageBox.Show(ex.Message)
            Return False
        Finally
            myConnection.Close()
        End Try
        Return True
    End Function


End Class
