' Dialog where a user enters and activates a license key, or opens a purchase page in the browser.
' Construction lays out the controls and then translates their captions. A successful activation
' checks the license, saves the trimmed key to user settings, asks about plugin installation and
' closes with OK. The caller reads that choice from ShouldInstallPlugins. Button images switch
' between normal, hover and grayed according to each button's Enabled state. Setting
' AutoLoadRegURL before showing makes Load open the purchase page immediately.
#Region " Imports "

Imports RaltaTec.Localization
Imports DevExpress.XtraEditors
#End Region

Public Class RegistrationForm

#Region "Translation"

    ''' <summary>
    ''' Each caption's current text serves as its own lookup key. This must therefore run after
    ''' InitializeComponent and only once, since a second pass would look up text that is already
    ''' translated.
    ''' </summary>
    Private Sub Translate()
        Me.ActivateButton.Text = Translator.MainInstance.TranslateString(Me.ActivateButton.Text)
        Me.RegisterButton.Text = Translator.MainInstance.TranslateString(Me.RegisterButton.Text)
        Me.ActivateNoticeLabel.Text = Translator.MainInstance.TranslateString(Me.ActivateNoticeLabel.Text)
        Me.RegistrationNoticeLabel.Text = Translator.MainInstance.TranslateString(Me.RegistrationNoticeLabel.Text)
        Me.TitleLabel.Text = Translator.MainInstance.TranslateString(Me.TitleLabel.Text)
        Me.AlreadyKeyLabel.Text = Translator.MainInstance.TranslateString(Me.AlreadyKeyLabel.Text)
        Me.NeedLabel.Text = Translator.MainInstance.TranslateString(Me.NeedLabel.Text)
    End Sub

#End Region

    Private autoLoadRegURLValue As Boolean
    Private shouldInstallPluginsValue As Boolean

    Public Sub New()
        MyBase.New()

        Me.InitializeComponent()
        Me.Translate()

    End Sub

    ''' <summary>
    ''' Read only in the Load handler, so it has no effect once the form has been shown.
    ''' </summary>
    Public Property AutoLoadRegURL() As Boolean
        Get
            Return Me.autoLoadRegURLValue
        End Get
        Set(ByVal value As Boolean)
            Me.autoLoadRegURLValue = value
        End Set
    End Property

    ''' <summary>
    ''' Starts False and becomes True only after a successful activation followed by a Yes answer.
    ''' It never switches back.
    ''' </summary>
    Public Property ShouldInstallPlugins() As Boolean
        Get
            Return Me.shouldInstallPluginsValue
        End Get
        Set(ByVal value As Boolean)
            Me.shouldInstallPluginsValue = value
        End Set
    End Property

    Private Sub ActivateButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActivateButton.Click
        Dim licenseForm = New LicenseForm

        Try
            ' The emptiness test short-circuits, so ActivateLicenseKey is never called with an
            ' empty box. A key that is only spaces passes the test and reaches activation as an
            ' empty trimmed string.
            If (Not String.IsNullOrEmpty(Me.LicenseKeyTextEdit.Text) AndAlso LicenseManager.ActivateLicenseKey(Me.LicenseKeyTextEdit.Text.Trim)) Then

                ' Runs only after activation returns True, and before the thank-you message and
                ' the settings save.
                LicenseManager.CheckLicense()
                DevExpress.XtraEditors.XtraMessageBox.Show(RaltaTec.Localization.Translator.MainInstance.TranslateString("Thank you for registering!"),
                                                           Application.ProductName,
                                                           MessageBoxButtons.OK,
                                                           MessageBoxIcon.Information)

                ' Saves the same trimmed text that was activated, so the stored key matches it
                ' exactly. Save persists it beyond this session.
                My.Settings.LicenseKey = Me.LicenseKeyTextEdit.Text.Trim()
                My.Settings.Save()

                Dim response As Boolean
                ' Comparing against DialogResult.Yes turns both No and closing the box into False.
                response = DevExpress.XtraEditors.XtraMessageBox.Show(RaltaTec.Localization.Translator.MainInstance.TranslateString("Would you like to download and install all application plugins now? (recommended)"),
                                       Application.ProductName,
                                       MessageBoxButtons.YesNo,
                                       MessageBoxIcon.Question) = DialogResult.Yes

                If response = True Then
                    Me.shouldInstallPluginsValue = True
                End If

                ' On a modal form, setting DialogResult closes it. The invalid-key branch leaves
                ' it unset, so the dialog stays open for another try.
                Me.DialogResult = DialogResult.OK

            Else
                DevExpress.XtraEditors.XtraMessageBox.Show(RaltaTec.Localization.Translator.MainInstance.TranslateString("Your code is invalid."),
                               Application.ProductName,
                               MessageBoxButtons.OK,
                               MessageBoxIcon.Warning)
            End If
        Finally
            If (licenseForm IsNot Nothing) Then
                licenseForm.Dispose()
            End If
        End Try
    End Sub

    Private Sub RegistrationForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        If Me.AutoLoadRegURL Then OpenRegURL()

    End Sub

    Private Sub LicenseKeyTextEdit_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LicenseKeyTextEdit.EditValueChanged

        ' An empty box disables Activate, which in turn triggers ActivateButton_EnabledChanged and
        ' shows the grayed image.
        Me.ActivateButton.Enabled = Not String.IsNullOrEmpty(Me.LicenseKeyTextEdit.Text)

    End Sub

    Private Sub RegisterButton_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles RegisterButton.MouseEnter

        ' Hover images are applied only while enabled, so a disabled button keeps its grayed image
        ' when the pointer passes over it.
        If (Me.RegisterButton.Enabled) Then
            Me.RegisterButton.Image = My.Resources.RegisterButton_Hover
        End If

    End Sub

    Private Sub RegisterButton_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles RegisterButton.MouseLeave

        If (Me.RegisterButton.Enabled) Then
            Me.RegisterButton.Image = My.Resources.RegisterButton_Normal
        End If

    End Sub

    Private Sub RegisterButton_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RegisterButton.EnabledChanged

        ' Enabled state alone decides the resting image. Enabling resets it to normal even while
        ' the pointer is over the button.
        If (Me.RegisterButton.Enabled) Then
            Me.RegisterButton.Image = My.Resources.RegisterButton_Normal
        Else
            Me.RegisterButton.Image = My.Resources.RegisterButton_Grayed
        End If

    End Sub

    Private Sub ActivateButton_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ActivateButton.MouseEnter
        Console.WriteLine(Me.ActivateButton.Enabled.ToString())
        If Me.ActivateButton.Enabled Then Me.ActivateButton.Image = My.Resources.ActivateButton_Hover

    End Sub

    Private Sub ActivateButton_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ActivateButton.MouseLeave

        If Me.ActivateButton.Enabled Then Me.ActivateButton.Image = My.Resources.ActivateButton_Normal

    End Sub

    Private Sub ActivateButton_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ActivateButton.EnabledChanged

        ' Mirrors RegisterButton_EnabledChanged: normal image when enabled, grayed when disabled.
        If (Me.ActivateButton.Enabled = True) Then
            Me.ActivateButton.Image = My.Resources.ActivateButton_Normal
        Else
            Me.ActivateButton.Image = My.Resources.ActivateButton_Grayed
        End If

    End Sub

    Private Sub OpenRegURL()
        ' The translator's current language goes in as the lang query value, so the page can open
        ' in the interface language.
        Dim regURL As String = String.Format("http://www.elnodex.com/raltatec/purchase/?lang={0}", RaltaTec.Localization.Translator.MainInstance.CurrentLanguage)
        Dim regURLProcess = New System.Diagnostics.Process
        ' On .NET Framework, Process.Start uses the shell by default, so a web address as FileName
        ' opens in the default browser.
        regURLProcess.StartInfo.FileName = regURL
        ' Mono 6 no longer hands an address to xdg-open itself, so it is handed on here.
        If Type.GetType("Mono.Runtime") IsNot Nothing Then regURLProcess.StartInfo = New ProcessStartInfo("xdg-open", regURL)
        regURLProcess.Start()
    End Sub

    Private Sub RegisterButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RegisterButton.Click

        OpenRegURL()

    End Sub

End Class
