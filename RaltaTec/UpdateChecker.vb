Imports System.Globalization
Imports System.Net

''' <summary>
''' Class for checking for updates.
''' </summary>
<Global.System.ComponentModel.DefaultEvent("UpdateComplete")>
Public Class UpdateChecker

    Private WithEvents updateClient As WebClient
    Private updateUriValue As Uri
    Private isUpdatingValue As Boolean

    ''' <summary>
    '''  Constructs a new UpdateChecker class.
    ''' </summary>
    Public Sub New()
        updateClient = New WebClient()
        updateUriValue = New Uri("https://updates.example/downloads/raltatec/updates/update.php")
    End Sub

    ''' <summary>
    ''' Gets or sets the URI of the update server.
    ''' </summary>
    Public Property UpdateUri As Uri
        Get
            Return updateUriValue
        End Get
        Set(ByVal value As Uri)
            updateUriValue = value
        End Set
    End Property

    ''' <summary>
    ''' Gets a value indicating if currently checking for updates.
    ''' </summary>
    Public ReadOnly Property IsUpdating As Boolean
        Get
            Return isUpdatingValue
        End Get
    End Property

    ''' <summary>
    ''' Checks for an updates.
    ''' </summary>
    Public Sub CheckForUpdate()
        If IsUpdating Then
            Return
        End If

        isUpdatingValue = True

        updateClient.Headers(HttpRequestHeader.UserAgent) = String.Format("RaltaTec Updater {0}", GetMyVersion.ToString())
        updateClient.DownloadStringAsync(updateUriValue)
    End Sub

    ''' <summary>
    ''' Gets the version of the current application.
    ''' </summary>
    ''' <returns>A new Version.</returns>
    Private Function GetMyVersion() As Version ' Local version.
        Return Reflection.Assembly.GetExecutingAssembly().GetName().Version
    End Function

    ''' <summary>
    ''' Handles the asynchronous DownloadStringCompleted events from updateClient.
    ''' </summary>
    ''' <param name="sender">The event sender.</param>
    ''' <param name="e">The event arguments.</param>
    Private Sub UpdateClient_DownloadStringCompleted(ByVal sender As Object, ByVal e As DownloadStringCompletedEventArgs) Handles updateClient.DownloadStringCompleted
        isUpdatingValue = False
        If e.Error Is Nothing AndAlso Not e.Cancelled Then
            Try
                ' Parsing the result of the update server (Version and URL delimited by "|").
                Dim splitResult As String() = e.Result.Split("|".ToCharArray())
                Dim theirVersion As String() = splitResult(0).Split(".".ToCharArray())
                Dim latestVersion As Version = New Version(Integer.Parse(theirVersion(0), NumberStyles.Integer, CultureInfo.InvariantCulture), Integer.Parse(theirVersion(1), NumberStyles.Integer, CultureInfo.InvariantCulture), Integer.Parse(theirVersion(2), NumberStyles.Integer, CultureInfo.InvariantCulture), Integer.Parse(theirVersion(3), NumberStyles.Integer, CultureInfo.InvariantCulture))
                Dim currentVersion As Version = GetMyVersion()
                If latestVersion > currentVersion Then
                    ' Passing in values to the UpdateCompleteEventArgs, so you can use them in your program.
                    RaiseEvent UpdateComplete(Me, New UpdateCompleteEventArgs(True, currentVersion, latestVersion, New Uri(splitResult(1)), Nothing))
                Else
                    ' Alternate UpdateCompleteEventArgs values if no update available.
                    RaiseEvent UpdateComplete(Me, New UpdateCompleteEventArgs(False, Nothing, Nothing, Nothing, Nothing))
                End If
            Catch ex As Exception
                MessageBox.Show(ex.Message)
                RaiseEvent UpdateComplete(Me, New UpdateCompleteEventArgs(False, Nothing, Nothing, Nothing, ex))
            End Try
        Else
            RaiseEvent UpdateComplete(Me, New UpdateCompleteEventArgs(False, Nothing, Nothing, Nothing, e.Error))
        End If
    End Sub

    ''' <summary>
    ''' Represents the method that will handle the UpdateComplete event.
    ''' </summary>
    ''' <param name="sender">The event sender.</param>
    ''' <param name="e">The event arguments.</param>
    Public Event UpdateComplete(ByVal sender As Object, ByVal e As UpdateCompleteEventArgs)

End Class

''' <summary>
''' Represents the result of checking for updates.
''' </summary>
Public Class UpdateCompleteEventArgs
    Inherits EventArgs

    Private updateFoundValue As Boolean
    Private errorValue As Exception
    Private currentVersionValue As Version
    Private latestVersionValue As Version
    Private updateUriValue As Uri


    ''' <summary>
    ''' Constructs a new UpdateCompleteEventArgs instance.
    ''' </summary>
    ''' <param name="updateFound">Determines if an update was found.</param>
    ''' <param name="currentVersion">The current version of the software.</param>
    ''' <param name="latestVersion">The latest version of the software.</param>
    ''' <param name="updateUri">The URL to view the latest software in.</param>
    ''' <param name="error">Any error that has occured.</param>
    Public Sub New(updateFound As Boolean, currentVersion As Version, latestVersion As Version, updateUri As Uri, [error] As Exception)
        updateFoundValue = updateFound
        currentVersionValue = currentVersion
        latestVersionValue = latestVersion
        updateUriValue = updateUri
        errorValue = [error]
    End Sub

    ''' <summary>
    ''' Gets a value indicating if an update was found.
    ''' </summary>
    Public ReadOnly Property UpdateFound As Boolean
        Get
            Return updateFoundValue
        End Get
    End Property

    ''' <summary>
    ''' Gets the error that has occured.
    ''' </summary>
    Public ReadOnly Property [Error] As Exception
        Get
            Return errorValue
        End Get
    End Property

    ''' <summary>
    ''' Gets the current version of this software.
    ''' </summary>
    Public ReadOnly Property CurrentVersion As Version
        Get
            Return currentVersionValue
        End Get
    End Property


    ''' <summary>
    ''' Gets the latest version of this software.
    ''' </summary>
    Public ReadOnly Property LatestVersion As Version
        Get
            Return latestVersionValue
        End Get
    End Property

    ''' <summary>
    ''' Gets the download URL to the latest version of this software.
    ''' </summary>
    Public ReadOnly Property UpdateUri As Uri
        Get
            Return updateUriValue
        End Get
    End Property
End Class
