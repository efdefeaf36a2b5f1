' Static helpers for network and mail work: checking a registry-stored install path, downloading
' an image or a file from a URL, sending mail in the background or through a dialog, and fetching
' favicons with a disk cache. The background send passes its settings as an object array that
' BBSendEmail packs and WorkerTick unpacks by index, so both must keep the same order. The
' error-report routine chains these steps in order: a consent dialog, a text prompt, gathering
' system details and then a background send.
Imports System.Net.Mail
Imports System.ComponentModel
Imports System.ComponentModel.DefaultValueAttribute
Imports System.Net

Public Class SYVERELCommunication

    Public Shared Function CheckSkypeIsInstalled() As Boolean
        Dim MyRegIO As New SYVERELRegistryActions
        Dim SkypePath As String = Nothing
        SkypePath = MyRegIO.ReadRegistry(SYVERELRegistryActions.RegistryType.CurrentUser, "Software\Skype\Phone", "SkypePath")
        ' Returns True only when the path read from the current user's registry key names an
        ' existing file.
        Return My.Computer.FileSystem.FileExists(SkypePath)
    End Function

    ''' <summary>
    ''' Nothing is written to disk; the image is built in memory. Any failure, whether in the
    ''' network, the response or the image decoding, returns Nothing.
    ''' </summary>
    Public Shared Function SaveImageFromURL(aUrl As String) As Image
        Try
            Dim imageBytestream As IO.Stream
            Dim imageTemp As System.Drawing.Image
            Dim imageURL As Net.WebRequest = Net.WebRequest.Create(aUrl)
            Dim imageResponse As Net.WebResponse = imageURL.GetResponse()
            Dim reader As System.IO.StreamReader

            imageBytestream = imageResponse.GetResponseStream()
            reader = New System.IO.StreamReader(imageBytestream)
            ' The response is copied into a memory buffer because Image.FromStream needs its
            ' stream to stay readable for the image's lifetime, and the network stream is closed
            ' below. Position is reset to 0 so decoding starts at the first byte.
            Dim imageBuffer As New IO.MemoryStream
            imageBytestream.CopyTo(imageBuffer)
            imageBuffer.Position = 0
            imageTemp = Image.FromStream(imageBuffer)

            imageResponse.Close()
            imageBytestream.Close()
            reader.Close()

            Return imageTemp
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' progressOut moves through 0 to 4 as the download advances. It returns SaveTo on success and
    ''' Nothing if the copy fails. Errors from creating the request or getting the response come
    ''' before the Try, so they reach the caller.
    ''' </summary>
    Public Shared Function SaveFileFromURL(aUrl As String, SaveTo As String, Optional ByRef progressOut As Integer = 0) As String
        progressOut = 0
        Dim imageURL As Net.WebRequest = Net.WebRequest.Create(aUrl)
        Dim imageResponse As Net.WebResponse = imageURL.GetResponse()
        Dim imageBytestream As IO.Stream
        Dim reader As System.IO.StreamReader

        progressOut = 1
        imageBytestream = imageResponse.GetResponseStream()
        reader = New System.IO.StreamReader(imageBytestream)
        progressOut = 2
        Dim fs As System.IO.FileStream = Nothing
        Try
            fs = New System.IO.FileStream(SaveTo, System.IO.FileMode.Create, System.IO.FileAccess.Write)
            ' ReadWriteStream closes both streams itself, so fs is already closed on the success
            ' path.
            ReadWriteStream(imageBytestream, fs)
            progressOut = 3
            imageResponse.Close()
            imageBytestream.Close()
            reader.Close()
            progressOut = 4
            Return SaveTo
        Catch ex As Exception
            ' fs is still Nothing here if the FileStream constructor itself threw.
            If fs IsNot Nothing Then fs.Close()
            imageResponse.Close()
            imageBytestream.Close()
            reader.Close()
            progressOut = 4
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' Copies in 256-byte chunks until Read returns 0. For example, a 600-byte source is read as
    ''' 256, 256 and 88 bytes, and then 0 ends the loop. Both streams are closed afterwards, so
    ''' callers must not use them again.
    ''' </summary>
    Private Shared Sub ReadWriteStream(readStream As System.IO.Stream, writeStream As System.IO.Stream)
        Dim bufferSize As Integer = 256
        Dim buffer As Byte() = New Byte(bufferSize - 1) {}

        Dim bytesWritten As Integer = readStream.Read(buffer, 0, bufferSize)
        While bytesWritten > 0
            writeStream.Write(buffer, 0, bytesWritten)
            bytesWritten = readStream.Read(buffer, 0, bufferSize)
        End While

        readStream.Close()
        writeStream.Close()
    End Sub

    Public Shared Sub ReportErrorToRennerexsBusiness(Optional s As String = Nothing)
        ' Accept maps to Yes and Decline maps to No. Only Yes continues to the prompt and the
        ' send.
        If SYVERELDisplays.BBCustomMsgBox("You are about to send an email to my support contact address. By pressing ""Accept"" below you are agreeing that: " & vbCrLf & vbCrLf &
                          "1) Your system specification can be sent as part of the email" & vbCrLf &
                          "2) This application will provide information about its operations including possible registry information about itself" & vbCrLf & vbCrLf &
                          "If you accept this agreement press ""Accept""." _
                          , System.Drawing.Color.Black, System.Drawing.Color.FromKnownColor(System.Drawing.KnownColor.Control),
                          "Error reporting",
                          True, "Accept", System.Windows.Forms.DialogResult.Yes,
                          True, "Decline", System.Windows.Forms.DialogResult.No,
                          False, "", System.Windows.Forms.DialogResult.Cancel,
                          Nothing, False, System.Windows.Forms.FormStartPosition.CenterScreen) = System.Windows.Forms.DialogResult.Yes Then
            Dim UserProblem As String = SYVERELDisplays.BBTextInputBox("Please insert what you wish to tell Rennerex's Business. Your system specification will be submitted. For more information, please contact Rennerex's Business.", System.Drawing.Color.Black, System.Drawing.Color.FromKnownColor(System.Drawing.KnownColor.Control), "Error reporting", False, True, False, System.Windows.Forms.FormStartPosition.CenterScreen, "")
            Dim MySYVERELDetails As New SYVERELComputerSystemDetails
            ' CPU, memory, motherboard maker and OS name, each followed by CRLF.
            Dim SystemSpec As String = (MySYVERELDetails.GetCPUString() + vbCrLf + MySYVERELDetails.GetRandomAccessMemory() + vbCrLf + MySYVERELDetails.GetMotherboardManufacturer() + vbCrLf + MySYVERELDetails.GetOSFullName() + vbCrLf)
            ' When the input box returns Nothing, no mail is sent.
            If UserProblem IsNot Nothing Then
                ' The body is the caller's text s, a blank line, the user's text, another blank
                ' line and then the system details. The send runs on the background worker.
                BBSendEmail(True, "softwaresupport@supportmail.example", "YOUR_SMTP_PASSWORD", "send.one.com", "softwaresupport@supportmail.example", "Software Error", s & vbCrLf & vbCrLf & UserProblem & vbCrLf & vbCrLf & SystemSpec)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Because this field is WithEvents, assigning a new worker to it in BBSendEmail moves the
    ''' Handles DoWork binding to that new worker.
    ''' </summary>
    Private Shared WithEvents EmailWorker As New BackgroundWorker
    ''' <summary>
    ''' Runs on the worker thread using the settings its call passed in. SMTP errors show a message box, and any
    ''' other failure only writes to the console.
    ''' </summary>
    Private Shared Sub WorkerTick(sender As Object, e As DoWorkEventArgs) Handles EmailWorker.DoWork
        ' Indices 0 to 8 must match the array order built in BBSendEmail.
        Dim args As Object() = CType(e.Argument, Object())
        Dim mEnableSSL As Boolean = CBool(args(0))
        Dim mEmailUsername As String = CStr(args(1))
        Dim mEmailPassword As String = CStr(args(2))
        Dim mSMTPClient As String = CStr(args(3))
        Dim mRecipient As String = CStr(args(4))
        Dim mSubject As String = CStr(args(5))
        Dim mContent As String = CStr(args(6))
        Dim mAttachment As String = CStr(args(7))
        Dim mMailPriority As Net.Mail.MailPriority = CType(args(8), Net.Mail.MailPriority)
        Try
            Dim SMTP As Net.Mail.SmtpClient = New Net.Mail.SmtpClient(mSMTPClient)
            Dim Message As Net.Mail.MailMessage = New Net.Mail.MailMessage(mEmailUsername, mRecipient, mSubject, mContent)
            ' An attachment path that does not exist is skipped, and the mail goes out without it.
            If My.Computer.FileSystem.FileExists(mAttachment) = True Then
                Dim MessageAtachment As Net.Mail.Attachment = New Net.Mail.Attachment(mAttachment)
                Message.Attachments.Add(MessageAtachment)
            End If
            Message.Priority = mMailPriority
            SMTP.EnableSsl = mEnableSSL
            ' VB string equality treats Nothing as equal to "", so a missing password also
            ' triggers the prompt. The prompt appears from the worker thread.
            If mEmailPassword = "" Then
                mEmailPassword = SYVERELDisplays.BBTextInputBox("Please insert a valid password", System.Drawing.Color.Black, System.Drawing.Color.FromKnownColor(System.Drawing.KnownColor.Control), "Password", True, False, False, System.Windows.Forms.FormStartPosition.CenterScreen, "")
            End If
            SMTP.Credentials = New System.Net.NetworkCredential(mEmailUsername, mEmailPassword)
            Try
                SMTP.Send(Message)
                Console.Write("Message sent with success")
            Catch ex As Net.Mail.SmtpException
                MessageBox.Show(ex.StatusCode.ToString() + ": " + ex.Message, " Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                ' Finally disposes the message and the client whether or not Send succeeded.
                Message.Dispose()
                SMTP.Dispose()
            End Try
        Catch ex As Exception
            ' This catches failures before Send, such as an invalid host or an unreadable
            ' attachment.
            Console.Write("Message could not send")
        End Try
    End Sub

    <Description("Sends an email without a dialog")>
    Public Shared Function BBSendEmail(ByVal EnableSSL As Boolean, ByVal EmailUsername As String, ByVal EmailPassword As String, ByVal SMTPClient As String, ByVal Recipient As String, ByVal Subject As String, ByVal Content As String, Optional Attachment As String = Nothing, Optional MailPriority As MailPriority = MailPriority.Normal) As Boolean
        ' A fresh worker on each call keeps RunWorkerAsync from throwing when an earlier send is
        ' still busy. Each worker is handed its own call's values.
        EmailWorker = New BackgroundWorker
        EmailWorker.RunWorkerAsync(New Object() {EnableSSL, EmailUsername, EmailPassword, SMTPClient, Recipient, Subject, Content, Attachment, MailPriority})
        ' True only means the worker was started. The real send result is never reported back to
        ' the caller.
        Return True
    End Function

    <Description("Sends an email with a dialog")>
    Public Shared Function BBSendEmail(ByVal ForeColour As Color, ByVal BackColour As Color, Optional ByVal Recipient As String = "", Optional ByVal Username As String = "", Optional ByVal Password As String = "", Optional ByVal SMTPClient As String = Nothing, Optional ByVal Contents As String = Nothing, Optional ByVal Attachment As String = "") As Boolean
        ' Every argument is handed to the mail dialog as it is. The result is True only when the
        ' dialog closes with OK.
        Dim EmailEditor As New PRILANEXWingMailApplication
        EmailEditor.Recipient = Recipient
        EmailEditor.UserName = Username
        EmailEditor.Password = Password
        EmailEditor.Attachment = Attachment
        EmailEditor.Client = SMTPClient
        EmailEditor.TextIn = Contents
        EmailEditor.ForeColor = ForeColour
        EmailEditor.BackColor = BackColour
        If EmailEditor.ShowDialog = DialogResult.OK Then
            Return True
        End If
        Return False
    End Function

    Public Shared Function GetFavicon(ByVal HostName As String, ByVal StoreFavicon As Boolean, Optional ByVal ResizeTo16 As Boolean = True) As Image

        ' The cache file is all-users application data\Favicons\ followed by the host name, with
        ' backslashes replaced by "|", and then .jpg.
        Dim test As String = My.Computer.FileSystem.SpecialDirectories.AllUsersApplicationData & "\Favicons\" & HostName.Replace("\", "|") & ".jpg"
        My.Computer.FileSystem.CreateDirectory(My.Computer.FileSystem.SpecialDirectories.AllUsersApplicationData & "\Favicons")
        ' A cached file is returned as it stands, without any network call, and ResizeTo16 is not
        ' applied to it.
        If My.Computer.FileSystem.FileExists(test) Then
            Return Image.FromFile(test)
        Else
            Try
                ' Only plain http at the host's root /favicon.ico is tried.
                Dim WebPage As String = "http://" & HostName & "/favicon.ico"
                Dim Request As WebRequest = WebRequest.Create(WebPage)
                Dim stream As New IO.MemoryStream
                Using Response As HttpWebResponse = Request.GetResponse()
                    Response.GetResponseStream().CopyTo(stream)
                End Using
                stream.Position = 0
                Dim favicon As Image
                If ResizeTo16 Then
                    ' The icon is scaled to 16x16 over a transparent background.
                    favicon = SYVERELImageFunctions.ResizeImage(Image.FromStream(stream), New Size(16, 16), Color.Transparent)
                Else
                    favicon = Image.FromStream(stream)
                End If
                If StoreFavicon Then
                    ' The image is saved under the .jpg cache name, so later calls load it from
                    ' disk instead.
                    favicon.Save(test)
                End If
                Return favicon
            Catch ex As Exception
                ' Any download, decode or save failure falls back to the bundled Web resource
                ' image.
                Return My.Resources.Web
            End Try
        End If
    End Function
End Class
