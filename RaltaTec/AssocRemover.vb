Imports Microsoft.Win32
Imports System.Security

Public Class AssocRemover
    ''' <summary>
    ''' Deletes the ProgID branch, then clears every extension key whose default value equals
    ''' progID. This walks all root subkeys starting with a dot.
    ''' </summary>
    Public Shared Sub RemoveAssociations(ByVal progID As String)

        Dim prgKey As RegistryKey
        Dim assocKey As RegistryKey

        'delete the app id key
        prgKey = Registry.ClassesRoot.OpenSubKey(progID)
        Try
            ' A missing ProgID key is skipped, so calling this again does not fail here.
            If (prgKey IsNot Nothing) Then
                Registry.ClassesRoot.DeleteSubKeyTree(progID)
            End If
        Finally
            If (prgKey IsNot Nothing) Then
                prgKey.Dispose()
            End If
        End Try

        'loop through keys cleaning up file associations that
        'relate to our program 
        Dim keySet() As String = Registry.ClassesRoot.GetSubKeyNames()

        For Each strKeyName As String In keySet
            If strKeyName.StartsWith(".") Then
                Try
                    'does this extension key have a subkey which defines our progID?
                    assocKey = Registry.ClassesRoot.OpenSubKey(strKeyName, True)
                    Try
                        ' A key with no default value gives Nothing, which never matches.
                        If CStr(assocKey.GetValue("")) = progID Then
                            Dim iKeys As Integer = assocKey.ValueCount
                            Console.WriteLine(iKeys.ToString)
                            ' The extension key is deleted only when the default is its sole value
                            ' and it has no subkeys. Otherwise only the default value goes,
                            ' keeping other data.
                            If (assocKey.ValueCount < 2) AndAlso (assocKey.SubKeyCount = 0) Then
                                'assoc key only has one value so
                                'remove the whole extension key branch
                                Registry.ClassesRoot.DeleteSubKey(strKeyName, False)
                            Else
                                'just delete the name of the default value
                                'which defined the app id
                                assocKey.DeleteValue("")
                            End If
                        End If
                    Finally
                        ' The key is disposed even when the delete throws.
                        If (assocKey IsNot Nothing) Then
                            assocKey.Dispose()
                        End If
                    End Try
                Catch ex As SecurityException
                    'allow the user to continue if we couldn't
                    'clean up an extension one
                    Console.WriteLine(ex.Message)
                End Try
            End If
        Next

        Dzimchuk.PVP.Util.FileAssociator.NotifyShell()
    End Sub
End Class
