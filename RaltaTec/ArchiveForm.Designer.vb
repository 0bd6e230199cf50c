<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ArchiveForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ArchiveForm))
        Me.FilesGroupControl = New DevExpress.XtraEditors.GroupControl()
        Me.FilesListBoxControl = New DevExpress.XtraEditors.ListBoxControl()
        Me.RemoveFilesButton = New DevExpress.XtraEditors.SimpleButton()
        Me.AddFilesButton = New DevExpress.XtraEditors.SimpleButton()
        Me.CButton = New DevExpress.XtraEditors.SimpleButton()
        Me.OKButton = New DevExpress.XtraEditors.SimpleButton()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        CType(Me.FilesGroupControl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FilesGroupControl.SuspendLayout()
        CType(Me.FilesListBoxControl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FilesGroupControl
        '
        Me.FilesGroupControl.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FilesGroupControl.Controls.Add(Me.FilesListBoxControl)
        Me.FilesGroupControl.Location = New System.Drawing.Point(23, 29)
        Me.FilesGroupControl.Name = "FilesGroupControl"
        Me.FilesGroupControl.Size = New System.Drawing.Size(625, 307)
        Me.FilesGroupControl.TabIndex = 20
        Me.FilesGroupControl.Text = "Files"
        '
        'FilesListBoxControl
        '
        Me.FilesListBoxControl.DisplayMember = "Name"
        Me.FilesListBoxControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FilesListBoxControl.Location = New System.Drawing.Point(2, 22)
        Me.FilesListBoxControl.Name = "FilesListBoxControl"
        Me.FilesListBoxControl.Size = New System.Drawing.Size(621, 283)
        Me.FilesListBoxControl.TabIndex = 17
        '
        'RemoveFilesButton
        '
        Me.RemoveFilesButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.RemoveFilesButton.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.RemoveFilesButton.Location = New System.Drawing.Point(147, 342)
        Me.RemoveFilesButton.Name = "RemoveFilesButton"
        Me.RemoveFilesButton.Size = New System.Drawing.Size(118, 20)
        Me.RemoveFilesButton.TabIndex = 22
        Me.RemoveFilesButton.Text = "Remove files"
        '
        'AddFilesButton
        '
        Me.AddFilesButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.AddFilesButton.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.AddFilesButton.Location = New System.Drawing.Point(23, 342)
        Me.AddFilesButton.Name = "AddFilesButton"
        Me.AddFilesButton.Size = New System.Drawing.Size(118, 20)
        Me.AddFilesButton.TabIndex = 21
        Me.AddFilesButton.Text = "Add files"
        '
        'CButton
        '
        Me.CButton.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.CButton.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.CButton.Appearance.Options.UseFont = True
        Me.CButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CButton.Image = CType(resources.GetObject("CButton.Image"), System.Drawing.Image)
        Me.CButton.Location = New System.Drawing.Point(338, 383)
        Me.CButton.Name = "CButton"
        Me.CButton.Size = New System.Drawing.Size(81, 30)
        Me.CButton.TabIndex = 24
        Me.CButton.Text = "Cancel"
        '
        'OKButton
        '
        Me.OKButton.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.OKButton.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.OKButton.Appearance.Options.UseFont = True
        Me.OKButton.Image = CType(resources.GetObject("OKButton.Image"), System.Drawing.Image)
        Me.OKButton.Location = New System.Drawing.Point(251, 383)
        Me.OKButton.Name = "OKButton"
        Me.OKButton.Size = New System.Drawing.Size(81, 30)
        Me.OKButton.TabIndex = 23
        Me.OKButton.Text = "Archive"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.Multiselect = True
        '
        'SaveFileDialog1
        '
        Me.SaveFileDialog1.DefaultExt = "zip"
        Me.SaveFileDialog1.Filter = "Zip Archive|*.zip"
        '
        'ArchiveForm
        '
        Me.AcceptButton = Me.OKButton
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.CButton
        Me.ClientSize = New System.Drawing.Size(671, 442)
        Me.Controls.Add(Me.CButton)
        Me.Controls.Add(Me.OKButton)
        Me.Controls.Add(Me.RemoveFilesButton)
        Me.Controls.Add(Me.AddFilesButton)
        Me.Controls.Add(Me.FilesGroupControl)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "ArchiveForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Compress files"
        CType(Me.FilesGroupControl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FilesGroupControl.ResumeLayout(False)
        CType(Me.FilesListBoxControl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents FilesGroupControl As DevExpress.XtraEditors.GroupControl
    Friend WithEvents FilesListBoxControl As DevExpress.XtraEditors.ListBoxControl
    Friend WithEvents RemoveFilesButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents AddFilesButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents CButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents OKButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
End Class
