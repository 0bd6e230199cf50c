''' <summary>
''' Holds a named group of extensions. The name is set at construction and can change later, while
''' the dictionary is created with each instance and callers fill it through the read-only property.
''' </summary>
Public Class ExtensionsGroup
    Public Property GroupName() As String
        Get
            Return Me.groupNameValue
        End Get

        Set(ByVal groupName As String)
            Me.groupNameValue = groupName
        End Set
    End Property

    Public ReadOnly Property Extensions() As Dictionary(Of String, String)
        Get
            Return Me.extensionsValue
        End Get
    End Property

    Sub New(ByVal groupName As String)
        Me.groupNameValue = groupName
    End Sub

    Private groupNameValue As String
    Private extensionsValue As Dictionary(Of String, String) = New Dictionary(Of String, String)()

End Class
