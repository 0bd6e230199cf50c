Imports Microsoft.Win32

''' <summary>
''' RaltaTec.exe started from the program folder with its start-up switches, as a user starts it.
''' </summary>
Public Class StartupTests

    ''' <summary>
    ''' The program's executable sits one folder above the test assembly. The path is made absolute
    ''' so it can be quoted into a command line.
    ''' </summary>
    Private Shared ReadOnly ProgramPath As String = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "RaltaTec.exe"))

    Private Shared Function Start(ByVal argument As String, Optional ByVal home As String = Nothing) As Process
        ' The program runs under mono with its full path quoted, so a path with spaces stays one
        ' argument; the switch follows as given.
        Dim info As New ProcessStartInfo("mono", String.Format("""{0}"" {1}", ProgramPath, argument))
        info.UseShellExecute = False
        ' MONO_IOMAP=all makes Mono's file access ignore case and accept backslash paths.
        info.EnvironmentVariables("MONO_IOMAP") = "all"
        ' HOME points at a fresh folder, so the program writes its user.config there and not in
        ' the real user's settings.
        If home IsNot Nothing Then info.EnvironmentVariables("HOME") = home
        Return Process.Start(info)
    End Function

    Private Shared Sub Run(ByVal argument As String)
        Using program As Process = Start(argument)
            ' The test fails if the program has not exited within 60 seconds.
            Assert.True(program.WaitForExit(60000))
        End Using
    End Sub

    <Fact>
    Public Sub AssociateWritesAndUnassociateRemovesTheKeysOfEveryViewerExtension()
        ' Unassociating first clears keys an earlier run left, so the associate pass starts clean.
        Run("/unassociate")

        Run("/associate")
        For Each extension As String In {".cs", ".py", ".sql", ".xls", ".xlsx", ".mp4", ".mp3", ".pdf", ".tiff", ".msg", ".wpd"}
            Using key As RegistryKey = Registry.ClassesRoot.OpenSubKey(extension)
                ' Each extension's default value names the program's class key.
                Assert.Equal("RaltaTec", key.GetValue(""))
            End Using
        Next
        Using command As RegistryKey = Registry.ClassesRoot.OpenSubKey("RaltaTec\Shell\Open\Command")
            ' The open command quotes both the executable path and the %1 placeholder for the
            ' file.
            Assert.Equal("""" & ProgramPath & """ ""%1""", CStr(command.GetValue("")))
        End Using

        Run("/unassociate")
        ' After unassociating, both an extension key and the class key are gone.
        Assert.Null(Registry.ClassesRoot.OpenSubKey(".cs"))
        Assert.Null(Registry.ClassesRoot.OpenSubKey("RaltaTec"))
    End Sub

    <Fact>
    Public Sub LangSwitchStoresTheLanguageAndMarksItChosen()
        Dim home As String = Path.Combine(Path.GetTempPath(), "raltatec-home-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(home)
        Dim settings As String = String.Empty
        Using program As Process = Start("lang=bp", home)
            ' The program keeps running, so the test polls every half second for up to 60 seconds
            ' until a user.config containing pt-BR appears, then kills the program.
            Dim deadline As Date = Date.Now.AddSeconds(60)
            While Not settings.Contains("pt-BR") AndAlso Date.Now < deadline
                Threading.Thread.Sleep(500)
                Dim files() As String = Directory.GetFiles(home, "user.config", SearchOption.AllDirectories)
                If files.Length > 0 Then settings = File.ReadAllText(files(0))
            End While
            program.Kill()
        End Using

        Assert.Contains("<value>pt-BR</value>", settings)
        ' The LanguageSelected setting's value must read True. The pattern allows attributes and
        ' whitespace between the setting's name and its value element.
        Assert.Matches("LanguageSelected""[^<]*>\s*<value>True</value>", settings)
    End Sub

End Class
