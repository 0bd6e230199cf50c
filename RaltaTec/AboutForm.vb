' Shows an about box whose caption, version line and button text are translated when it is built,
' and whose rich-text area loads the license document from the program folder when the form loads.
Imports System.Windows.Forms.Application

Public Class AboutForm

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Translate()
    End Sub

    ''' <summary>
    ''' Translates the texts the designer has already set, so it must run after InitializeComponent;
    ''' the version line is rebuilt from the translated word "Version" and the product version.
    ''' </summary>
    Public Sub Translate()
        ' translate current form
        Me.Text = Localization.Translator.MainInstance.TranslateString(Me.Text)
        Me.VersionLabel.Text = String.Format("{0} {1}", Localization.Translator.MainInstance.TranslateString("Version"), Application.ProductVersion.ToString())
        Me.OKButton.Text = Localization.Translator.MainInstance.TranslateString(Me.OKButton.Text)
    End Sub


    Private Sub AboutForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' BeginUpdate and EndUpdate hold off redrawing until the file in the startup folder has
        ' been loaded.
        Me.RichEditControl1.BeginUpdate()
        Me.RichEditControl1.LoadDocument(IO.Path.Combine(Application.StartupPath, "EULA_RaltaTec.rtf"))
        Me.RichEditControl1.EndUpdate()
    End Sub

    Private Sub OKButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OKButton.Click

    End Sub
End Class
