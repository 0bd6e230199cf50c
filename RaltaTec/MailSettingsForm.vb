' Edits the mail and SMTP settings. On load it copies the stored values into the editors. OK
' checks the fields in a fixed order, stops at the first failure with a translated warning, and
' otherwise writes all six values back and sets DialogResult. The constructor translates the
' captions once, after the designer has created them.
Imports DevExpress.XtraEditors
Imports RaltaTec.Localization

Partial Public Class MailSettingsForm
    Implements ITranslatable

    ''' <summary>
    ''' Translate must run after InitializeComponent, because it rewrites captions that only exist
    ''' once that call has set them.
    ''' </summary>
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        CType(Me, ITranslatable).Translate()

    End Sub

    ''' <summary>
    ''' Editors are refilled from settings on every load and nothing is written here, so leaving the
    ''' form without a successful OK leaves the settings as they were.
    ''' </summary>
    Private Sub MailSettingsForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.EmailAddressTextEdit.Text = My.Settings.EmailAddress
        Me.SmtpHostTextEdit.Text = My.Settings.SmtpHost
        Me.SmtpPortSpinEdit.EditValue = My.Settings.SmtpPort
        Me.SmtpUsernameTextEdit.Text = My.Settings.SmtpUsername
        Me.SmtpPasswordTextEdit.Text = My.Settings.SmtpPassword
        Me.SmtpUseSslCheckEdit.Checked = My.Settings.SmtpEnableSSL
    End Sub

    ''' <summary>
    ''' Each failed check shows its message and returns before DialogResult is set, so the form
    ''' stays open and no setting is changed; a host made only of spaces still passes IsNullOrEmpty.
    ''' </summary>
    Private Sub OKButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OKButton.Click

        If Not MailSending.IsEmailAddressValid(Me.EmailAddressTextEdit.Text) Then
            XtraMessageBox.Show(Translator.MainInstance.TranslateString("E-mail address is not valid."), Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return
        End If

        If String.IsNullOrEmpty(Me.SmtpHostTextEdit.Text) Then
            XtraMessageBox.Show(Translator.MainInstance.TranslateString("Host can't be blank."), Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return
        End If

        If String.IsNullOrEmpty(Me.SmtpUsernameTextEdit.Text) Then
            XtraMessageBox.Show(Translator.MainInstance.TranslateString("Username can't be blank."), Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return
        End If

        If String.IsNullOrEmpty(Me.SmtpPasswordTextEdit.Text) Then
            XtraMessageBox.Show(Translator.MainInstance.TranslateString("Password can't be blank."), Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return
        End If

        ' Every value below 1 is caught, negatives as well as 0, even though the message speaks
        ' only of zero.
        If Me.SmtpPortSpinEdit.Value < 1 Then
            XtraMessageBox.Show(Translator.MainInstance.TranslateString("Port can't be zero."), Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return
        End If

        ' Settings are assigned only after every check has passed, so a half-validated set is
        ' never stored.
        My.Settings.EmailAddress = Me.EmailAddressTextEdit.Text
        My.Settings.SmtpHost = Me.SmtpHostTextEdit.Text
        ' CInt turns the Decimal spin value into an Integer, rounding halves to even, so 24.5
        ' becomes 24 and 25.5 becomes 26.
        My.Settings.SmtpPort = CInt(Me.SmtpPortSpinEdit.Value)
        My.Settings.SmtpUsername = Me.SmtpUsernameTextEdit.Text
        My.Settings.SmtpPassword = Me.SmtpPasswordTextEdit.Text
        My.Settings.SmtpEnableSSL = Me.SmtpUseSslCheckEdit.Checked

        ' Setting DialogResult to OK closes a form shown with ShowDialog and tells the caller the
        ' values were accepted.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK

    End Sub

    Private Sub SmtpUseSslCheckEdit_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SmtpUseSslCheckEdit.CheckedChanged

    End Sub

    ''' <summary>
    ''' Each caption's current text is the lookup key, so this expects untranslated designer text;
    ''' calling it again would look up already translated strings.
    ''' </summary>
    Public Sub Translate() Implements ITranslatable.Translate
        Me.Text = Translator.MainInstance.TranslateString(Me.Text)

        Me.EmailAddressLabelControl.Text = Translator.MainInstance.TranslateString(Me.EmailAddressLabelControl.Text)
        Me.SmtpHostLabelControl.Text = Translator.MainInstance.TranslateString(Me.SmtpHostLabelControl.Text)
        Me.SmtpPortLabelControl.Text = Translator.MainInstance.TranslateString(Me.SmtpPortLabelControl.Text)
        Me.SmtpUsernameLabelControl.Text = Translator.MainInstance.TranslateString(Me.SmtpUsernameLabelControl.Text)
        Me.SmtpPasswordLabelControl.Text = Translator.MainInstance.TranslateString(Me.SmtpPasswordLabelControl.Text)
        Me.SmtpUseSslCheckEdit.Text = Translator.MainInstance.TranslateString(Me.SmtpUseSslCheckEdit.Text)

        Me.OKButton.Text = Translator.MainInstance.TranslateString(Me.OKButton.Text)
        Me.CButton.Text = Translator.MainInstance.TranslateString(Me.CButton.Text)
    End Sub
End Class
