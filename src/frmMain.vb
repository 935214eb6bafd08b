' Main time-clock window. Four combo boxes cascade from company to project to task to employee:
' choosing a value stores its ID, enables the next box and reloads that box's list through
' clsUtilities. The chosen employee's clocked-in state decides which of the clock-in and clock-out
' buttons is enabled. Clocking in or out goes through a PIN dialog first. A toolbar login unlocks
' the add/update buttons and the report menu, and logging off locks them again.
#Region "Imports"

Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Threading
Imports Infragistics.Win.UltraWinToolbars
#End Region

Public Class frmMain

#Region "Declarations"


    ''' <summary>
    ''' IDs of the current selection in each combo. They are set both when a drop-down closes and
    ''' when the selected value changes. Zero means nothing is chosen and stops the cascade at that
    ''' level.
    ''' </summary>
    Dim _companyID As Int32
    Dim _projectID As Int32
    Dim _taskID As Int32
    Dim _employeeID As Int32
    Dim _TrialStatus As Boolean

    ''' <summary>
    ''' One activation dialog is created with the form and reused. It is shown at load and again
    ''' from the "Activate Product" tool, so both uses share the same object.
    ''' </summary>
    Dim MyActivator As New frmLicenseActivation

    Private Const AUTHID_RELEASE_ALL As Integer = 3
    Private Const AUTHID_RECOVER As Integer = 0

#End Region

#Region "Properties"
    ''' <summary>
    ''' Setting the flag also updates SplashScreen1, both its Trial member and whether its trial
    ''' label is visible, so the splash always matches the stored value.
    ''' </summary>
    Public Property TrialStatus() As Boolean
        Get
            Return _TrialStatus
        End Get
        Set(ByVal value As Boolean)
            _TrialStatus = value
            SplashScreen1.Trial = value
            SplashScreen1.lblTrial.Visible = value
        End Set
    End Property
#End Region

#Region "Tray Menu Methods"
    Private Sub ShowTimeTraxToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ShowTimeTraxToolStripMenuItem.Click
        Me.WindowState = FormWindowState.Normal
    End Sub

    ''' <summary>
    ''' Restores the window only when it is minimized or maximized. A normal window is left alone.
    ''' </summary>
    Private Sub NotifyIcon1_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NotifyIcon1.MouseDoubleClick
        If Me.WindowState <> FormWindowState.Normal Then
            Me.WindowState = FormWindowState.Normal
        End If
    End Sub
#End Region

#Region "Form Methods"

    ''' <summary>
    ''' The activation dialog is modal, so loading the companies waits until it closes. After that,
    ''' the admin buttons and the menu strip start hidden until an administrative login.
    ''' </summary>
    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor
        MyActivator.ShowDialog()
        LoadCompanyList()
        UnlockButtons(False)
        Me.Cursor = Cursors.Default
        MenuStrip1.Visible = False
    End Sub

    Private Sub cboCompany_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboCompany.DropDownClosed
        _companyID = cboCompany.SelectedValue
    End Sub

    ''' <summary>
    ''' Rebinding a list can raise this event with no value, which the early exit skips. If the
    ''' conversion to Int32 fails, Catch exits, but Finally still runs. In that case _companyID
    ''' keeps its previous nonzero value and projects are reloaded anyway. LoadProjects filters on
    ''' cboCompany.SelectedValue, not on this field.
    ''' </summary>
    Private Sub cboCompany_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboCompany.SelectedValueChanged
        If cboCompany.SelectedValue Is Nothing Then Exit Sub
        Try
            _companyID = cboCompany.SelectedValue
        Catch
            Exit Sub
        Finally
            If _companyID <> 0 Then
                cboProject.Enabled = True
                LoadProjects()
            End If
        End Try
    End Sub

    Private Sub cboProject_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboProject.DropDownClosed
        _projectID = cboProject.SelectedValue
    End Sub

    ''' <summary>
    ''' Same cascade one level down: a nonzero project enables the task box and reloads tasks for
    ''' the selected company and project.
    ''' </summary>
    Private Sub cboProject_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboProject.SelectedValueChanged
        If cboProject.SelectedValue Is Nothing Then Exit Sub
        Try
            _projectID = cboProject.SelectedValue
        Catch
            Exit Sub
        Finally
            If _projectID <> 0 Then
                cboTask.Enabled = True
                LoadTasks()
            End If
        End Try
    End Sub

    Private Sub cboTask_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboTask.DropDownClosed
        _taskID = cboTask.SelectedValue
    End Sub

    ''' <summary>
    ''' A nonzero task enables the employee box and loads employees filtered by company, project and
    ''' task.
    ''' </summary>
    Private Sub cboTask_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboTask.SelectedValueChanged
        If cboTask.SelectedValue Is Nothing Then Exit Sub
        Try
            _taskID = cboTask.SelectedValue
        Catch
            Exit Sub
        Finally
            If _taskID <> 0 Then
                cboEmployee.Enabled = True
                LoadEmployees()
            End If
        End Try
    End Sub

    Private Sub cboEmployee_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboEmployee.DropDownClosed
        _employeeID = cboEmployee.SelectedValue
    End Sub

    ''' <summary>
    ''' There is no Nothing check here. A failed conversion is swallowed and leaves the previous
    ''' _employeeID. The buttons then follow the employee's clocked-in state, so exactly one of
    ''' clock in and clock out is enabled.
    ''' </summary>
    Private Sub cboEmployee_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboEmployee.SelectedValueChanged
        Try
            _employeeID = cboEmployee.SelectedValue
        Catch

        End Try

        If isclockedin(_employeeID) Then
            btnClockOut.Enabled = True
            btnClockIn.Enabled = False
        Else
            btnClockIn.Enabled = True
            btnClockOut.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' An ID of zero returns False without asking clsUtilities. That leaves clock-in enabled when
    ''' no employee is selected.
    ''' </summary>
    Private Function isclockedin(ByVal EmployeeID As Integer) As Boolean
        If EmployeeID = 0 Then Return False
        Dim objFill As clsUtilities = New clsUtilities

        Return objFill.EmployeeClockedIn(EmployeeID)
    End Function

    Private Sub btnClockIn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.btnClockIn.Enabled = False
        Me.btnClockOut.Enabled = True
    End Sub

    Private Sub btnClockOut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.btnClockOut.Enabled = False
        Me.btnClockIn.Enabled = True
    End Sub

    Private Sub btnAddCompany_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddCompany.Click
        AddCompany()
    End Sub

    ''' <summary>
    ''' The selected company ID is captured before the dialog because LoadCompanyList rebinds the
    ''' combo and loses the selection. The whole chain is reloaded, then FindKey turns the saved ID
    ''' back into a list index. Setting SelectedIndex raises SelectedValueChanged, which reloads
    ''' projects again for that company.
    ''' </summary>
    Private Sub btnUpdateCompany_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdateCompany.Click
        Dim frm As frmAddCompany
        Dim expectedID As Integer
        Me.Cursor = Cursors.WaitCursor
        expectedID = cboCompany.SelectedValue
        frm = New frmAddCompany(cboCompany.SelectedValue)
        frm.ShowDialog()
        frm.Dispose()
        Me.Cursor = Cursors.Default
        LoadCompanyList()
        LoadProjects()
        LoadTasks()
        LoadEmployees()
        'sets index to match current location in master list
        Dim UTILS As clsUtilities = New clsUtilities()
        cboCompany.SelectedIndex = UTILS.FindKey(expectedID, cboCompany)
    End Sub

    ''' <summary>
    ''' The new project is tied to the selected company. Only the project list is reloaded; the task
    ''' and employee lists keep their current contents.
    ''' </summary>
    Private Sub btnAddProject_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddProject.Click
        Dim frm As frmAddProject
        Me.Cursor = Cursors.WaitCursor
        frm = New frmAddProject(cboCompany.SelectedValue)
        frm.ShowDialog()
        frm.Dispose()
        LoadProjects()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub btnUpdateProject_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdateProject.Click
        Dim frm As frmAddProject
        Me.Cursor = Cursors.WaitCursor
        Dim expectedID As Integer = cboProject.SelectedValue
        ' Read before the reload below, which selects the first task and employee.
        Dim expectedTaskID As Integer = _taskID
        Dim expectedEmployeeID As Integer = _employeeID

        ' The dialog gets the company from the field and the project's ID and displayed name from
        ' the combo, so it opens in edit mode for that project.
        frm = New frmAddProject(_companyID, cboProject.SelectedValue, cboProject.Text)
        frm.ShowDialog()
        frm.Dispose()

        'refreshes lists
        LoadProjects()
        LoadTasks()
        LoadEmployees()
        Dim UTILS As clsUtilities = New clsUtilities()
        cboProject.SelectedIndex = UTILS.FindKey(expectedID, cboProject)
        ' The task and employee chosen before the reload are selected again.
        cboTask.SelectedIndex = UTILS.FindKey(expectedTaskID, cboTask)
        cboEmployee.SelectedIndex = UTILS.FindKey(expectedEmployeeID, cboEmployee)
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Uses the stored _companyID and _projectID fields rather than reading the combos.
    ''' </summary>
    Private Sub btnAddTask_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddTask.Click
        Dim frm As frmAddTask
        Me.Cursor = Cursors.WaitCursor
        frm = New frmAddTask(_companyID, _projectID)
        frm.ShowDialog()
        frm.Dispose()
        LoadTasks()
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Task and employee IDs are saved before the dialog. Reloading tasks and employees resets both
    ''' selections, and FindKey restores them afterwards.
    ''' </summary>
    Private Sub btnUpdateTask_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdateTask.Click
        Dim frm As frmAddTask
        Me.Cursor = Cursors.WaitCursor
        Dim expectedID As Integer = cboTask.SelectedValue
        Dim expectedEmployeeID As Integer = _employeeID
        frm = New frmAddTask(_companyID, _projectID, cboTask.SelectedValue, cboTask.Text)
        frm.ShowDialog()
        frm.Dispose()
        'refreshes lists
        LoadTasks()
        LoadEmployees()
        Dim UTILS As clsUtilities = New clsUtilities()
        cboTask.SelectedIndex = UTILS.FindKey(expectedID, cboTask)
        cboEmployee.SelectedIndex = UTILS.FindKey(expectedEmployeeID, cboEmployee)
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' After AddEmployee reloads the list, the entry matching _employeeID is selected again. The
    ''' reload's own SelectedValueChanged events may already have changed that field.
    ''' </summary>
    Private Sub btnAddEmployee_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddEmployee.Click
        AddEmployee()
        Dim UTILS As clsUtilities = New clsUtilities()
        cboEmployee.SelectedIndex = UTILS.FindKey(_employeeID, cboEmployee)
    End Sub

    ''' <summary>
    ''' The dialog is given _employeeID, while the index is restored from the combo's value read
    ''' before the dialog opened.
    ''' </summary>
    Private Sub btnUpdateEmployee_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdateEmployee.Click
        Dim frm As frmAddEmployee
        Dim expectedID As Integer
        Me.Cursor = Cursors.WaitCursor
        expectedID = cboEmployee.SelectedValue
        frm = New frmAddEmployee(_companyID, _employeeID)
        frm.ShowDialog()
        frm.Dispose()
        Me.Cursor = Cursors.Default
        LoadEmployees()
        'sets index to match current location in master list
        Dim UTILS As clsUtilities = New clsUtilities()
        cboEmployee.SelectedIndex = UTILS.FindKey(expectedID, cboEmployee)

    End Sub
#End Region

#Region "Populate Lists"
    ''' <summary>
    ''' DataSource is set before DisplayMember and ValueMember. During binding, SelectedValue can
    ''' therefore be a row object instead of an ID, which is why the SelectedValueChanged handlers
    ''' guard their conversions.
    ''' </summary>
    Private Sub LoadCompanyList()
        Dim ds As DataSet
        Dim UTILS As clsUtilities = New clsUtilities()

        ds = UTILS.ReturnCompanies()
        cboCompany.Text = ""
        cboCompany.DataSource = ds.Tables("Companies")
        cboCompany.DisplayMember = "CompanyName"
        cboCompany.ValueMember = "CompanyID"
    End Sub

    ''' <summary>
    ''' Projects are filtered by the company currently selected in cboCompany. The result's
    ''' "Projects" table is bound with ProjectName shown and ProjectID as the value.
    ''' </summary>
    Private Sub LoadProjects()
        Dim ds As DataSet
        Dim UTILS As clsUtilities = New clsUtilities()

        UTILS.CompanyID = cboCompany.SelectedValue
        ds = UTILS.ReturnProjects()
        cboProject.Text = ""
        cboProject.DataSource = ds.Tables("Projects")
        cboProject.DisplayMember = "ProjectName"
        cboProject.ValueMember = "ProjectID"
    End Sub

    ''' <summary>
    ''' Tasks need both the company and project selections; the "Tasks" table is bound with TaskID
    ''' as the value.
    ''' </summary>
    Private Sub LoadTasks()
        Dim ds As DataSet
        Dim UTILS As clsUtilities = New clsUtilities()

        UTILS.CompanyID = cboCompany.SelectedValue
        UTILS.ProjectID = cboProject.SelectedValue
        ds = UTILS.ReturnTasks()
        cboTask.Text = ""
        cboTask.DataSource = ds.Tables("Tasks")
        cboTask.DisplayMember = "TaskName"
        cboTask.ValueMember = "TaskID"
    End Sub

    ''' <summary>
    ''' Employees are filtered by all three upstream selections, so a change at any level above
    ''' calls for a reload here.
    ''' </summary>
    Private Sub LoadEmployees()
        Dim ds As DataSet
        Dim UTILS As clsUtilities = New clsUtilities()

        UTILS.CompanyID = cboCompany.SelectedValue
        UTILS.ProjectID = cboProject.SelectedValue
        UTILS.TaskID = cboTask.SelectedValue
        ds = UTILS.returnEmployees()
        cboEmployee.Text = ""
        cboEmployee.DataSource = ds.Tables("Employees")
        cboEmployee.DisplayMember = "EmployeeName"
        cboEmployee.ValueMember = "EmployeeID"
    End Sub
#End Region

#Region "Clock"

    ''' <summary>
    ''' The PIN pad checks the selected employee. The clock-in is recorded only when correctPIN is
    ''' true, and it carries the company, project and task context. On a wrong PIN a warning is
    ''' shown and the button states stay as they were.
    ''' </summary>
    Private Sub btnClockIn_Click1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClockIn.Click
        Dim Verify As New frmPINPad(cboEmployee.SelectedValue)
        Verify.ShowDialog()
        Verify.Dispose()
        If Verify.correctPIN Then
            Dim objFill As clsUtilities = New clsUtilities
            objFill.CompanyID = cboCompany.SelectedValue
            objFill.ProjectID = cboProject.SelectedValue
            objFill.TaskID = cboTask.SelectedValue
            objFill.ClockInEmployee(cboEmployee.SelectedValue)
            btnClockIn.Enabled = False
            btnClockOut.Enabled = True
        Else
            MessageBox.Show("Incorrect PIN Number", "PIN Error", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub

    ''' <summary>
    ''' Clock-out passes only the employee ID, with no company, project or task context. The buttons
    ''' swap only after a correct PIN.
    ''' </summary>
    Private Sub btnClockOut_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClockOut.Click
        Dim Verify As New frmPINPad(cboEmployee.SelectedValue)
        Verify.ShowDialog()
        Verify.Dispose()
        If Verify.correctPIN Then
            Dim objFill As clsUtilities = New clsUtilities
            objFill.ClockOutEmployee(cboEmployee.SelectedValue)
            btnClockOut.Enabled = False
            btnClockIn.Enabled = True
        Else
            MsgBox("Incorrect PIN. Employee not clocked out.", MsgBoxStyle.Exclamation, "Input Error")
        End If
    End Sub
#End Region

#Region "Add Items Methods"
    ''' <summary>
    ''' The new employee is bound to _companyID. The list is reloaded with the current company,
    ''' project and task filters.
    ''' </summary>
    Private Sub AddEmployee()
        Dim frm As frmAddEmployee
        Me.Cursor = Cursors.WaitCursor
        frm = New frmAddEmployee(_companyID)
        frm.ShowDialog()
        frm.Dispose()
        Me.Cursor = Cursors.Default
        LoadEmployees()
    End Sub

    ''' <summary>
    ''' Only the company list is reloaded. The lower lists keep showing data for the previous
    ''' selection until the company value changes.
    ''' </summary>
    Private Sub AddCompany()
        Dim frm As frmAddCompany
        Me.Cursor = Cursors.WaitCursor
        frm = New frmAddCompany
        frm.ShowDialog()
        frm.Dispose()
        LoadCompanyList()
        Me.Cursor = Cursors.Default
    End Sub

#End Region

#Region "UI"
    ''' <summary>
    ''' Toggles all eight add/update buttons together with toolbar 0. Toolbar 1 and the menu strip
    ''' are switched by the callers instead.
    ''' </summary>
    Private Sub UnlockButtons(ByVal IsUnlocked As Boolean)
        btnAddCompany.Enabled = IsUnlocked
        btnUpdateCompany.Enabled = IsUnlocked
        btnAddEmployee.Enabled = IsUnlocked
        btnUpdateEmployee.Enabled = IsUnlocked
        btnAddProject.Enabled = IsUnlocked
        btnUpdateProject.Enabled = IsUnlocked
        btnAddTask.Enabled = IsUnlocked
        btnUpdateTask.Enabled = IsUnlocked
        Me.UltraToolbarsManager1.Toolbars.Item(0).Visible = IsUnlocked
    End Sub

    ''' <summary>
    ''' Branches on the active tool's key string, so each Case must match a key defined on the
    ''' toolbar exactly; a key with no matching Case does nothing. Administrative login unlocks the
    ''' buttons, hides toolbar 1 and shows the report menu only when IsAdmin is true. Logoff
    ''' reverses each of those steps.
    ''' </summary>
    Private Sub UltraToolbarsManager1_ToolClick1(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles UltraToolbarsManager1.ToolClick
        Dim CurrentLogin As frmLogin
        Select Case UltraToolbarsManager1.ActiveTool.Key
            Case "Add Employee"
                AddEmployee()
            Case "Add Company"
                AddCompany()
            Case "Administrative Login"
                CurrentLogin = New frmLogin
                CurrentLogin.ShowDialog()
                If CurrentLogin.IsAdmin Then
                    UnlockButtons(True)
                    Me.UltraToolbarsManager1.Toolbars(1).Visible = False
                    MenuStrip1.Visible = True
                End If
                CurrentLogin.Dispose()
            Case "Admin Logoff"
                Me.UltraToolbarsManager1.Toolbars(0).Visible = False
                Me.UltraToolbarsManager1.Toolbars(1).Visible = True
                MenuStrip1.Visible = False
                UnlockButtons(False)
            Case "Activate Product"
                MyActivator.ShowDialog()
        End Select
    End Sub
#End Region

#Region "Reports"
    ''' <summary>
    ''' Each report item opens the same modal report form with a scope string: "Employee", "Task",
    ''' "Project" or "Company". These items sit in MenuStrip1, which is visible only after an
    ''' administrative login.
    ''' </summary>
    Private Sub EmployeeTimeSheetToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EmployeeTimeSheetToolStripMenuItem.Click
        Dim frm As frmReports
        Me.Cursor = Cursors.WaitCursor
        frm = New frmReports("Employee")
        frm.ShowDialog()
        frm.Dispose()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub TaskTimeSheetToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TaskTimeSheetToolStripMenuItem.Click
        Dim frm As frmReports
        Me.Cursor = Cursors.WaitCursor
        frm = New frmReports("Task")
        frm.ShowDialog()
        frm.Dispose()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub ProjectTimeSheetToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProjectTimeSheetToolStripMenuItem.Click
        Dim frm As frmReports
        Me.Cursor = Cursors.WaitCursor
        frm = New frmReports("Project")
        frm.ShowDialog()
        frm.Dispose()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub CompanyTimeSheetToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CompanyTimeSheetToolStripMenuItem.Click
        Dim frm As frmReports
        Me.Cursor = Cursors.WaitCursor
        frm = New frmReports("Company")
        frm.ShowDialog()
        frm.Dispose()
        Me.Cursor = Cursors.Default
    End Sub


    Private Sub frmMain_Fill_Panel_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles frmMain_Fill_Panel.Paint

    End Sub
#End Region

End Class
