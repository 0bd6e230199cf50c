Imports System.IO
Imports System.Reflection
Imports RaltaTec.Common

''' <summary>
''' Finds the viewer classes in the assemblies of the program folder, with the extensions each
''' one declares. Extension keys carry no leading dot and are lower case.
''' </summary>
Public Class TypesManager

    ''' <summary>
    ''' Every Viewer subclass that declares supported extensions. An assembly that cannot be
    ''' loaded, such as one built for a framework this machine lacks, is skipped.
    ''' </summary>
    Public Shared Function GetViewerTypes() As List(Of Type)
        Dim result As New List(Of Type)
        For Each assemblyPath As String In Directory.GetFiles(AppDomain.CurrentDomain.BaseDirectory, "*.dll")
            Dim types() As Type
            Try
                types = Assembly.LoadFrom(assemblyPath).GetTypes()
            Catch ex As ReflectionTypeLoadException
                types = ex.Types
            Catch ex As Exception
                Continue For
            End Try
            For Each viewerType As Type In types
                If viewerType IsNot Nothing AndAlso viewerType.IsSubclassOf(GetType(Viewer)) AndAlso
                   viewerType.IsDefined(GetType(SupportedExtensionsAttribute), False) Then
                    result.Add(viewerType)
                End If
            Next
        Next
        Return result
    End Function

    ''' <summary>
    ''' One group per group name; an entry "EXT|Description" gives the key "ext" and its
    ''' description, a bare "EXT" is its own description.
    ''' </summary>
    Public Shared Function GetSupportedExtensionGroups() As List(Of ExtensionsGroup)
        Dim groups As New List(Of ExtensionsGroup)
        For Each viewerType As Type In GetViewerTypes()
            Dim nameAttribute As ExtensionsGroupNameAttribute = CType(Attribute.GetCustomAttribute(viewerType, GetType(ExtensionsGroupNameAttribute)), ExtensionsGroupNameAttribute)
            Dim groupName As String = If(nameAttribute Is Nothing, viewerType.Name, nameAttribute.GroupName)
            Dim group As ExtensionsGroup = groups.Find(Function(g) g.GroupName = groupName)
            If group Is Nothing Then
                group = New ExtensionsGroup(groupName)
                groups.Add(group)
            End If
            For Each entry As String In GetSupportedExtensions(viewerType)
                Dim parts() As String = entry.Split("|"c)
                group.Extensions(parts(0).Trim().ToLowerInvariant()) = parts(parts.Length - 1).Trim()
            Next
        Next
        Return groups
    End Function

    ''' <summary>
    ''' The viewer class for a file extension, given with or without its dot; Nothing when no
    ''' viewer supports it.
    ''' </summary>
    Public Shared Function GetViewerType(ByVal extension As String) As Type
        Dim key As String = extension.TrimStart("."c)
        For Each viewerType As Type In GetViewerTypes()
            For Each entry As String In GetSupportedExtensions(viewerType)
                If String.Equals(entry.Split("|"c)(0).Trim(), key, StringComparison.OrdinalIgnoreCase) Then Return viewerType
            Next
        Next
        Return Nothing
    End Function

    Private Shared Function GetSupportedExtensions(ByVal viewerType As Type) As String()
        Return CType(Attribute.GetCustomAttribute(viewerType, GetType(SupportedExtensionsAttribute)), SupportedExtensionsAttribute).Extensions
    End Function

End Class
