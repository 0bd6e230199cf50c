Imports System.Xml
Imports System.IO
Imports System.Collections.Generic
Imports System.Globalization

''' <summary>
''' Holds one original-to-translated text map loaded from an XML dictionary.
''' </summary>
Public Class Translator
    Private TranslationDictionary As New Dictionary(Of String, String)

    Public Shared MainInstance As New Translator()

    ''' <summary>
    ''' Entries are added to the existing map, which is never cleared. Loading a second file keeps
    ''' the old entries, and any key already present stays as it was.
    ''' </summary>
    Sub Load(ByVal dictionaryPath As String)

        Dim xmlDocument As New XmlDocument()
        xmlDocument.Load(dictionaryPath)

        ' Assumes the document element is the second top-level node, as after an XML declaration.
        Dim entriesNode As XmlNode = xmlDocument.ChildNodes(1).ChildNodes(0)
        Dim settingsNode As XmlNode = xmlDocument.ChildNodes(1).ChildNodes(1)

        'Runtime Dictionary
        For Each currentNode As XmlNode In entriesNode.ChildNodes

            Try
                ' Each entry's first child is the original text and the second is its translation.
                ' A duplicate key makes Add throw, so the first occurrence wins.
                TranslationDictionary.Add(currentNode.ChildNodes(0).InnerText, currentNode.ChildNodes(1).InnerText)
            Catch ex As ArgumentException
                'Display double entry
                Console.WriteLine("Duplicate translation entry: " & currentNode.ChildNodes(0).InnerText)
            End Try
        Next
    End Sub

    ''' <summary>
    ''' Language folder.
    ''' </summary>
    Public Shared Property LanguageFolderPath As String
        Set(value As String)
            m_languageFolderPath = value
        End Set
        Get
            Return m_languageFolderPath
        End Get
    End Property

    Private Shared m_languageFolderPath As String

    ''' <summary>
    ''' Detects and returns the system language.
    ''' </summary>
    Function GetSystemLanguage() As String
        Return CultureInfo.CurrentCulture.Name
    End Function

    Sub DetectSystemLanguage()
        Dim sysLanguage As String = CultureInfo.CurrentCulture.Name
        ' LanguageFolderPath must be set before this call.
        Dim dir As New DirectoryInfo(m_languageFolderPath)

        ' List all files in the Languages Folder
        For Each fi As FileInfo In dir.GetFiles()


            ' ISO code. Is it the correct format?                      
            If (Path.GetFileNameWithoutExtension(fi.Name) = sysLanguage) Then
                My.Settings.Language = sysLanguage
                My.Settings.Save()
                Exit For
            End If

        Next

    End Sub

    Function TranslateString(ByVal original As String) As String
        If String.IsNullOrEmpty(original) Then Return String.Empty

        'Is the string part of the resource file?
        If TranslationDictionary.ContainsKey(original) Then
            Return TranslationDictionary(original)
        Else
            ' Untranslated text is shown as is.
            Return (original)
        End If
    End Function

    Function ReverseTranslate(ByVal translated As String) As String

        'Failsafe try to get the original english string by translated text or
        'Reverse translating what we just translated.
        If TranslationDictionary.ContainsValue(translated) Then
            ' Several originals may share one translation; the first one found is returned.
            For Each pair In TranslationDictionary
                'Try to find the english string using the translated equivalent
                If (pair.Value = translated) Then

                    'Return the english string found in the dictionary
                    Return (pair.Key)

                End If
            Next
        End If

        ' Returns empty when nothing matches, unlike TranslateString, which echoes its input.
        Return String.Empty
    End Function

    ''' <summary>
    ''' Stores the selected language.
    ''' </summary>
    Public Property CurrentLanguage As String
        Set(value As String)
            ' Saved at once, so the choice persists even without a normal shutdown.
            My.Settings.Language = value
            My.Settings.Save()
        End Set
        Get
            Return My.Settings.Language
        End Get
    End Property

End Class
