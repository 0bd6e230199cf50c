<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RegistrationForm
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(RegistrationForm))
        Me.TitleLabel = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.RegisterButton = New System.Windows.Forms.Button()
        Me.ActivateButton = New System.Windows.Forms.Button()
        Me.RegistrationNoticeLabel = New System.Windows.Forms.Label()
        Me.NeedLabel = New System.Windows.Forms.Label()
        Me.ActivateNoticeLabel = New System.Windows.Forms.Label()
        Me.AlreadyKeyLabel = New System.Windows.Forms.Label()
        Me.LicenseKeyTextEdit = New DevExpress.XtraEditors.TextEdit()
        Me.Panel1.SuspendLayout()
        CType(Me.LicenseKeyTextEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TitleLabel
        '
        Me.TitleLabel.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TitleLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(8, Byte), Integer), CType(CType(93, Byte), Integer), CType(CType(164, Byte), Integer))
        Me.TitleLabel.Location = New System.Drawing.Point(24, 7)
        Me.TitleLabel.Name = "TitleLabel"
        Me.TitleLabel.Size = New System.Drawing.Size(492, 24)
        Me.TitleLabel.TabIndex = 18
        Me.TitleLabel.Text = "Thank you for trying RaltaTec!"
        Me.TitleLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel1
        '
        Me.Panel1.BackgroundImage = CType(resources.GetObject("Panel1.BackgroundImage"), System.Drawing.Image)
        Me.Panel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Panel1.Controls.Add(Me.RegisterButton)
        Me.Panel1.Controls.Add(Me.ActivateButton)
        Me.Panel1.Controls.Add(Me.RegistrationNoticeLabel)
        Me.Panel1.Controls.Add(Me.NeedLabel)
        Me.Panel1.Controls.Add(Me.ActivateNoticeLabel)
        Me.Panel1.Controls.Add(Me.AlreadyKeyLabel)
        Me.Panel1.Controls.Add(Me.LicenseKeyTextEdit)
        Me.Panel1.Location = New System.Drawing.Point(24, 34)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(492, 372)
        Me.Panel1.TabIndex = 17
        '
        'RegisterButton
        '
        Me.RegisterButton.AutoSize = True
        Me.RegisterButton.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RegisterButton.FlatAppearance.BorderSize = 0
        Me.RegisterButton.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.RegisterButton.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.RegisterButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RegisterButton.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RegisterButton.ForeColor = System.Drawing.Color.White
        Me.RegisterButton.Image = My.Resources.Resources.RegisterButton_Normal
        Me.RegisterButton.Location = New System.Drawing.Point(115, 296)
        Me.RegisterButton.Name = "RegisterButton"
        Me.RegisterButton.Size = New System.Drawing.Size(262, 48)
        Me.RegisterButton.TabIndex = 24
        Me.RegisterButton.Text = "Register Now!"
        Me.RegisterButton.UseVisualStyleBackColor = True
        '
        'ActivateButton
        '
        Me.ActivateButton.AutoSize = True
        Me.ActivateButton.FlatAppearance.BorderSize = 0
        Me.ActivateButton.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.ActivateButton.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.ActivateButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ActivateButton.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActivateButton.ForeColor = System.Drawing.Color.White
        Me.ActivateButton.Image = My.Resources.Resources.ActivateButton_Grayed
        Me.ActivateButton.Location = New System.Drawing.Point(340, 116)
        Me.ActivateButton.Name = "ActivateButton"
        Me.ActivateButton.Size = New System.Drawing.Size(132, 33)
        Me.ActivateButton.TabIndex = 23
        Me.ActivateButton.Text = "Activate"
        Me.ActivateButton.UseVisualStyleBackColor = True
        '
        'RegistrationNoticeLabel
        '
        Me.RegistrationNoticeLabel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RegistrationNoticeLabel.ForeColor = System.Drawing.Color.Black
        Me.RegistrationNoticeLabel.Location = New System.Drawing.Point(62, 207)
        Me.RegistrationNoticeLabel.Name = "RegistrationNoticeLabel"
        Me.RegistrationNoticeLabel.Size = New System.Drawing.Size(410, 86)
        Me.RegistrationNoticeLabel.TabIndex = 22
        Me.RegistrationNoticeLabel.Text = resources.GetString("RegistrationNoticeLabel.Text")
        Me.RegistrationNoticeLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NeedLabel
        '
        Me.NeedLabel.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NeedLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(8, Byte), Integer), CType(CType(93, Byte), Integer), CType(CType(164, Byte), Integer))
        Me.NeedLabel.Location = New System.Drawing.Point(62, 183)
        Me.NeedLabel.Name = "NeedLabel"
        Me.NeedLabel.Size = New System.Drawing.Size(407, 24)
        Me.NeedLabel.TabIndex = 21
        Me.NeedLabel.Text = "Need a License Key?"
        Me.NeedLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ActivateNoticeLabel
        '
        Me.ActivateNoticeLabel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActivateNoticeLabel.ForeColor = System.Drawing.Color.Black
        Me.ActivateNoticeLabel.Location = New System.Drawing.Point(62, 47)
        Me.ActivateNoticeLabel.Name = "ActivateNoticeLabel"
        Me.ActivateNoticeLabel.Size = New System.Drawing.Size(407, 72)
        Me.ActivateNoticeLabel.TabIndex = 20
        Me.ActivateNoticeLabel.Text = "If you already have a license key, please enter it in the form below and click ""A" & _
            "ctivate Now""."
        Me.ActivateNoticeLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AlreadyKeyLabel
        '
        Me.AlreadyKeyLabel.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AlreadyKeyLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(8, Byte), Integer), CType(CType(93, Byte), Integer), CType(CType(164, Byte), Integer))
        Me.AlreadyKeyLabel.Location = New System.Drawing.Point(62, 23)
        Me.AlreadyKeyLabel.Name = "AlreadyKeyLabel"
        Me.AlreadyKeyLabel.Size = New System.Drawing.Size(407, 24)
        Me.AlreadyKeyLabel.TabIndex = 19
        Me.AlreadyKeyLabel.Text = "Already have a License Key?"
        Me.AlreadyKeyLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LicenseKeyTextEdit
        '
        Me.LicenseKeyTextEdit.Location = New System.Drawing.Point(65, 120)
        Me.LicenseKeyTextEdit.Name = "LicenseKeyTextEdit"
        Me.LicenseKeyTextEdit.Properties.Appearance.Font = New System.Drawing.Font("Courier New", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LicenseKeyTextEdit.Properties.Appearance.Options.UseFont = True
        Me.LicenseKeyTextEdit.Properties.AutoHeight = False
        Me.LicenseKeyTextEdit.Properties.MaxLength = 100
        Me.LicenseKeyTextEdit.Size = New System.Drawing.Size(275, 27)
        Me.LicenseKeyTextEdit.TabIndex = 9
        '
        'RegistrationForm
        '
        Me.Appearance.BackColor = System.Drawing.Color.White
        Me.Appearance.Options.UseBackColor = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(541, 413)
        Me.Controls.Add(Me.TitleLabel)
        Me.Controls.Add(Me.Panel1)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "RegistrationForm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Registration"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.LicenseKeyTextEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LicenseKeyTextEdit As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents TitleLabel As System.Windows.Forms.Label
    Friend WithEvents AlreadyKeyLabel As System.Windows.Forms.Label
    Friend WithEvents ActivateNoticeLabel As System.Windows.Forms.Label
    Friend WithEvents RegistrationNoticeLabel As System.Windows.Forms.Label
    Friend WithEvents NeedLabel As System.Windows.Forms.Label
    Friend WithEvents ActivateButton As System.Windows.Forms.Button
    Friend WithEvents RegisterButton As System.Windows.Forms.Button

End Class
