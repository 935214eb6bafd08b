' OK sets modalResult to 1 and Cancel sets it to 2; either one then hides the form.
Imports System.Windows.Forms
Public Class frmInputAcctCode
    Public modalResult As Integer
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        modalResult = 1
        Me.Hide()
    End Sub
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Uses the same Cancel code, 2, as the authorization dialog.
        modalResult = 2
        Me.Hide()
    End Sub
End Class
