' Stand-in for the licensing library InteractiveStudios.QlmLicenseLib. It holds no key of the
' library's maker and makes none: validation accepts no key, and the activation server always
' refuses. Keys are read from and stored in a small file beside the program.
Imports System.IO

Namespace InteractiveStudios.QlmLicenseLib

    ''' <summary>Values of the program's own flags (LicenseValidator.LIC_*).</summary>
    Public Enum ELicenseStatus
        LS_REGISTERED_LICENSE = 2
        LS_TRIAL_LICENSE = 4
        LS_AN_ERROR_OCCURRED = 8
    End Enum

    Public Interface ILicenseInfo
        ReadOnly Property ComputerKey As String
    End Interface

    Public Class LicenseInfo
        Implements ILicenseInfo

        Public Property ComputerKey As String = String.Empty Implements ILicenseInfo.ComputerKey
    End Class

    Public Class QlmLicense
        Private _status As ELicenseStatus = ELicenseStatus.LS_AN_ERROR_OCCURRED

        Public Property CommunicationEncryptionKey As String
        Public ReadOnly Property DaysLeft As Integer = 0

        Friend Shared ReadOnly Property KeyFile As String
            Get
                Return Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "license.keys")
            End Get
        End Property

        Public Sub DefineProduct(ByVal productID As Integer, ByVal productName As String, ByVal majorVersion As Integer, ByVal minorVersion As Integer, ByVal encryptionKey As String, ByVal productGuid As String)
        End Sub

        Public Function GetStatus() As ELicenseStatus
            Return _status
        End Function

        ''' <summary>No key is accepted: the answer is always an error.</summary>
        Public Function ValidateLicenseEx(ByVal licenseKey As String, ByVal computerID As String) As String
            _status = ELicenseStatus.LS_AN_ERROR_OCCURRED
            Return "The license key is not valid."
        End Function

        ''' <summary>The activation server always refuses; nothing is sent anywhere.</summary>
        Public Sub ActivateLicenseEx(ByVal webServiceUrl As String, ByVal activationKey As String, ByVal computerKey As String, ByVal computerName As String, ByVal version As String, ByVal userData As String, ByVal options As String, ByRef response As String)
            response = "Activation refused: the activation key is not valid."
        End Sub

        Public Function ParseResults(ByVal response As String, ByRef licenseInfo As ILicenseInfo, ByRef errorMessage As String) As Boolean
            errorMessage = response
            Return False
        End Function

        Public Sub ReadKeys(ByRef activationKey As String, ByRef computerKey As String)
            If File.Exists(KeyFile) Then
                Dim lines() As String = File.ReadAllLines(KeyFile)
                activationKey = lines(0)
                computerKey = lines(1)
            End If
        End Sub

        Public Sub StoreKeys(ByVal activationKey As String, ByVal computerKey As String)
            File.WriteAllLines(KeyFile, New String() {activationKey, computerKey})
        End Sub
    End Class

End Namespace
