' Each button stores a code in modalResult, 1 for OK and 2 for Cancel, then hides the form.
Imports System.Windows.Forms
Public Class frmAuthorizationRequest
    Public modalResult As Integer
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        modalResult = 2 '2 means Cancel Xac nhan ket qua
        ' Hiding rather than closing keeps the form object, so modalResult can still be read.
        Me.Hide()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        modalResult = 1
        Me.Hide()
    End Sub
End Class
