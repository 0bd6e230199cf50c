' Registers the program as the handler for file extensions under HKEY_CLASSES_ROOT.
' EnsureDefaultForNonHandledTypes walks every extension of every group returned by TypesManager
' and calls Associate for each one whose key is missing, which points it at the program's ProgID,
' icon and executable. It then notifies the shell once so that the changes show up. IsAssociated
' only tests whether the extension key exists, so extensions that already have a key are left
' untouched.
Imports System.Runtime.InteropServices
Imports System.IO
Imports System.Text
Imports System.Security
Imports Microsoft.Win32

Public Class AssociationManager
    Public Shared ReadOnly AssocProgID As String = "RaltaTec"
    Public Shared ReadOnly ProgName As String = "RaltaTec"
    <DllImport("Kernel32.dll")> _
    Private Shared Function GetShortPathName(ByVal lpszLongPath As String, _
        <Out()> ByVal lpszShortPath As StringBuilder, _
        ByVal cchBuffer As UInteger) As UInteger
    End Function
    Public Shared Sub EnsureDefaultForNonHandledTypes()
        Dim strings As New List(Of String)()
        Dim sb As New StringBuilder()
        Dim result As List(Of ExtensionsGroup) = TypesManager.GetSupportedExtensionGroups()
        For Each group As ExtensionsGroup In result
            For Each extension As KeyValuePair(Of String, String) In group.Extensions
                strings.Add(extension.Key)
                ' A dot is put in front of the group key here, so a key "pdf" gives the registry
                ' name ".pdf".
                Dim ext As String = String.Format(".{0}", extension.Key)
                Dim prog As String = String.Format("{0} file", ext)
                If Not AssociationManager.IsAssociated(ext) Then
                    Console.WriteLine(String.Format("Extension {0} is not associated.", ext))
                    AssociationManager.Associate(ext, AssocProgID, ProgName, Path.Combine(Application.StartupPath, "new_icon.ico"), _
                        Application.ExecutablePath)
                End If
            Next
        Next
        ' The shell is told once, after all extensions are handled, not once per extension.
        Dzimchuk.PVP.Util.FileAssociator.NotifyShell()
    End Sub
    ''' <summary>
    ''' Sets the extension's default value to the ProgID. For a nonempty ProgID it then creates that
    ''' key with its description, DefaultIcon and open command, and a Nothing argument skips its own
    ''' part.
    ''' </summary>
    Public Shared Sub Associate( _
        ByVal extension As String, _
        ByVal progID As String, _
        ByVal description As String, _
        ByVal icon As String, _
        ByVal application As String)
        'See FileAssociator class for more details

        Using extensionKey As RegistryKey = Registry.ClassesRoot.CreateSubKey(extension)
            extensionKey.SetValue("", progID)
        End Using
        If (progID IsNot Nothing) AndAlso (progID.Length > 0) Then
            Using key As RegistryKey = Registry.ClassesRoot.CreateSubKey(progID)
                If (description IsNot Nothing) Then
                    key.SetValue("", description)
                End If
                If (icon IsNot Nothing) Then
                    Using iconKey As RegistryKey = key.CreateSubKey("DefaultIcon")
                        iconKey.SetValue("", icon)
                    End Using
                End If
                If (application IsNot Nothing) Then
                    ' Quoting the program and %1 keeps each path with spaces as one, giving for
                    ' example "C:\Program Files\viewer.exe" "%1".
                    Using commandKey As RegistryKey = key.CreateSubKey("Shell\Open\Command")
                        commandKey.SetValue("", """" & application & """ ""%1""")
                    End Using
                End If
            End Using
        End If
    End Sub

    ''' <summary>
    ''' Any existing key counts, whatever its default value holds, so an extension key with no
    ''' ProgID is still treated as associated.
    ''' </summary>
    Public Shared Function IsAssociated(ByVal extension As String) As Boolean
        Using key As RegistryKey = Registry.ClassesRoot.OpenSubKey(extension)
            Return key IsNot Nothing
        End Using
    End Function

    ''' <summary>
    ''' Asks Win32 for the short form of the path through a 1000-character buffer and returns what
    ''' the buffer holds afterwards.
    ''' </summary>
    Private Shared Function ToShortPathName(ByVal longName As String) As String
        Dim sbuilder As New StringBuilder(1000)
        Dim iLen As UInteger = GetShortPathName(longName, sbuilder, sbuilder.Capacity)
        Return sbuilder.ToString()
    End Function

    
End Class
