' Collects a recipient address, subject, message body and list of attachment paths, and passes
' them to MailSending.SendFiles when OK is clicked. The caller sets AttachmentPath before showing
' the form, and the Load handler seeds the list with it. The add and remove buttons then edit that
' list. After a successful send, the alreadySent flag turns the OK button into a close button, so
' the same click handler serves both roles.
Imports System.Windows.Forms
Imports DevExpress.XtraEditors
Imports RaltaTec.Localization
''' <summary>
''' A form dialog to send files via EMail client.
''' </summary>
''' <remarks></remarks>
Public Class SendFilesForm
    Implements RaltaTec.Localization.ITranslatable
    Public Sub New()
        InitializeComponent()
        ' Runs after InitializeComponent because Translate reads the designer-assigned captions as
        ' lookup keys and replaces them in place.
        CType(Me, ITranslatable).Translate()

    End Sub

    ''' <summary>
    ''' Stays False until SendFiles returns without throwing; once True, the next OK click closes
    ''' the form instead of sending again.
    ''' </summary>
    Private alreadySent As Boolean

    ''' <summary>
    ''' Read only once, in the Load handler, so it must be assigned before the form is shown; later
    ''' assignments do not change the list.
    ''' </summary>
    Public Property AttachmentPath As String
        Get
            Return attachmentPathValue
        End Get
        Set(ByVal value As String)
            attachmentPathValue = value
        End Set
    End Property

    Private attachmentPathValue As String
#Region "Form Events"

    ''' <summary>
    ''' Load event handler to preset the value of the attachment box.
    ''' </summary>
    Private Sub SendFileForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        AttachmentsListBoxControl.Items.Add(AttachmentPath)
    End Sub

    ''' <summary>
    ''' Click event handler for the OK button. Sends the files via mail.
    ''' </summary>
    Private Sub OKButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OKButton.Click
        If Not alreadySent Then
            ' An invalid address returns early and leaves alreadySent False, so the user can
            ' correct the field and click OK again.
            If Not MailSending.IsEmailAddressValid(ToTextEdit.Text) Then

                XtraMessageBox.Show(Translator.MainInstance.TranslateString("Not a valid TO address entered."), Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

                Return
            End If
            Try
                ' Copies the list box items into a List(Of String), the form the attachments are
                ' passed to SendFiles in.
                Dim attachments As List(Of String) = New List(Of String)()
                For Each item As String In AttachmentsListBoxControl.Items
                    attachments.Add(item)
                Next

                MailSending.SendFiles(SubjectTextEdit.Text, MessageBodyMemoEdit.Text, attachments, ToTextEdit.Text)
                ' Reached only if SendFiles did not throw; a failure jumps to the Catch with the
                ' flag still False, so OK retries the send.
                alreadySent = True
                OKButton.Text = Translator.MainInstance.TranslateString("Close")
                XtraMessageBox.Show(Translator.MainInstance.TranslateString("All files have been sent successfully."), Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Asterisk)

            Catch ex As Exception
                ' Shows the full exception text, including its stack trace, rather than only the
                ' message.
                XtraMessageBox.Show(ex.ToString(), Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

            End Try
        Else
            Me.Close()
        End If

    End Sub

    ''' <summary>
    ''' Click event handler for the add files buton. Opens up a FileDialog.
    ''' </summary>
    Private Sub AddAttachmentButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddAttachmentButton.Click
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            For Each fileName As String In OpenFileDialog1.FileNames
                ' Skips paths already listed, including the preset attachment; Contains compares
                ' strings exactly, so two paths differing only in letter case are both added.
                If Not AttachmentsListBoxControl.Items.Contains(fileName) Then
                    AttachmentsListBoxControl.Items.Add(fileName)
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Click event handler for the Remove Attachment Button. Removes the selected item in the list.
    ''' </summary>

    Private Sub RemoveAttachmentButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RemoveAttachmentButton.Click
        ' With nothing selected the click does nothing; only the single selected item is removed.
        If AttachmentsListBoxControl.SelectedItem IsNot Nothing Then
            AttachmentsListBoxControl.Items.Remove(AttachmentsListBoxControl.SelectedItem)
        End If
    End Sub

    Sub Translate() Implements Localization.ITranslatable.Translate

        ' Uses each control's current caption as the translation key, so this relies on the
        ' captions still holding their untranslated designer text.
        Me.Text = Translator.MainInstance.TranslateString(Me.Text)
        Me.ToLabelControl.Text = Translator.MainInstance.TranslateString(Me.ToLabelControl.Text)
        Me.SubjectLabelControl.Text = Translator.MainInstance.TranslateString(Me.SubjectLabelControl.Text)

        Me.MessageGroupControl.Text = Translator.MainInstance.TranslateString(Me.MessageGroupControl.Text)

        Me.AttachmentsGroupControl.Text = Translator.MainInstance.TranslateString(Me.AttachmentsGroupControl.Text)

        Me.AddAttachmentButton.Text = Translator.MainInstance.TranslateString(Me.AddAttachmentButton.Text)
        Me.RemoveAttachmentButton.Text = Translator.MainInstance.TranslateString(Me.RemoveAttachmentButton.Text)
        Me.OKButton.Text = Translator.MainInstance.TranslateString(Me.OKButton.Text)
        Me.CButton.Text = Translator.MainInstance.TranslateString(Me.CButton.Text)
    End Sub
#End Region
End Class
