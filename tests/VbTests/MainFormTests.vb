Imports System.Reflection
Imports System.Threading
Imports DevExpress.XtraBars
Imports RaltaTec.Licensing
Imports RaltaTec.Localization

' Tests that answer modal dialogs look through Application.OpenForms, which every thread shares,
' and the settings file is shared too, so the test classes run one after another.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The main window as the program shows it without a key: demo licence, code viewer found in the
''' program folder.
''' </summary>
Public Class MainFormTests
    Implements IDisposable

    ''' <summary>
    ''' Each test gets a new window, and xUnit disposes it after the test.
    ''' </summary>
    Private ReadOnly form As New MainForm()
    ''' <summary>
    ''' A unique temp folder per test instance for the files the tests write; the constructor
    ''' creates it.
    ''' </summary>
    Private ReadOnly folder As String = Path.Combine(Path.GetTempPath(), "raltatec-main-" & Guid.NewGuid().ToString("N"))

    Public Sub New()
        Directory.CreateDirectory(folder)
        Translator.LanguageFolderPath = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Langs")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        form.Dispose()
    End Sub

    Private Function Member(Of T)(ByVal name As String) As T
        ' Private designer fields are read under their underscore-prefixed names. A wrong name
        ' makes GetField return Nothing, and the cast then fails.
        Return CType(GetType(MainForm).GetField("_" & name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(form), T)
    End Function

    Private Sub Click(ByVal itemName As String)
        ' PerformClick runs the item's handler as a user click would. DoEvents then handles the
        ' messages it caused before the test asserts.
        Member(Of BarItem)(itemName).PerformClick()
        Application.DoEvents()
    End Sub

    Private Function WriteFile(ByVal name As String, ByVal text As String) As String
        Dim filePath As String = Path.Combine(folder, name)
        File.WriteAllText(filePath, text)
        Return filePath
    End Function

    Private Sub OpenFile(ByVal name As String, ByVal text As String)
        ' OpenFile is private, so it is invoked by reflection with the path of the freshly written
        ' file.
        GetType(MainForm).GetMethod("OpenFile", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(form, New Object() {WriteFile(name, text)})
        Application.DoEvents()
    End Sub

    Private Sub DropFile(ByVal name As String, ByVal text As String)
        ' Builds the data a file dragged from the shell carries: the FileDrop format with an array
        ' of paths.
        Dim data As New DataObject(DataFormats.FileDrop, New String() {WriteFile(name, text)})
        ' Key state 0 at point 0,0, with Copy as both the allowed and the chosen effect.
        Dim drop As New DragEventArgs(data, 0, 0, 0, DragDropEffects.Copy, DragDropEffects.Copy)
        ' The drop handler is called directly, with the selected page's first child control as
        ' sender.
        GetType(MainForm).GetMethod("DragLabel_DragDrop", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(form, New Object() {Tabs.SelectedTabPage.Controls(0), drop})
        Application.DoEvents()
    End Sub

    Private ReadOnly Property Tabs As DevExpress.XtraTab.XtraTabControl
        Get
            Return Member(Of DevExpress.XtraTab.XtraTabControl)("XtraTabControl1")
        End Get
    End Property

    Private ReadOnly Property Editor As ICSharpCode.TextEditor.TextEditorControl
        Get
            ' Returns the editor of the code viewer in the selected tab. Single throws if that tab
            ' holds no code viewer or more than one.
            Return Tabs.SelectedTabPage.Controls.OfType(Of Views.Code.CodeView)().Single().textEditorControl1
        End Get
    End Property

    <Fact>
    Public Sub StartsInTheChosenLanguageWithTheDemoBar()
        ' The shared translator is swapped for a German one and restored in Finally, so later
        ' tests see English again.
        Dim english As Translator = Translator.MainInstance
        Translator.MainInstance = New Translator()
        Try
            Translator.MainInstance.Load(Path.Combine(Translator.LanguageFolderPath, "de.xml"))
            ' The window is shown only after German is loaded, so its captions come from the
            ' German dictionary.
            form.Show()

            Assert.Equal(LicenseType.Demo, LicenseManager.CurrentLicense)
            Assert.Equal("&Datei", Member(Of BarSubItem)("FileBarSubItem").Caption)
            Assert.Equal("Neu", Tabs.TabPages(0).Text)
            ' With no stored key the licence is demo, and the demo bar shows its German text.
            Assert.StartsWith("Sie verwenden die DEMO-Version", Member(Of BarButtonItem)("RegisterDemoBarButtonItem2").Caption)
            Assert.True(Member(Of Bar)("Bar6").Visible)
        Finally
            Translator.MainInstance = english
        End Try
    End Sub

    <Fact>
    Public Sub OpensCodeFilesIntoTabsWithTheStatusBar()
        form.Show()
        ' A dropped 500-character file and then an opened script give two tabs, in that order.
        DropFile("Main.cs", New String("x"c, 500))
        OpenFile("script.py", "print('hello')")

        Assert.Equal({"Main.cs", "script.py"}, Tabs.TabPages.Cast(Of DevExpress.XtraTab.XtraTabPage)().Select(Function(page) page.Text).ToArray())
        Assert.Equal("File Name: script.py", Member(Of BarStaticItem)("FileNameBarStaticItem").Caption)
        Assert.Equal("File Type: Python Code", Member(Of BarStaticItem)("FileTypeBarStaticItem").Caption)
        ' With the script selected, the demo bar carries the code viewer's own demo text.
        Assert.Equal(New Views.Code.CodeView().DemoBarText, Member(Of BarButtonItem)("RegisterDemoBarButtonItem2").Caption)

        ' Selecting the first tab switches the status bar and the editor to Main.cs.
        Tabs.SelectedTabPageIndex = 0
        Application.DoEvents()
        ' Under the demo licence only 200 of the 500 characters are shown, and the editor is
        ' read-only.
        Assert.Equal(200, Editor.Document.TextContent.Length)
        Assert.True(Editor.IsReadOnly)
        Assert.Equal("File Name: Main.cs", Member(Of BarStaticItem)("FileNameBarStaticItem").Caption)

        Click("NewTabBarButtonItem")
        ' A new empty tab holds no viewer, so the demo bar shows the window's general demo text.
        Assert.Equal("You are using the DEMO version of RaltaTec - please register now to unlock all program features.", Member(Of BarButtonItem)("RegisterDemoBarButtonItem2").Caption)
    End Sub

    <Fact>
    Public Sub CommandsGoToTheSelectedViewer()
        form.Show()
        ' Zoom stays disabled while no viewer is open.
        Assert.False(Member(Of BarItem)("ZoomInBarButtonItem").Enabled)
        OpenFile("Main.cs", "class Main { }")
        ' Zoom is measured in font size. One zoom-in adds a point and each zoom-out removes one,
        ' so +1, -1, -1 ends at size - 1, and reset returns to size.
        Dim size As Single = Editor.Font.Size

        Click("ZoomInBarButtonItem3")
        Assert.Equal(size + 1, Editor.Font.Size)
        Click("ZoomOutBarButtonItem")
        Click("ZoomOutBarButtonItem")
        Assert.Equal(size - 1, Editor.Font.Size)
        Click("ResetZoomBarButtonItem")
        Assert.Equal(size, Editor.Font.Size)

        Dim before As ICSharpCode.TextEditor.TextEditorControl = Editor
        ' Reload builds a new viewer for the same file in the same tab. The editor instance
        ' changes while the text and the tab count stay.
        Click("ReloadBarButtonItem")
        Assert.NotSame(before, Editor)
        Assert.Equal("class Main { }", Editor.Document.TextContent)
        Assert.Equal(1, Tabs.TabPages.Count)

        Click("NewTabBarButtonItem")
        Assert.Equal(2, Tabs.TabPages.Count)
        ' Opening a file while the empty new tab is selected fills that tab instead of adding a
        ' third.
        OpenFile("script.py", "print('hello')")
        Assert.Equal(2, Tabs.TabPages.Count)

        ' Close removes only the selected tab, the script, so Main.cs remains.
        Click("CloseBarButtonItem3")
        Assert.Equal({"Main.cs"}, Tabs.TabPages.Cast(Of DevExpress.XtraTab.XtraTabPage)().Select(Function(page) page.Text).ToArray())
        ' Close all leaves one empty tab with no viewer, and Close is then disabled.
        Click("CloseAllBarButtonItem")
        Assert.Equal(1, Tabs.TabPages.Count)
        Assert.Empty(Tabs.TabPages(0).Controls.OfType(Of Common.Viewer)())
        Assert.False(Member(Of BarItem)("CloseBarButtonItem").Enabled)
    End Sub

    ''' <summary>
    ''' Runs the action while a timer inside the modal loop closes every dialog it opens, and
    ''' returns the dialogs that were shown.
    ''' </summary>
    Private Function CloseDialogs(ByVal action As Action) As List(Of Form)
        Dim shown As New List(Of Form)
        ' The timer ticks only while messages are pumped, as inside a modal dialog's loop. Each
        ' tick records and closes every open form but the main window, which ends the dialog and
        ' lets the action continue.
        Using timer As New System.Windows.Forms.Timer With {.Interval = 200}
            AddHandler timer.Tick, Sub()
                                       For Each dialog As Form In Application.OpenForms.Cast(Of Form)().Where(Function(f) f IsNot form).ToArray()
                                           shown.Add(dialog)
                                           dialog.Close()
                                       Next
                                   End Sub
            timer.Start()
            ' If the action shows no dialog while it runs, the list comes back empty, which a test
            ' can assert.
            action()
        End Using
        Return shown
    End Function

    <Fact>
    Public Sub ShareFollowsTheSelectedViewer()
        form.Show()
        OpenFile("Main.cs", "class Main { }")
        ' Share is disabled for a code file and becomes enabled once a PDF is the selected viewer.
        Assert.False(Member(Of BarItem)("ShareBarLargeButtonItem").Enabled)

        GetType(MainForm).GetMethod("OpenFile", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(form, New Object() {Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "data", "One.pdf")})
        Application.DoEvents()
        Assert.True(Member(Of BarItem)("ShareBarLargeButtonItem").Enabled)
    End Sub

    <Fact>
    Public Sub FileWithoutViewerGivesAMessage()
        form.Show()

        ' An extension no viewer handles yields at least one dialog and leaves the start tab
        ' without a viewer.
        Assert.NotEmpty(CloseDialogs(Sub() OpenFile("data.xyz", "x")))
        Assert.Empty(Tabs.TabPages(0).Controls.OfType(Of Common.Viewer)())
    End Sub

    <Fact>
    Public Sub MediaOpensOnceItsPlugInIsInstalledWithoutTimedNag()
        form.Show()
        ' The same action opens the video both before and after the plug-in folder exists.
        Dim openVideo As Action = Sub() GetType(MainForm).GetMethod("OpenFile", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(form, New Object() {Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "data", "Clip.mp4")})
        Dim plugin As String = Path.Combine(Application.StartupPath, "Media")
        ' Without a Media folder in the program folder, the video gets a dialog instead of a
        ' viewer.
        If Directory.Exists(plugin) Then Directory.Delete(plugin)

        Assert.NotEmpty(CloseDialogs(openVideo))
        Assert.Empty(Tabs.TabPages(0).Controls.OfType(Of Common.Viewer)())

        ' An empty Media folder is enough here for the video to open in a player.
        Directory.CreateDirectory(plugin)
        Try
            openVideo()
            Assert.IsType(Of Views.Media.PlayerView)(Tabs.SelectedTabPage.Controls(0))
            ' The demo bar then shows the media viewer's own text.
            Assert.EndsWith("to play full media.", Member(Of BarButtonItem)("RegisterDemoBarButtonItem2").Caption)
            ' The nag timer's tick handler is invoked directly while the media viewer is open, and
            ' it must show no dialog.
            Assert.Empty(CloseDialogs(Sub() GetType(MainForm).GetMethod("NagTimer_Tick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(form, New Object() {Nothing, EventArgs.Empty})))
            Click("CloseAllBarButtonItem")
        Finally
            Directory.Delete(plugin)
        End Try
    End Sub

    <Fact>
    Public Sub PrintPreviewShowsTheViewersPages()
        form.Show()
        OpenFile("Main.cs", "class Main { }")

        ' Print preview opens a modal dialog that the timer closes. At least one recorded form
        ' must be a PrintPreviewDialog.
        Assert.NotEmpty(CloseDialogs(Sub() Click("PrintPreviewBarButtonItem")).OfType(Of PrintPreviewDialog)())
    End Sub

    <Fact>
    Public Sub UndoAllChangesEndsOnAWorkbookWithItsSavedCells()
        form.Show()
        ' The workbook is copied into the test folder, so edits never touch the sample.
        Dim filePath As String = Path.Combine(folder, "Prices.xlsx")
        File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "data", "Prices.xlsx"), filePath)
        GetType(MainForm).GetMethod("OpenFile", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(form, New Object() {filePath})
        Dim grid As DataGridView = ExcelGrid()
        ' The indexer takes the column first, so this is column 1, row 1. The cell is edited
        ' through the editing control, as typing would.
        grid.CurrentCell = grid(1, 1)
        grid.BeginEdit(True)
        grid.EditingControl.Text = "4"
        grid.EndEdit()
        Assert.Equal("4", ExcelGrid()(1, 1).FormattedValue)

        Click("UndoAllChangesBarButtonItem")

        ' The grid is looked up again, so the assert reads whatever grid the view holds after the
        ' undo. The cell shows the saved value 1.5 again.
        Assert.Equal("1.5", ExcelGrid()(1, 1).FormattedValue)
    End Sub

    Private Function ExcelGrid() As DataGridView
        ' Single throws unless the selected tab holds exactly one workbook view, with exactly one
        ' grid inside it.
        Dim view As Views.Excel.ExcelView4 = Tabs.SelectedTabPage.Controls.OfType(Of Views.Excel.ExcelView4)().Single()
        Return view.Controls.OfType(Of SpreadsheetGear.Windows.Forms.WorkbookView)().Single().Controls.OfType(Of DataGridView)().Single()
    End Function

    Public Sub UndoRedoAndUndoAllChangesFollowThePictureViewer()
        form.Show()
        Dim picture As String = Path.Combine(folder, "Picture.png")
        ' A blank 4-by-3 PNG is enough for the picture viewer to open.
        Using image As New Drawing.Bitmap(4, 3)
            image.Save(picture, Drawing.Imaging.ImageFormat.Png)
        End Using
        GetType(MainForm).GetMethod("OpenFile", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(form, New Object() {picture})
        Application.DoEvents()
        Dim view As Views.Picture.PictureView = Tabs.SelectedTabPage.Controls.OfType(Of Views.Picture.PictureView)().Single()
        ' The rotate button belongs to the picture viewer, not the main window, so it is read from
        ' the viewer's private field.
        Dim rotate As BarItem = CType(GetType(Views.Picture.PictureView).GetField("rotateCWBarButtonItem", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(view), BarItem)
        Assert.False(Member(Of BarItem)("UndoBarButtonItem").Enabled)

        ' Two rotations and one undo leave one step to redo. Redoing it empties redo, and undo all
        ' changes leaves nothing to undo.
        rotate.PerformClick()
        rotate.PerformClick()
        Assert.True(Member(Of BarItem)("UndoBarButtonItem").Enabled)
        Click("UndoBarButtonItem")
        Assert.True(Member(Of BarItem)("RedoBarButtonItem").Enabled)
        Click("RedoBarButtonItem")
        Assert.False(Member(Of BarItem)("RedoBarButtonItem").Enabled)
        Click("UndoAllChangesBarButtonItem")
        Assert.False(Tabs.SelectedTabPage.Controls.OfType(Of Views.Picture.PictureView)().Single().CanUndo)
        Assert.False(Member(Of BarItem)("UndoBarButtonItem").Enabled)
    End Sub

End Class
