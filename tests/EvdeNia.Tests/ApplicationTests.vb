Imports System.Net
Imports System.Net.Sockets

' The small applications inside EvdeNia, each reached from its public call or placed on a form.
Public Class ApplicationTests

    <Fact>
    Public Sub ContactSavedByTheCreatorShowsInTheSelectorAndOnItsCard()
        Dim forename As String = "Ann" & Guid.NewGuid.ToString("N").Substring(0, 6)
        WhenShown(Of PRILANEXMyBBContactsCreator)(Sub(creator)
                                                     Dim editor As EVLEDEXMyContactsEditor = creator.EvledexMyContactsEditor1
                                                     editor.txtForename.Text = forename
                                                     editor.txtSurname.Text = "Lee"
                                                     editor.bxGender.Text = "Mrs."
                                                     editor.txtCity.Text = "Leeds"
                                                     editor.btnSave.PerformClick()
                                                 End Sub)
        WhenShown(Of PRILANEXMyContactSelector)(Sub(selector)
                                                   selector.cmdNew.PerformClick()
                                                   selector.cmdUseThisContact.PerformClick()
                                               End Sub)
        Dim saved As String = SYVERELDisplays.BBGetContact(Color.Black, Color.White)
        Assert.EndsWith(forename & " Lee.bbcontact", saved)

        Dim name As String = Nothing, city As String = Nothing
        WhenShown(Of PRILANEXMyContactSelector)(Sub(selector)
                                                   selector.bxSelectContact.SelectedItem = forename & " Lee"
                                                   name = selector.EvledexMyContactCard1.lblName.Text
                                                   city = selector.EvledexMyContactCard1.txtCity.Text
                                                   selector.cmdCancel.PerformClick()
                                               End Sub)
        Assert.Null(SYVERELDisplays.BBGetContact(Color.Black, Color.White))
        My.Computer.FileSystem.DeleteFile(saved)
        Assert.Equal("Mrs. " & forename & " Lee", name)
        Assert.Equal("Leeds", city)
    End Sub

    <Fact>
    Public Sub BlackBookEntryIsSavedAndItsPasswordReturnedWhenChosen()
        Dim book As String = IO.Path.Combine(My.Computer.FileSystem.SpecialDirectories.MyDocuments, "BlackBook", "blackbookCodes.bbbb")
        If IO.File.Exists(book) Then IO.File.Delete(book)
        Answer("Mail", "pa55word", "ann", "")
        WhenShown(Of PRILANEXBlackBookMain)(Sub(main)
                                               Raise(main.EvledexBlackBookControl1.EvledexLargeButtonListView1.cmdTopButton.MainPicture, "OnClick", EventArgs.Empty)
                                               main.Close()
                                           End Sub)
        Assert.Equal("", SYVERELDisplays.BBBlackBookPasswordSelector())

        WhenShown(Of PRILANEXBlackBookMain)(Sub(main)
                                               Dim entry As EVLEDEXLargeButtonListViewItem = AllControls(main).OfType(Of EVLEDEXLargeButtonListViewItem).First(Function(i) i.lblItemName.Text = "Mail")
                                               Raise(entry.lblItemName, "OnClick", EventArgs.Empty)
                                               Raise(entry.lblItemName, "OnDoubleClick", EventArgs.Empty)
                                           End Sub)
        Assert.Equal("pa55word", SYVERELDisplays.BBBlackBookPasswordSelector())

        ' Deleting the last entry is saved too, so it does not come back.
        WhenShown(Of PRILANEXBlackBookMain)(Sub(main)
                                               Dim entry As EVLEDEXLargeButtonListViewItem = AllControls(main).OfType(Of EVLEDEXLargeButtonListViewItem).First(Function(i) i.lblItemName.Text = "Mail")
                                               Raise(entry.lblItemName, "OnClick", EventArgs.Empty)
                                               entry.cmdDelete.PerformClick()
                                               main.Close()
                                           End Sub)
        SYVERELDisplays.BBBlackBookPasswordSelector()
        Dim names As String() = Nothing
        WhenShown(Of PRILANEXBlackBookMain)(Sub(main)
                                               names = AllControls(main).OfType(Of EVLEDEXLargeButtonListViewItem).Select(Function(i) i.lblItemName.Text).ToArray
                                               main.Close()
                                           End Sub)
        SYVERELDisplays.BBBlackBookPasswordSelector()
        Assert.Empty(names)
    End Sub

    <Fact>
    Public Sub QuizMadeInTheCreatorIsScoredByTheViewer()
        Dim file As String = IO.Path.Combine(NewFolder(), "sums.qqz")
        Using host As New Form
            Dim creator As New EVLEDEXStandardQuizCreator With {.Dock = DockStyle.Fill}
            host.Controls.Add(creator)
            host.Show()
            For Each question As String() In {New String() {"2+2?", "4", "5"}, New String() {"3+3?", "6", "7"}, New String() {"1+1?", "2", "3"}}
                creator.txtQuestion.Text = question(0)
                creator.txtQuestion.cmdButton1.PerformClick()
                creator.txtQuestion.cmdButton1.PerformClick()
                creator.FlowLayoutPanel1.Controls(0).Text = question(1)
                creator.FlowLayoutPanel1.Controls(1).Text = question(2)
                Raise(creator.OptionComboBox, "OnClick", EventArgs.Empty)
                creator.OptionComboBox.SelectedItem = question(1)
                If question(0) <> "1+1?" Then creator.txtQuestion.cmdButton2.PerformClick()
            Next
            ' Previous shows the question before, and each one is kept.
            creator.txtQuestion.cmdButton3.PerformClick()
            Assert.Equal("3+3?", creator.txtQuestion.Text)
            creator.txtQuestion.cmdButton3.PerformClick()
            Assert.Equal("2+2?", creator.txtQuestion.Text)
            creator.txtQuestion.cmdButton3.PerformClick()
            Assert.Equal("0/3", creator.lblQuizPos.Text)
            creator.txtQuestion.cmdButton2.PerformClick()
            Answer(file)
            creator.cmdSave.PerformClick()
        End Using

        Using host As New Form
            Dim viewer As New EVLEDEXStandardQuizViewer With {.Dock = DockStyle.Fill}
            host.Controls.Add(viewer)
            host.Show()
            Dim finished As Boolean
            AddHandler viewer.FinishedQuiz, Sub() finished = True
            viewer.OpenFile(file)
            Assert.Equal("1/3", viewer.lblPosition.Text)
            For Each pick As String In {"4", "7", "2"}
                viewer.FlowLayoutPanel1.Controls.OfType(Of RadioButton).First(Function(r) r.Text = pick).Checked = True
                Assert.False(finished)
                viewer.cmdNext.PerformClick()
            Next
            Assert.Equal("2/3", viewer.lblCorrect.Text)
            Assert.True(finished)
        End Using
    End Sub

    <Fact>
    Public Sub BottomBarProgramItemStartsTheRecordedProgram()
        Dim folder As String = NewFolder()
        Dim script As String = IO.Path.Combine(folder, "quiz.sh")
        IO.File.WriteAllText(script, "#!/bin/sh" & vbLf & "touch """ & IO.Path.Combine(folder, "started") & """" & vbLf)
        Process.Start("chmod", "+x """ & script & """").WaitForExit()
        Microsoft.Win32.Registry.CurrentUser.CreateSubKey("Software\Rennerex's Business\Elements Office Ultra\Quick Quiz 2011").SetValue("exepath location", script)
        Using host As New Form
            Dim bar As New EVLEDEXBottomBar With {.Dock = DockStyle.Bottom}
            host.Controls.Add(bar)
            host.Show()
            bar.QuickQuiz2011ToolStripMenuItem.PerformClick()
        End Using
        Dim waited As Integer
        Do Until IO.File.Exists(IO.Path.Combine(folder, "started")) OrElse waited > 10000
            Threading.Thread.Sleep(100)
            waited += 100
        Loop
        Assert.True(IO.File.Exists(IO.Path.Combine(folder, "started")))
    End Sub

    <Fact>
    Public Sub ThemeSavedByTheCreatorIsOpenedByTheStyleMenu()
        Dim file As String = IO.Path.Combine(NewFolder(), "Sunset.bbt")
        WhenShown(Of PRILANEXThemeCreatorMain)(Sub(creator)
                                                  creator.txtThemeName.Text = "Sunset"
                                                  creator.TopColourPic.BackColor = Color.Orange
                                                  creator.BottomColourPic.BackColor = Color.DarkRed
                                                  Answer(file)
                                                  creator.cmdSaveTheme.PerformClick()
                                                  creator.Close()
                                              End Sub)
        SYVERELDisplays.BBThemeCreator(Color.Black, Color.White)

        Microsoft.Win32.Registry.CurrentUser.DeleteSubKeyTree("Software\Rennerex's Business\EvdeNia Tests", False)
        Using host As New Form
            Dim tabs As New EVLEDEXTabControlWithOrb With {.Dock = DockStyle.Fill, .RegistryLocation = "Software\Rennerex's Business\EvdeNia Tests"}
            host.Controls.Add(tabs)
            host.Show()
            Dim style As PRILANEXControlForm = tabs.GetType.GetMethod("StyleForm", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(tabs, Nothing)
            Answer(file)
            style.MoreThemesToolStripMenuItem.PerformClick()
            Assert.Equal(Color.Orange.ToArgb, tabs.BackHighColor.ToArgb)
            Assert.Equal(Color.DarkRed.ToArgb, tabs.BackLowColor.ToArgb)
            Assert.Equal("Sunset", style.RecentTheme1ToolStripMenuItem.Text)

            ' Pointing at a recent theme only previews it; the chosen theme stays stored.
            style.BlackStyleTheme.PerformClick()
            For Each e As String In {"OnMouseEnter", "OnMouseLeave"}
                Raise(style.RecentTheme1ToolStripMenuItem, e, EventArgs.Empty)
            Next
            Assert.Equal("1", New SYVERELRegistryActions().ReadRegistry(SYVERELRegistryActions.RegistryType.CurrentUser, tabs.RegistryLocation, "Theme"))
        End Using
    End Sub

    ''' <summary>A small SMTP server on 127.0.0.1:25 that offers STARTTLS, as the mail dialog asks for, and keeps each message it receives.</summary>
    Private Shared Function StartMailServer(received As List(Of String)) As TcpListener
        Dim folder As String = NewFolder()
        Dim openssl As Process = Process.Start(New ProcessStartInfo("sh", "-c ""openssl req -x509 -newkey rsa:2048 -nodes -keyout key.pem -out cert.pem -days 1 -subj /CN=127.0.0.1 && openssl pkcs12 -export -certpbe PBE-SHA1-3DES -keypbe PBE-SHA1-3DES -macalg sha1 -out cert.pfx -inkey key.pem -in cert.pem -passout pass:x""") With {.WorkingDirectory = folder, .UseShellExecute = False, .RedirectStandardError = True})
        openssl.WaitForExit()
        Dim certificate As New System.Security.Cryptography.X509Certificates.X509Certificate2(IO.Path.Combine(folder, "cert.pfx"), "x")
        ServicePointManager.ServerCertificateValidationCallback = Function() True
        Dim listener As New TcpListener(System.Net.IPAddress.Loopback, 25)
        listener.Start()
        Dim serve As New Threading.Thread(Sub()
                                              Try
                                                  Using client As TcpClient = listener.AcceptTcpClient()
                                                      Dim stream As IO.Stream = client.GetStream()
                                                      Dim reader As New IO.StreamReader(stream), writer As New IO.StreamWriter(stream) With {.AutoFlush = True, .NewLine = vbCrLf}
                                                      writer.WriteLine("220 localhost")
                                                      Dim message As New Text.StringBuilder, inData As Boolean
                                                      Do
                                                          Dim line As String = reader.ReadLine()
                                                          If line Is Nothing Then Exit Do
                                                          If inData Then
                                                              If line = "." Then
                                                                  inData = False
                                                                  received.Add(message.ToString)
                                                                  writer.WriteLine("250 queued")
                                                              Else
                                                                  message.AppendLine(line)
                                                              End If
                                                          ElseIf line.StartsWith("EHLO") Then
                                                              writer.WriteLine("250-localhost")
                                                              writer.WriteLine("250 STARTTLS")
                                                          ElseIf line = "STARTTLS" Then
                                                              writer.WriteLine("220 ready")
                                                              Dim secure As New System.Net.Security.SslStream(stream)
                                                              secure.AuthenticateAsServer(certificate)
                                                              stream = secure
                                                              reader = New IO.StreamReader(stream)
                                                              writer = New IO.StreamWriter(stream) With {.AutoFlush = True, .NewLine = vbCrLf}
                                                          ElseIf line = "DATA" Then
                                                              inData = True
                                                              writer.WriteLine("354 go on")
                                                          ElseIf line = "QUIT" Then
                                                              writer.WriteLine("221 bye")
                                                              Exit Do
                                                          Else
                                                              writer.WriteLine("250 ok")
                                                          End If
                                                      Loop
                                                  End Using
                                              Catch ex As Exception
                                              End Try
                                          End Sub) With {.IsBackground = True}
        serve.Start()
        Return listener
    End Function

    <Fact>
    Public Sub WingMailSendsAMessageWithItsAttachmentAndReportsSuccess()
        Dim received As New List(Of String)
        Dim listener As TcpListener = StartMailServer(received)
        Dim attachment As String = IO.Path.Combine(NewFolder(), "notes.txt")
        IO.File.WriteAllText(attachment, "attached notes")
        Dim server As String = Nothing
        WhenShown(Of PRILANEXWingMailApplication)(Sub(mail)
                                                     server = mail.selectorClient.Text
                                                     mail.txtSubject.Text = "Hello"
                                                     mail.cmdSendEmail.PerformClick()
                                                 End Sub)
        Try
            Assert.True(SYVERELCommunication.BBSendEmail(Color.Black, Color.White, "bob@example.org", "ann@example.org", "secret", "127.0.0.1", "Dear Bob", attachment))
            Assert.Equal("127.0.0.1", server)
            WaitFor(Function() received.Count > 0)
        Finally
            listener.Stop()
        End Try
        Assert.Contains("Subject: Hello", received(0))
        Assert.Contains("notes.txt", received(0))
        Assert.Contains(Convert.ToBase64String(Text.Encoding.ASCII.GetBytes("attached notes")), received(0))
    End Sub
End Class
