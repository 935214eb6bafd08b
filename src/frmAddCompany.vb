' A dialog that creates a new company record or edits an existing one, depending on which
' constructor is used. The parameterless constructor leaves the company ID at zero for add mode,
' while the ID overload changes the captions and shows the delete button. Both constructors fill
' the state list before Load runs, so in edit mode Load can read the stored company through the
' shared utility object and select its state in the already-bound combo. On OK, the field values
' are copied into that same utility object and then saved as a new record or an update, depending
' on the ID.
Option Explicit On
Public Class frmAddCompany
    Dim configData As New AppConfiguration
    Dim Utility As New clsUtilities
    ''' <summary>
    ''' Zero means add mode; any other value is the record being edited, and only the second
    ''' constructor sets it.
    ''' </summary>
    Dim _companyID As Integer
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.Cursor = Cursors.WaitCursor
        populateCompanyData()
        ' If the save returns False, the dialog stays open with the entered values so the user can
        ' correct them and retry.
        If _companyID = 0 Then
            If Not Utility.SaveCompanyData() Then
                Me.Cursor = Cursors.Default
                Exit Sub
            End If
        Else
            Utility.CompanyID = _companyID
            Utility.UpdateCompanyData()
        End If

        Me.DialogResult = DialogResult.OK
        Me.Close()
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub frmAddCompany_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.Default
        If _companyID <> 0 Then LoadCompanyValues()
    End Sub
    Friend Sub New()
        InitializeComponent()
        Me.Text = "Add Company"
        loadStates()
    End Sub
    Friend Sub New(ByVal CompanyID As Integer)
        ' The ID is stored before the form is built, so the Load handler sees it and fills the
        ' fields from the stored record.
        _companyID = CompanyID
        InitializeComponent()
        Me.Text = "Update Company"
        btnDelete.Visible = True
        OK_Button.Text = "Update"
        loadStates()
    End Sub

    Private Sub populateCompanyData()
        With Utility
            .CompanyName = txtCompanyName.Text
            .AddressLine1 = txtAddress1.Text
            .AddressLine2 = txtAddress2.Text
            .City = txtCity.Text
            ' The state is kept as its StateID rather than the displayed code, because loadStates
            ' sets ValueMember to StateID.
            .State = CInt(cboState.SelectedValue)
            .Phone = mePhone.Text
            .Fax = meFax.Text
            .zip = meZipCode.Text
        End With
    End Sub
    Private Sub loadStates()

        Dim ds As DataSet

        ds = Utility.returnStates
        cboState.DataSource = ds.Tables("States")
        cboState.DisplayMember = "StateCode"
        cboState.ValueMember = "StateID"

    End Sub

    Private Sub LoadCompanyValues()
        Utility.ReturnCompany(_companyID)
        With Utility
            txtCompanyName.Text = .CompanyName
            txtAddress1.Text = .AddressLine1
            txtAddress2.Text = .AddressLine2
            txtCity.Text = .City
            meZipCode.Text = .zip
            meFax.Text = .Fax
            mePhone.Text = .Phone
            ' FindKey turns the stored StateID back into a list index, which depends on loadStates
            ' having already bound the combo.
            cboState.SelectedIndex = Utility.FindKey(.State, cboState)
        End With

    End Sub

    Private Sub meFax_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles meFax.GotFocus
        HighlightMEText(meFax)
    End Sub

    Private Sub mePhone_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles mePhone.GotFocus
        HighlightMEText(mePhone)
    End Sub

    Private Sub meZipCode_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles meZipCode.GotFocus
        HighlightMEText(meZipCode)
    End Sub

    Private Sub txtCompanyName_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCompanyName.GotFocus
        HighlightText(txtCompanyName)
    End Sub

    Private Sub txtCity_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCity.GotFocus
        HighlightText(txtCity)
    End Sub

    Private Sub txtAddress2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAddress2.GotFocus
        HighlightText(txtAddress2)
    End Sub

    Private Sub txtAddress1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAddress1.GotFocus
        HighlightText(txtAddress1)
    End Sub

    Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Dim answer As Boolean
        ' A separate utility instance carries only the company ID, leaving the form's own Utility
        ' fields as they are.
        Dim myUtilities As New clsUtilities
        myUtilities.CompanyID = _companyID
        answer = myUtilities.promptDelete("Company")
        If answer Then
            myUtilities.deleteCompany()
        End If
        ' The form closes whether or not the deletion was confirmed.
        Me.Close()
    End Sub

    Private Sub cboState_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboState.LostFocus
        ' When typed text selects no entry, FindString looks up an item by that text, so a state
        ' code typed by hand still ends up selected.
        If cboState.Text <> "" And cboState.SelectedIndex = -1 Then
            Dim utilities As New clsUtilities
            cboState.SelectedIndex = utilities.FindString(cboState.Text, cboState)
        End If
    End Sub

End Class
