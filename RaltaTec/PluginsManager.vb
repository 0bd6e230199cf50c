Imports System.IO
Imports RaltaTec.Common

''' <summary>
''' The plug-ins that viewers name in their RequiredPlugin attribute. Each one is an archive
''' "Name.7z" under the download address of the settings, and counts as installed when the
''' folder "Name" exists in the program folder.
''' </summary>
Public Class PluginsManager

    Public Shared Function GetPlugins() As List(Of PluginInfo)
        Dim plugins As New List(Of PluginInfo)
        For Each viewerType As Type In TypesManager.GetViewerTypes()
            For Each required As RequiredPluginAttribute In viewerType.GetCustomAttributes(GetType(RequiredPluginAttribute), False)
                If Not plugins.Exists(Function(p) p.Name = required.Name) Then
                    plugins.Add(New PluginInfo(required.Name, My.Settings.PluginsDownloadAddress & required.Name & ".7z"))
                End If
            Next
        Next
        Return plugins
    End Function

    Public Shared Function IsPluginInstalled(ByVal name As String) As Boolean
        Return Directory.Exists(Path.Combine(Application.StartupPath, name))
    End Function

End Class

Public Class PluginInfo
    Public ReadOnly Property Name As String
    Public ReadOnly Property DownloadPath As String

    Public Sub New(ByVal name As String, ByVal downloadPath As String)
        Me.Name = name
        Me.DownloadPath = downloadPath
    End Sub
End Class
