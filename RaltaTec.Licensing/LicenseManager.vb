''' <summary>
''' Holds the licence the program runs under. It stays Demo unless the licence server confirms the
''' key; the server is reached through QlmServiceSoapClient at the endpoint the program's
''' configuration file names.
''' </summary>
Public NotInheritable Class LicenseManager

    Private Shared licenseKey As String = String.Empty
    Private Shared currentLicenseValue As LicenseType = LicenseType.Demo
    Private Shared advertisementModeValue As Boolean
    Private Shared suppressNagScreenValue As Boolean

    Private Sub New()
    End Sub

    ''' <summary>
    ''' Set by CheckLicense only.
    ''' </summary>
    Public Shared ReadOnly Property CurrentLicense() As LicenseType
        Get
            Return currentLicenseValue
        End Get
    End Property

    ''' <summary>
    ''' Taken over from the program's settings at start-up.
    ''' </summary>
    Public Shared Property AdvertisementMode() As Boolean
        Get
            Return advertisementModeValue
        End Get
        Set(ByVal value As Boolean)
            advertisementModeValue = value
        End Set
    End Property

    ''' <summary>
    ''' True while a viewer holds the nag screen back, and always under a Full licence.
    ''' </summary>
    Public Shared Property SuppressNagScreen() As Boolean
        Get
            Return suppressNagScreenValue OrElse currentLicenseValue = LicenseType.Full
        End Get
        Set(ByVal value As Boolean)
            suppressNagScreenValue = value
        End Set
    End Property

    ''' <summary>
    ''' Removes the stored key from the settings; Refresh and CheckLicense then give Demo.
    ''' </summary>
    Public Shared Sub ClearLicenseKey()
        My.Settings.LicenseKey = String.Empty
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' Takes the stored key from the settings. The licence itself changes only at the next
    ''' CheckLicense.
    ''' </summary>
    Public Shared Sub Refresh()
        licenseKey = My.Settings.LicenseKey
    End Sub

    ''' <summary>
    ''' Full when a key is held and the licence server confirms it; Demo otherwise, without asking
    ''' the server when there is no key.
    ''' </summary>
    Public Shared Sub CheckLicense()
        If Not String.IsNullOrEmpty(licenseKey) AndAlso IsConfirmedByServer(licenseKey) Then
            currentLicenseValue = LicenseType.Full
        Else
            currentLicenseValue = LicenseType.Demo
        End If
    End Sub

    ''' <summary>
    ''' True only when the licence server confirms the key. The key is then held for the next
    ''' CheckLicense; storing it in the settings is left to the caller.
    ''' </summary>
    Public Shared Function ActivateLicenseKey(ByVal key As String) As Boolean
        If Not IsConfirmedByServer(key) Then
            Return False
        End If
        licenseKey = key
        Return True
    End Function

    ''' <summary>
    ''' Any failure counts as a refusal: no endpoint configured, server not reachable, a fault, or
    ''' an answer other than true.
    ''' </summary>
    Private Shared Function IsConfirmedByServer(ByVal key As String) As Boolean
        Dim client As QlmService.QlmServiceSoapClient = Nothing
        Try
            client = New QlmService.QlmServiceSoapClient()
            Dim answer As String = client.IsLicenseKeyValid(Nothing, key)
            client.Close()
            Dim valid As Boolean
            Return Boolean.TryParse(answer, valid) AndAlso valid
        Catch ex As Exception
            ' A faulted client cannot be closed, only aborted.
            If client IsNot Nothing Then client.Abort()
            Console.WriteLine(ex.Message)
            Return False
        End Try
    End Function

End Class
