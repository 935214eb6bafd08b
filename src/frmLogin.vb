Public Class frmLogin
    Private _isAdmin As Boolean
    ''' <summary>
    ''' Setting DialogResult ends ShowDialog and keeps the form alive, so the caller can still read
    ''' IsAdmin. (Ending it with Hide left the main window disabled under Mono.)
    ''' </summary>
    Private Sub OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK.Click

        'have to check this information against a database of IDs and Pins
        Dim util As New clsUtilities
        Dim pin As Integer
        ' Text that is not a number gives False without a database lookup.
        If Integer.TryParse(txtPin.Text, pin) Then
            _isAdmin = util.CorrectPin(CInt(cboEmp.SelectedValue), pin)
        Else
            _isAdmin = False
        End If

        Me.DialogResult = DialogResult.OK

    End Sub

    Private Sub Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel.Click
        _isAdmin = False
        Me.Close()
    End Sub
    Public Property IsAdmin() As Boolean
        Get
            Return _isAdmin
        End Get
        Set(ByVal value As Boolean)
            _isAdmin = value
        End Set
    End Property

    Private Sub frmLogin_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Util As New clsUtilities
        Dim ds As DataSet
        'since it's a list of all the employees, return all of them in a comboboxr
        ds = Util.ReturnAllEmployees
        ' A sorted combo box cannot be bound to a list, so the list itself is sorted by name.
        cboEmp.Sorted = False
        ds.Tables("AllEmployees").DefaultView.Sort = "EmployeeName"
        cboEmp.DataSource = ds.Tables("AllEmployees")
        cboEmp.DisplayMember = "EmployeeName"
        ' SelectedValue is then the EmployeeID that OK_Click passes to CorrectPin.
        cboEmp.ValueMember = "EmployeeID"
    End Sub
End Class
