' Lists the languages that have translation files and saves the user's choice. On load, each XML
' file in the "Langs" folder under the startup path becomes a culture row in the grid, and the
' current translator language or the system culture is focused. On OK, the focused culture becomes
' the translator's language and the selection is saved. If a language had already been chosen
' before, the user is asked whether to restart.
Imports System.IO
Imports System.ComponentModel
Imports System.Globalization
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid

Public Class LanguageSelectionForm
    ''' <summary>
    ''' The grid's data source, holding one culture per XML file, named after the file's base name.
    ''' </summary>
    Private AvailableLanguagesList As New BindingList(Of System.Globalization.CultureInfo)
    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' Read when the form is created, before OK sets the flag to True, so the very first selection
    ''' never asks about a restart.
    ''' </summary>
    Private PromptRestart As Boolean = My.Settings.LanguageSelected

    Private Sub OKButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OKButton.Click
        If Not (GridView1.GetFocusedRow() Is Nothing) Then
            Dim SelectedLanguage As CultureInfo = CType(GridView1.GetFocusedRow(), CultureInfo)
            Localization.Translator.MainInstance.CurrentLanguage = SelectedLanguage.Name
            My.Settings.Save()
        End If
        ' Set even when no row is focused, so opening and closing the form still counts as a
        ' selection.
        My.Settings.LanguageSelected = True
        My.Settings.Save()
        If Me.PromptRestart Then
            If DevExpress.XtraEditors.XtraMessageBox.Show(Localization.Translator.MainInstance.TranslateString("Do you want to restart the application for selected language to take effect?"), Application.ProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Information) = Windows.Forms.DialogResult.Yes Then
                ' OK is returned only when the user agrees to restart, so the caller can tell the
                ' two outcomes apart.
                Me.DialogResult = Windows.Forms.DialogResult.OK
            End If
        End If
        Me.Close()
    End Sub

    Private Sub LanguageSelectionForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Dim LanguagesDirectory As DirectoryInfo = New DirectoryInfo(Path.Combine(Application.StartupPath, "Langs"))
            Me.LanguagesGrid.DataSource = AvailableLanguagesList
            For Each TranslationFile As FileInfo In LanguagesDirectory.GetFiles("*.xml")
                Dim BaseName As String = Path.GetFileNameWithoutExtension(TranslationFile.Name)
                ' A file name that is not a valid culture name throws here, and the catch then
                ' skips the remaining files and the preselection.
                Dim TranslationLanguage As New System.Globalization.CultureInfo(BaseName)
                Me.AvailableLanguagesList.Add(TranslationLanguage)
            Next
            Me.GridView1.RefreshData()
            Dim LanguageToSelect As String
            If Not String.IsNullOrEmpty(Localization.Translator.MainInstance.CurrentLanguage) Then
                Dim LanguageInfo As New System.Globalization.CultureInfo(Localization.Translator.MainInstance.CurrentLanguage)
                LanguageToSelect = LanguageInfo.NativeName
            Else
                LanguageToSelect = System.Globalization.CultureInfo.CurrentCulture.NativeName
                ' Integer.MinValue means no row matched. For example, if the system culture is
                ' de-AT and only de.xml exists, the parent culture's native name is used instead.
                If Me.GridView1.LocateByValue(0, Me.colNativeName, System.Globalization.CultureInfo.CurrentCulture.NativeName) = Integer.MinValue Then
                    LanguageToSelect = System.Globalization.CultureInfo.CurrentCulture.Parent.NativeName
                Else
                    LanguageToSelect = System.Globalization.CultureInfo.CurrentCulture.NativeName
                End If
            End If


            Me.GridView1.FocusedRowHandle = Me.GridView1.LocateByValue(0, Me.colNativeName, LanguageToSelect)
            Me.GridView1.MakeRowVisible(Me.GridView1.FocusedRowHandle)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    Private Sub GridView1_RowCellStyle(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowCellStyleEventArgs) Handles GridView1.RowCellStyle
        ' Highlights the focused row in every cell.
        If e.RowHandle = Me.GridView1.FocusedRowHandle Then
            e.Appearance.BackColor = Color.LightSkyBlue
        End If
    End Sub
End Class
