<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UpdateForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(UpdateForm))
        Me.LatestVersionLabel = New DevExpress.XtraEditors.LabelControl()
        Me.CurrentVersionLabel = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.KeepAutomaticUpdatingEnabledCheckEdit = New DevExpress.XtraEditors.CheckEdit()
        Me.ProgressBarControl1 = New DevExpress.XtraEditors.ProgressBarControl()
        Me.UpdateButton = New DevExpress.XtraEditors.SimpleButton()
        Me.CButton = New DevExpress.XtraEditors.SimpleButton()
        CType(Me.KeepAutomaticUpdatingEnabledCheckEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ProgressBarControl1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LatestVersionLabel
        '
        Me.LatestVersionLabel.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.LatestVersionLabel.Appearance.ForeColor = System.Drawing.Color.Red
        Me.LatestVersionLabel.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LatestVersionLabel.Location = New System.Drawing.Point(12, 24)
        Me.LatestVersionLabel.Name = "LatestVersionLabel"
        Me.LatestVersionLabel.Size = New System.Drawing.Size(228, 16)
        Me.LatestVersionLabel.TabIndex = 1
        Me.LatestVersionLabel.Text = "Latest version: 1.0.0.0"
        '
        'CurrentVersionLabel
        '
        Me.CurrentVersionLabel.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.CurrentVersionLabel.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.CurrentVersionLabel.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.CurrentVersionLabel.Location = New System.Drawing.Point(246, 24)
        Me.CurrentVersionLabel.Name = "CurrentVersionLabel"
        Me.CurrentVersionLabel.Size = New System.Drawing.Size(229, 16)
        Me.CurrentVersionLabel.TabIndex = 4
        Me.CurrentVersionLabel.Text = "Current version: 1.0.0.0"
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl1.Appearance.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LabelControl1.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LabelControl1.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.LabelControl1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl1.Location = New System.Drawing.Point(12, 54)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(463, 25)
        Me.LabelControl1.TabIndex = 7
        Me.LabelControl1.Text = "Would you like to download the latest version now?"
        '
        'KeepAutomaticUpdatingEnabledCheckEdit
        '
        Me.KeepAutomaticUpdatingEnabledCheckEdit.EditValue = True
        Me.KeepAutomaticUpdatingEnabledCheckEdit.Location = New System.Drawing.Point(105, 124)
        Me.KeepAutomaticUpdatingEnabledCheckEdit.Name = "KeepAutomaticUpdatingEnabledCheckEdit"
        Me.KeepAutomaticUpdatingEnabledCheckEdit.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.KeepAutomaticUpdatingEnabledCheckEdit.Properties.Appearance.Options.UseFont = True
        Me.KeepAutomaticUpdatingEnabledCheckEdit.Properties.Appearance.Options.UseTextOptions = True
        Me.KeepAutomaticUpdatingEnabledCheckEdit.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.KeepAutomaticUpdatingEnabledCheckEdit.Properties.Caption = "Keep Automatic Updating Enabled"
        Me.KeepAutomaticUpdatingEnabledCheckEdit.Size = New System.Drawing.Size(276, 21)
        Me.KeepAutomaticUpdatingEnabledCheckEdit.TabIndex = 8
        Me.KeepAutomaticUpdatingEnabledCheckEdit.Visible = False
        '
        'ProgressBarControl1
        '
        Me.ProgressBarControl1.Location = New System.Drawing.Point(40, 85)
        Me.ProgressBarControl1.Name = "ProgressBarControl1"
        Me.ProgressBarControl1.Size = New System.Drawing.Size(407, 24)
        Me.ProgressBarControl1.TabIndex = 9
        '
        'UpdateButton
        '
        Me.UpdateButton.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.UpdateButton.Appearance.Options.UseFont = True
        Me.UpdateButton.Image = CType(resources.GetObject("UpdateButton.Image"), System.Drawing.Image)
        Me.UpdateButton.Location = New System.Drawing.Point(139, 148)
        Me.UpdateButton.Name = "UpdateButton"
        Me.UpdateButton.Size = New System.Drawing.Size(101, 28)
        Me.UpdateButton.TabIndex = 5
        Me.UpdateButton.Text = "Update"
        '
        'CButton
        '
        Me.CButton.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.CButton.Appearance.Options.UseFont = True
        Me.CButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CButton.Image = CType(resources.GetObject("CButton.Image"), System.Drawing.Image)
        Me.CButton.Location = New System.Drawing.Point(246, 148)
        Me.CButton.Name = "CButton"
        Me.CButton.Size = New System.Drawing.Size(101, 28)
        Me.CButton.TabIndex = 6
        Me.CButton.Text = "Cancel"
        '
        'UpdateForm
        '
        Me.AcceptButton = Me.UpdateButton
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.CButton
        Me.ClientSize = New System.Drawing.Size(487, 200)
        Me.Controls.Add(Me.ProgressBarControl1)
        Me.Controls.Add(Me.KeepAutomaticUpdatingEnabledCheckEdit)
        Me.Controls.Add(Me.LabelControl1)
        Me.Controls.Add(Me.CButton)
        Me.Controls.Add(Me.UpdateButton)
        Me.Controls.Add(Me.CurrentVersionLabel)
        Me.Controls.Add(Me.LatestVersionLabel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "UpdateForm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Updater"
        CType(Me.KeepAutomaticUpdatingEnabledCheckEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ProgressBarControl1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LatestVersionLabel As DevExpress.XtraEditors.LabelControl
    Friend WithEvents CurrentVersionLabel As DevExpress.XtraEditors.LabelControl
    Friend WithEvents UpdateButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents CButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents KeepAutomaticUpdatingEnabledCheckEdit As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ProgressBarControl1 As DevExpress.XtraEditors.ProgressBarControl
End Class
