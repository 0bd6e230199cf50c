''' <summary>
''' Holds a name and a file path together, in private fields that the constructor sets and the
''' properties can later replace.
''' </summary>
Public Class SelectedAttachment
    Private nameValue As String
    Private filePathValue As String

    Public Property Name As String
        Get
            Return nameValue
        End Get
        Set(ByVal value As String)
            nameValue = value
        End Set
    End Property

    Public Property FilePath As String
        Get
            Return filePathValue
        End Get
        Set(ByVal value As String)
            filePathValue = value
        End Set
    End Property

    ''' <summary>
    ''' Stores both arguments as given, including null or empty values.
    ''' </summary>
    Public Sub New(ByVal name As String, ByVal filePath As String)
        nameValue = name
        filePathValue = filePath
    End Sub

End Class
