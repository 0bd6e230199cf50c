<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SendFilesForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SendFilesForm))
        Me.AttachmentsListBoxControl = New DevExpress.XtraEditors.ListBoxControl()
        Me.RemoveAttachmentButton = New DevExpress.XtraEditors.SimpleButton()
        Me.AddAttachmentButton = New DevExpress.XtraEditors.SimpleButton()
        Me.ToTextEdit = New DevExpress.XtraEditors.TextEdit()
        Me.OKButton = New DevExpress.XtraEditors.SimpleButton()
        Me.CButton = New DevExpress.XtraEditors.SimpleButton()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.SubjectLabelControl = New DevExpress.XtraEditors.LabelControl()
        Me.ToLabelControl = New DevExpress.XtraEditors.LabelControl()
        Me.SubjectTextEdit = New DevExpress.XtraEditors.TextEdit()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.MessageGroupControl = New DevExpress.XtraEditors.GroupControl()
        Me.MessageBodyMemoEdit = New DevExpress.XtraEditors.MemoEdit()
        Me.AttachmentsGroupControl = New DevExpress.XtraEditors.GroupControl()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        CType(Me.AttachmentsListBoxControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ToTextEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.SubjectTextEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel2.SuspendLayout()
        CType(Me.MessageGroupControl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MessageGroupControl.SuspendLayout()
        CType(Me.MessageBodyMemoEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AttachmentsGroupControl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.AttachmentsGroupControl.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'AttachmentsListBoxControl
        '
        Me.AttachmentsListBoxControl.DisplayMember = "Name"
        Me.AttachmentsListBoxControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.AttachmentsListBoxControl.Location = New System.Drawing.Point(2, 22)
        Me.AttachmentsListBoxControl.Name = "AttachmentsListBoxControl"
        Me.AttachmentsListBoxControl.Size = New System.Drawing.Size(653, 117)
        Me.AttachmentsListBoxControl.TabIndex = 4
        '
        'RemoveAttachmentButton
        '
        Me.RemoveAttachmentButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.RemoveAttachmentButton.ImageLocation = DevExpress.XtraEditors.ImageLocation.TopLeft
        Me.RemoveAttachmentButton.Location = New System.Drawing.Point(205, 416)
        Me.RemoveAttachmentButton.Name = "RemoveAttachmentButton"
        Me.RemoveAttachmentButton.Size = New System.Drawing.Size(156, 20)
        Me.RemoveAttachmentButton.TabIndex = 6
        Me.RemoveAttachmentButton.Text = "Remove attachments"
        '
        'AddAttachmentButton
        '
        Me.AddAttachmentButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.AddAttachmentButton.ImageLocation = DevExpress.XtraEditors.ImageLocation.TopLeft
        Me.AddAttachmentButton.Location = New System.Drawing.Point(43, 416)
        Me.AddAttachmentButton.Name = "AddAttachmentButton"
        Me.AddAttachmentButton.Size = New System.Drawing.Size(156, 20)
        Me.AddAttachmentButton.TabIndex = 5
        Me.AddAttachmentButton.Text = "Add attachments"
        '
        'ToTextEdit
        '
        Me.ToTextEdit.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ToTextEdit.Location = New System.Drawing.Point(231, 3)
        Me.ToTextEdit.Name = "ToTextEdit"
        Me.ToTextEdit.Size = New System.Drawing.Size(423, 20)
        Me.ToTextEdit.TabIndex = 1
        '
        'OKButton
        '
        Me.OKButton.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.OKButton.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.OKButton.Appearance.Options.UseFont = True
        Me.OKButton.Image = CType(resources.GetObject("OKButton.Image"), System.Drawing.Image)
        Me.OKButton.Location = New System.Drawing.Point(267, 442)
        Me.OKButton.Name = "OKButton"
        Me.OKButton.Size = New System.Drawing.Size(101, 28)
        Me.OKButton.TabIndex = 7
        Me.OKButton.Text = "OK"
        '
        'CButton
        '
        Me.CButton.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.CButton.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.CButton.Appearance.Options.UseFont = True
        Me.CButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CButton.Image = CType(resources.GetObject("CButton.Image"), System.Drawing.Image)
        Me.CButton.Location = New System.Drawing.Point(374, 442)
        Me.CButton.Name = "CButton"
        Me.CButton.Size = New System.Drawing.Size(101, 28)
        Me.CButton.TabIndex = 8
        Me.CButton.Text = "Cancel"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 34.73227!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 65.26773!))
        Me.TableLayoutPanel1.Controls.Add(Me.SubjectLabelControl, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.ToLabelControl, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.ToTextEdit, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.SubjectTextEdit, 1, 1)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(657, 54)
        Me.TableLayoutPanel1.TabIndex = 17
        '
        'SubjectLabelControl
        '
        Me.SubjectLabelControl.Location = New System.Drawing.Point(3, 28)
        Me.SubjectLabelControl.Name = "SubjectLabelControl"
        Me.SubjectLabelControl.Size = New System.Drawing.Size(36, 13)
        Me.SubjectLabelControl.TabIndex = 3
        Me.SubjectLabelControl.Text = "Subject"
        '
        'ToLabelControl
        '
        Me.ToLabelControl.Location = New System.Drawing.Point(3, 3)
        Me.ToLabelControl.Name = "ToLabelControl"
        Me.ToLabelControl.Size = New System.Drawing.Size(12, 13)
        Me.ToLabelControl.TabIndex = 0
        Me.ToLabelControl.Text = "To"
        '
        'SubjectTextEdit
        '
        Me.SubjectTextEdit.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SubjectTextEdit.Location = New System.Drawing.Point(231, 28)
        Me.SubjectTextEdit.Name = "SubjectTextEdit"
        Me.SubjectTextEdit.Size = New System.Drawing.Size(423, 20)
        Me.SubjectTextEdit.TabIndex = 2
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel2.ColumnCount = 1
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.MessageGroupControl, 0, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.AttachmentsGroupControl, 0, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.TableLayoutPanel1, 0, 0)
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(40, 57)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 3
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 60.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(663, 353)
        Me.TableLayoutPanel2.TabIndex = 18
        '
        'MessageGroupControl
        '
        Me.MessageGroupControl.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MessageGroupControl.Controls.Add(Me.MessageBodyMemoEdit)
        Me.MessageGroupControl.Location = New System.Drawing.Point(3, 63)
        Me.MessageGroupControl.Name = "MessageGroupControl"
        Me.MessageGroupControl.Size = New System.Drawing.Size(657, 140)
        Me.MessageGroupControl.TabIndex = 20
        Me.MessageGroupControl.Text = "Message to recipient"
        '
        'MessageBodyMemoEdit
        '
        Me.MessageBodyMemoEdit.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MessageBodyMemoEdit.Location = New System.Drawing.Point(2, 22)
        Me.MessageBodyMemoEdit.Name = "MessageBodyMemoEdit"
        Me.MessageBodyMemoEdit.Size = New System.Drawing.Size(653, 116)
        Me.MessageBodyMemoEdit.TabIndex = 3
        '
        'AttachmentsGroupControl
        '
        Me.AttachmentsGroupControl.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AttachmentsGroupControl.Controls.Add(Me.AttachmentsListBoxControl)
        Me.AttachmentsGroupControl.Location = New System.Drawing.Point(3, 209)
        Me.AttachmentsGroupControl.Name = "AttachmentsGroupControl"
        Me.AttachmentsGroupControl.Size = New System.Drawing.Size(657, 141)
        Me.AttachmentsGroupControl.TabIndex = 19
        Me.AttachmentsGroupControl.Text = "Attachments"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.Multiselect = True
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(43, 19)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 19
        Me.PictureBox1.TabStop = False
        '
        'SendFilesForm
        '
        Me.AcceptButton = Me.OKButton
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.CButton
        Me.ClientSize = New System.Drawing.Size(743, 488)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.TableLayoutPanel2)
        Me.Controls.Add(Me.CButton)
        Me.Controls.Add(Me.RemoveAttachmentButton)
        Me.Controls.Add(Me.OKButton)
        Me.Controls.Add(Me.AddAttachmentButton)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "SendFilesForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Send Files"
        CType(Me.AttachmentsListBoxControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ToTextEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        CType(Me.SubjectTextEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel2.ResumeLayout(False)
        CType(Me.MessageGroupControl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MessageGroupControl.ResumeLayout(False)
        CType(Me.MessageBodyMemoEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AttachmentsGroupControl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.AttachmentsGroupControl.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToTextEdit As DevExpress.XtraEditors.TextEdit
    Friend WithEvents CButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents OKButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents AttachmentsListBoxControl As DevExpress.XtraEditors.ListBoxControl
    Friend WithEvents RemoveAttachmentButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents AddAttachmentButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents ToLabelControl As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents SubjectLabelControl As DevExpress.XtraEditors.LabelControl
    Friend WithEvents SubjectTextEdit As DevExpress.XtraEditors.TextEdit
    Friend WithEvents MessageBodyMemoEdit As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents AttachmentsGroupControl As DevExpress.XtraEditors.GroupControl
    Friend WithEvents MessageGroupControl As DevExpress.XtraEditors.GroupControl
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
End Class
