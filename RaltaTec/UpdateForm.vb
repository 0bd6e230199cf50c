Imports System.ComponentModel
Imports System.Net
Imports DevExpress.XtraEditors
Imports RaltaTec.Localization


Public Class UpdateForm
    Inherits XtraForm
    Implements ITranslatable

    Private updateInfo As UpdateCompleteEventArgs
    Private WithEvents wc As WebClient = New WebClient()
    Private UpdateSavePath As String

    ''' <summary>
    ''' Use this overload to open the form, because it stores updateInfo before the base ShowDialog
    ''' raises Load, and Translate reads CurrentVersion and LatestVersion from it.
    ''' </summary>
    Public Overloads Function ShowDialog(update As UpdateCompleteEventArgs) As DialogResult
        updateInfo = update
        Return MyBase.ShowDialog()
    End Function

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub UpdateForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Translate()
    End Sub

    Private Sub UpdateButton_Click(sender As Object, e As EventArgs) Handles UpdateButton.Click
        ' A WebClient runs one asynchronous operation at a time, so a second click during a
        ' download is ignored.
        If wc.IsBusy Then
            Exit Sub
        End If

        LabelControl1.Text = Translator.MainInstance.TranslateString("Downloading update...")
        ' Combines a random name with the extension of the update URI, so a URI ending in
        ' "setup.exe" gives something like "%TEMP%\k3j2d1x0.exe", and Process.Start later opens it
        ' by that extension.
        UpdateSavePath = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.ChangeExtension(IO.Path.GetRandomFileName(), IO.Path.GetExtension(updateInfo.UpdateUri.ToString())))
        wc.DownloadFileAsync(updateInfo.UpdateUri, UpdateSavePath)
    End Sub

    Private Sub wc_DownloadFileCompleted(sender As Object, e As AsyncCompletedEventArgs) Handles wc.DownloadFileCompleted
        ' Only handles errors from downloads that were not cancelled; a cancelled download is
        ' handled by the next check.
        If Not e.Cancelled AndAlso e.Error IsNot Nothing Then
            LabelControl1.Text = Translator.MainInstance.TranslateString(Translator.MainInstance.TranslateString("Download error."))
            XtraMessageBox.Show(e.Error.ToString(), Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        If e.Cancelled Then
            LabelControl1.Text = Translator.MainInstance.TranslateString(Translator.MainInstance.TranslateString("Download cancelled."))
            Exit Sub
        End If

        LabelControl1.Text = Translator.MainInstance.TranslateString(Translator.MainInstance.TranslateString("Download complete."))
        Try
            ' Opens the downloaded file and then ends the application; if starting the file
            ' throws, the error is shown and the application stays open.
            System.Diagnostics.Process.Start(UpdateSavePath)
            System.Windows.Forms.Application.Exit()
        Catch ex As Exception
            XtraMessageBox.Show(ex.ToString(), Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub wc_DownloadProgressChanged(sender As Object, e As DownloadProgressChangedEventArgs) Handles wc.DownloadProgressChanged
        ' ProgressPercentage runs from 0 to 100 and is used directly as the bar position.
        ProgressBarControl1.Position = e.ProgressPercentage
    End Sub

    Private Sub UpdateForm_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If wc.IsBusy Then
            ' Cancelling makes DownloadFileCompleted fire with Cancelled set, so the handler takes
            ' the cancelled branch and nothing is started.
            wc.CancelAsync()
        End If
    End Sub

    Sub Translate() Implements ITranslatable.Translate
        ' The current control texts serve as the translation keys.
        UpdateButton.Text = Translator.MainInstance.TranslateString(UpdateButton.Text)
        CButton.Text = Translator.MainInstance.TranslateString(CButton.Text)
        Me.Text = Translator.MainInstance.TranslateString(Me.Text)
        CurrentVersionLabel.Text = String.Format(Translator.MainInstance.TranslateString("Current version: {0}"), updateInfo.CurrentVersion.ToString())
        LatestVersionLabel.Text = String.Format(Translator.MainInstance.TranslateString("Latest version: {0}"), updateInfo.LatestVersion.ToString())
        LabelControl1.Text = Translator.MainInstance.TranslateString(LabelControl1.Text)

    End Sub
End Class
