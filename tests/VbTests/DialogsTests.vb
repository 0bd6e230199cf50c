Imports System.Configuration
Imports System.IO.Compression
Imports System.Net.Sockets
Imports System.Reflection
Imports DevExpress.XtraBars
Imports RaltaTec.Licensing

''' <summary>
''' The main window's dialogs and tools, each opened from its menu or tool-bar item and answered
''' inside its modal loop.
''' </summary>
Public Class DialogsTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds a new instance of this class for each test, so each test gets its own MainForm.
    ''' The form is shown in the constructor and disposed in Dispose.
    ''' </summary>
    Private ReadOnly form As New MainForm()
    ''' <summary>
    ''' A temporary folder unique to this instance (a Guid in "N" format has no hyphens). Tests
    ''' write the files they open, attach or compress here.
    ''' </summary>
    Private ReadOnly folder As String = Path.Combine(Path.GetTempPath(), "raltatec-dialogs-" & Guid.NewGuid().ToString("N"))
    ''' <summary>
    ''' The main assembly's My.MySettings.Default, reached by reflection through the assembly of
    ''' MainForm. The ApplicationSettingsBase indexer then reads and writes single settings by name,
    ''' such as "SmtpHost" or "SmtpPort".
    ''' </summary>
    Private ReadOnly settings As ApplicationSettingsBase = CType(GetType(MainForm).Assembly.GetType("RaltaTec.My.MySettings").GetProperty("Default").GetValue(Nothing, Nothing), ApplicationSettingsBase)

    Public Sub New()
        Directory.CreateDirectory(folder)
        ' The language folder is set before the form is shown, so the translator looks in the
        ' Langs folder next to the test binaries.
        Localization.Translator.LanguageFolderPath = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Langs")
        ' The form is shown, not run modally, so that the test thread keeps control and can click
        ' its bar items and pump its messages.
        form.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        form.Dispose()
    End Sub

    ''' <summary>
    ''' A designer member (WithEvents fields are stored as "_Name") or a private field.
    ''' </summary>
    Private Shared Function Field(Of T)(ByVal owner As Object, ByVal name As String) As T
        ' The search starts at the runtime type and walks up BaseType, because private fields
        ' declared in a base class are not returned by GetField on the derived type.
        Dim type As Type = owner.GetType()
        While type IsNot Nothing
            ' The "_" & name form is tried first, so a WithEvents designer member wins over a
            ' plain field of the same name. If neither exists, the search moves to the base type.
            Dim info As FieldInfo = If(type.GetField("_" & name, BindingFlags.NonPublic Or BindingFlags.Instance), type.GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance))
            If info IsNot Nothing Then Return CType(info.GetValue(owner), T)
            type = type.BaseType
        End While
        ' Reached only after the base type chain is exhausted. The exception names the runtime
        ' type, not the type that was last searched.
        Throw New MissingFieldException(owner.GetType().Name, name)
    End Function

    Private Sub Click(ByVal itemName As String)
        ' Fails with MissingFieldException when the form has no such member, and with a cast
        ' exception when the member is not a BarItem.
        Field(Of BarItem)(form, itemName).PerformClick()
    End Sub

    ''' <summary>
    ''' Writes the text to a file of that name in the test folder and opens it through MainForm's
    ''' private OpenFile. Returns the full path so tests can compare it with attachment and archive
    ''' lists.
    ''' </summary>
    Private Function OpenFile(ByVal name As String, ByVal text As String) As String
        Dim filePath As String = Path.Combine(folder, name)
        File.WriteAllText(filePath, text)
        ' Invoke passes the path as the single argument. An exception thrown inside the method
        ' arrives wrapped in a TargetInvocationException.
        GetType(MainForm).GetMethod("OpenFile", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(form, New Object() {filePath})
        ' The NagTimer is stopped after the file is opened, so none of its ticks run during the
        ' dialogs the test goes on to open.
        Field(Of Timer)(form, "NagTimer").Stop()
        Return filePath
    End Function

    Private Shared Function MessageOf(ByVal dialog As Form) As String
        ' Only direct Label children are read, in control order, joined by single spaces. A
        ' message form with one label therefore gives exactly its text, which the tests compare
        ' with whole strings.
        Return String.Join(" ", dialog.Controls.OfType(Of Label)().Select(Function(label) label.Text))
    End Function

    ''' <summary>
    ''' Types the path into a file dialog and accepts it.
    ''' </summary>
    Private Shared Sub Choose(ByVal dialog As FileDialog, ByVal filePath As String)
        ' The file dialog's own private name box and accept button are found by Field. The answer
        ' is given by typing the full path and pressing the button, not through any public dialog
        ' API.
        Field(Of ComboBox)(dialog, "fileNameComboBox").Text = filePath
        Field(Of Button)(dialog, "openSaveButton").PerformClick()
    End Sub

    ''' <summary>
    ''' Runs the action while a timer, also inside nested modal loops, hands every newly shown
    ''' form to answer; then waits until at least the given number of forms were shown. Returns
    ''' the forms in the order they came.
    ''' </summary>
    Private Function Answer(ByVal action As Action, ByVal answerForm As Action(Of Form), Optional ByVal waitFor As Integer = 0) As List(Of Form)
        ' Forms in the order the timer first saw them visible. A form that opens and closes
        ' between two ticks, 200 ms apart, is never recorded.
        Dim shown As New List(Of Form)
        ' Forms already open before the action, such as the main window, are seeded here so they
        ' are never handed to the callback.
        Dim known As New HashSet(Of Form)(Application.OpenForms.Cast(Of Form)())
        Using timer As New Timer With {.Interval = 200}
            ' This is a Windows Forms timer, so it ticks from whichever message loop is running.
            ' Ticks therefore keep coming inside every modal dialog the action, or an answer,
            ' opens with ShowDialog.
            AddHandler timer.Tick, Sub()
                                       ' HashSet.Add returns False for a form it already holds, so
                                       ' each visible form passes the filter only on its first
                                       ' tick. ToArray takes a snapshot, so forms opening or
                                       ' closing while the loop runs don't change the collection
                                       ' under it.
                                       For Each dialog As Form In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Visible AndAlso known.Add(f)).ToArray()
                                           shown.Add(dialog)
                                           ' Answered from the dialog's loop, so that the timer also serves the dialogs the answer opens.
                                           dialog.BeginInvoke(New Action(Sub() answerForm(dialog)))
                                       Next
                                   End Sub
            timer.Start()
            ' For a modal dialog, action only returns once every dialog it opened has been
            ' answered and closed. The callbacks run inside those nested loops.
            action()
            ' When the action returns before its form appears, this loop keeps pumping messages
            ' with DoEvents, so the timer can still see it. With waitFor 1 it stops as soon as one
            ' form is recorded, or gives up after 20 seconds; with the default 0 it doesn't wait
            ' at all.
            Dim deadline As Date = Date.Now.AddSeconds(20)
            While shown.Count < waitFor AndAlso Date.Now < deadline
                Application.DoEvents()
                Threading.Thread.Sleep(20)
            End While
        End Using
        ' The timer is disposed by the Using block before returning, so a form opened after this
        ' point is left to the caller.
        Return shown
    End Function

    Private Shared Sub CloseIt(ByVal dialog As Form)
        ' A callback for Answer that closes the form unanswered. It is used where only the type of
        ' the opened form matters.
        dialog.Close()
    End Sub

    ''' <summary>
    ''' The texts of the message boxes the action shows, each closed once read.
    ''' </summary>
    Private Function Messages(ByVal action As Action, Optional ByVal waitFor As Integer = 0) As List(Of String)
        ' Each shown form's label text is recorded and the form is then closed. The list order
        ' follows the order in which the timer saw the forms.
        Dim texts As New List(Of String)
        Answer(action, Sub(box)
                           texts.Add(MessageOf(box))
                           box.Close()
                       End Sub, waitFor)
        Return texts
    End Function

    <Fact>
    Public Sub AboutShowsTheVersionAndTheEula()
        Dim texts As New List(Of String)
        ' The callback reads both texts before pressing OK, since the About form is disposed once
        ' OK closes it. The disposal is checked in the last assert.
        Dim shown = Answer(Sub() Click("AboutBarButtonItem"), Sub(dialog)
                                                                  texts.Add(Field(Of Control)(dialog, "VersionLabel").Text)
                                                                  texts.Add(Field(Of Control)(dialog, "RichEditControl1").Text)
                                                                  Field(Of Button)(dialog, "OKButton").PerformClick()
                                                              End Sub)

        ' Single also proves that no second form, such as a message box, was opened by the About
        ' item.
        Assert.IsType(Of AboutForm)(shown.Single())
        Assert.StartsWith("Version ", texts(0))
        Assert.Contains("End User License Agreement", texts(1))
        Assert.True(shown(0).IsDisposed)
    End Sub

    <Fact>
    Public Sub MailSettingsAreCheckedThenStored()
        ' The mail settings form is shown modelessly, so the test can fill it and press OK several
        ' times. DialogResult can then be read between presses.
        Using dialog As New MailSettingsForm()
            dialog.Show()
            Field(Of Control)(dialog, "EmailAddressTextEdit").Text = "bob@example.org"
            Field(Of Control)(dialog, "SmtpHostTextEdit").Text = "127.0.0.1"
            Field(Of Control)(dialog, "SmtpUsernameTextEdit").Text = "bob"
            Field(Of Control)(dialog, "SmtpPasswordTextEdit").Text = "secret"
            ' A port of zero must be refused with a message. DialogResult stays None, so the
            ' dialog would not close.
            Field(Of DevExpress.XtraEditors.SpinEdit)(dialog, "SmtpPortSpinEdit").Value = 0
            Assert.Equal({"Port can't be zero."}, Messages(Sub() Field(Of Button)(dialog, "OKButton").PerformClick()).ToArray())
            Assert.Equal(DialogResult.None, dialog.DialogResult)

            ' With a non-zero port the same OK press succeeds. It also writes the values to the
            ' application settings, which the next asserts read back by name.
            Field(Of DevExpress.XtraEditors.SpinEdit)(dialog, "SmtpPortSpinEdit").Value = 2525
            Field(Of Button)(dialog, "OKButton").PerformClick()
            Assert.Equal(DialogResult.OK, dialog.DialogResult)
            Assert.Equal(2525, settings("SmtpPort"))
            Assert.Equal("127.0.0.1", settings("SmtpHost"))
        End Using
    End Sub

    <Fact>
    Public Sub SendAsksForTheMailSettingsFirstWhileOneIsMissing()
        ' An empty SMTP host is enough for Send to open the mail settings form instead of the send
        ' form. The test expects that form as the only one shown.
        settings("SmtpHost") = ""
        OpenFile("Main.cs", "class Main { }")

        Dim shown = Answer(Sub() Click("SendBarButtonItem"), AddressOf CloseIt)

        Assert.IsType(Of MailSettingsForm)(shown.Single())
    End Sub

    <Fact>
    Public Sub SendMailsTheOpenFileAndAnotherToTheSmtpServer()
        ' The SMTP port comes from the test configuration's appSettings. It is used both for the
        ' server and for the program's SmtpPort setting.
        Dim port As Integer = Integer.Parse(ConfigurationManager.AppSettings("SmtpServerPort"))
        ' Starts the aiosmtpd module as a local SMTP server on the loopback address; it prints
        ' each message it receives to standard output. -u makes Python write unbuffered, so the
        ' text reaches the redirected stream.
        Dim info As New ProcessStartInfo("/usr/bin/python3", "-u -m aiosmtpd -n -l 127.0.0.1:" & port)
        info.UseShellExecute = False
        info.RedirectStandardOutput = True
        Using smtp As Process = Process.Start(info)
            Try
                ' Each entry is "SettingName|value", split at the pipe. The whole set is stored
                ' before Send is clicked, so no mail settings form is shown.
                For Each pair In {"EmailAddress|bob@example.org", "SmtpHost|127.0.0.1", "SmtpUsername|bob", "SmtpPassword|secret"}
                    settings(pair.Split("|"c)(0)) = pair.Split("|"c)(1)
                Next
                settings("SmtpPort") = port
                ' The server process needs time to bind its port. Sending before it listens would
                ' fail with a connection error, not the success message the test expects.
                WaitForServer(port)
                Dim mainFile As String = OpenFile("Main.cs", "class Main { }")
                Dim second As String = Path.Combine(folder, "notes.txt")
                File.WriteAllText(second, "two")
                Dim attachments As New List(Of String)
                Dim messages As New List(Of String)

                ' A single callback serves every form in its own modal loop. The send form is
                ' filled and submitted, message forms (matched by type name) are recorded and
                ' closed, and any other form is taken to be the send form's file dialog, answered
                ' with the second file.
                Answer(Sub() Click("SendBarButtonItem"), Sub(dialog)
                                                             Dim sendForm = TryCast(dialog, SendFilesForm)
                                                             If sendForm Is Nothing Then
                                                                 If dialog.GetType().Name = "MessageForm" Then
                                                                     messages.Add(MessageOf(dialog))
                                                                     dialog.Close()
                                                                 Else
                                                                     Choose(Field(Of FileDialog)(Application.OpenForms.OfType(Of SendFilesForm)().Single(), "OpenFileDialog1"), second)
                                                                 End If
                                                                 Return
                                                             End If
                                                             ' An address without "@" is sent first. The refusal
                                                             ' message is answered inside this OK press, and the
                                                             ' form stays open for the valid values that follow.
                                                             Field(Of Control)(sendForm, "ToTextEdit").Text = "nobody"
                                                             Field(Of Button)(sendForm, "OKButton").PerformClick()
                                                             Field(Of Control)(sendForm, "ToTextEdit").Text = "alice@example.org"
                                                             Field(Of Control)(sendForm, "SubjectTextEdit").Text = "Two files"
                                                             Field(Of Control)(sendForm, "MessageBodyMemoEdit").Text = "Here are both."
                                                             ' The attach button opens OpenFileDialog1. It is
                                                             ' answered by the callback's file dialog branch
                                                             ' before PerformClick returns, so the list read next
                                                             ' already holds the second file.
                                                             Field(Of Button)(sendForm, "AddAttachmentButton").PerformClick()
                                                             attachments.AddRange(Field(Of ListBox)(sendForm, "AttachmentsListBoxControl").Items.Cast(Of String)())
                                                             Field(Of Button)(sendForm, "OKButton").PerformClick()
                                                             sendForm.Close()
                                                         End Sub)

                ' The open file is expected in the list before the added one, so the send form
                ' starts with the file opened in the main window.
                Assert.Equal({mainFile, second}, attachments.ToArray())
                Assert.Equal({"Not a valid TO address entered.", "All files have been sent successfully."}, messages.ToArray())
            Finally
                ' The server is killed in Finally, so a failed assert cannot leave it running.
                ' Killing it also ends its output stream.
                smtp.Kill()
            End Try
            ' ReadToEnd returns only once the stream has ended, so it must come after Kill. The
            ' checks look for the subject, the body and both attachment file names in the printed
            ' mail.
            Dim received As String = smtp.StandardOutput.ReadToEnd()
            Assert.Contains("Subject: Two files", received)
            Assert.Contains("Here are both.", received)
            Assert.Contains("filename=Main.cs", received)
            Assert.Contains("filename=notes.txt", received)
        End Using
    End Sub

    <Fact>
    Public Sub CompressWritesAZipOfTheOpenFileAndAnother()
        Dim mainFile As String = OpenFile("Main.cs", "class Main { }")
        Dim second As String = Path.Combine(folder, "notes.txt")
        File.WriteAllText(second, "two")
        Dim archive As String = Path.Combine(folder, "both.zip")
        Dim listed As New List(Of String)
        ' Holds the file dialog the next non-archive form is expected to be. It is set before each
        ' click, because that dialog is answered inside the click's modal loop.
        Dim pending As FileDialog = Nothing

        Answer(Sub() Click("ZipBarLargeButtonItem"), Sub(dialog)
                                                         Dim archiveForm = TryCast(dialog, ArchiveForm)
                                                         If archiveForm Is Nothing Then
                                                             ' If the pending dialog is the archive form's
                                                             ' SaveFileDialog1, the zip path is typed. Otherwise
                                                             ' it is the add-files dialog, and the second file is
                                                             ' chosen.
                                                             Choose(pending, If(pending Is Field(Of FileDialog)(Application.OpenForms.OfType(Of ArchiveForm)().Single(), "SaveFileDialog1"), archive, second))
                                                             Return
                                                         End If
                                                         ' Pending is set to OpenFileDialog1 before
                                                         ' AddFilesButton is clicked, so that the nested
                                                         ' answer chooses the second file.
                                                         pending = Field(Of FileDialog)(archiveForm, "OpenFileDialog1")
                                                         Field(Of Button)(archiveForm, "AddFilesButton").PerformClick()
                                                         listed.AddRange(Field(Of ListBox)(archiveForm, "FilesListBoxControl").Items.Cast(Of String)())
                                                         ' Pending is switched to SaveFileDialog1 before OK,
                                                         ' so the save dialog that OK opens receives the
                                                         ' archive path.
                                                         pending = Field(Of FileDialog)(archiveForm, "SaveFileDialog1")
                                                         Field(Of Button)(archiveForm, "OKButton").PerformClick()
                                                     End Sub)

        Assert.Equal({mainFile, second}, listed.ToArray())
        Using zip As New ZipArchive(File.OpenRead(archive))
            ' Only entry names are compared, sorted, so neither the folder structure inside the
            ' zip nor the entry order affects the result.
            Assert.Equal({"Main.cs", "notes.txt"}, zip.Entries.Select(Function(entry) entry.Name).OrderBy(Function(name) name).ToArray())
        End Using
    End Sub

    <Fact>
    Public Sub VisualizationIsStoredOnOkOnly()
        ' AudioVisualizationName is shared static state. It is saved here and restored in Finally,
        ' so later tests see the original value.
        Dim original As String = Common.Globals.AudioVisualizationName
        Try
            ' Each entry is "visualization|button". Spectrometer is confirmed with OKButton, then
            ' Scope is chosen but left with CButton, so the stored name must still be
            ' Spectrometer.
            For Each pair In {"Spectrometer|OKButton", "Scope|CButton"}
                Answer(Sub() Click("VisualizationsBarButtonItem"), Sub(dialog)
                                                                       Field(Of Control)(dialog, "ComboBoxEdit1").Text = pair.Split("|"c)(0)
                                                                       Field(Of Button)(dialog, pair.Split("|"c)(1)).PerformClick()
                                                                   End Sub)
            Next
            Assert.Equal("Spectrometer", Common.Globals.AudioVisualizationName)
        Finally
            Common.Globals.AudioVisualizationName = original
        End Try
    End Sub

    <Fact>
    Public Sub LanguageOpensTheLanguageDialog()
        ' Single proves the language item opens exactly one form, and that it is a
        ' LanguageSelectionForm.
        Assert.IsType(Of LanguageSelectionForm)(Answer(Sub() Click("LanguageBarButtonItem"), AddressOf CloseIt).Single())
    End Sub

    <Fact>
    Public Sub RegisterRefusesAKeyTheLicenceServerRefuses()
        ' A StandinServer.Server listens on port 8731 while the registration runs. It is disposed
        ' at the end of the Using block.
        Using server As New StandinServer.Server(8731)
            Dim activateEnabled As New List(Of Boolean)
            Dim messages As New List(Of String)
            Answer(Sub() Click("RegisterBarLargeButtonItem"), Sub(dialog)
                                                                  Dim registration = TryCast(dialog, RegistrationForm)
                                                                  If registration Is Nothing Then
                                                                      messages.Add(MessageOf(dialog))
                                                                      dialog.Close()
                                                                      Return
                                                                  End If
                                                                  ' The first entry is AutoLoadRegURL, expected False.
                                                                  ' The three keys then give True, False and True, so
                                                                  ' Activate is enabled for any non-empty text, even a
                                                                  ' short one, and disabled for empty text.
                                                                  activateEnabled.Add(registration.AutoLoadRegURL)
                                                                  For Each key As String In {"RT", "", "RT-2F4K-9Q7M-X3LD"}
                                                                      Field(Of Control)(registration, "LicenseKeyTextEdit").Text = key
                                                                      activateEnabled.Add(Field(Of Button)(registration, "ActivateButton").Enabled)
                                                                  Next
                                                                  ' The last key typed stays in the box when Activate
                                                                  ' is pressed. Its refusal message is caught by the
                                                                  ' callback's first branch.
                                                                  Field(Of Button)(registration, "ActivateButton").PerformClick()
                                                                  registration.Close()
                                                              End Sub)

            Assert.Equal({False, True, False, True}, activateEnabled.ToArray())
            Assert.Equal({"Your code is invalid."}, messages.ToArray())
            ' After the refused key the licence is still Demo, and Bar6 stays visible.
            Assert.Equal(LicenseType.Demo, LicenseManager.CurrentLicense)
            Assert.True(Field(Of Bar)(form, "Bar6").Visible)
        End Using
    End Sub

    <Fact>
    Public Sub ClearRegistrationRemovesTheStoredKeyAndShowsTheDemoBar()
        ' The licensing assembly has its own My.MySettings. It is reached the same way as the main
        ' settings, through a type in that assembly.
        Dim licensing = CType(GetType(LicenseManager).Assembly.GetType("RaltaTec.Licensing.My.MySettings").GetProperty("Default").GetValue(Nothing, Nothing), ApplicationSettingsBase)
        licensing("LicenseKey") = "RT-2F4K-9Q7M-X3LD"
        ' The demo notice is closed before the clear, so Bar6's visibility at the end follows the
        ' clear step.
        Click("CloseDemoNoticeBarButtonItem")

        Click("ClearLicenseBarButtonItem")

        Assert.Equal("", licensing("LicenseKey"))
        Assert.Equal(LicenseType.Demo, LicenseManager.CurrentLicense)
        Assert.True(Field(Of Bar)(form, "Bar6").Visible)
    End Sub

    <Fact>
    Public Sub SupportOpensTheSupportAddressInTheBrowser()
        Dim browser As String = Path.Combine(folder, "browser")
        Dim opened As String = Path.Combine(folder, "opened.txt")
        ' A shell script that writes its first argument to opened.txt. echo adds a newline, which
        ' is why the expected text ends in vbLf.
        File.WriteAllText(browser, "#!/bin/sh" & vbLf & "echo ""$1"" > '" & opened & "'" & vbLf)
        Process.Start("chmod", "+x " & browser).WaitForExit()
        ' The test expects the program to open the support address through the command in the
        ' BROWSER variable, with %s standing for the address.
        Environment.SetEnvironmentVariable("BROWSER", browser & " %s")

        Click("SupportBarButtonItem")

        ' The browser is started as a separate process, so the test polls for the output file for
        ' up to 20 seconds.
        Dim deadline As Date = Date.Now.AddSeconds(20)
        While Not File.Exists(opened) AndAlso Date.Now < deadline
            Threading.Thread.Sleep(200)
        End While
        Assert.Equal(settings("SupportAddress") & vbLf, File.ReadAllText(opened))
    End Sub

    <Fact>
    Public Sub UpdateShowsTheVersionsWhenTheServerHasANewerOne()
        Dim versions As New List(Of String)
        Using server As New StandinServer.Server(8731)
            server.UpdateAnswer = "1.1.0.0|http://127.0.0.1:8731/updates/RaltaTecSetup.exe"
            ' waitFor 1 keeps pumping messages after the click returns until the update form
            ' appears.
            Answer(Sub() Click("UpdateBarButtonItem"), Sub(dialog)
                                                           versions.Add(dialog.GetType().Name)
                                                           versions.Add(Field(Of Control)(dialog, "CurrentVersionLabel").Text)
                                                           versions.Add(Field(Of Control)(dialog, "LatestVersionLabel").Text)
                                                           dialog.Close()
                                                       End Sub, 1)
        End Using

        Assert.Equal({"UpdateForm", "Current version: 1.0.0.0", "Latest version: 1.1.0.0"}, versions.ToArray())
    End Sub

    <Fact>
    Public Sub UpdateSaysSoWhenTheServerHasNoNewerVersion()
        Using server As New StandinServer.Server(8731)
            ' The server answers with the same version the program has, so only an up-to-date
            ' message is expected.
            server.UpdateAnswer = "1.0.0.0|http://127.0.0.1:8731/updates/RaltaTecSetup.exe"
            Assert.Equal({"You are using the latest version."}, Messages(Sub() Click("UpdateBarButtonItem"), 1).ToArray())
        End Using
    End Sub

    <Fact>
    Public Sub UpdateShowsTheErrorWhenTheServerIsDown()
        ' No server listens on 8731 in this test. The single message must carry the ConnectFailure
        ' status name.
        Assert.Contains("ConnectFailure", Messages(Sub() Click("UpdateBarButtonItem"), 1).Single())
    End Sub

    ''' <summary>
    ''' Polls by opening and closing a TCP connection. Returns on the first connection accepted; a
    ''' SocketException means the server is not yet listening, so the method sleeps and retries.
    ''' After 20 seconds it returns without error.
    ''' </summary>
    Private Shared Sub WaitForServer(ByVal port As Integer)
        Dim deadline As Date = Date.Now.AddSeconds(20)
        While Date.Now < deadline
            Try
                Using client As New TcpClient("127.0.0.1", port)
                End Using
                Return
            Catch ex As SocketException
                Threading.Thread.Sleep(200)
            End Try
        End While
    End Sub

    ''' <summary>
    ''' Runs Install All Plug-ins until its first message, then closes the form; returns the
    ''' messages and whether every plug-in was checked at that time.
    ''' </summary>
    Private Function InstallPlugins(ByRef allChecked As Boolean) As List(Of String)
        Dim texts As New List(Of String)
        ' A local copy is needed because a ByRef parameter cannot be used inside a lambda in
        ' Visual Basic. It is copied out to allChecked after Answer returns.
        Dim checkedAll As Boolean
        Answer(Sub() Click("InstallAllPluginsBarButtonItem"), Sub(dialog)
                                                                  ' The install form itself is left open. Only the
                                                                  ' forms it opens, such as messages, are answered
                                                                  ' here.
                                                                  If TypeOf dialog Is PluginsInstallForm Then Return
                                                                  texts.Add(MessageOf(dialog))
                                                                  dialog.Close()
                                                                  Dim install As PluginsInstallForm = Application.OpenForms.OfType(Of PluginsInstallForm)().SingleOrDefault()
                                                                  ' If the install form has already closed itself,
                                                                  ' there is no list to read.
                                                                  If install Is Nothing Then Return
                                                                  Dim list As CheckedListBox = Field(Of CheckedListBox)(install, "CheckedListBoxControl1")
                                                                  ' An empty list counts as not all checked. This way
                                                                  ' a run that found no plug-ins cannot pass the
                                                                  ' check.
                                                                  checkedAll = list.Items.Count > 0 AndAlso list.CheckedItems.Count = list.Items.Count
                                                                  install.Close()
                                                              End Sub)
        allChecked = checkedAll
        Return texts
    End Function

    <Fact>
    Public Sub InstallAllPluginsDownloadsAndInstallsEveryMissingPlugin()
        ' The plug-in folders are computed before the run. The list includes Wpd, which comes from
        ' PluginNeedingView in this test assembly, because viewer types are gathered from every
        ' DLL in the base directory.
        Dim folders = PluginsManager.GetPlugins().Select(Function(plugin) Path.Combine(Application.StartupPath, plugin.Name)).ToList()
        ' StandinServer.exe is started under mono from the folder above the test binaries. It must
        ' be listening on 8731 before the install starts.
        Dim info As New ProcessStartInfo("mono", """" & Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "StandinServer.exe") & """")
        info.UseShellExecute = False
        info.RedirectStandardOutput = True
        Using server As Process = Process.Start(info)
            Try
                WaitForServer(8731)
                Dim allChecked As Boolean

                Dim texts = InstallPlugins(allChecked)

                Assert.Equal({"All plugins have been downloaded and installed successfully."}, texts.ToArray())
                Assert.True(allChecked)
                Assert.Contains(Path.Combine(Application.StartupPath, "Wpd"), folders)
                Assert.All(folders, Sub(folder) Assert.True(Directory.Exists(folder)))
            Finally
                server.Kill()
                ' The installed plug-in folders are deleted, because a plug-in counts as installed
                ' when its folder exists. Leaving them would change what later runs find missing.
                folders.ForEach(Sub(folder) If Directory.Exists(folder) Then Directory.Delete(folder, True))
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub InstallAllPluginsShowsTheDownloadErrorWhenTheServerIsDown()
        Dim allChecked As Boolean

        Dim texts = InstallPlugins(allChecked)

        ' Only the first message is checked. The list is expected not to have been fully checked
        ' when it appeared.
        Assert.Equal("Plug-in download error.", texts(0))
        Assert.False(allChecked)
    End Sub

    <Fact>
    Public Sub ClosingInstallAllPluginsCancelsTheRunningDownload()
        ' A server that takes the request and never answers, so the download still runs when the window closes.
        Dim listener As New TcpListener(Net.IPAddress.Loopback, 8731)
        ' The listener is started but never calls Accept. A connection can still be made, but no
        ' answer ever comes, so the download is still running when the form closes.
        listener.Start()
        Try
            Dim texts As New List(Of String)
            ' Every form is closed as soon as it is seen, the install form included. Only
            ' non-install forms are recorded as messages.
            Answer(Sub() Click("InstallAllPluginsBarButtonItem"), Sub(dialog)
                                                                      If TypeOf dialog IsNot PluginsInstallForm Then texts.Add(MessageOf(dialog))
                                                                      dialog.Close()
                                                                  End Sub, 2)

            Assert.Equal({"Plug-in download error."}, texts.ToArray())
        Finally
            ' The listener is stopped in Finally, so port 8731 is freed for the tests that follow.
            listener.Stop()
        End Try
    End Sub

End Class

''' <summary>
''' A viewer that needs the Wpd plug-in, so that the plug-ins the viewers name include it.
''' </summary>
<Common.SupportedExtensions("rtwpd|Plug-in test file"), Common.RequiredPlugin("Wpd")>
Public Class PluginNeedingView
    Inherits Common.Viewer
End Class
