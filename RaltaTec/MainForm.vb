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



    ''' <summary>
    ''' Declaring these items WithEvents is what lets the Handles clauses further down attach their
    ''' ItemClick handlers; assigning a new instance to one of these fields moves the handlers to
    ''' that instance.
    ''' </summary>
    Private WithEvents ToolTipController1 As ToolTipController
    Private WithEvents RegisterBarLargeButtonItem As BarLargeButtonItem
    Private WithEvents NewTabBarButtonItem As BarButtonItem
    Private WithEvents XtraTabPage1 As DevExpress.XtraTab.XtraTabPage
    Private WithEvents CloseAllBarButtonItem As BarButtonItem
    Private WithEvents UndoBarLargeButtonItem3 As DevExpress.XtraBars.BarLargeButtonItem
    Private WithEvents RedoBarLargeButtonItem3 As DevExpress.XtraBars.BarLargeButtonItem
    Private WithEvents SettingsBarLargeButtonItem As BarLargeButtonItem
    Private WithEvents UndoBarButtonItem As BarButtonItem
    Private WithEvents RedoBarButtonItem As BarButtonItem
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
        ' The form title goes through the same source-text lookup as the captions, so it too must
        ' still hold its designer text when this runs.
        Text = Translator.MainInstance.TranslateString(Text)

        ' Pairs such as OpenBarButtonItem and OpenBarButtonItem3 are translated independently, so
        ' both must hold the same source text to end up with the same caption.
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
        UndoBarButtonItem.Caption = Translator.MainInstance.TranslateString(UndoBarButtonItem.Caption)
        RedoBarButtonItem.Caption = Translator.MainInstance.TranslateString(RedoBarButtonItem.Caption)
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
        ' The translated demo caption is kept here, before any viewer can change it, because
        ' UpdateViewerCommands puts it back whenever the selected viewer has no DemoBarText;
        ' saving it after a viewer had set its own text would store that viewer's text instead.
        demoBarCaption = RegisterDemoBarButtonItem2.Caption
        RegisterNowBarButtonItem2.Caption = Translator.MainInstance.TranslateString(RegisterNowBarButtonItem2.Caption)
        LanguageBarSubItem.Caption = Translator.MainInstance.TranslateString(LanguageBarSubItem.Caption)
        RegisterBarButtonItem.Caption = Translator.MainInstance.TranslateString(RegisterBarButtonItem.Caption)
        RegisterBarLargeButtonItem.Caption = Translator.MainInstance.TranslateString(RegisterBarLargeButtonItem.Caption)
        UpdateBarButtonItem.Caption = Translator.MainInstance.TranslateString(UpdateBarButtonItem.Caption)
        UndoAllChangesBarButtonItem.Caption = Translator.MainInstance.TranslateString(UndoAllChangesBarButtonItem.Caption)
        UndoChangesBarLargeButtonItem.Caption = Translator.MainInstance.TranslateString(UndoChangesBarLargeButtonItem.Caption)
        CopyBarButtonItem.Caption = Translator.MainInstance.TranslateString(CopyBarButtonItem.Caption)
        PasteBarButtonItem.Caption = Translator.MainInstance.TranslateString(PasteBarButtonItem.Caption)
        ' Assumes the tab control has at least one page; with none, indexing page 0 throws.
        XtraTabControl1.TabPages(0).Text = Translator.MainInstance.TranslateString(XtraTabControl1.TabPages(0).Text)
        ' DragLabel is translated before AddEmptyPage copies its text, so every later empty page
        ' shows the translated prompt without a second lookup.
        DragLabel.Text = Translator.MainInstance.TranslateString(DragLabel.Text)

        ' Each assignment reads and writes only its own caption, so the order of these lines does
        ' not change the result.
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
            My.Application.Restart()
        End If
    End Sub

    ''' <summary>
    ''' Builds one check item per file in the language folder. Every file counts whatever its
    ''' extension, and files differing only by extension give items with the same caption. An
    ''' empty folder leaves the submenu empty, and a missing folder makes GetFiles throw.
    ''' </summary>
    Private Sub LoadAvailableLanguages()
        ' Read once before the loop, so every item is compared against the same value.
        Dim current As String = Translator.MainInstance.CurrentLanguage

        ' BeginUpdate and EndUpdate batch the additions, so the submenu is rebuilt once rather
        ' than once per item.
        LanguageBarSubItem.BeginUpdate()

        ' Directory.GetFiles gives no guaranteed order, so the menu order follows whatever order
        ' the file system returns.
        For Each languageFilePath As String In Directory.GetFiles(Translator.LanguageFolderPath)
            ' The name without its extension becomes both the caption and, through
            ' LanguageItemClick, the value stored as CurrentLanguage; for example a file named
            ' French.lang gives an item captioned French.
            Dim language As String = Path.GetFileNameWithoutExtension(languageFilePath)
            ' Creating the item with BarManager1 registers it with that manager, which is what
            ' allows it to be linked into LanguageBarSubItem below.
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
        ' This check is independent of the one on PrevLink, so moving from another bar onto Bar6
        ' colours the new link even though there is nothing to reset.
        If Not e.Link Is Nothing AndAlso e.Link.Bar Is Bar6 Then
            ' FromArgb(0, 128, 0) is red 0, green 128, blue 0, the same value as Color.Green.
            e.Link.Item.Appearance.ForeColor = Color.FromArgb(0, 128, 0)
        End If
    End Sub

    ''' <summary>
    ''' Order matters: Translate runs while the captions still hold source text and sets
    ''' demoBarCaption before UpdateViewerCommands reads it, and command-line files open only after
    ''' the first page is wired for drops.
    ''' </summary>
    Private Sub MainForm_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Translate()
        LoadAvailableLanguages()

        ' Bar6 is shown only while the licence is Demo; ShowRegistration and
        ' ClearLicenseBarButtonItem_ItemClick evaluate the same expression after the licence
        ' changes.
        Bar6.Visible = LicenseManager.CurrentLicense = LicenseType.Demo
        ' XtraTabPage1 is the designer's first page; its drop label gets the same handlers that
        ' AddEmptyPage wires for pages created later.
        ConnectEmptyPage(XtraTabPage1)
        ' Assigning the WithEvents field binds updater_UpdateComplete to this instance, so results
        ' of later checks reach that handler.
        updater = New UpdateChecker()
        ' New Uri requires an absolute address in the UpdateAddress setting; a malformed value
        ' throws here, before any command-line file is opened.
        updater.UpdateUri = New Uri(My.Settings.UpdateAddress)

        ' Files given on the command line, such as those of an associated extension, open at start.
        For Each argument As String In Environment.GetCommandLineArgs().Skip(1)
            ' Skip(1) drops the executable path, which GetCommandLineArgs puts first; arguments
            ' that are not existing files, such as switches, are passed over without a message.
            If File.Exists(argument) Then OpenFile(argument)
        Next
        ' Needed even when no file was opened, so that the starting empty page begins with the
        ' viewer commands disabled and the status items hidden.
        UpdateViewerCommands()
    End Sub

#Region "Tabs and viewers"

    ''' <summary>
    ''' A page counts as holding a file when a Common.Viewer is among its direct controls; an empty
    ''' page holds only its drop label, so the result is Nothing for it, and for a Nothing page.
    ''' </summary>
    Private Function GetViewer(ByVal page As DevExpress.XtraTab.XtraTabPage) As Common.Viewer
        If page Is Nothing Then Return Nothing
        Return page.Controls.OfType(Of Common.Viewer)().FirstOrDefault()
    End Function

    ''' <summary>
    ''' Returns Nothing when no page is selected or the selected page is empty; the command handlers
    ''' below call straight into the result and rely on UpdateViewerCommands having disabled their
    ''' items in that case.
    ''' </summary>
    Private Function SelectedViewer() As Common.Viewer
        Return GetViewer(XtraTabControl1.SelectedTabPage)
    End Function

    ''' <summary>
    ''' An empty page holds the drop label; files dropped on it open in that page.
    ''' </summary>
    Private Sub ConnectEmptyPage(ByVal page As DevExpress.XtraTab.XtraTabPage)
        ' The handlers are added to every LabelControl on the page, and calling this twice for one
        ' page would attach them twice, so each page is connected only once, at load or when it is
        ' created.
        For Each label As LabelControl In page.Controls.OfType(Of LabelControl)()
            AddHandler label.DragEnter, AddressOf DragLabel_DragEnter
            AddHandler label.DragDrop, AddressOf DragLabel_DragDrop
        Next
    End Sub

    ''' <summary>
    ''' Builds a page that looks like the first page by copying DragLabel's font, alignment and text
    ''' onto a new label rather than cloning the control.
    ''' </summary>
    Private Function AddEmptyPage() As DevExpress.XtraTab.XtraTabPage
        Dim page As New DevExpress.XtraTab.XtraTabPage()
        ' The source text "New" is translated at creation, because Translate only ran over the
        ' pages that existed at load.
        page.Text = Translator.MainInstance.TranslateString("New")
        Dim label As New LabelControl()
        ' Without AllowDrop the label never receives DragEnter or DragDrop.
        label.AllowDrop = True
        label.Appearance.Font = DragLabel.Appearance.Font
        label.Appearance.TextOptions.HAlignment = DragLabel.Appearance.TextOptions.HAlignment
        label.Appearance.TextOptions.VAlignment = DragLabel.Appearance.TextOptions.VAlignment
        ' With AutoSizeMode None and Dock Fill the label covers the whole page, so a drop anywhere
        ' on the page lands on it, while the copied alignment places the text as on DragLabel.
        label.AutoSizeMode = LabelAutoSizeMode.None
        label.Dock = DockStyle.Fill
        label.Text = DragLabel.Text
        page.Controls.Add(label)
        ConnectEmptyPage(page)
        ' The page is added but not selected; callers that need it shown, such as the new-tab
        ' commands, select it themselves.
        XtraTabControl1.TabPages.Add(page)
        Return page
    End Function

    ''' <summary>
    ''' Opens the file in the selected page when it is empty, else in a new page. The viewer class
    ''' comes from the file's extension; a viewer whose plug-in is missing offers to install it and
    ''' opens nothing.
    ''' </summary>
    Private Sub OpenFile(ByVal filePath As String)
        ' The extension is passed with its leading dot, for example ".pdf" for report.pdf, unlike
        ' the dot-less lower-case key that UpdateViewerCommands looks up in the extension groups.
        Dim viewerType As Type = TypesManager.GetViewerType(Path.GetExtension(filePath))
        If viewerType Is Nothing Then
            ' The message names the extension, so a file data.xyz gives "There is no viewer for
            ' files of type .xyz."
            XtraMessageBox.Show(String.Format(Translator.MainInstance.TranslateString("There is no viewer for files of type {0}."), Path.GetExtension(filePath)),
                                Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return
        End If

        ' Every RequiredPluginAttribute declared on the viewer class itself is checked (inherit is
        ' False, so base classes are not searched); the first missing plug-in ends the open
        ' whether or not the user installs, so the file has to be opened again afterwards.
        For Each required As Common.RequiredPluginAttribute In viewerType.GetCustomAttributes(GetType(Common.RequiredPluginAttribute), False)
            If Not PluginsManager.IsPluginInstalled(required.Name) Then
                If XtraMessageBox.Show(Translator.MainInstance.TranslateString("This file type needs a plug-in that is not installed. Do you want to install the plug-ins now?"),
                                       Application.ProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                    ' The install dialog is modal and disposed by Using; nothing after it retries
                    ' the open.
                    Using form As New PluginsInstallForm()
                        form.ShowDialog(Me)
                    End Using
                End If
                Return
            End If
        Next

        ' An empty selected page is reused so the first file replaces the drop prompt; a selected
        ' page that already holds a viewer is kept, and a new page is made instead.
        Dim page As DevExpress.XtraTab.XtraTabPage = XtraTabControl1.SelectedTabPage
        If page Is Nothing OrElse GetViewer(page) IsNot Nothing Then page = AddEmptyPage()
        ShowInPage(page, viewerType, filePath)
        ' Selecting the page raises SelectedPageChanged, which refreshes the commands too; the
        ' explicit call below covers a page that was already selected and so raises no change.
        XtraTabControl1.SelectedTabPage = page
        UpdateViewerCommands()
    End Sub

    ''' <summary>
    ''' The viewer is created and the file opened before the page is touched, so a failure leaves
    ''' the page as it was and only shows the error message.
    ''' </summary>
    Private Sub ShowInPage(ByVal page As DevExpress.XtraTab.XtraTabPage, ByVal viewerType As Type, ByVal filePath As String)
        Dim viewer As Common.Viewer = Nothing
        Try
            ' CreateInstance needs a public parameterless constructor, and the CType fails when
            ' the type does not derive from Common.Viewer; either error lands in the Catch below.
            viewer = CType(Activator.CreateInstance(viewerType), Common.Viewer)
            viewer.Dock = DockStyle.Fill
            viewer.Open(filePath)
        Catch ex As Exception
            ' The null-conditional call covers a failure inside CreateInstance itself, when viewer
            ' is still Nothing.
            viewer?.Dispose()
            XtraMessageBox.Show(ex.Message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return
        End Try
        ' Both events go to one handler that retitles the tab and refreshes the commands, so undo
        ' state and file name changes show at once.
        AddHandler viewer.UndoRedoStateChanged, AddressOf Viewer_StateChanged
        AddHandler viewer.FileNameChanged, AddressOf Viewer_StateChanged

        ' Clear takes the drop label or a previous viewer off the page without disposing it;
        ' ReloadBarButtonItem_ItemClick relies on this and disposes the old viewer itself after
        ' this call.
        page.Controls.Clear()
        page.Controls.Add(viewer)
        page.Text = Path.GetFileName(filePath)
        ' These two fields record the most recent successful open on any page, not the file of the
        ' selected page.
        CurrentOpenFilePath = filePath
        LastOpeningViewerType = viewerType

        ' In demo mode each successful open starts the timer; NagTimer_Tick stops it on its first
        ' tick, so at most one nag follows each open.
        If LicenseManager.CurrentLicense = LicenseType.Demo Then NagTimer.Start()
    End Sub

    ''' <summary>
    ''' Close lets the viewer release its file before Dispose frees the control; the page is removed
    ''' even when it held no viewer.
    ''' </summary>
    Private Sub CloseViewer(ByVal page As DevExpress.XtraTab.XtraTabPage)
        Dim viewer As Common.Viewer = GetViewer(page)
        If viewer IsNot Nothing Then
            viewer.Close()
            viewer.Dispose()
        End If
        XtraTabControl1.TabPages.Remove(page)
    End Sub

    ''' <summary>
    ''' Closes the page and its viewer; the last page closed leaves an empty one.
    ''' </summary>
    Private Sub ClosePage(ByVal page As DevExpress.XtraTab.XtraTabPage)
        CloseViewer(page)
        ' Adding an empty page after the last one closes keeps at least one page in the tab
        ' control, so there is always a page to drop files on.
        If XtraTabControl1.TabPages.Count = 0 Then AddEmptyPage()
        UpdateViewerCommands()
    End Sub

    ''' <summary>
    ''' The sender is the viewer that raised UndoRedoStateChanged or FileNameChanged, and its Parent
    ''' is the tab page, so an OpenFilePath ending in report.pdf titles the tab report.pdf.
    ''' </summary>
    Private Sub Viewer_StateChanged(ByVal sender As Object, ByVal e As EventArgs)
        Dim viewer As Common.Viewer = CType(sender, Common.Viewer)
        ' The Parent check skips a viewer that is no longer on a page.
        If viewer.Parent IsNot Nothing Then viewer.Parent.Text = Path.GetFileName(viewer.OpenFilePath)
        ' The commands follow the selected viewer even when the event came from a viewer on
        ' another page.
        UpdateViewerCommands()
    End Sub

    ' The demo bar's own caption, translated, for a page whose viewer gives no demo text.
    Private demoBarCaption As String

    ''' <summary>
    ''' The commands, the status bar and the demo bar follow the viewer of the selected page.
    ''' </summary>
    Private Sub UpdateViewerCommands()
        Dim viewer As Common.Viewer = SelectedViewer()
        Dim hasViewer As Boolean = viewer IsNot Nothing

        CloseBarButtonItem.Enabled = hasViewer
        CloseBarButtonItem3.Enabled = hasViewer
        ' Close All is enabled when any page holds a viewer, not just the selected one.
        CloseAllBarButtonItem.Enabled = XtraTabControl1.TabPages.Cast(Of DevExpress.XtraTab.XtraTabPage)().Any(Function(page) GetViewer(page) IsNot Nothing)
        ReloadBarButtonItem.Enabled = hasViewer
        ReloadBarButtonItem3.Enabled = hasViewer
        ' Each toolbar copy is set from its menu item after that item's state is computed, so the
        ' two always agree.
        SaveBarButtonItem.Enabled = hasViewer AndAlso viewer.SupportsSave
        SaveBarButtonItem3.Enabled = SaveBarButtonItem.Enabled
        SaveAsBarButtonItem.Enabled = hasViewer AndAlso viewer.SupportsSaveAs
        SaveAsBarButtonItem3.Enabled = SaveAsBarButtonItem.Enabled
        PrintBarButtonItem.Enabled = hasViewer AndAlso viewer.SupportsPrint
        ' The toolbar print item runs QuickPrint and has its own capability flag, unlike the other
        ' toolbar copies.
        PrintBarButtonItem3.Enabled = hasViewer AndAlso viewer.SupportsQuickPrint
        PrintPreviewBarButtonItem.Enabled = hasViewer AndAlso viewer.SupportsPrintPreview
        CopyBarButtonItem.Enabled = hasViewer AndAlso viewer.SupportsCopy
        PasteBarButtonItem.Enabled = hasViewer AndAlso viewer.SupportsPaste
        FindBarButtonItem.Enabled = hasViewer AndAlso viewer.SupportsFind
        FindBarButtonItem3.Enabled = FindBarButtonItem.Enabled
        FindNextBarButtonItem.Enabled = FindBarButtonItem.Enabled
        FindBarButtonItem4.Enabled = FindBarButtonItem.Enabled
        ' The search bar is hidden when the selected viewer cannot search but is never shown here;
        ' only the Find command shows it.
        If Not FindBarButtonItem.Enabled Then Bar5.Visible = False
        ZoomInBarButtonItem.Enabled = hasViewer AndAlso viewer.SupportsZoom
        ZoomInBarButtonItem3.Enabled = ZoomInBarButtonItem.Enabled
        ZoomOutBarButtonItem.Enabled = ZoomInBarButtonItem.Enabled
        ZoomOutBarButtonItem3.Enabled = ZoomInBarButtonItem.Enabled
        ResetZoomBarButtonItem.Enabled = ZoomInBarButtonItem.Enabled
        ResetZoomBarButtonItem3.Enabled = ZoomInBarButtonItem.Enabled
        FirstBarButtonItem3.Enabled = hasViewer AndAlso viewer.SupportsPaging
        PreviousBarButtonItem3.Enabled = FirstBarButtonItem3.Enabled
        NextBarButtonItem3.Enabled = FirstBarButtonItem3.Enabled
        LastBarButtonItem3.Enabled = FirstBarButtonItem3.Enabled
        ' The Undo All items follow CanUndo as well, although their handler reloads the file
        ' rather than undoing.
        UndoBarButtonItem.Enabled = hasViewer AndAlso viewer.CanUndo
        UndoBarLargeButtonItem3.Enabled = UndoBarButtonItem.Enabled
        UndoAllChangesBarButtonItem.Enabled = UndoBarButtonItem.Enabled
        UndoChangesBarLargeButtonItem.Enabled = UndoBarButtonItem.Enabled
        RedoBarButtonItem.Enabled = hasViewer AndAlso viewer.CanRedo
        RedoBarLargeButtonItem3.Enabled = RedoBarButtonItem.Enabled
        ShareBarLargeButtonItem.Enabled = hasViewer AndAlso viewer.SupportsFacebook
        ' Send and Zip both pass OpenFilePath on as an attachment, so a viewer with an empty or
        ' Nothing path disables both.
        SendBarButtonItem.Enabled = hasViewer AndAlso Not String.IsNullOrEmpty(viewer.OpenFilePath)
        ZipBarLargeButtonItem.Enabled = SendBarButtonItem.Enabled

        ' With no viewer the status items are hidden; their captions are only rewritten when the
        ' viewer's file exists on disk.
        Dim statusVisibility As BarItemVisibility = If(hasViewer, BarItemVisibility.Always, BarItemVisibility.Never)
        SizeBarStaticItem.Visibility = statusVisibility
        DateModifiedBarStaticItem.Visibility = statusVisibility
        FileTypeBarStaticItem.Visibility = statusVisibility
        FileNameBarStaticItem.Visibility = statusVisibility
        If hasViewer AndAlso File.Exists(viewer.OpenFilePath) Then
            Dim info As New FileInfo(viewer.OpenFilePath)
            ' The group lookup key is the extension without its dot and in lower case, so ".PDF"
            ' becomes "pdf"; the open dialog's filters are built from the same keys with "*." put
            ' in front.
            Dim extension As String = info.Extension.TrimStart("."c).ToLowerInvariant()
            ' Find returns the first group whose keys contain the extension, or Nothing, in which
            ' case the bare extension is shown as the type.
            Dim group As ExtensionsGroup = TypesManager.GetSupportedExtensionGroups().Find(Function(g) g.Extensions.ContainsKey(extension))
            ' The size is rounded up to whole kilobytes: 1,500 bytes gives 1500 / 1024 ≈ 1.46,
            ' whose ceiling is 2, shown as "Size: 2 KB", while an empty file shows 0 KB and N0
            ' adds group separators to large sizes.
            SizeBarStaticItem.Caption = String.Format("{0}: {1:N0} KB", Translator.MainInstance.TranslateString("Size"), Math.Ceiling(info.Length / 1024))
            DateModifiedBarStaticItem.Caption = String.Format("{0}: {1}", Translator.MainInstance.TranslateString("Date Modified"), info.LastWriteTime)
            ' Each group maps an extension to a description that is translated here; with no group
            ' for "xyz" the caption reads "File Type: xyz".
            FileTypeBarStaticItem.Caption = String.Format("{0}: {1}", Translator.MainInstance.TranslateString("File Type"), If(group Is Nothing, extension, Translator.MainInstance.TranslateString(group.Extensions(extension))))
            FileNameBarStaticItem.Caption = String.Format("{0}: {1}", Translator.MainInstance.TranslateString("File Name"), info.Name)
        End If

        ' A viewer may supply its own demo text as source text, which is translated; otherwise the
        ' translated caption saved by Translate is restored.
        If hasViewer AndAlso Not String.IsNullOrEmpty(viewer.DemoBarText) Then
            RegisterDemoBarButtonItem2.Caption = Translator.MainInstance.TranslateString(viewer.DemoBarText)
        Else
            RegisterDemoBarButtonItem2.Caption = demoBarCaption
        End If
    End Sub

    Private Sub XtraTabControl1_SelectedPageChanged(ByVal sender As Object, ByVal e As DevExpress.XtraTab.TabPageChangedEventArgs) Handles XtraTabControl1.SelectedPageChanged
        UpdateViewerCommands()
    End Sub

    ''' <summary>
    ''' Click also refreshes, covering a click on the already selected tab, which raises no
    ''' SelectedPageChanged.
    ''' </summary>
    Private Sub XtraTabControl1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles XtraTabControl1.Click
        UpdateViewerCommands()
    End Sub

    ''' <summary>
    ''' The header's custom button creates and selects an empty tab, the same as the New Tab
    ''' command.
    ''' </summary>
    Private Sub XtraTabControl1_CustomHeaderButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraTab.ViewInfo.CustomHeaderButtonEventArgs) Handles XtraTabControl1.CustomHeaderButtonClick
        XtraTabControl1.SelectedTabPage = AddEmptyPage()
    End Sub

    Private Sub XtraTabControl1_CloseButtonClick(ByVal sender As Object, ByVal e As EventArgs) Handles XtraTabControl1.CloseButtonClick
        ' The arguments are typed as EventArgs, so they are cast to ClosePageButtonEventArgs to
        ' learn which page's close button was pressed; that page need not be the selected one.
        ClosePage(CType(e, DevExpress.XtraTab.ViewInfo.ClosePageButtonEventArgs).Page)
    End Sub

    Private Sub DragLabel_DragEnter(ByVal sender As Object, ByVal e As DragEventArgs)
        ' Only file drops get the Copy effect; other data keeps the default None, so no DragDrop
        ' is raised for it.
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then e.Effect = DragDropEffects.Copy
    End Sub

    Private Sub DragLabel_DragDrop(ByVal sender As Object, ByVal e As DragEventArgs)
        ' Every dropped file goes through OpenFile: the first reuses the empty page being shown,
        ' and since that page then holds a viewer, each further file opens in a new page.
        For Each filePath As String In CType(e.Data.GetData(DataFormats.FileDrop), String())
            OpenFile(filePath)
        Next
    End Sub

    Private Sub NagTimer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles NagTimer.Tick
        ' Stopping on the first tick makes the timer one-shot; the nag then appears only for a
        ' selected viewer that asks for a timed nag and while the licence manager does not
        ' suppress it.
        NagTimer.Stop()
        Dim viewer As Common.Viewer = SelectedViewer()
        If viewer IsNot Nothing AndAlso viewer.ShowTimedNagScreen AndAlso Not LicenseManager.SuppressNagScreen Then
            Using nagScreen As New Common.NagScreen()
                ' The title and body come from the viewer as source text and are translated here;
                ' Using disposes the screen once ShowMessage returns.
                nagScreen.ShowMessage(Me, Translator.MainInstance.TranslateString(viewer.NagScreenTitle), Translator.MainInstance.TranslateString(viewer.NagScreenBody))
            End Using
        End If
    End Sub

#End Region

#Region "Commands"

    Private Sub OpenBarButtonItem_ItemClick(ByVal sender As Object, ByVal e As ItemClickEventArgs) Handles OpenBarButtonItem.ItemClick, OpenBarButtonItem3.ItemClick
        ' One filter per extension group, for example a group with keys pdf and xps gives
        ' "Name|*.pdf;*.xps", and the pairs are then joined with "|" as the dialog's Filter format
        ' requires.
        Dim filters As New List(Of String)
        For Each group As ExtensionsGroup In TypesManager.GetSupportedExtensionGroups()
            filters.Add(String.Format("{0}|{1}", Translator.MainInstance.TranslateString(group.GroupName), String.Join(";", group.Extensions.Keys.Select(Function(key) "*." & key))))
        Next
        filters.Add(Translator.MainInstance.TranslateString("All files") & "|*.*")
        OpenFileDialog1.Filter = String.Join("|", filters)
        ' FilterIndex counts from 1, so setting it to the list's count selects the last entry, All
        ' files.
        OpenFileDialog1.FilterIndex = filters.Count
        ' Several files can be chosen; each goes through OpenFile in the order the dialog returns
        ' them, so after the first they open in new tabs.
        OpenFileDialog1.Multiselect = True
        If OpenFileDialog1.ShowDialog(Me) = DialogResult.OK Then
            For Each filePath As String In OpenFileDialog1.FileNames
                OpenFile(filePath)
            Next
        End If
    End Sub

    Private Sub NewTabBarButtonItem_ItemClick(ByVal sender As Object, ByVal e As ItemClickEventArgs) Handles NewTabBarButtonItem.ItemClick
        XtraTabControl1.SelectedTabPage = AddEmptyPage()
    End Sub

    Private Sub CloseBarButtonItem_ItemClick(ByVal sender As Object, ByVal e As ItemClickEventArgs) Handles CloseBarButtonItem.ItemClick, CloseBarButtonItem3.ItemClick
        ' ClosePage adds a fresh empty page if this was the last one.
        ClosePage(XtraTabControl1.SelectedTabPage)
    End Sub

    Private Sub CloseAllBarButtonItem_ItemClick(ByVal sender As Object, ByVal e As ItemClickEventArgs) Handles CloseAllBarButtonItem.ItemClick
        ' ToList takes a snapshot because CloseViewer removes pages from TabPages during the loop;
        ' pages without a viewer are left open.
        For Each page As DevExpress.XtraTab.XtraTabPage In XtraTabControl1.TabPages.Cast(Of DevExpress.XtraTab.XtraTabPage)().ToList()
            If GetViewer(page) IsNot Nothing Then CloseViewer(page)
        Next
        If XtraTabControl1.TabPages.Count = 0 Then AddEmptyPage()
        UpdateViewerCommands()
    End Sub

    ''' <summary>
    ''' Reopens the selected file in a new instance of the same viewer type: the old viewer is
    ''' closed first so it lets go of the file, ShowInPage replaces it on the page, and only then is
    ''' it disposed, with its OpenFilePath read after Close.
    ''' </summary>
    Private Sub ReloadBarButtonItem_ItemClick(ByVal sender As Object, ByVal e As ItemClickEventArgs) Handles ReloadBarButtonItem.ItemClick, ReloadBarButtonItem3.ItemClick
        Dim page As DevExpress.XtraTab.XtraTabPage = XtraTabControl1.SelectedTabPage
        Dim viewer As Common.Viewer = GetViewer(page)
        viewer.Close()
        ShowInPage(page, viewer.GetType(), viewer.OpenFilePath)
        viewer.Dispose()
        UpdateViewerCommands()
    End Sub

    Private Sub QuitBarButtonItem_ItemClick(ByVal sender As Object, ByVal e As ItemClickEventArgs) Handles QuitBarButtonItem.ItemClick
        ' Close raises the form's closing events just as the window's close box does.
        Close()
    End Sub

    Private Sub SaveBarButtonItem_ItemClick(ByVal sender As Object, ByVal e As ItemClickEventArgs) Handles SaveBarButtonItem.ItemClick, SaveBarButtonItem3.ItemClick
        ' Save is enabled only when a viewer exists and reports SupportsSave, so SelectedViewer is
        ' not Nothing when this runs; the other single-viewer commands below rely on the same
        ' check.
        SelectedViewer().Save()
    End Sub

    Private Sub SaveAsBarButtonItem_ItemClick(ByVal sender As Object, ByVal e As ItemClickEventArgs) Handles SaveAsBarButtonItem.ItemClick, SaveAsBarButtonItem3.ItemClick
        SelectedViewer().SaveAs()
    End Sub

    Private Sub PrintBarButtonItem_ItemClick(ByVal sender As Object, ByVal e As ItemClickEventArgs) Handles PrintBarButtonItem.ItemClick
        SelectedViewer().Print()
    End Sub

    Private Sub PrintBarButtonItem3_ItemClick(ByVal sender As Object, ByVal e As ItemClickEventArgs) Handles PrintBarButtonItem3.ItemClick
        SelectedViewer().QuickPrint()
    End Sub

    Private Sub PrintPreviewBarButtonItem_ItemClick(ByVal sender As Object, ByVal e As ItemClickEventArgs) Handles PrintPreviewBarButtonItem.ItemClick
        SelectedViewer().PrintPreview()
    End Sub

    Private Sub CopyBarButtonItem_ItemClick(ByVal sender As Object, ByVal e As ItemClickEventArgs) Handles CopyBarButtonItem.ItemClick
        SelectedViewer().Copy()
    End Sub

    Private Sub PasteBarButtonItem_ItemClick(ByVal sender As Object, ByVal e As ItemClickEventArgs) Handles PasteBarButtonItem.ItemClick
        SelectedViewer().Paste()
    End Sub

    ''' <summary>
    ''' Find shows the search bar beside the viewer's own search.
    ''' </summary>
    Private Sub FindBarButtonItem_ItemClick(ByVal sender As Object, ByVal e As ItemClickEventArgs) Handles FindBarButtonItem.ItemClick, FindBarButtonItem3.ItemClick
        ' The search bar is shown before the viewer's Find runs, and UpdateViewerCommands hides it
        ' again when a viewer that cannot search is selected.
        Bar5.Visible = True
        SelectedViewer().Find()
    End Sub

    Private Sub FindNextBarButtonItem_ItemClick(ByVal sender As Object, ByVal e As ItemClickEventArgs) Handles FindNextBarButtonItem.ItemClick, FindBarButtonItem4.ItemClick
        ' Both items are enabled and disabled together with the Find item.
        SelectedViewer().FindNext()
    End Sub

    Private Sub CloseFindBarButtonItem_ItemClick(ByVal sender As Object, ByVal e As ItemClickEventArgs) Handles CloseFindBarButtonItem.ItemClick
        Bar5.Visible = False
    End Sub

    Private Sub ZoomInBarButtonItem_ItemClick(ByVal sender As Object, ByVal e As ItemClickEventArgs) Handles ZoomInBarButtonItem.ItemClick, ZoomInBarButtonItem3.ItemClick
        SelectedViewer().ZoomIn()
    End Sub

    Private Sub ZoomOutBarButtonItem_ItemClick(ByVal sender As Object, ByVal e As ItemClickEventArgs) Handles ZoomOutBarButtonItem.ItemClick, ZoomOutBarButtonItem3.ItemClick
        SelectedViewer().ZoomOut()
    End Sub

    Private Sub ResetZoomBarButtonItem_ItemClick(ByVal sender As Object, ByVal e As ItemClickEventArgs) Handles ResetZoomBarButtonItem.ItemClick, ResetZoomBarButtonItem3.ItemClick
        SelectedViewer().ZoomReset()
    End Sub

    Private Sub FirstBarButtonItem3_ItemClick(ByVal sender As Object, ByVal e As ItemClickEventArgs) Handles FirstBarButtonItem3.ItemClick
        SelectedViewer().FirstPage()
    End Sub

    Private Sub PreviousBarButtonItem3_ItemClick(ByVal sender As Object, ByVal e As ItemClickEventArgs) Handles PreviousBarButtonItem3.ItemClick
        SelectedViewer().PreviousPage()
    End Sub

    Private Sub NextBarButtonItem3_ItemClick(ByVal sender As Object, ByVal e As ItemClickEventArgs) Handles NextBarButtonItem3.ItemClick
        SelectedViewer().NextPage()
    End Sub

    Private Sub LastBarButtonItem3_ItemClick(ByVal sender As Object, ByVal e As ItemClickEventArgs) Handles LastBarButtonItem3.ItemClick
        SelectedViewer().LastPage()
    End Sub

    Private Sub UndoBarButtonItem_ItemClick(ByVal sender As Object, ByVal e As ItemClickEventArgs) Handles UndoBarButtonItem.ItemClick, UndoBarLargeButtonItem3.ItemClick
        SelectedViewer().Undo()
        ' The commands are refreshed after Undo so CanUndo and CanRedo are read again even if the
        ' viewer raises no UndoRedoStateChanged.
        UpdateViewerCommands()
    End Sub

    Private Sub RedoBarButtonItem_ItemClick(ByVal sender As Object, ByVal e As ItemClickEventArgs) Handles RedoBarButtonItem.ItemClick, RedoBarLargeButtonItem3.ItemClick
        SelectedViewer().Redo()
        UpdateViewerCommands()
    End Sub

    ''' <summary>
    ''' Both items take back every change by reopening the file as it was saved: a viewer may answer
    ''' CanUndo True at every step (the Excel viewer does), so undoing until it says no never ends.
    ''' </summary>
    Private Sub UndoAllChangesBarButtonItem_ItemClick(ByVal sender As Object, ByVal e As ItemClickEventArgs) Handles UndoAllChangesBarButtonItem.ItemClick, UndoChangesBarLargeButtonItem.ItemClick
        ' Passing the same sender and arguments reuses the reload handler exactly, including its
        ' UpdateViewerCommands call.
        ReloadBarButtonItem_ItemClick(sender, e)
    End Sub

    Private Sub ShareBarLargeButtonItem_ItemClick(ByVal sender As Object, ByVal e As ItemClickEventArgs) Handles ShareBarLargeButtonItem.ItemClick
        SelectedViewer().UploadToFacebook()
    End Sub

    Private Sub CloseDemoNoticeBarButtonItem_ItemClick(ByVal sender As Object, ByVal e As ItemClickEventArgs) Handles CloseDemoNoticeBarButtonItem.ItemClick
        ' Only hides the bar; Load, ShowRegistration and ClearLicenseBarButtonItem_ItemClick set
        ' its visibility again from the licence.
        Bar6.Visible = False
    End Sub

    Private Sub AboutBarButtonItem_ItemClick(ByVal sender As Object, ByVal e As ItemClickEventArgs) Handles AboutBarButtonItem.ItemClick
        Using form As New AboutForm()
            form.ShowDialog(Me)
        End Using
    End Sub

    Private Sub MailSettingsBarButtonItem_ItemClick(ByVal sender As Object, ByVal e As ItemClickEventArgs) Handles MailSettingsBarButtonItem.ItemClick
        Using form As New MailSettingsForm()
            form.ShowDialog(Me)
        End Using
    End Sub

    ''' <summary>
    ''' The mail settings come first while any is missing; cancelling them sends nothing.
    ''' </summary>
    Private Sub SendBarButtonItem_ItemClick(ByVal sender As Object, ByVal e As ItemClickEventArgs) Handles SendBarButtonItem.ItemClick
        If Not MailSending.AllMailSettingsDefined Then
            Using settingsForm As New MailSettingsForm()
                ' A result other than OK returns at once, and Using still disposes the settings
                ' form on the way out.
                If settingsForm.ShowDialog(Me) <> DialogResult.OK Then Return
            End Using
        End If
        Using form As New SendFilesForm()
            ' The selected viewer's file becomes the attachment; the Send item is enabled only
            ' when that path is not empty.
            form.AttachmentPath = SelectedViewer().OpenFilePath
            form.ShowDialog(Me)
        End Using
    End Sub

    Private Sub ZipBarLargeButtonItem_ItemClick(ByVal sender As Object, ByVal e As ItemClickEventArgs) Handles ZipBarLargeButtonItem.ItemClick
        Using form As New ArchiveForm()
            ' Zip works on the same path as Send and shares its enabled state.
            form.AttachmentPath = SelectedViewer().OpenFilePath
            form.ShowDialog(Me)
        End Using
    End Sub

    ''' <summary>
    ''' Three items open the same settings dialog.
    ''' </summary>
    Private Sub SettingsBarButtonItem_ItemClick(ByVal sender As Object, ByVal e As ItemClickEventArgs) Handles SettingsBarButtonItem.ItemClick, SettingsBarLargeButtonItem.ItemClick, VisualizationsBarButtonItem.ItemClick
        Using form As New SettingsForm()
            form.ShowDialog(Me)
        End Using
    End Sub

    ''' <summary>
    ''' The dialog answers OK only when the user accepts the restart for the new language.
    ''' </summary>
    Private Sub LanguageBarButtonItem_ItemClick(ByVal sender As Object, ByVal e As ItemClickEventArgs) Handles LanguageBarButtonItem.ItemClick
        Using form As New LanguageSelectionForm()
            If form.ShowDialog(Me) = DialogResult.OK Then My.Application.Restart()
        End Using
    End Sub

    Private Sub RegisterBarButtonItem_ItemClick(ByVal sender As Object, ByVal e As ItemClickEventArgs) Handles RegisterBarButtonItem.ItemClick, RegisterBarLargeButtonItem.ItemClick
        ' False opens the dialog without loading the registration page.
        ShowRegistration(False)
    End Sub

    ''' <summary>
    ''' The demo bar's items open the purchase page along with the dialog.
    ''' </summary>
    Private Sub RegisterNowBarButtonItem2_ItemClick(ByVal sender As Object, ByVal e As ItemClickEventArgs) Handles RegisterNowBarButtonItem2.ItemClick, RegisterDemoBarButtonItem2.ItemClick
        ShowRegistration(True)
    End Sub

    ''' <summary>
    ''' After a key is activated the demo bar follows the licence, and the plug-ins are installed
    ''' when the user asked for them.
    ''' </summary>
    Private Sub ShowRegistration(ByVal autoLoadRegURL As Boolean)
        Dim shouldInstallPlugins As Boolean
        Using form As New RegistrationForm()
            form.AutoLoadRegURL = autoLoadRegURL
            ' Cancelling returns before the licence is read again, so the demo bar stays as it
            ' was.
            If form.ShowDialog(Me) <> DialogResult.OK Then Return
            ' Read while the form is still alive inside Using, so the choice outlives its
            ' disposal.
            shouldInstallPlugins = form.ShouldInstallPlugins
        End Using
        Bar6.Visible = LicenseManager.CurrentLicense = LicenseType.Demo
        ' PerformClick raises the item's ItemClick, reusing the install handler and its modal
        ' dialog.
        If shouldInstallPlugins Then InstallAllPluginsBarButtonItem.PerformClick()
    End Sub

    Private Sub ClearLicenseBarButtonItem_ItemClick(ByVal sender As Object, ByVal e As ItemClickEventArgs) Handles ClearLicenseBarButtonItem.ItemClick
        ' The stored key is cleared, the manager refreshed and the licence checked in that order
        ' before CurrentLicense is read to show or hide the demo bar.
        LicenseManager.ClearLicenseKey()
        LicenseManager.Refresh()
        LicenseManager.CheckLicense()
        Bar6.Visible = LicenseManager.CurrentLicense = LicenseType.Demo
    End Sub

    ''' <summary>
    ''' Type.GetType("Mono.Runtime") returns a type only under Mono, and that result chooses between
    ''' starting the support address directly and passing it to xdg-open as an argument.
    ''' </summary>
    Private Sub SupportBarButtonItem_ItemClick(ByVal sender As Object, ByVal e As ItemClickEventArgs) Handles SupportBarButtonItem.ItemClick
        ' Mono 6 no longer hands an address to xdg-open through Process.Start, so it is handed on here.
        If Type.GetType("Mono.Runtime") Is Nothing Then Process.Start(My.Settings.SupportAddress) Else Process.Start("xdg-open", My.Settings.SupportAddress)
    End Sub

    Private Sub UpdateBarButtonItem_ItemClick(ByVal sender As Object, ByVal e As ItemClickEventArgs) Handles UpdateBarButtonItem.ItemClick
        ' The outcome arrives later through updater_UpdateComplete, not from this call.
        updater.CheckForUpdate()
    End Sub

    ''' <summary>
    ''' UpdateForm downloads and starts the new version; without one the user is told so, and a
    ''' failed check shows its error.
    ''' </summary>
    Private Sub updater_UpdateComplete(ByVal sender As Object, ByVal e As UpdateCompleteEventArgs) Handles updater.UpdateComplete
        ' UpdateFound is tested first, so a check that found an update is never reported as an
        ' error.
        If e.UpdateFound Then
            Using form As New UpdateForm()
                ' ShowDialog receives the event arguments rather than an owner window, so the
                ' update form works from the result of the check.
                form.ShowDialog(e)
            End Using
            ' UpdateForm's Application.Exit closes this window too, and Mono then posts its quit
            ' message to the closed window, where it is lost; without the window it reaches the loop.
            If IsDisposed Then
                My.Application.ApplicationContext.MainForm = Nothing
                Application.Exit()
            End If
        ElseIf e.Error IsNot Nothing Then
            ' A failed check shows the error's message as it stands, without translation.
            XtraMessageBox.Show(e.Error.Message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Else
            XtraMessageBox.Show(Translator.MainInstance.TranslateString("You are using the latest version."), Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' ShowRegistration reaches this handler through PerformClick, while OpenFile opens the same
    ''' dialog directly.
    ''' </summary>
    Private Sub InstallAllPluginsBarButtonItem_ItemClick(ByVal sender As Object, ByVal e As ItemClickEventArgs) Handles InstallAllPluginsBarButtonItem.ItemClick
        Using form As New PluginsInstallForm()
            form.ShowDialog(Me)
        End Using
    End Sub

#End Region
End Class
