Imports System.Net
Imports System.Net.Mail

Public Class SYVERELNetworking


    ''' <summary>
    ''' Returns true if there is an internet connection
    ''' </summary>
    ''' <returns>True for a connection, false for no connection</returns>
    ''' <remarks>Attempts to go to Google to get a response. A very simple and reliable way of scanning for an internet connection.</remarks>
    Public Shared Function IsConnectedToInternet() As Boolean
        ' Any exception from the request counts as no connection, including a DNS failure, a
        ' timeout or an HTTP error status.
        Dim client As WebRequest
        Dim response As WebResponse
        Dim myUri As New Uri("http://www.google.co.uk/")
        client = WebRequest.Create(myUri)

        Try
            response = client.GetResponse()
            response.Close()
            client = Nothing
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function


    ''' <summary>
    ''' Returns the current mac address of the current network interface
    ''' </summary>
    ''' <returns>The mac address</returns>
    ''' <remarks>This finds the first enabled network adapter and returns its mac address.</remarks>
    Public Function MacAddress() As String
        Try
            Dim MC As New System.Management.ManagementClass("Win32_NetworkAdapterConfiguration")
            Dim MOC As Management.ManagementObjectCollection = MC.GetInstances()
            Dim MO As Management.ManagementObject
            Dim MacAdd As String = String.Empty

            ' Only the first adapter with IPEnabled set is used. The loop still visits every
            ' object so that each one is disposed.
            For Each MO In MOC
                If MacAdd = String.Empty Then
                    If CBool(MO("IPEnabled")) = True Then
                        MacAdd = MO("MacAddress").ToString
                    End If
                End If
                MO.Dispose()
            Next

            ' Colons are removed, for example 00:1A:2B:3C:4D:5E becomes 001A2B3C4D5E. The result
            ' is an empty string if no adapter has IP enabled.
            MacAdd = MacAdd.Replace(":", "")

            Return MacAdd
        Catch ex As Exception
            ' Any WMI error returns this fixed value instead of throwing.
            Return "231543534"
        End Try
    End Function

    ''' <summary>
    ''' Returns the current IP address of the current network interface
    ''' </summary>
    ''' <returns>Returns the current IP address of the current network interface</returns>
    ''' <remarks>This returns the address on the first network adapter</remarks>
    Public Function IPAddress() As String
        ' The first listed address may be IPv6, and an empty address list throws.
        Return System.Net.Dns.GetHostEntry(System.Net.Dns.GetHostName()).AddressList(0).ToString()
    End Function

    ''' <summary>
    ''' Returns the current hostname of the machine
    ''' </summary>
    ''' <returns>Returns the current hostname</returns>
    ''' <remarks></remarks>
    Public Function HostName() As String
        Return System.Net.Dns.GetHostName.ToString()
    End Function

    ''' <summary>
    ''' Sends an email using standard BB6 email settings
    ''' </summary>
    ''' <param name="ToWho">The email address who the email should be sent to</param>
    ''' <param name="SmtpClient">The smtp client to use</param>
    ''' <param name="Subject">The subject line of the email</param>
    ''' <param name="LoginID">The email login ID</param>
    ''' <param name="LoginPassword">The email login password</param>
    ''' <param name="TextToInsert">The content of the email</param>
    ''' <param name="AttachmentLocation">The location to the attachment (if any)</param>
    ''' <returns>Returns whether or not the email was successfully sent.</returns>
    ''' <remarks></remarks>
    Public Function SendEmail(ByVal ToWho As String, ByVal SmtpClient As String, ByVal Subject As String, ByVal LoginID As String, ByVal LoginPassword As String, ByVal TextToInsert As String, Optional ByVal AttachmentLocation As String = Nothing) As Boolean
        ' The sender address is LoginID. Returns True only after Send succeeds. An SMTP error
        ' shows its status code and falls through to return False.
        Try
            Dim SMTP As Net.Mail.SmtpClient = New Net.Mail.SmtpClient(SmtpClient)
            Dim Message As Net.Mail.MailMessage = New Net.Mail.MailMessage(LoginID, ToWho, Subject, TextToInsert)
            ' Nothing and "" both mean no attachment. A missing file or an attachment error is
            ' ignored, and the mail is sent without it.
            If AttachmentLocation = Nothing Then
                'No attachments
            Else
                Try
                    If My.Computer.FileSystem.FileExists(AttachmentLocation) Then
                        Dim MessageAtachment As Net.Mail.Attachment = New Net.Mail.Attachment(AttachmentLocation)
                        Message.Attachments.Add(MessageAtachment)
                    End If

                Catch ex As Exception
                    'Do nothing
                End Try
            End If
            ' SSL is always on here, unlike BBSendEmail where the caller chooses.
            SMTP.EnableSsl = True
            SMTP.Credentials = New System.Net.NetworkCredential(LoginID, LoginPassword)
            Try
                SMTP.Send(Message)
                MessageBox.Show("Message sent with success", " Successful", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return True
            Catch ex As Net.Mail.SmtpException
                MessageBox.Show(ex.StatusCode.ToString() + ": " + ex.Message, " Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                Message.Dispose()
                SMTP.Dispose()
            End Try
        Catch ex As Exception
            MsgBox("Failure")
            Return False
        End Try

    End Function

End Class
