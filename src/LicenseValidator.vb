Option Strict Off
Option Explicit On

Imports InteractiveStudios.QlmLicenseLib

Public Class LicenseValidator

    ' ----------------------------------------------------------------------
    '  License status flags
    ' ----------------------------------------------------------------------
    Private Const LIC_EVALUATION As Integer = 2
    ''' <summary>
    ''' Each status is its own bit, so GetStatus can combine them. For example, 4 + 64 = 68 means a
    ''' trial that is expiring soon.
    ''' </summary>
    Private Const LIC_TRIAL As Integer = 4
    Private Const LIC_ERROR As Integer = 8
    Private Const LIC_EXPIRED As Integer = 16
    Private Const LIC_EXPIRING As Integer = 32
    Private Const LIC_EXPIRING_SOON As Integer = 64
    Private Const LIC_HOSTLOCKED As Integer = 128
    Private Const LIC_USERLOCKED As Integer = 256
    Private Const LIC_DATESET As Integer = 512

    '-- Constructor DO NOT REMOVE
    Public Sub New()
        MyBase.New()
    End Sub


    ' ----------------------------------------------------------------------
    '  Parameters
    ' ----------------------------------------------------------------------
    Dim activationKey As String
    Dim computerKey As String

    ' ----------------------------------------------------------------------
    ' Reads the stored keys and validates the license with them.
    ' ----------------------------------------------------------------------
    Public Function ValidateLicenseAtStartup(ByVal computerID As String, ByRef errorMsg As String, ByRef License As QlmLicense) As Boolean

        '-- clean the parameters that return values

        errorMsg = String.Empty
        ' Resetting these keeps values from an earlier call from reaching ReadKeys or the trial
        ' check.
        activationKey = String.Empty
        computerKey = String.Empty

        '-- Determine if we have stored the key information
        License.ReadKeys(activationKey, computerKey)

        '-- If we have no key information than this is the first access then validate with
        '   the Trial ComputerKey
        If activationKey = String.Empty And computerKey = String.Empty Then
            ' With no stored keys this counts as the first run. The non-empty computerKey makes
            ' ValidateLicense validate the trial key.
            computerKey = "YOUR-TRIAL-COMPUTER-KEY"
        End If

        '-- we have enough data so validate the license
        ValidateLicenseAtStartup = ValidateLicense(activationKey, computerKey, computerID, errorMsg, License)

    End Function

    ' ----------------------------------------------------------------------
    ' Validates the given keys and stores them when the license is usable.
    ' ----------------------------------------------------------------------
    Public Function ValidateLicense(ByVal activationKey As String, ByVal computerKey As String, ByVal computerID As String, ByRef errorMsg As String, ByRef License As QlmLicense) As Boolean

        Dim nStatus As Integer
        Dim KeyString As String
        Dim AllOk As Boolean

        ' If anything throws, the message is shown and the function returns False, its default.
        Try
            ' ----------------------------------------------------------------------
            ' determine if there was a computerKey or activationKey
            ' ----------------------------------------------------------------------
            If computerKey.Length > 0 Then
                ' A non-empty computerKey takes priority, and activationKey is used only when
                ' computerKey is empty.
                KeyString = computerKey
            Else
                KeyString = activationKey
            End If

            '------------------------------------------------------------------------
            ' Assumes data is valid and tests for trail, activation and expiration
            '------------------------------------------------------------------------
            errorMsg = License.ValidateLicenseEx(KeyString, computerID)
            ' The stopping statuses are tested first, so a status that is both trial and expired
            ' is rejected. A status that matches no branch leaves AllOk False, so the keys are not
            ' stored.
            nStatus = License.GetStatus

            '------------------------------------------------------------------------
            ' Perform business logic based on the status information
            '------------------------------------------------------------------------
            If (IsTrue(nStatus, LIC_ERROR)) Or _
               (IsTrue(nStatus, LIC_EXPIRED)) Or _
               (IsTrue(nStatus, LIC_EXPIRING)) Or _
               (IsTrue(nStatus, LIC_USERLOCKED)) Or _
               (IsTrue(nStatus, LIC_HOSTLOCKED)) Then
                '-- let's pretend that all of theses should stop the program in its tracks
                AllOk = False
            ElseIf IsTrue(nStatus, LIC_TRIAL) Then
                ' Debug.Print only runs in builds with DEBUG defined.
                Debug.Print(License.DaysLeft.ToString)
                If IsTrue(nStatus, LIC_EXPIRING_SOON) Then
                    '-- Do something because the trial is close to expiring
                    ' in our case we will stop the program in its tracks
                    AllOk = False
                Else
                    AllOk = True
                End If
            ElseIf IsTrue(nStatus, LIC_EVALUATION) Then
                AllOk = True
            ElseIf IsTrue(nStatus, LIC_DATESET) Then
                '-- Do something because some time has been tampered with (turned backwards)
                ' in our case we will stop the program in its tracks
                AllOk = False
            End If

            ' Keys are stored only for an accepted license, so ReadKeys returns them on the next
            ' startup.
            If AllOk Then
                '-- Store the keys
                License.StoreKeys(activationKey, computerKey)
            End If

            '-- return our ok flag
            ValidateLicense = AllOk
        Catch ex As Exception
            MsgBox("Exception: " & ex.Message)
        End Try

    End Function

    ' ----------------------------------------------------------------------
    ' Private Function IsTrue(nVal1 As Integer, nVal2 As Integer) As Boolean
    '
    ' Test basic binary information for true or false.
    ' ----------------------------------------------------------------------
    Private Function IsTrue(ByVal nVal1 As Integer, ByVal nVal2 As Integer) As Boolean
        ' For one flag, IsTrue(68, 4) is True because 68 And 4 = 4, and IsTrue(68, 8) is False
        ' because 68 And 8 = 0.
        If ((nVal1 And nVal2) = nVal1 Or (nVal1 And nVal2) = nVal2) Then
            IsTrue = True
        Else
            IsTrue = False
        End If
    End Function

End Class
