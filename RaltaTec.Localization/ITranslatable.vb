''' <summary>
''' Declares one parameterless Translate method for types that can be translated.
''' </summary>
Public Interface ITranslatable
    Sub Translate()
End Interface
