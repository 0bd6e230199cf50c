' Lets the user gather a list of files and pack them into one Zip archive with the 7-Zip library.
' The list starts with AttachmentPath when the form loads. The user can add files through an open
' dialog and remove the selected one. On OK, every listed path goes to a compressor that writes to
' the file chosen in a save dialog. Success closes the form; any exception is shown as a warning
' and the form stays open.
Imports RaltaTec.Localization
Imports System.Collections.Generic
Imports System.Windows.Forms
Imports SevenZip
Imports System.IO
Imports DevExpress.XtraEditors

Public Class ArchiveForm
    Implements ITranslatable

    Private attachmentPathValue As String
    Public Property AttachmentPath() As String
        Get
            Return attachmentPathValue
        End Get
        Set(ByVal value As String)
            attachmentPathValue = value
        End Set
    End Property

    Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        CType(Me, ITranslatable).Translate()
    End Sub

    Private Sub AddFilesButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AddFilesButton.Click
        If Not OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then Return

        For Each FileName As String In OpenFileDialog1.FileNames
            ' Paths already in the list are skipped, so picking the same file twice leaves one
            ' entry.
            If Not FilesListBoxControl.Items.Contains(FileName) Then
                FilesListBoxControl.Items.Add(FileName)
            End If
        Next
    End Sub

    Private Sub RemoveFilesButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RemoveFilesButton.Click
        ' A click removes at most the single selected item and does nothing when none is selected.
        If FilesListBoxControl.SelectedItem Is Nothing Then Return
        FilesListBoxControl.Items.Remove(FilesListBoxControl.SelectedItem)
    End Sub

    Private Sub ArchiveForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Load reads AttachmentPath once, so it must be set before the form is shown.
        FilesListBoxControl.Items.Add(AttachmentPath)
    End Sub

    Private Sub OKButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OKButton.Click
        If SaveFileDialog1.ShowDialog <> DialogResult.OK Then Return

        Try
            SevenZipBase.SetLibraryPath(Path.Combine(Application.StartupPath, "7z\\7z.dll"))

            Dim Files As New List(Of String)
            ' The list items are copied into a string array because CompressFiles takes the paths
            ' as an array.
            For Each Item As String In FilesListBoxControl.Items
                Files.Add(Item)
            Next
            Dim compressor As New SevenZipCompressor
            compressor.ArchiveFormat = OutArchiveFormat.Zip
            compressor.CompressFiles(SaveFileDialog1.FileName, Files.ToArray)

            Me.Close()
        Catch ex As Exception
            XtraMessageBox.Show(ex.ToString, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub


#Region "ITranslatable Interface"

    Public Sub Translate() Implements ITranslatable.Translate
        ' Each caption's current text is passed as the lookup key and replaced by the returned
        ' string.
        Me.Text = Translator.MainInstance.TranslateString(Text)
        Me.FilesGroupControl.Text = Translator.MainInstance.TranslateString(FilesGroupControl.Text)
        Me.AddFilesButton.Text = Translator.MainInstance.TranslateString(AddFilesButton.Text)
        Me.RemoveFilesButton.Text = Translator.MainInstance.TranslateString(RemoveFilesButton.Text)
        Me.OKButton.Text = Translator.MainInstance.TranslateString(OKButton.Text)
        Me.CButton.Text = Translator.MainInstance.TranslateString(CButton.Text)
    End Sub

#End Region


End Class
