' Edits the global audio visualization name through a combo box with translated captions: loading
' copies the global value into the box, and clicking OK writes the box text back.
Imports RaltaTec.Localization
Imports RaltaTec.Common

Public Class SettingsForm
    Implements ITranslatable
    Public Sub New()

        ' This call is required by the designer.
        Me.InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        CType(Me, ITranslatable).Translate()
    End Sub

    Private Sub OKButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OKButton.Click
        Globals.AudioVisualizationName = ComboBoxEdit1.Text
    End Sub

    Private Sub SettingsForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ComboBoxEdit1.Text = Globals.AudioVisualizationName

    End Sub

    Public Sub Translate() Implements Localization.ITranslatable.Translate
        ' Each caption is replaced in place, using its current text as the input to translate.
        Me.Text = Translator.MainInstance.TranslateString(Me.Text)

        Me.LabelControl1.Text = Translator.MainInstance.TranslateString(Me.LabelControl1.Text)
        Me.OKButton.Text = Translator.MainInstance.TranslateString(Me.OKButton.Text)
        Me.CButton.Text = Translator.MainInstance.TranslateString(Me.CButton.Text)

    End Sub

End Class
