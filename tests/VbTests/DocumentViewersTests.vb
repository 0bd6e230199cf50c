Imports RaltaTec.Localization
Imports System.Reflection
Imports DevExpress.XtraBars

''' <summary>
''' The Outlook message and WordPerfect viewers in the main window, and viewers that cannot be
''' made or cannot read their file.
''' </summary>
Public Class DocumentViewersTests
    Implements IDisposable

    ''' <summary>
    ''' Each test gets its own main window, because xUnit builds a new instance of the class for
    ''' every test and calls Dispose after it; tabs and viewers opened by one test never reach the
    ''' next.
    ''' </summary>
    Private ReadOnly form As New MainForm()

    Public Sub New()
        ' The folder is set before the window is shown, so the window reads its texts from the
        ' Langs folder beside the test assembly.
        Translator.LanguageFolderPath = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Langs")
        form.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        form.Dispose()
    End Sub

    Private ReadOnly Property Tabs As DevExpress.XtraTab.XtraTabControl
        Get
            ' The tab control is a private field of the main window, so it is read by reflection.
            ' A wrong field name makes GetField return Nothing and the call then throws a
            ' NullReferenceException.
            Return CType(GetType(MainForm).GetField("_XtraTabControl1", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(form), DevExpress.XtraTab.XtraTabControl)
        End Get
    End Property

    Private Function Viewers() As List(Of Common.Viewer)
        ' Collects the viewers that are direct child controls of any tab page. An empty list means
        ' no file is being shown.
        Return Tabs.TabPages.Cast(Of DevExpress.XtraTab.XtraTabPage)().SelectMany(Function(page) page.Controls.OfType(Of Common.Viewer)()).ToList()
    End Function

    ''' <summary>
    ''' Runs the main window's method while a timer inside the modal loop closes every dialog it
    ''' opens, and returns the dialogs that were shown.
    ''' </summary>
    Private Function CloseDialogs(ByVal method As String, ParamArray arguments() As Object) As List(Of Form)
        ' The timer handler fills this list on the same UI thread during the modal loop.
        Dim shown As New List(Of Form)
        ' A Forms timer ticks only while messages are pumped, as a modal dialog's loop does. Every
        ' 200 ms it records and closes each open form other than the main window, which ends the
        ' dialog and lets the invoked method return.
        Using timer As New System.Windows.Forms.Timer With {.Interval = 200}
            AddHandler timer.Tick, Sub()
                                       For Each dialog As Form In Application.OpenForms.Cast(Of Form)().Where(Function(f) f IsNot form).ToArray()
                                           shown.Add(dialog)
                                           dialog.Close()
                                       Next
                                   End Sub
            timer.Start()
            ' The method is private, so it is found and invoked by reflection. An exception thrown
            ' inside it arrives wrapped in a TargetInvocationException.
            GetType(MainForm).GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(form, arguments)
            ' Handles the messages the method queued before the timer is disposed and the caller
            ' asserts.
            Application.DoEvents()
        End Using
        Return shown
    End Function

    Private Shared Function Data(ByVal name As String) As String
        ' Sample files come from the data folder copied beside the test assembly.
        Return Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "data", name)
    End Function

    <Fact>
    Public Sub WordPerfectFileOffersThePluginThenOpensOnceItIsInstalled()
        Dim plugin As String = Path.Combine(Application.StartupPath, "Wpd")
        ' The folder is removed first, so the run starts without the plug-in whatever an earlier
        ' run left behind.
        If Directory.Exists(plugin) Then Directory.Delete(plugin, True)

        ' Without the plug-in folder, opening the file shows exactly one dialog and creates no
        ' viewer.
        Assert.Single(CloseDialogs("OpenFile", Data("Report.wpd")))
        Assert.Empty(Viewers())

        ' Installing the plug-in unpacks its folder into the program folder.
        Directory.CreateDirectory(plugin)
        ' The plug-in's files come from PluginFolders\Wpd, one level above the program folder;
        ' only its top-level files are copied.
        For Each file As String In Directory.GetFiles(Path.Combine(Application.StartupPath, "..", "PluginFolders", "Wpd"))
            IO.File.Copy(file, Path.Combine(plugin, Path.GetFileName(file)))
        Next
        ' The folder is deleted even if opening fails, so later tests do not find the plug-in.
        Try
            CloseDialogs("OpenFile", Data("Report.wpd"))
        Finally
            Directory.Delete(plugin, True)
        End Try

        ' With the plug-in present, the file opens in exactly one viewer whose first child control
        ' holds the document's text.
        Assert.StartsWith("Quarterly Report", Viewers().Single().Controls(0).Text)
        Assert.Equal("Report.wpd", Tabs.SelectedTabPage.Text)
        Dim fileName As BarStaticItem = CType(GetType(MainForm).GetField("_FileNameBarStaticItem", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(form), BarStaticItem)
        Assert.Equal("File Name: Report.wpd", fileName.Caption)
    End Sub

    <Fact>
    Public Sub ViewerThatFailsGivesAMessageAndTheProgramGoesOn()
        ' A message file the viewer cannot show yields at least one dialog rather than an
        ' unhandled exception.
        Assert.NotEmpty(CloseDialogs("OpenFile", Data("PlainOnly.msg")))
        ' ShowInPage gets the selected page, the viewer type to construct and the file.
        ' UnavailableViewer's constructor throws, and the window must answer with a dialog.
        Assert.NotEmpty(CloseDialogs("ShowInPage", Tabs.SelectedTabPage, GetType(UnavailableViewer), Data("Minutes.msg")))
        ' Neither failure leaves a viewer in any tab.
        Assert.Empty(Viewers())

        ' After both failures the window still opens a readable message into the selected tab.
        CloseDialogs("OpenFile", Data("Minutes.msg"))
        Assert.Equal("Minutes.msg", Tabs.SelectedTabPage.Text)
        Assert.IsType(Of Views.Message.MessageView)(Viewers().Single())
    End Sub

    ''' <summary>
    ''' A viewer whose parts cannot be loaded here, as the WPF viewer under Mono.
    ''' </summary>
    Public Class UnavailableViewer
        Inherits Common.Viewer

        Public Sub New()
            ' Throwing here makes every attempt to create this viewer fail, which drives the
            ' window's error path.
            Throw New TypeLoadException("Could not load the viewer's parts.")
        End Sub
    End Class

End Class
