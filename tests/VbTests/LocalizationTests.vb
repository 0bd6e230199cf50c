Imports System.Globalization
Imports System.Threading
Imports RaltaTec.Localization

Public Class LocalizationTests

    ''' <summary>
    ''' Arguments alternate original and translated text, so ("File", "Datei") makes one entry. The
    ''' values are written into the XML as given.
    ''' </summary>
    Private Shared Function WriteDictionary(ByVal ParamArray entries() As String) As String
        Dim body As New System.Text.StringBuilder()
        For i As Integer = 0 To entries.Length - 1 Step 2
            body.AppendFormat("<entry><original>{0}</original><translated>{1}</translated></entry>", entries(i), entries(i + 1))
        Next
        ' Each dictionary gets its own file in the temp folder, so no test reads another test's
        ' file.
        Dim filePath As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".xml")
        ' Besides the entries, the settings block gives the dictionary a name.
        File.WriteAllText(filePath, "<?xml version=""1.0"" encoding=""utf-8""?><language><entries>" & body.ToString() &
                          "</entries><settings><name>Deutsch</name></settings></language>")
        Return filePath
    End Function

    <Fact>
    Public Sub LoadedDictionaryTranslatesBothWays()
        ' A separate Translator keeps the shared main instance untouched.
        Dim translator As New Translator()
        translator.Load(WriteDictionary("File", "Datei", "Open", "Öffnen"))

        Assert.Equal("Datei", translator.TranslateString("File"))
        ' A string the dictionary lacks comes back unchanged.
        Assert.Equal("Untranslated", translator.TranslateString("Untranslated"))
        Assert.Equal("Open", translator.ReverseTranslate("Öffnen"))
        ' A reverse lookup of unknown text gives an empty string, not the input.
        Assert.Equal(String.Empty, translator.ReverseTranslate("Unknown"))
    End Sub

    <Fact>
    Public Sub FirstEntryWinsAcrossDuplicatesAndLaterFiles()
        Dim translator As New Translator()
        translator.Load(WriteDictionary("File", "Datei", "File", "Akte"))
        ' Within the first file, the first "File" entry (Datei) wins over Akte. The second Load
        ' keeps Datei over Fichier but still adds its new Edit entry.
        translator.Load(WriteDictionary("File", "Fichier", "Edit", "Bearbeiten"))

        Assert.Equal("Datei", translator.TranslateString("File"))
        Assert.Equal("Bearbeiten", translator.TranslateString("Edit"))
    End Sub

    <Fact>
    Public Sub DetectSystemLanguageStoresTheMatchingLanguageFile()
        ' A unique temp folder holds empty en.xml and de-DE.xml files. Only their names matter for
        ' matching the culture.
        Dim folder As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        File.WriteAllText(Path.Combine(folder, "en.xml"), "")
        File.WriteAllText(Path.Combine(folder, "de-DE.xml"), "")
        ' The thread culture is saved here and restored in Finally, so later tests on this thread
        ' keep their culture.
        Dim previous As CultureInfo = Thread.CurrentThread.CurrentCulture
        Try
            Thread.CurrentThread.CurrentCulture = New CultureInfo("de-DE")
            Translator.LanguageFolderPath = folder
            ' Starting from English makes the switch to de-DE visible.
            Translator.MainInstance.CurrentLanguage = "en"

            Translator.MainInstance.DetectSystemLanguage()

            ' A new Translator reads the stored language, which shows that detection persisted the
            ' choice rather than only changing the main instance.
            Assert.Equal("de-DE", New Translator().CurrentLanguage)
        Finally
            Thread.CurrentThread.CurrentCulture = previous
        End Try
    End Sub

    <Fact>
    Public Sub InstallerCodesAndNamesBecomeCultures()
        ' An upper-case code and an English name both map to the same culture. bp, ch and ct map
        ' to region cultures, and an unknown name gives Nothing.
        Assert.Equal("de", InnoLangConverter.ConvertLanguageNameToCultureInfo("DE").Name)
        Assert.Equal("de", InnoLangConverter.ConvertLanguageNameToCultureInfo("german").Name)
        Assert.Equal("pt-BR", InnoLangConverter.ConvertLanguageNameToCultureInfo("bp").Name)
        Assert.Equal("zh-CN", InnoLangConverter.ConvertLanguageNameToCultureInfo("ch").Name)
        Assert.Equal("zh-TW", InnoLangConverter.ConvertLanguageNameToCultureInfo("ct").Name)
        Assert.Null(InnoLangConverter.ConvertLanguageNameToCultureInfo("klingon"))
    End Sub

End Class
