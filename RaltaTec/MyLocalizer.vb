Imports DevExpress.XtraEditors.Controls
Imports RaltaTec.Localization

''' <summary>
''' Gives the built-in editor texts, such as the message box buttons, in the selected language.
''' </summary>
Public Class MyLocalizer
    Inherits Localizer

    Public Overrides Function GetLocalizedString(ByVal id As StringId) As String
        Return Translator.MainInstance.TranslateString(MyBase.GetLocalizedString(id))
    End Function
End Class
