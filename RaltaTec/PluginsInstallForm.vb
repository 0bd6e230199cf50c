Imports System.ComponentModel
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports RaltaTec.Localization

Public Class PluginsInstallForm
    Implements ITranslatable
    Public Sub New()

        InitializeComponent()

        CType(Me, ITranslatable).Translate()
    End Sub

    ''' <summary>
    ''' Cancelling every check attempt keeps the list display-only; the user cannot change a check
    ''' mark by clicking.
    ''' </summary>
    Private Sub CheckedListBoxControl1_ItemChecking(ByVal sender As Object, ByVal e As ItemCheckingEventArgs) Handles CheckedListBoxControl1.ItemChecking
        e.Cancel = True
    End Sub
    ''' <summary>
    ''' One WebClient serves every download; files are fetched strictly one after another because
    ''' each completion starts the next.
    ''' </summary>
    Private WithEvents wc As New System.Net.WebClient
    ''' <summary>
    ''' Local paths of finished downloads, in completion order; handed to the installer and then
    ''' deleted.
    ''' </summary>
    Private DownloadedFileNames As New List(Of String)
    ''' <summary>
    ''' Pending downloads as pairs of remote URL (Key) and local temp file path (Value), queued in
    ''' the same order as the unchecked list items.
    ''' </summary>
    Private DownloadUrls As New Queue(Of KeyValuePair(Of String, String))
    ''' <summary>
    ''' Count of successful downloads, which drives the overall progress bar.
    ''' </summary>
    Private downloadedFilesCount As Integer

    ''' <summary>
    ''' Cancelling an in-flight download makes the completion handler take its cancelled branch
    ''' instead of starting the next file.
    ''' </summary>
    Private Sub PluginsInstallForm_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        BackgroundWorker1.CancelAsync()
        wc.CancelAsync()
    End Sub

    Private Sub PluginsInstallForm_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Dim plugins As List(Of PluginInfo) = PluginsManager.GetPlugins()

        Dim notInstalledPlugins As New List(Of PluginInfo)

        CheckedListBoxControl1.BeginUpdate()

        For Each plugin In plugins
            Dim isPluginInstalled As Boolean = PluginsManager.IsPluginInstalled(plugin.Name)
            CheckedListBoxControl1.Items.Add(plugin.Name, isPluginInstalled)

            If Not isPluginInstalled Then notInstalledPlugins.Add(plugin)
        Next

        CheckedListBoxControl1.EndUpdate()

        ' Only when something is missing does the download chain start; otherwise the form goes
        ' straight to the finished state.
        If notInstalledPlugins.Count > 0 Then
            BackgroundWorker1.ReportProgress(0, notInstalledPlugins.Count)

            Dim downloadedPluginFileNames As New List(Of String)

            For Each notInstalledPlugin In notInstalledPlugins
                Dim pluginsTempPath As String = Common.Globals.GetFvpTempPath()
                ' Each plugin lands in the temp folder under the file name taken from its download
                ' path, e.g. a path ending in "x.zip" becomes temp folder plus "x.zip".
                Dim localDownloadPath As String = IO.Path.Combine(pluginsTempPath, IO.Path.GetFileName(notInstalledPlugin.DownloadPath))

                Dim downloadUrl As New KeyValuePair(Of String, String)(notInstalledPlugin.DownloadPath, localDownloadPath)

                DownloadUrls.Enqueue(downloadUrl)
            Next

            downloadedFilesCount = 0
            ' The overall bar counts files, so with three plugins missing it goes 0, 1, 2, 3 as
            ' each download completes.
            ProgressBarControl1.Properties.Maximum = DownloadUrls.Count
            ProgressBarControl1.Position = 0
            ProgressBarControl2.Position = 0

            DoDownload()
        Else
            For Each listItem As CheckedListBoxItem In CheckedListBoxControl1.Items
                listItem.CheckState = CheckState.Checked
            Next

            CheckedListBoxControl1.Refresh()

            cancelButton.Visible = False
            okButton.Visible = True

            Text = Translator.MainInstance.TranslateString("All Plug-Ins Installed.")

            ProgressBarControl1.Position = ProgressBarControl1.Properties.Maximum
            ProgressBarControl2.Position = ProgressBarControl1.Properties.Maximum
        End If
    End Sub
    ''' <summary>
    ''' Starts the next queued download, or, once the queue is empty, runs the installer on
    ''' everything downloaded and shows the finished state.
    ''' </summary>
    Private Sub DoDownload()
        If DownloadUrls.Any Then
            Dim url As KeyValuePair(Of String, String) = DownloadUrls.Dequeue
            ' The local path is passed as the user state so the completion handler knows which
            ' file finished.
            wc.DownloadFileAsync(New Uri(url.Key), url.Value, url.Value)
        Else
            Dim installerProcess As New Process

            Dim installerPath As String = IO.Path.Combine(Application.StartupPath, "PluginInstaller.exe")

            ' Two quoted arguments: the downloaded paths joined with "|", then the application
            ' folder; two files give "C:\t\a.zip|C:\t\b.zip" and the startup path.
            Dim psi As New ProcessStartInfo(installerPath, String.Format("""{0}"" ""{1}""", String.Join("|", DownloadedFileNames.ToArray()), Application.StartupPath))
            psi.CreateNoWindow = True
            psi.WindowStyle = ProcessWindowStyle.Hidden
            installerProcess.StartInfo = psi
            installerProcess.Start()
            ' Blocks the UI thread until the installer exits, so the temp files are not deleted
            ' while it may still read them.
            installerProcess.WaitForExit()
            installerProcess.Dispose()

            For Each filePath In DownloadedFileNames
                IO.File.Delete(filePath)
            Next

            cancelButton.Visible = False
            okButton.Visible = True

            Text = Translator.MainInstance.TranslateString("All Plug-Ins Installed.")

            XtraMessageBox.Show(Translator.MainInstance.TranslateString("All plugins have been downloaded and installed successfully."), Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub


    Private Sub cancelButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cancelButton.Click
        wc.CancelAsync()
        Me.Close()
    End Sub

#Region "ITranslatable"
    ''' <summary>
    ''' Uses the current designer texts as lookup keys and replaces them with the translated
    ''' strings.
    ''' </summary>
    Public Sub Translate() Implements Localization.ITranslatable.Translate
        Me.Text = Translator.MainInstance.TranslateString(Me.Text)

        okButton.Text = Translator.MainInstance.TranslateString(okButton.Text)
        cancelButton.Text = Translator.MainInstance.TranslateString(cancelButton.Text)
    End Sub
#End Region

    Private Sub okButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles okButton.Click
        Me.Close()
    End Sub

    Private Sub wc_DownloadFileCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs) Handles wc.DownloadFileCompleted

        ' A failed or cancelled download stops the chain: DoDownload is not called again, so the
        ' installer never runs for this session.
        If Not (e.Cancelled OrElse e.Error IsNot Nothing) Then
            DownloadedFileNames.Add(CStr(e.UserState))

            downloadedFilesCount += 1

            ' Ticks the first unchecked item; because the queue follows the list order of missing
            ' plugins, that item is the plugin just downloaded.
            For Each item As CheckedListBoxItem In CheckedListBoxControl1.Items
                If item.CheckState <> CheckState.Checked Then
                    item.InvertCheckState()
                    CheckedListBoxControl1.Refresh()
                    Exit For
                End If
            Next

            ProgressBarControl1.Position = downloadedFilesCount

            DoDownload()
        ElseIf e.Cancelled Then
            XtraMessageBox.Show(Translator.MainInstance.TranslateString("Plug-in download error."), Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        ElseIf e.Error IsNot Nothing Then
            XtraMessageBox.Show(Translator.MainInstance.TranslateString("Plug-in download error."), Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            XtraMessageBox.Show(e.Error.Message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub
    ''' <summary>
    ''' The second bar shows only the current file's percentage, 0 to 100, and restarts with each
    ''' new download.
    ''' </summary>
    Private Sub wc_DownloadProgressChanged(ByVal sender As Object, ByVal e As System.Net.DownloadProgressChangedEventArgs) Handles wc.DownloadProgressChanged
        ProgressBarControl2.Position = e.ProgressPercentage
    End Sub
End Class
