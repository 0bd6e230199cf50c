Imports System.Net.Mail
Imports System.Text.RegularExpressions

''' <exclude />
Public Class MailSending


	''' <exclude />
    Private Const EmailValidationPattern As String = "(?<user>[^@]+)@(?<host>.+)"

    ''' <exclude />
    Public Shared ReadOnly Property AllMailSettingsDefined() As Boolean
        Get
            ' True only when the address, host, username and password are non-empty and the port
            ' is above zero; SmtpEnableSSL is not checked, so either value of it counts as
            ' defined.
            Return Not String.IsNullOrEmpty(My.Settings.EmailAddress) AndAlso Not String.IsNullOrEmpty(My.Settings.SmtpHost) AndAlso My.Settings.SmtpPort > 0 AndAlso Not String.IsNullOrEmpty(My.Settings.SmtpUsername) AndAlso Not String.IsNullOrEmpty(My.Settings.SmtpPassword)
        End Get
    End Property

    ''' <exclude />
    Public Shared Function IsEmailAddressValid(address As String) As Boolean
        ' The pattern has no anchors, so any string with at least one non-@ character, an @ and at
        ' least one more character matches; for example "a@b" passes, and so does " x@y z".
        Return Regex.IsMatch(address, EmailValidationPattern)
    End Function

    ''' <exclude />
    Public Shared Sub SendFiles(subject As String, body As String, attachmentPaths As List(Of String), sendTo As String)
        Dim client As New SmtpClient()
        client.Timeout = 2 * 60 * 1000 '2 minutes
        client.Host = My.Settings.SmtpHost
        client.Port = My.Settings.SmtpPort
        client.EnableSsl = My.Settings.SmtpEnableSSL
        client.Credentials = New System.Net.NetworkCredential(My.Settings.SmtpUsername, My.Settings.SmtpPassword)
        Dim message As New MailMessage()
        message.Subject = subject
        message.Body = body
        message.Sender = New MailAddress(My.Settings.EmailAddress)
        message.From = New MailAddress(My.Settings.EmailAddress)
        ' MailAddressCollection.Add parses the string, so a comma-separated list in sendTo adds
        ' several recipients.
        message.[To].Add(sendTo)
        For Each attach As String In attachmentPaths
            ' Each Attachment is built from its file path, so a missing file throws here, before
            ' the Try block and before anything is sent.
            message.Attachments.Add(New Attachment(attach))
        Next


        Try
            client.Send(message)
        Finally
            ' Runs even when Send throws, so the attachment files are released on both success and
            ' failure.
            message.Attachments.Dispose()
            message.Dispose()
            client.Dispose()
        End Try

        client = Nothing
        message = Nothing
    End Sub

End Class
