' Sends plain e-mail through an SmtpClient that one of three constructors configures with the
' host, the port and, in one case, SSL and credentials. Callers fill FromAddr, ToAddr, Subject and
' optionally AttachmentFileName, then call SendEmail with the body text. SendEmail sends through
' the client exactly as the constructor left it. Failures are shown in a message box and reported
' as False.
Imports System.Net.Mail
Imports System.Net

Public Class clsElectronicMail
    Private mSMTPServer As String         ' Server to send Mail Thru
    Private mSMTPPort As Integer          ' Port For Mail To Utilize (defaults to 25) 465 for TLS Web Server
    Private mToAddr As String             ' TO - should contain proper email address
    Private mFromAddr As String           ' From - should contain proper from address
    Private mSubject As String            ' Subject
    Private mMsg As String                ' Message To Send
    Private mCredentialUser As String     ' User ID of Network Credential
    Private mCredentialPW As String       ' PW of Network Credential
    Private mAttachmentFileName As String = "" 'The Path and File Name Of The File to Send As an Attachment
    Private SMTP_Client As SmtpClient
    Private mMailMsg As MailMessage
    Private mCredential As NetworkCredential


    Public Property SMTPServer() As String
        Get
            Return mSMTPServer
        End Get
        Set(ByVal value As String)
            mSMTPServer = value
        End Set
    End Property

    Public Property ToAddr() As String
        Get
            Return mToAddr
        End Get
        Set(ByVal value As String)
            mToAddr = value
        End Set
    End Property

    Public Property FromAddr() As String
        Get
            Return mFromAddr
        End Get
        Set(ByVal value As String)
            mFromAddr = value
        End Set
    End Property

    Public Property Subject() As String
        Get
            Return mSubject
        End Get
        Set(ByVal value As String)
            mSubject = value
        End Set
    End Property

    Public Property Msg() As String
        Get
            Return mMsg
        End Get
        Set(ByVal value As String)
            mMsg = value
        End Set
    End Property

    ''' <summary>
    ''' The property is a String over an Integer field, so assigning a non-numeric value throws
    ''' InvalidCastException during conversion.
    ''' </summary>
    Public Property Port() As String
        Get
            Return mSMTPPort
        End Get
        Set(ByVal value As String)
            mSMTPPort = value
        End Set
    End Property

    Public Property CredentialUser() As String
        Get
            Return mCredentialUser
        End Get
        Set(ByVal value As String)
            mCredentialUser = value
        End Set
    End Property

    Public Property CredentialPW() As String
        Get
            Return mCredentialPW
        End Get
        Set(ByVal value As String)
            mCredentialPW = value
        End Set
    End Property

    Public Property AttachmentFileName() As String
        Get
            Return mAttachmentFileName
        End Get
        Set(ByVal value As String)
            mAttachmentFileName = value
        End Set
    End Property

    Public Sub New()
        SMTP_Client = New SmtpClient
    End Sub

    ''' <summary>
    ''' Enables SSL and attaches the given credentials; the other two constructors leave both at
    ''' SmtpClient's defaults.
    ''' </summary>
    Public Sub New(pServer As String, pCredUser As String, pCredPW As String, pPort As Integer)
        SMTP_Client = New SmtpClient(pServer)
        mCredential = New NetworkCredential(pCredUser, pCredPW)

        SMTP_Client.Host = pServer
        SMTP_Client.Port = pPort
        SMTP_Client.EnableSsl = True
        SMTP_Client.Credentials = mCredential
    End Sub

    Public Sub New(pServer As String)
        ' A server name given as "host:port" also sets the port; a bare host uses port 25.
        SMTP_Client = New SmtpClient(pServer.Split(":"c)(0))
        ' With more than one colon, only the second piece is used as the port. A non-numeric port
        ' makes CInt throw from the constructor itself.
        If pServer.Contains(":") Then SMTP_Client.Port = CInt(pServer.Split(":"c)(1))
    End Sub

    Public Function SendEmail(pMsg As String) As Boolean

        Try
            Dim FromMailAddr As MailAddress = New MailAddress(mFromAddr)
            ' Recipients are split on ';' and each piece is added unchanged. A trailing or doubled
            ' ';' therefore yields an empty entry whose Add throws, and the send returns False.
            Dim DestAddr As String() = ToAddr.Split(";"c)
            Dim attachmentFile As Mail.Attachment = Nothing

            ' An empty AttachmentFileName means no attachment. The attachment is created before
            ' the message, so a missing file fails before anything is sent.
            If mAttachmentFileName <> "" Then attachmentFile = New Mail.Attachment(mAttachmentFileName)

            ' Disposing the message at the end of Using also disposes the attachment added to it,
            ' which releases the file.
            Using mail_message As New MailMessage()
                If Not attachmentFile Is Nothing Then mail_message.Attachments.Add(attachmentFile)

                For Each mailAddr As String In DestAddr
                    mail_message.[To].Add(mailAddr)
                Next

                mail_message.From = FromMailAddr
                mail_message.Subject = mSubject
                ' The body is the argument trimmed of surrounding whitespace, and the Msg property
                ' is not read. A Nothing argument throws here and ends in the general handler.
                mail_message.Body = pMsg.Trim

                SMTP_Client.Send(mail_message)

            End Using

        Catch ex As SmtpException
            ' This handler must stay above the general Catch, because the first matching clause
            ' wins and Exception would otherwise take SMTP errors too.
            MsgBox(ex.Message, MsgBoxStyle.OkOnly, "SMTP Error")

            Return False
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly, "Email Error")

            Return False
        End Try

        Return True
    End Function

End Class
