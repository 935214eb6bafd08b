Imports InteractiveStudios.QlmLicenseLib
Imports Xunit

''' <summary>
''' These tests cover start-up under a refused licence, the licence and activation dialogs, and the
''' code dialogs' results.
''' </summary>
Public Class StartTests

    Private Const Refusal As String = "The license key is not valid."

    <Fact>
    Public Sub StartShowsTheRefusalThenTheLockedMainWindowWithTheCompanies()
        UseFreshDatabase()
        AddCompany("Acme")
        AddCompany("Globex")
        Dim main As New frmMain
        ' Showing the main window opens the licence dialog. The answer checks the refusal text
        ' before closing it.
        Answering(Sub() main.Show(),
                  Sub(dialog)
                      Assert.Equal(Refusal, DirectCast(dialog, frmLicenseActivation).Label2.Text)
                      dialog.Close()
                  End Sub)
        ' The company list is bound as a DataTable whose rows keep the order the companies were
        ' added.
        Assert.Equal({"Acme", "Globex"}, DirectCast(main.cboCompany.DataSource, DataTable).Rows.Cast(Of DataRow).Select(Function(r) CStr(r("CompanyName"))))
        ' After the refusal the window is locked: Add Company is disabled, the first toolbar and
        ' the menu are hidden, and only the second toolbar shows.
        Assert.False(main.btnAddCompany.Enabled)
        Assert.False(main.UltraToolbarsManager1.Toolbars(0).Visible)
        Assert.True(main.UltraToolbarsManager1.Toolbars(1).Visible)
        Assert.False(main.MenuStrip1.Visible)
        main.Close()
    End Sub

    <Fact>
    Public Sub LicenceCheckRefusesAndStoresNoKey()
        Dim license As New QlmLicense
        Dim message As String = ""
        Assert.False(New LicenseValidator().ValidateLicenseAtStartup("HOST", message, license))
        Assert.Equal(Refusal, message)
        ' A refused check leaves the licence in the error status rather than any valid one.
        Assert.Equal(ELicenseStatus.LS_AN_ERROR_OCCURRED, license.GetStatus())
        Dim activationKey As String = "", computerKey As String = ""
        license.ReadKeys(activationKey, computerKey)
        ' Joining the two keys gives an empty string only when both are empty.
        Assert.Equal("", activationKey & computerKey)
    End Sub

    <Fact>
    Public Sub ActivationRejectsAShortKeyAndIsRefusedForALongerOne()
        Dim dialog As New frmLicenseActivation
        Answering(Sub() dialog.ShowDialog(),
                  Sub(form)
                      ' "ABCD" fails the key check and raises the first expected message.
                      ' "ABCDE-12345" gets past it but is refused and raises the second. The
                      ' messages are answered in that order.
                      dialog.txtActivationKey.Text = "ABCD"
                      dialog.btnActivate.PerformClick()
                      dialog.txtActivationKey.Text = "ABCDE-12345"
                      dialog.btnActivate.PerformClick()
                      ' Without a validated trial, Continue Trial leaves the dialog as it is.
                      dialog.btnContinueTrial.PerformClick()
                      Assert.True(dialog.Visible)
                      dialog.Close()
                  End Sub,
                  Message("Please enter a valid activation key."),
                  Message("Activation failed."))
        Dim activationKey As String = "", computerKey As String = ""
        Call New QlmLicense().ReadKeys(activationKey, computerKey)
        Assert.Equal("", activationKey & computerKey)
    End Sub

    <Fact>
    Public Sub CodeDialogsAnswerOkOrCancelAndKeepTheCode()
        Dim request As New frmAuthorizationRequest
        Answering(Sub() request.ShowDialog(),
                  Sub(f)
                      request.TextAuthReqCode.Text = "REQ-1"
                      request.btnOK.PerformClick()
                  End Sub)
        ' These values follow WinForms' DialogResult numbering: OK is 1 and Cancel is 2. The typed
        ' request code stays in the text box after the dialog closes.
        Assert.Equal({"1", "REQ-1"}, {CStr(request.modalResult), request.TextAuthReqCode.Text})
        Dim code As New frmInputAcctCode
        Answering(Sub() code.ShowDialog(), Sub(f) code.btnCancel.PerformClick())
        Assert.Equal(2, code.modalResult)
    End Sub
End Class
