Imports System.Configuration
Imports RaltaTec.Licensing

''' <summary>
''' The licence check as the program runs it: Refresh reads the stored key, CheckLicense asks the
''' licence server at the endpoint in this assembly's app.config. The stand-in server there always
''' refuses.
''' </summary>
Public Class LicensingTests

    Private Const ServerPort As Integer = 8731

    ''' <summary>
    ''' Puts the key into the licensing assembly's settings, where the registration dialog stores
    ''' it. Not saved: nothing is left on disk.
    ''' </summary>
    Private Shared Sub StoreKey(ByVal key As String)
        Dim settingsType As Type = GetType(LicenseManager).Assembly.GetType("RaltaTec.Licensing.My.MySettings")
        Dim settings = CType(settingsType.GetProperty("Default").GetValue(Nothing, Nothing), ApplicationSettingsBase)
        settings("LicenseKey") = key
    End Sub

    <Fact>
    Public Sub WithoutStoredKeyTheLicenceIsDemo()
        StoreKey("")
        LicenseManager.Refresh()

        LicenseManager.CheckLicense()

        Assert.Equal(LicenseType.Demo, LicenseManager.CurrentLicense)
    End Sub

    <Fact>
    Public Sub KeyRefusedByTheServerLeavesDemo()
        Using server As New StandinServer.Server(ServerPort)
            Try
                StoreKey("RT-2F4K-9Q7M-X3LD")
                LicenseManager.Refresh()

                LicenseManager.CheckLicense()
                Dim activated As Boolean = LicenseManager.ActivateLicenseKey("RT-2F4K-9Q7M-X3LD")

                Assert.Equal(LicenseType.Demo, LicenseManager.CurrentLicense)
                Assert.False(activated)
                Assert.Equal(2, server.RequestsHandled)
            Finally
                StoreKey("")
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub ActivationFailsWhenTheServerIsUnreachable()
        Assert.False(LicenseManager.ActivateLicenseKey("RT-2F4K-9Q7M-X3LD"))
    End Sub

End Class
