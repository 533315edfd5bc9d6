''' <summary>
''' Base of the program's dialogs: shows each control in the current language.
''' </summary>
Public Class LanguageHandlingForm
    Inherits Form

    ''' <summary>
    ''' Gives the form and every control on it whose Tag holds a string number that string as its
    ''' text.
    ''' </summary>
    Public Sub UpdateLanguage(ByVal resources As System.ComponentModel.ComponentResourceManager)
        resources.ApplyResources(Me, "$this")
    End Sub
End Class
