' A Windows Forms dialog that adds, updates or deletes one employee of a company through
' clsUtilities, with a fresh clsUtilities instance for each load, save or delete. The constructor
' chosen sets the mode: with only a company ID the form adds, and with an employee ID it edits and
' shows Delete; later code tells the modes apart by the title text. Load binds the supervisor and
' company lists, fills the fields through LoadEmployee and, when editing, binds the employee
' chooser. Changing the company rebinds the lists, and picking another employee reloads the
' fields. Option Strict Off allows the implicit Integer and String conversions used throughout.
Option Strict Off
Option Explicit On

Public Class frmAddEmployee

    Private _CompanyID As Integer
    ''' <summary>
    ''' Zero means a new employee. The second constructor sets it, and picking a name in the chooser
    ''' replaces it, so OK then updates that employee.
    ''' </summary>
    Private _EmployeeID As Integer
    Private _TaskID As Integer
    Private _ProjectID As Integer

    ''' <summary>
    ''' This instance is used only by the company change handler, so the CompanyID it is given stays
    ''' set between changes.
    ''' </summary>
    Private oUtility As New clsUtilities

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click

        ' A PIN that is not a number is refused, and the dialog stays open with its entries.
        If Len(txtPin.Text) > 0 AndAlso Not IsNumeric(txtPin.Text) Then
            MessageBox.Show("Please Enter a numeric PIN", "Form Incomplete", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        ' On a form shown with ShowDialog, setting DialogResult closes the form once this handler
        ' returns, so the dialog closes after the save below.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        ' Whether the ID is 0 is the only thing that chooses between SaveEmployee and
        ' UpdateEmployee.
        If _EmployeeID = 0 Then
            AddEmployee()
        Else
            UpdateEmployee()
        End If

    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click

        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()

    End Sub

    Private Sub frmAddEmployee_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim oclsUtilities As New clsUtilities

        oclsUtilities.CompanyID = _CompanyID

        ' The supervisor list comes from returnEmployees, but the chooser comes from
        ' returnAllCompanyEmployees, so the two lists can hold different rows.
        Dim odsEmployees As DataSet = oclsUtilities.returnEmployees()
        Dim odsCompanies As DataSet = oclsUtilities.ReturnCompanies()
        Dim odsAllCompanyEmployees As DataSet = oclsUtilities.returnAllCompanyEmployees()

        cboSupervisor.Text = ""
        Try
            cboSupervisor.DataSource = odsEmployees.Tables("Employees")
            cboSupervisor.DisplayMember = "EmployeeName"
            cboSupervisor.ValueMember = "EmployeeID"

            cboCompany.DataSource = odsCompanies.Tables("Companies")
            cboCompany.DisplayMember = "CompanyName"
            cboCompany.ValueMember = "CompanyID"

            ' The value FindKey returns is used as a list position within cboCompany.
            cboCompany.SelectedIndex = oclsUtilities.FindKey(oclsUtilities.CompanyID, cboCompany)

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally

        End Try

        ' This runs after the supervisor list is bound, so LoadEmployee can select the stored
        ' supervisor in it. In add mode it is called with employee ID 0.
        LoadEmployee()

        ' The title is the mode flag. Only edit mode binds the chooser, which the add constructor
        ' hides.
        If Me.Text <> "Add Employee" Then

            cboChooseEmployee.DataSource = odsAllCompanyEmployees.Tables("Employees")
            cboChooseEmployee.DisplayMember = "EmployeeName"
            cboChooseEmployee.ValueMember = "EmployeeID"

        End If

        ' In edit mode, setting the position can raise cboChooseEmployee_SelectedIndexChanged,
        ' which reloads the fields for the selected ID.
        cboChooseEmployee.SelectedIndex = oclsUtilities.FindKey(_EmployeeID, cboChooseEmployee)

    End Sub
    ''' <summary>
    ''' The add-mode constructor. _EmployeeID keeps its default of 0.
    ''' </summary>
    Friend Sub New(ByVal CompanyID As Integer)

        InitializeComponent()

        _CompanyID = CompanyID
        Me.Text = "Add Employee"

        cboChooseEmployee.Visible = False
        Label2.Visible = False

    End Sub
    ''' <summary>
    ''' The edit-mode constructor. Its title differs from "Add Employee", which Load and the company
    ''' handler test for.
    ''' </summary>
    Friend Sub New(ByVal CompanyID As Integer, ByVal EmployeeID As Integer)

        InitializeComponent()

        _CompanyID = CompanyID
        _EmployeeID = EmployeeID

        Me.Text = "Update/Delete Employee"
        Me.btnDelete.Visible = True
        Me.OK_Button.Text = "Update"

    End Sub

    ''' <summary>
    ''' Copies the fields into a new clsUtilities without an EmployeeID and saves them as a new
    ''' employee.
    ''' </summary>
    Private Sub AddEmployee()

        Dim oclsUtilities As New clsUtilities

        oclsUtilities.CompanyID = _CompanyID
        oclsUtilities.LastName = txtLastName.Text
        oclsUtilities.FirstName = txtFirstName.Text

        ' An empty PIN is stored as 0. The box takes at most four characters, so a numeric PIN is
        ' at most 9999; OK_Button_Click has refused text that is not a number.
        If Len(txtPin.Text) > 0 Then
            oclsUtilities.PIN = CInt(txtPin.Text)
        Else
            oclsUtilities.PIN = 0
        End If

        ' With no supervisor selected, SelectedValue is Nothing, and CInt turns that into 0.
        oclsUtilities.supervisorid = CInt(cboSupervisor.SelectedValue)

        oclsUtilities.RegPayRate = meREgPayRate.Value
        oclsUtilities.OTPayRate = meOTPayRate.Value

        oclsUtilities.Admin = chkadmin.Checked

        oclsUtilities.Active = chkActive.Checked

        oclsUtilities.SaveEmployee()

    End Sub

    ''' <summary>
    ''' Differs from AddEmployee only in passing _EmployeeID and calling UpdateEmployee instead of
    ''' SaveEmployee.
    ''' </summary>
    Private Sub UpdateEmployee()

        Dim oclsUtilities As New clsUtilities

        oclsUtilities.EmployeeID = _EmployeeID
        oclsUtilities.CompanyID = _CompanyID

        oclsUtilities.LastName = txtLastName.Text
        oclsUtilities.FirstName = txtFirstName.Text

        ' Uses the same PIN rule as AddEmployee: empty is 0.
        If Len(txtPin.Text) > 0 Then
            oclsUtilities.PIN = CInt(txtPin.Text)
        Else
            oclsUtilities.PIN = 0
        End If

        oclsUtilities.supervisorid = CInt(cboSupervisor.SelectedValue)

        oclsUtilities.RegPayRate = meREgPayRate.Value
        oclsUtilities.OTPayRate = meOTPayRate.Value

        oclsUtilities.Admin = chkadmin.Checked

        oclsUtilities.Active = chkActive.Checked

        oclsUtilities.UpdateEmployee()

    End Sub

    ''' <summary>
    ''' ReturnEmployee fills this instance's properties, and those values are then copied into the
    ''' controls.
    ''' </summary>
    Private Sub LoadEmployee()

        Dim oclsUtilities As New clsUtilities

        oclsUtilities.EmployeeID = _EmployeeID
        oclsUtilities.CompanyID = _CompanyID
        oclsUtilities.ReturnEmployee(_EmployeeID)

        txtLastName.Text = oclsUtilities.LastName
        txtFirstName.Text = oclsUtilities.FirstName
        ' The Integer PIN is turned into text, so a stored PIN of 0 shows as "0".
        txtPin.Text = oclsUtilities.PIN

        cboSupervisor.SelectedIndex = oclsUtilities.FindKey(oclsUtilities.supervisorid, cboSupervisor)

        meOTPayRate.Text = oclsUtilities.OTPayRate
        meREgPayRate.Text = oclsUtilities.RegPayRate

        chkadmin.Checked = oclsUtilities.Admin

        chkActive.Checked = oclsUtilities.Active

    End Sub

    Private Sub txtPin_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPin.GotFocus

        HighlightText(txtPin)

    End Sub

    Private Sub txtLastName_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLastName.GotFocus

        HighlightText(txtLastName)

    End Sub

    Private Sub txtFirstName_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFirstName.GotFocus

        HighlightText(txtFirstName)

    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click

        Dim boolYesNo As Boolean
        Dim oclsUtilities As New clsUtilities

        oclsUtilities.CompanyID = _CompanyID
        oclsUtilities.EmployeeID = _EmployeeID

        ' The employee is deleted only when promptDelete returns True, but the form closes either
        ' way.
        boolYesNo = oclsUtilities.promptDelete("Employee")

        If boolYesNo = True Then
            oclsUtilities.deleteEmployee()
        End If

        ' Closing a modal form this way leaves DialogResult as Cancel, even after a delete.
        Me.Close()

    End Sub

    Private Sub meOTPayRate_GotFocus1(ByVal sender As Object, ByVal e As System.EventArgs) Handles meOTPayRate.GotFocus

        meOTPayRate.SelectAll()

    End Sub

    Private Sub meREgPayRate_GotFocus1(ByVal sender As Object, ByVal e As System.EventArgs) Handles meREgPayRate.GotFocus

        meREgPayRate.SelectAll()

    End Sub

    Private Sub cboCompany_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboCompany.SelectedIndexChanged

        ' The selected value's text is converted to Integer on assignment, for example "7" becomes
        ' 7.
        _CompanyID = cboCompany.SelectedValue.ToString()

        oUtility.CompanyID = _CompanyID

        Dim odsEmployees As DataSet = oUtility.returnEmployees()
        Dim odsAllCompanyEmployees As DataSet = oUtility.returnAllCompanyEmployees()

        cboSupervisor.Text = ""
        cboSupervisor.DataSource = odsEmployees.Tables("Employees")
        cboSupervisor.DisplayMember = "EmployeeName"
        cboSupervisor.ValueMember = "EmployeeID"

        ' Only edit mode rebinds the chooser. Rebinding it can change its selection and so reload
        ' the fields from the new company's list.
        If Me.Text <> "Add Employee" Then

            cboChooseEmployee.DataSource = odsAllCompanyEmployees.Tables("Employees")
            cboChooseEmployee.DisplayMember = "EmployeeName"
            cboChooseEmployee.ValueMember = "EmployeeID"

        End If

    End Sub

    Private Sub cboChooseEmployee_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboChooseEmployee.SelectedIndexChanged

        ' Until ValueMember is set after binding, SelectedValue is the row view itself rather than
        ' an ID, and an empty list has no SelectedValue, so those cases are skipped.
        If cboChooseEmployee.SelectedValue Is Nothing OrElse cboChooseEmployee.SelectedValue.ToString() = "System.Data.DataRowView" Then

        Else
            ' The value is converted to Integer, and because it is no longer 0, OK will update
            ' this employee.
            _EmployeeID = cboChooseEmployee.SelectedValue
            LoadEmployee()
        End If
    End Sub

    Private Sub cboChooseEmployee_ValueMemberChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboChooseEmployee.ValueMemberChanged

    End Sub
End Class
