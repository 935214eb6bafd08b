' Gates the application on a license check. The Load handler configures the shared LIcense object
' and validates it. Depending on the result, the form stays hidden, shows itself for key entry, or
' records trial versus registered mode on frmMain. The activate button sends the typed key to the
' licensing web service, parses the reply and stores the keys when parsing succeeds. Load must run
' first, because it sets LIcense's encryption key and product definition and fills boolValidated.
Imports InteractiveStudios.QlmLicenseLib

Public Class frmLicenseActivation
    ''' <summary>
    ''' One license object shared by every handler, so the setup done in Load carries over to
    ''' activation and the trial check.
    ''' </summary>
    Dim LIcense As New QlmLicense
    ''' <summary>
    ''' Set only by Load; btnContinueTrial reads it.
    ''' </summary>
    Dim boolValidated As Boolean = False

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnActivate.Click
        Dim ActivationResults As String
        Dim strResult As String = ""
        Dim UdResult As String = ""
        Dim strErrorMessage As String = ""
        Dim FinalResults As String = String.Empty

        ' Keys under five characters, such as "AB12", stop here before any web call.
        If Len(txtActivationKey.Text.ToString) < 5 Then
            MsgBox("Please enter a valid activation key.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Data Input Error")
            Exit Sub
        End If

        'Handles activations for per concurrent use licenses:
        LIcense.ActivateLicenseEx("http://licensing.example/qlm/qlmservice.asmx", txtActivationKey.Text, Environment.MachineName, Environment.MachineName, "4.0.0", "02", String.Empty, FinalResults)

        ActivationResults = FinalResults

        Dim Licinfo As ILicenseInfo = New LicenseInfo()
        Dim strParseError As String = ""

        ' On a parsed reply, the typed key and the computer key from the reply are stored and the
        ' form hides; otherwise it stays open for another try.
        If (LIcense.ParseResults(FinalResults, Licinfo, strParseError)) Then
            LIcense.StoreKeys(txtActivationKey.Text, Licinfo.ComputerKey)
            Me.Hide()
        Else
            MsgBox("Activation failed. Please contact RENBEDOR Tech support.", MsgBoxStyle.Exclamation, "Activation Error")
        End If
    End Sub

    Private Sub frmLicenseActivation_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Hide()

        LIcense.CommunicationEncryptionKey = "{COMMUNICATION-ENCRYPTION-KEY}"
        LIcense.DefineProduct(3, "RENBEDOR Time Clock", 1, 0, "PRODUCT-ENCRYPTION-KEY", "{PRODUCT-GUID}")

        Dim Validator As New LicenseValidator
        Dim strMessage As String = ""
        ' If the license is no longer valid then force the application to exit
        boolValidated = Validator.ValidateLicenseAtStartup(Environment.MachineName, strMessage, LIcense)

        ' Checked in order: a validation error shows the message in Label2, other failures use a
        ' message box, a trial sets TrialStatus, a registered license closes the form, and any
        ' other validated status ends the program.
        If ((Not boolValidated) And (LIcense.GetStatus() = ELicenseStatus.LS_AN_ERROR_OCCURRED)) Then

            ' An error occurred trying to validate the license so display the error message but allow the app to continue.
            Label2.Text = strMessage
            Me.Show()

        ElseIf (Not boolValidated) Then
            'Allows user to enter a license (activation key)
            MsgBox(strMessage)
            Me.Show()

        ElseIf ((boolValidated) And (LIcense.GetStatus() = ELicenseStatus.LS_TRIAL_LICENSE)) Then

            Label2.Text = strMessage
            frmMain.TrialStatus = True

        ElseIf ((boolValidated) And (LIcense.GetStatus() = ELicenseStatus.LS_REGISTERED_LICENSE)) Then
            Me.Close()
            frmMain.TrialStatus = False
        Else
            End
        End If
    End Sub

    ''' <summary>
    ''' End terminates the whole application, not just this form.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        End
    End Sub

    Private Sub btnContinueTrial_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnContinueTrial.Click
        ' Only a validated trial license opens frmMain; any other state leaves this click without
        ' effect.
        If ((boolValidated) And (LIcense.GetStatus() = ELicenseStatus.LS_TRIAL_LICENSE)) Then
            Me.Hide()
            frmMain.Show()
        End If

    End Sub
End Class
