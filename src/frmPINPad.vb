''' <summary>
''' Asks the chosen employee for the PIN before a clock in or out. The caller reads correctPIN after
''' the modal dialog closes.
''' </summary>
Public Class frmPINPad
    Private _employeeID As Integer
    Public correctPIN As Boolean

    Public Sub New(ByVal EmployeeID As Integer)
        InitializeComponent()
        _employeeID = EmployeeID
    End Sub

    Private Sub OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK.Click
        Dim util As New clsUtilities
        Dim pin As Integer
        ' Text that is not a number is a wrong PIN.
        If Integer.TryParse(txtPin.Text, pin) Then
            correctPIN = util.CorrectPin(_employeeID, pin)
        Else
            correctPIN = False
        End If
        Me.Close()
    End Sub

    Private Sub Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel.Click
        correctPIN = False
        Me.Close()
    End Sub
End Class
