Imports System.IO
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.Utils
Imports DevExpress.Utils.Localization
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraRichEdit
Imports RaltaTec.Licensing
Imports RaltaTec.Localization
Imports SevenZip

Partial Public Class MainForm
    Inherits XtraForm



    Private WithEvents ToolTipController1 As ToolTipController
    Private WithEvents RegisterBarLargeButtonItem As BarLargeButtonItem
    Private WithEvents NewTabBarButtonItem As BarButtonItem
    Private WithEvents XtraTabPage1 As DevExpress.XtraTab.XtraTabPage
    Private WithEvents CloseAllBarButtonItem As BarButtonItem
    Private WithEvents UndoBarLargeButtonItem3 As DevExpress.XtraBars.BarLargeButtonItem
    Private WithEvents RedoBarLargeButtonItem3 As DevExpress.XtraBars.BarLargeButtonItem
    Private WithEvents SettingsBarLargeButtonItem As BarLargeButtonItem
    Private WithEvents UndoBarLargeButtonItem As BarButtonItem
    Private WithEvents RedoBarLargeButtonItem As BarButtonItem
    Private WithEvents VisualizationsBarButtonItem As BarButtonItem
    Private WithEvents ClearLicenseBarButtonItem As DevExpress.XtraBars.BarButtonItem
    Private WithEvents SupportBarButtonItem As DevExpress.XtraBars.BarButtonItem
    Private WithEvents UpdateBarButtonItem As DevExpress.XtraBars.BarButtonItem
    Private WithEvents InstallAllPluginsBarButtonItem As DevExpress.XtraBars.BarButtonItem


    ''' <summary>
    ''' Each caption is used as its own lookup key and is overwritten with the result, so this
    ''' assumes every caption still holds its designer source text when called. A translated
    ''' caption is not mapped back.
    ''' </summary>
    Private Sub Translate()
        ' Localizer.Active is shared, so this swaps the built-in DevExpress editor strings for
        ' the whole application, not just this form.
        DevExpress.XtraEditors.Controls.Localizer.Active = New MyLocalizer
        Text = Translator.MainInstance.TranslateString(Text)

        FileBarSubItem.Caption = Translator.MainInstance.TranslateString(FileBarSubItem.Caption)
        EditBarSubItem.Caption = Translator.MainInstance.TranslateString(EditBarSubItem.Caption)
        ToolsBarSubItem.Caption = Translator.MainInstance.TranslateString(ToolsBarSubItem.Caption)
        HelpBarSubItem.Caption = Translator.MainInstance.TranslateString(HelpBarSubItem.Caption)
        AboutBarButtonItem.Caption = Translator.MainInstance.TranslateString(AboutBarButtonItem.Caption)
        SupportBarButtonItem.Caption = Translator.MainInstance.TranslateString(SupportBarButtonItem.Caption)
        SettingsBarButtonItem.Caption = Translator.MainInstance.TranslateString(SettingsBarButtonItem.Caption)
        QuitBarButtonItem.Caption = Translator.MainInstance.TranslateString(QuitBarButtonItem.Caption)
        OpenBarButtonItem.Caption = Translator.MainInstance.TranslateString(OpenBarButtonItem.Caption)
        OpenBarButtonItem3.Caption = Translator.MainInstance.TranslateString(OpenBarButtonItem3.Caption)
        OpenBarButtonItem.Caption = Translator.MainInstance.TranslateString(OpenBarButtonItem.Caption)
        NewTabBarButtonItem.Caption = Translator.MainInstance.TranslateString(NewTabBarButtonItem.Caption)
        CloseBarButtonItem.Caption = Translator.MainInstance.TranslateString(CloseBarButtonItem.Caption)
        CloseBarButtonItem3.Caption = Translator.MainInstance.TranslateString(CloseBarButtonItem3.Caption)
        CloseAllBarButtonItem.Caption = Translator.MainInstance.TranslateString(CloseAllBarButtonItem.Caption)
        SaveBarButtonItem.Caption = Translator.MainInstance.TranslateString(SaveBarButtonItem.Caption)
        SaveBarButtonItem3.Caption = Translator.MainInstance.TranslateString(SaveBarButtonItem3.Caption)
        SaveAsBarButtonItem.Caption = Translator.MainInstance.TranslateString(SaveAsBarButtonItem.Caption)
        SaveAsBarButtonItem3.Caption = Translator.MainInstance.TranslateString(SaveAsBarButtonItem3.Caption)
        ReloadBarButtonItem.Caption = Translator.MainInstance.TranslateString(ReloadBarButtonItem.Caption)
        ReloadBarButtonItem3.Caption = Translator.MainInstance.TranslateString(ReloadBarButtonItem3.Caption)
        FirstBarButtonItem3.Caption = Translator.MainInstance.TranslateString(FirstBarButtonItem3.Caption)
        PreviousBarButtonItem3.Caption = Translator.MainInstance.TranslateString(PreviousBarButtonItem3.Caption)
        NextBarButtonItem3.Caption = Translator.MainInstance.TranslateString(NextBarButtonItem3.Caption)
        LastBarButtonItem3.Caption = Translator.MainInstance.TranslateString(LastBarButtonItem3.Caption)
        FindBarButtonItem.Caption = Translator.MainInstance.TranslateString(FindBarButtonItem.Caption)
        FindBarButtonItem3.Caption = Translator.MainInstance.TranslateString(FindBarButtonItem3.Caption)
        FindNextBarButtonItem.Caption = Translator.MainInstance.TranslateString(FindNextBarButtonItem.Caption)
        PrintBarButtonItem.Caption = Translator.MainInstance.TranslateString(PrintBarButtonItem.Caption)
        PrintBarButtonItem3.Caption = Translator.MainInstance.TranslateString(PrintBarButtonItem3.Caption)
        SendBarButtonItem.Caption = Translator.MainInstance.TranslateString(SendBarButtonItem.Caption)
        MailSettingsBarButtonItem.Caption = Translator.MainInstance.TranslateString(MailSettingsBarButtonItem.Caption)
        ShareBarLargeButtonItem.Caption = Translator.MainInstance.TranslateString(ShareBarLargeButtonItem.Caption)
        SettingsBarLargeButtonItem.Caption = Translator.MainInstance.TranslateString(SettingsBarLargeButtonItem.Caption)
        UndoBarLargeButtonItem.Caption = Translator.MainInstance.TranslateString(UndoBarLargeButtonItem.Caption)
        RedoBarLargeButtonItem.Caption = Translator.MainInstance.TranslateString(RedoBarLargeButtonItem.Caption)
        UndoBarLargeButtonItem3.Caption = Translator.MainInstance.TranslateString(UndoBarLargeButtonItem3.Caption)
        RedoBarLargeButtonItem3.Caption = Translator.MainInstance.TranslateString(RedoBarLargeButtonItem3.Caption)
        ZipBarLargeButtonItem.Caption = Translator.MainInstance.TranslateString(ZipBarLargeButtonItem.Caption)
        PrintPreviewBarButtonItem.Caption = Translator.MainInstance.TranslateString(PrintPreviewBarButtonItem.Caption)
        ZoomInBarButtonItem.Caption = Translator.MainInstance.TranslateString(ZoomInBarButtonItem.Caption)
        ZoomInBarButtonItem3.Caption = Translator.MainInstance.TranslateString(ZoomInBarButtonItem3.Caption)
        ZoomOutBarButtonItem.Caption = Translator.MainInstance.TranslateString(ZoomOutBarButtonItem.Caption)
        ZoomOutBarButtonItem3.Caption = Translator.MainInstance.TranslateString(ZoomOutBarButtonItem3.Caption)
        ResetZoomBarButtonItem.Caption = Translator.MainInstance.TranslateString(ResetZoomBarButtonItem.Caption)
        ResetZoomBarButtonItem3.Caption = Translator.MainInstance.TranslateString(ResetZoomBarButtonItem3.Caption)
        RegisterDemoBarButtonItem2.Caption = Translator.MainInstance.TranslateString(RegisterDemoBarButtonItem2.Caption)
        RegisterNowBarButtonItem2.Caption = Translator.MainInstance.TranslateString(RegisterNowBarButtonItem2.Caption)
        SettingsBarButtonItem.Caption = Translator.MainInstance.TranslateString(SettingsBarButtonItem.Caption)
        LanguageBarSubItem.Caption = Translator.MainInstance.TranslateString(LanguageBarSubItem.Caption)
        AboutBarButtonItem.Caption = Translator.MainInstance.TranslateString(AboutBarButtonItem.Caption)
        RegisterBarButtonItem.Caption = Translator.MainInstance.TranslateString(RegisterBarButtonItem.Caption)
        RegisterBarLargeButtonItem.Caption = Translator.MainInstance.TranslateString(RegisterBarLargeButtonItem.Caption)
        UpdateBarButtonItem.Caption = Translator.MainInstance.TranslateString(UpdateBarButtonItem.Caption)
        QuitBarButtonItem.Caption = Translator.MainInstance.TranslateString(QuitBarButtonItem.Caption)
        UndoAllChangesBarButtonItem.Caption = Translator.MainInstance.TranslateString(UndoAllChangesBarButtonItem.Caption)
        UndoChangesBarLargeButtonItem.Caption = Translator.MainInstance.TranslateString(UndoChangesBarLargeButtonItem.Caption)
        CopyBarButtonItem.Caption = Translator.MainInstance.TranslateString(CopyBarButtonItem.Caption)
        PasteBarButtonItem.Caption = Translator.MainInstance.TranslateString(PasteBarButtonItem.Caption)
        ' Assumes the tab control has at least one page; with none, indexing page 0 throws.
        XtraTabControl1.TabPages(0).Text = Translator.MainInstance.TranslateString(XtraTabControl1.TabPages(0).Text)
        DragLabel.Text = Translator.MainInstance.TranslateString(DragLabel.Text)

        VisualizationsBarButtonItem.Caption = Translator.MainInstance.TranslateString(VisualizationsBarButtonItem.Caption)
        InstallAllPluginsBarButtonItem.Caption = Translator.MainInstance.TranslateString(InstallAllPluginsBarButtonItem.Caption)
    End Sub

    ''' <summary>
    ''' The clicked caption is the language file name from LoadAvailableLanguages, so it doubles
    ''' as the language identifier.
    ''' </summary>
    Private Sub LanguageItemClick(sender As Object, e As ItemClickEventArgs)
        ' The language is set before asking, so answering No keeps the choice but leaves the
        ' captions on screen as they are. Translate only maps source text, so a running form
        ' is not re-translated.
        Translator.MainInstance.CurrentLanguage = e.Item.Caption

        If XtraMessageBox.Show(Translator.MainInstance.TranslateString("Do you want to restart the application for selected language to take effect?"),
                               Application.ProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Information) = DialogResult.Yes Then
            ' Restart ends this instance and starts a new one, which translates its captions
            ' from source text in the chosen language.
            Application.Restart()
        End If
    End Sub

    ''' <summary>
    ''' Builds one check item per file in the language folder. Every file counts whatever its
    ''' extension, and files differing only by extension give items with the same caption. An
    ''' empty folder leaves the submenu empty, and a missing folder makes GetFiles throw.
    ''' </summary>
    Private Sub LoadAvailableLanguages()
        Dim current As String = Translator.MainInstance.CurrentLanguage

        LanguageBarSubItem.BeginUpdate()

        For Each languageFilePath As String In Directory.GetFiles(Translator.LanguageFolderPath)
            Dim language As String = Path.GetFileNameWithoutExtension(languageFilePath)
            Dim item As New BarButtonItem(BarManager1, language)
            AddHandler item.ItemClick, AddressOf LanguageItemClick
            ' A shared GroupIndex on Check-style items makes them act like radio buttons:
            ' pressing one releases the others in group 1.
            item.GroupIndex = 1
            item.ButtonStyle = BarButtonStyle.Check
            ' If the current language matches no file name, no item starts checked.
            If language = current Then item.Down = True

            LanguageBarSubItem.AddItem(item)
        Next

        LanguageBarSubItem.EndUpdate()
    End Sub

    ''' <summary>
    ''' Hover colouring for links on Bar6 only. The previous link is reset before the new one is
    ''' coloured, so at most one Bar6 item is green.
    ''' </summary>
    Private Sub BarManager2_HighlightedLinkChanged(sender As Object, e As HighlightedLinkChangedEventArgs) Handles BarManager2.HighlightedLinkChanged
        ' PrevLink is Nothing on the first highlight, and Link is Nothing when the pointer
        ' leaves all links, hence both checks.
        If Not e.PrevLink Is Nothing AndAlso e.PrevLink.Bar Is Bar6 Then
            ' The colour is set on the item's Appearance, not on the link, so it changes every
            ' link of that item, including any on other bars. The reset is always to black,
            ' not to the item's earlier colour.
            e.PrevLink.Item.Appearance.ForeColor = Color.Black
        End If
        If Not e.Link Is Nothing AndAlso e.Link.Bar Is Bar6 Then
            ' FromArgb(0, 128, 0) is red 0, green 128, blue 0, the same value as Color.Green.
            e.Link.Item.Appearance.ForeColor = Color.FromArgb(0, 128, 0)
        End If
    End Sub
End Class
