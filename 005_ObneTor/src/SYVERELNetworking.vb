Option Strict On
Option Explicit On
Imports System.Management
Imports System.Net
Imports System.Net.Mail
''' <summary>
''' Helpers that probe the network and local adapters and send mail through SMTP.
''' </summary>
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
        ' For an http URI this builds an HTTP request. GetResponse blocks until a reply arrives or
        ' the request times out, 100 seconds by default.
        client = WebRequest.Create(myUri)
        Try
            response = client.GetResponse()
            ' Closing the response releases the connection; a successful response is all that
            ' counts.
            response.Close()
            client = Nothing
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Queries WMI for adapter configurations and keeps the MAC of the first IP-enabled adapter in
    ''' enumeration order, with colons removed. For example, "00:1A:2B:3C:4D:5E" becomes
    ''' "001A2B3C4D5E". If no adapter is IP-enabled, the result is an empty string. On any
    ''' exception, a fixed fallback string is returned instead.
    ''' </summary>
    Public Function MacAddress() As String
        Try

            'MAC Listing
            Dim mc As New ManagementClass("Win32_NetworkAdapterConfiguration")
            Dim moc As ManagementObjectCollection = mc.GetInstances()
            Dim macAddress1 As String = String.Empty

            For Each mo As ManagementObject In moc
                ' Once a MAC is found, later adapters are not inspected, but each one is still
                ' disposed below.
                If (macAddress1 = String.Empty) Then
                    If CBool(mo("IPEnabled")) Then
                        macAddress1 = mo("MacAddress").ToString()
                    End If
                End If
                mo.Dispose()
            Next

            macAddress1 = macAddress1.Replace(":", "")

            Return macAddress1
        Catch ex As Exception
            Return "231543534"
        End Try
    End Function
    Public Function IPAddress() As String
        Dim addrs As Net.IPAddress() = Net.Dns.GetHostEntry(Net.Dns.GetHostName).AddressList
        ' Prefers the first IPv4 address and otherwise falls back to the first address of any
        ' family. An empty address list makes addrs(0) throw.
        Dim ipv4 As Net.IPAddress = Array.Find(addrs, Function(a As Net.IPAddress) a.AddressFamily = Net.Sockets.AddressFamily.InterNetwork)
        Dim ipA As String = If(ipv4, addrs(0)).ToString()
        Return ipA
    End Function
    Public Function HostName() As String
        Return Net.Dns.GetHostName().ToString()
    End Function
    ''' <summary>
    ''' LoginID serves as both the sender address and the SMTP user name. On success, a message box
    ''' is shown and True is returned. After an SmtpException, its status is shown and the function
    ''' falls through to its default False. Any other exception shows "Failure" and returns False.
    ''' </summary>
    Public Function SendEmail(ToWho As String, SmtpClient As String, Subject As String, LoginID As String, LoginPassword As String, TextToInsert As String, Optional ByVal AttachmentLocation As String = Nothing) As Boolean
        Try
            Using client As New Net.Mail.SmtpClient(SmtpClient)
            Using Message As New MailMessage(LoginID, ToWho, Subject, TextToInsert) 'The message you type and send
            ' A Nothing or empty path skips attachments, because VB treats "" = Nothing as true. A
            ' path to a missing file is skipped silently.
            If AttachmentLocation = Nothing Then
            Else
                Try
                    If My.Computer.FileSystem.FileExists(AttachmentLocation) Then
                        Dim data As New Attachment(AttachmentLocation)
                        Message.Attachments.Add(data)
                    End If
                Catch ex As Exception
                    Throw
                End Try
            End If
            ' SSL and credentials must be set before Send, because they apply to that call.
            client.EnableSsl = True
            client.Credentials = New Net.NetworkCredential(LoginID, LoginPassword)
            Try
                client.Send(Message)
                MessageBox.Show("Message sent with success", " Successful", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return True

            Catch ex As Net.Mail.SmtpException

                MessageBox.Show(ex.StatusCode.ToString() + ": " + ex.Message, " Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
            End Using
            End Using

        Catch ex As Exception
            MsgBox("Failure")
            Return False
        End Try
    End Function
End Class
