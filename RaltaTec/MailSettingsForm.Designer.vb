<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MailSettingsForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MailSettingsForm))
        Me.SmtpPortSpinEdit = New DevExpress.XtraEditors.SpinEdit()
        Me.SmtpUseSslCheckEdit = New DevExpress.XtraEditors.CheckEdit()
        Me.SmtpPasswordTextEdit = New DevExpress.XtraEditors.TextEdit()
        Me.SmtpUsernameTextEdit = New DevExpress.XtraEditors.TextEdit()
        Me.SmtpHostTextEdit = New DevExpress.XtraEditors.TextEdit()
        Me.EmailAddressTextEdit = New DevExpress.XtraEditors.TextEdit()
        Me.OKButton = New DevExpress.XtraEditors.SimpleButton()
        Me.CButton = New DevExpress.XtraEditors.SimpleButton()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.SmtpPasswordLabelControl = New DevExpress.XtraEditors.LabelControl()
        Me.EmailAddressLabelControl = New DevExpress.XtraEditors.LabelControl()
        Me.SmtpHostLabelControl = New DevExpress.XtraEditors.LabelControl()
        Me.SmtpUsernameLabelControl = New DevExpress.XtraEditors.LabelControl()
        Me.SmtpPortLabelControl = New DevExpress.XtraEditors.LabelControl()
        CType(Me.SmtpPortSpinEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SmtpUseSslCheckEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SmtpPasswordTextEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SmtpUsernameTextEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SmtpHostTextEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmailAddressTextEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'SmtpPortSpinEdit
        '
        Me.SmtpPortSpinEdit.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.SmtpPortSpinEdit.Location = New System.Drawing.Point(246, 53)
        Me.SmtpPortSpinEdit.Name = "SmtpPortSpinEdit"
        Me.SmtpPortSpinEdit.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.SmtpPortSpinEdit.Properties.IsFloatValue = False
        Me.SmtpPortSpinEdit.Properties.Mask.EditMask = "f0"
        Me.SmtpPortSpinEdit.Size = New System.Drawing.Size(50, 20)
        Me.SmtpPortSpinEdit.TabIndex = 3
        '
        'SmtpUseSslCheckEdit
        '
        Me.SmtpUseSslCheckEdit.Location = New System.Drawing.Point(3, 128)
        Me.SmtpUseSslCheckEdit.Name = "SmtpUseSslCheckEdit"
        Me.SmtpUseSslCheckEdit.Properties.Caption = "Use SSL"
        Me.SmtpUseSslCheckEdit.Size = New System.Drawing.Size(101, 19)
        Me.SmtpUseSslCheckEdit.TabIndex = 1
        '
        'SmtpPasswordTextEdit
        '
        Me.SmtpPasswordTextEdit.EditValue = ""
        Me.SmtpPasswordTextEdit.Location = New System.Drawing.Point(246, 103)
        Me.SmtpPasswordTextEdit.Name = "SmtpPasswordTextEdit"
        Me.SmtpPasswordTextEdit.Properties.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.SmtpPasswordTextEdit.Size = New System.Drawing.Size(238, 20)
        Me.SmtpPasswordTextEdit.TabIndex = 5
        '
        'SmtpUsernameTextEdit
        '
        Me.SmtpUsernameTextEdit.EditValue = ""
        Me.SmtpUsernameTextEdit.Location = New System.Drawing.Point(246, 78)
        Me.SmtpUsernameTextEdit.Name = "SmtpUsernameTextEdit"
        Me.SmtpUsernameTextEdit.Size = New System.Drawing.Size(238, 20)
        Me.SmtpUsernameTextEdit.TabIndex = 4
        '
        'SmtpHostTextEdit
        '
        Me.SmtpHostTextEdit.EditValue = ""
        Me.SmtpHostTextEdit.Location = New System.Drawing.Point(246, 28)
        Me.SmtpHostTextEdit.Name = "SmtpHostTextEdit"
        Me.SmtpHostTextEdit.Size = New System.Drawing.Size(238, 20)
        Me.SmtpHostTextEdit.TabIndex = 2
        '
        'EmailAddressTextEdit
        '
        Me.EmailAddressTextEdit.EditValue = ""
        Me.EmailAddressTextEdit.Location = New System.Drawing.Point(246, 3)
        Me.EmailAddressTextEdit.Name = "EmailAddressTextEdit"
        Me.EmailAddressTextEdit.Size = New System.Drawing.Size(238, 20)
        Me.EmailAddressTextEdit.TabIndex = 1
        '
        'OKButton
        '
        Me.OKButton.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.OKButton.Appearance.Options.UseFont = True
        Me.OKButton.Image = CType(resources.GetObject("OKButton.Image"), System.Drawing.Image)
        Me.OKButton.Location = New System.Drawing.Point(197, 195)
        Me.OKButton.Name = "OKButton"
        Me.OKButton.Size = New System.Drawing.Size(101, 28)
        Me.OKButton.TabIndex = 6
        Me.OKButton.Text = "OK"
        '
        'CButton
        '
        Me.CButton.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.CButton.Appearance.Options.UseFont = True
        Me.CButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CButton.Image = CType(resources.GetObject("CButton.Image"), System.Drawing.Image)
        Me.CButton.Location = New System.Drawing.Point(304, 195)
        Me.CButton.Name = "CButton"
        Me.CButton.Size = New System.Drawing.Size(101, 28)
        Me.CButton.TabIndex = 7
        Me.CButton.Text = "Cancel"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.SmtpPasswordLabelControl, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.EmailAddressLabelControl, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.SmtpHostLabelControl, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.SmtpUsernameLabelControl, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.SmtpUseSslCheckEdit, 0, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.SmtpPasswordTextEdit, 1, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.SmtpPortSpinEdit, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.SmtpUsernameTextEdit, 1, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.SmtpPortLabelControl, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.SmtpHostTextEdit, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.EmailAddressTextEdit, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(58, 33)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 6
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(487, 156)
        Me.TableLayoutPanel1.TabIndex = 8
        '
        'SmtpPasswordLabelControl
        '
        Me.SmtpPasswordLabelControl.Location = New System.Drawing.Point(3, 103)
        Me.SmtpPasswordLabelControl.Name = "SmtpPasswordLabelControl"
        Me.SmtpPasswordLabelControl.Size = New System.Drawing.Size(75, 13)
        Me.SmtpPasswordLabelControl.TabIndex = 9
        Me.SmtpPasswordLabelControl.Text = "SMTP Password"
        '
        'EmailAddressLabelControl
        '
        Me.EmailAddressLabelControl.Location = New System.Drawing.Point(3, 3)
        Me.EmailAddressLabelControl.Name = "EmailAddressLabelControl"
        Me.EmailAddressLabelControl.Size = New System.Drawing.Size(70, 13)
        Me.EmailAddressLabelControl.TabIndex = 0
        Me.EmailAddressLabelControl.Text = "E-mail Address"
        '
        'SmtpHostLabelControl
        '
        Me.SmtpHostLabelControl.Location = New System.Drawing.Point(3, 28)
        Me.SmtpHostLabelControl.Name = "SmtpHostLabelControl"
        Me.SmtpHostLabelControl.Size = New System.Drawing.Size(51, 13)
        Me.SmtpHostLabelControl.TabIndex = 1
        Me.SmtpHostLabelControl.Text = "SMTP Host"
        '
        'SmtpUsernameLabelControl
        '
        Me.SmtpUsernameLabelControl.Location = New System.Drawing.Point(3, 78)
        Me.SmtpUsernameLabelControl.Name = "SmtpUsernameLabelControl"
        Me.SmtpUsernameLabelControl.Size = New System.Drawing.Size(77, 13)
        Me.SmtpUsernameLabelControl.TabIndex = 2
        Me.SmtpUsernameLabelControl.Text = "SMTP Username"
        '
        'SmtpPortLabelControl
        '
        Me.SmtpPortLabelControl.Location = New System.Drawing.Point(3, 53)
        Me.SmtpPortLabelControl.Name = "SmtpPortLabelControl"
        Me.SmtpPortLabelControl.Size = New System.Drawing.Size(49, 13)
        Me.SmtpPortLabelControl.TabIndex = 10
        Me.SmtpPortLabelControl.Text = "SMTP Port"
        '
        'MailSettingsForm
        '
        Me.AcceptButton = Me.OKButton
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.CButton
        Me.ClientSize = New System.Drawing.Size(603, 258)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.CButton)
        Me.Controls.Add(Me.OKButton)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.Name = "MailSettingsForm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Mail settings"
        CType(Me.SmtpPortSpinEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SmtpUseSslCheckEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SmtpPasswordTextEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SmtpUsernameTextEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SmtpHostTextEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmailAddressTextEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SmtpPasswordTextEdit As DevExpress.XtraEditors.TextEdit
    Friend WithEvents SmtpUsernameTextEdit As DevExpress.XtraEditors.TextEdit
    Friend WithEvents SmtpHostTextEdit As DevExpress.XtraEditors.TextEdit
    Friend WithEvents EmailAddressTextEdit As DevExpress.XtraEditors.TextEdit
    Friend WithEvents SmtpUseSslCheckEdit As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents SmtpPortSpinEdit As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents CButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents OKButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents SmtpPasswordLabelControl As DevExpress.XtraEditors.LabelControl
    Friend WithEvents EmailAddressLabelControl As DevExpress.XtraEditors.LabelControl
    Friend WithEvents SmtpHostLabelControl As DevExpress.XtraEditors.LabelControl
    Friend WithEvents SmtpUsernameLabelControl As DevExpress.XtraEditors.LabelControl
    Friend WithEvents SmtpPortLabelControl As DevExpress.XtraEditors.LabelControl

End Class
