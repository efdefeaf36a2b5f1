' Hosts one editable rich-text page of a data project inside a tabbed owner control, loading its
' content, title, colour, macros and bookmarks through ObneTor's BBEDataProjectFileExtension when
' FileToOpen is set. A password-protected file first shows a fixed placeholder message in
' read-only mode, and double-clicking that message asks for the password and reloads the file with
' it. The page colour is stored on the hosting tab page, and setting it redraws gradient
' backgrounds for the title label and the toolbar. Toolbar and menu handlers pass editing commands
' to the Document control and file commands to OwnerControl, which must be set before the page
' loads.
Imports System.ComponentModel
Imports System.Drawing.Printing
Imports System.IO
Imports ObneTor

Friend Class PRILANEXDataProjectPage
    Dim PreviewPrint As Boolean
    ''' <summary>
    ''' Paints a vertical gradient into a bitmap the size of the title label, from
    ''' SpecialSecondaryColour at the top to a darker shade at the bottom, and sets it as the
    ''' label's stretched background. It also gives the bookmark viewer text that colour. Any
    ''' exception is swallowed and leaves the previous look in place, for example when a zero-width
    ''' label makes the Bitmap constructor throw or when the colour getter fails because the page is
    ''' not yet in a tab control.
    ''' </summary>
    Private Sub RefreshColour()
        Try
            Dim rect As Rectangle = New Rectangle(0, 0, Me.PageTitleLbl.Width, Me.PageTitleLbl.Height)
            Dim bmp As New Bitmap(Me.PageTitleLbl.Width, Me.PageTitleLbl.Height)
            Using g As Graphics = Graphics.FromImage(bmp)
                ' Each channel is lowered by 40 and clamped at 0, with alpha forced to 255; for
                ' RGB (30, 120, 200) the darker shade is (0, 80, 160).
                Dim red As Integer = Me.SpecialSecondaryColour.R - 40
                Dim green As Integer = Me.SpecialSecondaryColour.G - 40
                Dim blue As Integer = Me.SpecialSecondaryColour.B - 40
                If red < 0 Then
                    red = 0
                End If
                If green < 0 Then
                    green = 0
                End If
                If blue < 0 Then
                    blue = 0
                End If
                Dim LowColst As Color = Color.FromArgb(255, red, green, blue)
                Using LinearGradientBrush As New Drawing2D.LinearGradientBrush(rect, Me.SpecialSecondaryColour, LowColst, Drawing2D.LinearGradientMode.Vertical)
                    g.FillRectangle(LinearGradientBrush, rect)
                End Using
            End Using
            ' The new bitmap is assigned before the old one is disposed, so the label never holds
            ' a disposed image; on the first call the old image is Nothing and nothing is
            ' disposed.
            Dim oldImage As Image = Me.PageTitleLbl.BackgroundImage
            Me.PageTitleLbl.BackgroundImage = bmp
            If oldImage IsNot Nothing Then
                oldImage.Dispose()
            End If
            Me.PageTitleLbl.BackgroundImageLayout = ImageLayout.Stretch

            Me.EvledexCobraBookmarkViewer1.ForeColor = Me.SpecialSecondaryColour
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Uses the same shade calculation as RefreshColour, but the gradient runs the other way,
    ''' darker at the top and the full colour at the bottom, and it is painted onto the toolbar
    ''' background instead of the title label.
    ''' </summary>
    Public Sub RefreshSecondColour()
        Try
            Dim rect As Rectangle = New Rectangle(0, 0, Me.PageTitleLbl.Width, Me.PageTitleLbl.Height)
            Dim bmp As New Bitmap(Me.PageTitleLbl.Width, Me.PageTitleLbl.Height)
            Using g As Graphics = Graphics.FromImage(bmp)
                Dim red As Integer = Me.SpecialSecondaryColour.R - 40
                Dim green As Integer = Me.SpecialSecondaryColour.G - 40
                Dim blue As Integer = Me.SpecialSecondaryColour.B - 40
                If red < 0 Then
                    red = 0
                End If
                If green < 0 Then
                    green = 0
                End If
                If blue < 0 Then
                    blue = 0
                End If
                Dim LowColst As Color = Color.FromArgb(255, red, green, blue)
                Using LinearGradientBrush As New Drawing2D.LinearGradientBrush(rect, LowColst, Me.SpecialSecondaryColour, Drawing2D.LinearGradientMode.Vertical)
                    g.FillRectangle(LinearGradientBrush, rect)
                End Using
            End Using
            Me.StandardToolstrip.BackgroundImage = bmp
            Me.StandardToolstrip.BackgroundImageLayout = ImageLayout.Stretch
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' The colour lives on the EVLEDEXTabPage that hosts this form, found through the owner's tab
    ''' control, so OwnerControl must be set and the form added there first. The getter has no Try,
    ''' so a failed lookup throws to its caller.
    ''' </summary>
    Public Property SpecialSecondaryColour() As Color
        Get
            Dim binding As EVLEDEXTabPage = Me.OwnerControl.MainMDITabControl.TabPages.Item(Me)
            Return binding.BackHighColor
        End Get
        Set(ByVal value As Color)
            ' All four tab colours, normal and disabled, high and low, get the same value, and
            ' both gradients are redrawn straight away; if the lookup fails, the exception is
            ' ignored and nothing is redrawn.
            Try
                Dim binding As EVLEDEXTabPage = Me.OwnerControl.MainMDITabControl.TabPages.Item(Me)
                binding.BackHighColor = value
                binding.BackLowColor = value
                binding.BackHighColorDisabled = value
                binding.BackLowColorDisabled = value
                Me.RefreshColour()
                Me.RefreshSecondColour()
            Catch exception1 As Exception
            End Try
        End Set
    End Property
    Public Property FileToOpen() As String
        Get
            Return Me._FileToOpen
        End Get
        Set(ByVal value As String)
            Me._FileToOpen = value
        End Set
    End Property

    Private _FileToOpen As String
    ''' <summary>
    ''' Runs after the owner has set FileToOpen. The owner's read-only setting turns off the whole
    ''' toolbar rather than single buttons.
    ''' </summary>
    Private Sub DataProjectPage_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Document.Select()
        Me.Document.Font = Me.OwnerControl.FontToUseInitially
        Me.Document.AlwaysReadOnly = Me.OwnerControl.AlwaysReadOnly
        If Me.Document.AlwaysReadOnly = True Then
            Me.StandardToolstrip.Enabled = False
        Else
            Me.StandardToolstrip.Enabled = True
        End If
        Dim baseString As String = Nothing
        Dim cl1 As Color
        ' In Visual Basic a String compared to Nothing is also equal when it is empty, so an empty
        ' path skips loading the same way Nothing does and leaves a blank page.
        If Me.FileToOpen = Nothing Then

        Else
            Dim fil As New ObneTor.BBEDataProjectFileExtension
            ' For a protected file only the colour and title are read, without a password, and the
            ' body is replaced by the placeholder text. Document_DoubleClick recognises the locked
            ' state by the ending of that text, so the wording must stay identical everywhere it
            ' is written.
            If fil.CheckIfDPFHasPassword(FileToOpen) Then
                Me.Document.SelectionAlignment = EVLEDEXCobraRichTextBox.TextAlign.Center
                Me.Document.Text = vbNewLine & vbNewLine & vbNewLine & vbNewLine & "This document is password protected. Please obtain the correct password before trying to view this page"
                Me.Document.AlwaysReadOnly = True
                Me.StandardToolstrip.Enabled = False
                cl1 = fil.ReturnColour(FileToOpen)
                Me.SpecialSecondaryColour = cl1
                Me.PageTitleLbl.Text = fil.ReturnTitle(FileToOpen)
            Else
                ' An empty password is passed for an unprotected file. Afterwards cl1 is used as
                ' the loaded page colour and baseString as the bookmark data for the viewer, and
                ' UpdateLinks runs only after the RTF is in place.
                fil.OpenDataProjectFile(FileToOpen, "", Me.Document.Rtf, Nothing, Me.PageTitleLbl.Text, cl1, Me.Document.RalvaTro, Me.Document.DocumentMacros, baseString)
                Me.Document.UpdateLinks()
                Me.SpecialSecondaryColour = cl1
                Me.EvledexCobraBookmarkViewer1.UpdateWithBookmarks(baseString)
                Me.StandardToolstrip.Enabled = True
            End If
        End If
        ' The redraw also happens here because the empty-path branch never runs the colour setter.
        Me.RefreshColour()
        Me.RefreshSecondColour()
    End Sub

    Private Sub PageTitleLbl_Click(sender As Object, e As EventArgs) Handles PageTitleLbl.Click
        ' Cancelling, or confirming an empty entry, compares equal to Nothing and keeps the
        ' current title.
        Dim ro As String = EvdeNia.SYVERELDisplays.BBTextInputBox("Please insert a title for this page", Me.ForeColor, Me.BackColor, "Page title", False, False, False, FormStartPosition.CenterScreen, "")
        If ro = Nothing Then

        Else
            Me.PageTitleLbl.Text = ro
        End If
    End Sub

    ''' <summary>
    ''' Keeps the form's Text in step with the title however it changes, including the titles set
    ''' while loading.
    ''' </summary>
    Private Sub PageTitleLbl_TextChanged(sender As Object, e As EventArgs) Handles PageTitleLbl.TextChanged
        Me.Text = Me.PageTitleLbl.Text
    End Sub

    ''' <summary>
    ''' Prints through SYVERELGreenPrint with the document's RTF, back colour, page-stamp image and
    ''' text, and the printer settings chosen in the dialog; the page-stamp type is always None.
    ''' Errors from the dialog or from printing are shown in a message box instead of being passed
    ''' on.
    ''' </summary>
    Public Sub PrintFile()
        Try

            PreviewPrint = False
            If PrintDialog1.ShowDialog() = DialogResult.OK Then
                Dim PageStampTyp As PRILANEXPrintPreviewDocument.PageStampType

                PageStampTyp = PRILANEXPrintPreviewDocument.PageStampType.None
                ' The duplex question is asked only when the printer can print two-sided and is
                ' set to one-sided. Yes and No print with the matching setting, while Cancel
                ' closes the question without printing.
                If Me.PrintDialog1.PrinterSettings.CanDuplex And Me.PrintDialog1.PrinterSettings.Duplex = Duplex.Simplex Then
                    Dim answer As MsgBoxResult
                    answer = MsgBox("Your printer supports duplex. " & vbNewLine & vbNewLine & "Would you like to enable duplex printing?", MsgBoxStyle.YesNoCancel)
                    If answer = MsgBoxResult.Yes Then
                        ' Duplex.Vertical turns on two-sided printing, bound on the long edge.
                        PrintDialog1.PrinterSettings.Duplex = Duplex.Vertical
                        Dim gp As New SYVERELGreenPrint
                        gp.PrintRTB(Me.Document.Rtf, "", "", New Font("Arial", 10), New Font("Arial", 10), Me.Document.BackColor, True, PageStampTyp, False, True, False, False, Me.PrintDialog1.PrinterSettings, Me.Document.PageStampImage, Me.Document.PageStampText)
                    ElseIf answer = MsgBoxResult.No Then
                        PrintDialog1.PrinterSettings.Duplex = Duplex.Simplex
                        Dim gp As New SYVERELGreenPrint
                        gp.PrintRTB(Me.Document.Rtf, "", "", New Font("Arial", 10), New Font("Arial", 10), Me.Document.BackColor, True, PageStampTyp, False, True, False, False, Me.PrintDialog1.PrinterSettings, Me.Document.PageStampImage, Me.Document.PageStampText)
                    End If
                Else
                    Dim gp As New SYVERELGreenPrint
                    gp.PrintRTB(Me.Document.Rtf, "", "", New Font("Arial", 10), New Font("Arial", 10), Me.Document.BackColor, True, PageStampTyp, False, True, False, False, Me.PrintDialog1.PrinterSettings, Me.Document.PageStampImage, Me.Document.PageStampText)
                End If
            End If
        Catch exception1 As Exception
            MsgBox("Print failed: " & exception1.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Builds the preview form through the Document control, passing this form's icon; showing the
    ''' form is left to the caller.
    ''' </summary>
    Public Function PrintPreview() As Form
        Return Me.Document.PrintPreview(Me.Icon)
    End Function
    Private Sub NewToolStripButton_Click(sender As Object, e As EventArgs) Handles NewToolStripButton.Click
        Me.OwnerControl.NewPageIntoNotebook(Nothing)
    End Sub

    Private Sub OpenToolStripButton_Click(sender As Object, e As EventArgs) Handles OpenToolStripButton.Click
        Me.OwnerControl.OpenFile(Nothing)
    End Sub

    ''' <summary>
    ''' Saving goes through the owner with its CurrentFile, not through this page's FileToOpen.
    ''' </summary>
    Private Sub SaveToolStripButton_Click(sender As Object, e As EventArgs) Handles SaveToolStripButton.Click
        Me.OwnerControl.SaveFile(Me.OwnerControl.CurrentFile)
    End Sub

    Private Sub PrintToolStripButton_Click(sender As Object, e As EventArgs) Handles PrintToolStripButton.Click
        Me.PrintFile()
    End Sub

    Private Sub CutToolStripButton_Click(sender As Object, e As EventArgs) Handles CutToolStripButton.Click
        Me.Document.Cut()
    End Sub

    Private Sub CopyToolStripButton_Click(sender As Object, e As EventArgs) Handles CopyToolStripButton.Click
        Me.Document.Copy()
    End Sub

    Private Sub PasteToolStripButton_Click(sender As Object, e As EventArgs) Handles PasteToolStripButton.Click
        Me.Document.Paste()
    End Sub

    Private Sub boldToolstripBtn_Click(sender As Object, e As EventArgs) Handles boldToolstripBtn.Click
        Me.Document.MakeBold()
    End Sub

    Private Sub italicToolstripBtn_Click(sender As Object, e As EventArgs) Handles italicToolstripBtn.Click
        Me.Document.MakeItalic()
    End Sub

    Private Sub underlineToolstripBtn_Click(sender As Object, e As EventArgs) Handles underlineToolstripBtn.Click
        Me.Document.MakeUnderline()
    End Sub

    Private Sub strikeoutToolstripBtn_Click(sender As Object, e As EventArgs) Handles strikeoutToolstripBtn.Click
        Me.Document.MakeStrikeout()
    End Sub

    Private Sub cmdLeftAlign_Click(sender As Object, e As EventArgs) Handles cmdLeftAlign.Click
        Me.Document.SelectionAlignment = EVLEDEXCobraRichTextBox.TextAlign.Left
    End Sub

    Private Sub cmdCenterAlign_Click(sender As Object, e As EventArgs) Handles cmdCenterAlign.Click
        Me.Document.SelectionAlignment = EVLEDEXCobraRichTextBox.TextAlign.Center
    End Sub

    Private Sub cmdRightAlign_Click(sender As Object, e As EventArgs) Handles cmdRightAlign.Click
        Me.Document.SelectionAlignment = EVLEDEXCobraRichTextBox.TextAlign.Right
    End Sub

    Private Sub cmdJustifyAlign_Click(sender As Object, e As EventArgs) Handles cmdJustifyAlign.Click
        Me.Document.SelectionAlignment = EVLEDEXCobraRichTextBox.TextAlign.Justify
    End Sub

    ''' <summary>
    ''' Makes the bookmark viewer visible before the document inserts a section bookmark.
    ''' </summary>
    Private Sub cmdInsertBookmark_Click(sender As Object, e As EventArgs) Handles cmdInsertBookmark.Click
        Me.EvledexCobraBookmarkViewer1.Show()
        Me.Document.InsertSectionBookmark()
    End Sub
    ''' <summary>
    ''' Acts only while the page shows the password placeholder; any other double-click only redraws
    ''' the colours at the end.
    ''' </summary>
    Private Sub Document_DoubleClick(sender As Object, e As EventArgs) Handles Document.DoubleClick
        Dim bc As New Color
        Dim fil As New ObneTor.BBEDataProjectFileExtension
        Dim baseString As String = Nothing
        ' The EndsWith test depends on the placeholder being the last text in the document, as the
        ' load path and both failure paths write it.
        If Me.Document.Text.EndsWith("This document is password protected. Please obtain the correct password before trying to view this page") Then
            Dim inp As New PRILANEXPasswordedDocumentFile
            inp.ShowClose = True
            inp.lblInfo.Text = "Tier 2 Encryption has been found on this file. " & vbNewLine & "The file title is: " & fil.ReturnTitle(FileToOpen) & vbNewLine & vbNewLine & "The owner of this file passworded it to protect it. You must insert the password to view it."
            If inp.ShowDialog = DialogResult.OK Then
                ' The password is checked before loading. On success the file is loaded with that
                ' password, the toolbar is turned on, and both read-only flags are cleared so the
                ' page can be edited.
                If fil.CheckDPFPassword(FileToOpen, inp.PasswordInput.Text) = True Then
                    fil.OpenDataProjectFile(FileToOpen, inp.PasswordInput.Text, Me.Document.Rtf, Nothing, Me.PageTitleLbl.Text, bc, Me.Document.RalvaTro, Me.Document.DocumentMacros, baseString)
                    Me.Document.UpdateLinks()
                    Me.EvledexCobraBookmarkViewer1.UpdateWithBookmarks(baseString)

                    Me.SpecialSecondaryColour = bc
                    Password = inp.PasswordInput.Text
                    Me.StandardToolstrip.Enabled = True
                    Me.Document.AlwaysReadOnly = False
                    Me.Document.ReadOnly = False
                Else
                    ' A wrong password restores the placeholder, the title and the colour exactly
                    ' as on load.
                    Me.Document.SelectionAlignment = EVLEDEXCobraRichTextBox.TextAlign.Center
                    Me.Document.Text = vbNewLine & vbNewLine & vbNewLine & vbNewLine & "This document is password protected. Please obtain the correct password before trying to view this page"
                    Me.Document.AlwaysReadOnly = True
                    Me.StandardToolstrip.Enabled = False
                    bc = fil.ReturnColour(FileToOpen)
                    Me.SpecialSecondaryColour = bc
                    Me.PageTitleLbl.Text = fil.ReturnTitle(FileToOpen)
                    ' The entered text is stored in Password even when it was rejected.
                    Password = inp.PasswordInput.Text
                End If
            Else
                ' Cancelling the dialog also restores the locked state and stores whatever was
                ' typed.
                Me.Document.SelectionAlignment = EVLEDEXCobraRichTextBox.TextAlign.Center
                Me.Document.Text = vbNewLine & vbNewLine & vbNewLine & vbNewLine & "This document is password protected. Please obtain the correct password before trying to view this page"
                Me.Document.AlwaysReadOnly = True
                Me.StandardToolstrip.Enabled = False
                bc = fil.ReturnColour(FileToOpen)
                Me.SpecialSecondaryColour = bc
                Me.PageTitleLbl.Text = fil.ReturnTitle(FileToOpen)
                Password = inp.PasswordInput.Text
            End If
            ' The dialog is disposed after ShowDialog returns, on every placeholder path; the
            ' colour redraw below runs for every double-click.
            inp.Dispose()
        End If
        Me.RefreshColour()
        Me.RefreshSecondColour()
    End Sub

    Private Sub cmdEquations_Click(sender As Object, e As EventArgs) Handles cmdEquations.Click
        Me.Document.InsertEquation()
    End Sub

    Private Sub cmdImportDocument_Click(sender As Object, e As EventArgs) Handles cmdImportDocument.Click
        Dim fdia As New OpenFileDialog
        ' The filter offers one combined entry, and the chosen file goes to the Document control's
        ' own opener.
        fdia.Filter = "All supported (*.wbx, *.wux, *.wee, *.wwf, *.rtf, *.txt)|*.wbx; *.wux; *.wee; *.wwf; *.rtf; *.txt"


        If fdia.ShowDialog = DialogResult.OK Then
            Me.Document.OpenBBFile(fdia.FileName)
        Else

        End If
    End Sub

    Private Sub cmdDebugToolstrip_Click(sender As Object, e As EventArgs) Handles cmdDebugToolstrip.Click
        Me.Document.Debug(Nothing, Nothing)
    End Sub

    Private Sub CutToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CutToolStripMenuItem.Click
        Me.Document.Cut()
    End Sub

    Private Sub CopyToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CopyToolStripMenuItem.Click
        Me.Document.Copy()
    End Sub

    Private Sub PasteToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PasteToolStripMenuItem.Click
        Me.Document.Paste()
    End Sub

    Private Sub SelectAllToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SelectAllToolStripMenuItem.Click
        Me.Document.SelectAll()
    End Sub

    ''' <summary>
    ''' Copies the video into Temp\DPVid under its own file name and inserts a run command that
    ''' points at that copy. If a file of that name is already there it is reused without copying,
    ''' so C:\a\clip.wmv and D:\b\clip.wmv both lead to whichever was copied first. A path that does
    ''' not exist does nothing.
    ''' </summary>
    Public Sub InsertVideoLink(ByVal Filename As String)
        If My.Computer.FileSystem.FileExists(Filename) = True Then
            Dim inf As IO.FileInfo = My.Computer.FileSystem.GetFileInfo(Filename)
            If My.Computer.FileSystem.FileExists(My.Computer.FileSystem.SpecialDirectories.Temp & "\DPVid\" & inf.Name) = True Then

            Else
                My.Computer.FileSystem.CopyFile(Filename, My.Computer.FileSystem.SpecialDirectories.Temp & "\DPVid\" & inf.Name)
            End If
            Document.InsertMSI("run [" & My.Computer.FileSystem.SpecialDirectories.Temp & "\DPVid\" & inf.Name)
        Else

        End If
    End Sub

    ''' <summary>
    ''' The host control that supplies the tabs, the initial font, the read-only setting and the
    ''' file commands; it must be set before Load and before the colour is read or written.
    ''' </summary>
    Public Property OwnerControl As EVLEDEXNorthumberlandProjectControl
        Get
            Return Me._OwnerControl
        End Get
        Set(value As EVLEDEXNorthumberlandProjectControl)
            Me._OwnerControl = value
        End Set
    End Property

    Private _OwnerControl As EVLEDEXNorthumberlandProjectControl
    ''' <summary>
    ''' The image goes into Temp\DPImg under the same name-reuse rule as videos, and a command that
    ''' runs the copy is inserted. A missing source file is ignored.
    ''' </summary>
    Public Sub InsertImageLink(ByVal Filename As String)
        If My.Computer.FileSystem.FileExists(Filename) = True Then
            Dim inf As IO.FileInfo = My.Computer.FileSystem.GetFileInfo(Filename)
            If My.Computer.FileSystem.FileExists(My.Computer.FileSystem.SpecialDirectories.Temp & "\DPImg\" & inf.Name) = True Then

            Else
                My.Computer.FileSystem.CopyFile(Filename, My.Computer.FileSystem.SpecialDirectories.Temp & "\DPImg\" & inf.Name)
            End If
            ' As for videos, the inserted command points at the temporary copy.
            Document.InsertMSI("run [" & My.Computer.FileSystem.SpecialDirectories.Temp & "\DPImg\" & inf.Name)
        Else

        End If
    End Sub
    Private Sub cmdInsertVideoLink_Click(sender As Object, e As EventArgs) Handles cmdInsertVideoLink.Click
        Dim fdia As New OpenFileDialog
        ' Only .wmv files are offered here, and InsertVideoLink itself does not check the
        ' extension.
        fdia.Filter = "Windows Movie Video (*.wmv)|*.wmv"


        If fdia.ShowDialog = DialogResult.OK Then
            Me.InsertVideoLink(fdia.FileName)
        Else

        End If
    End Sub

    ''' <summary>
    ''' Besides inserting the run command, the chosen JPEG becomes the background of a new image
    ''' page added as another tab. Bitmap.FromFile keeps the source file open for as long as that
    ''' image exists.
    ''' </summary>
    Private Sub cmdInsertImageLink_Click(sender As Object, e As EventArgs) Handles cmdInsertImageLink.Click
        Dim fdia As New OpenFileDialog
        fdia.Filter = "JPEG (*.jpg)|*.jpg"


        If fdia.ShowDialog = DialogResult.OK Then
            Me.InsertImageLink(fdia.FileName)
            Dim PRILANEXNewImagePage As New PRILANEXNewImagePage
            PRILANEXNewImagePage.BackgroundImage = System.Drawing.Bitmap.FromFile(fdia.FileName)
            Me.OwnerControl.MainMDITabControl.TabPages.Add(PRILANEXNewImagePage, Nothing, Nothing, Nothing, Nothing, False, Nothing, Nothing, True, 0, Nothing, Nothing)


        Else

        End If
    End Sub


    ''' <summary>
    ''' Holds the password last entered at the double-click prompt, whether it was accepted or not;
    ''' loading never sets it.
    ''' </summary>
    Public Property Password As String
        Get
            Return Me._Password
        End Get
        Set(value As String)
            Me._Password = value
        End Set
    End Property

    Private _Password As String

    Public Property FileNameIn As String
        Get
            Return Me._FileNameIn
        End Get
        Set(value As String)
            Me._FileNameIn = value
        End Set
    End Property

    Private _FileNameIn As String
End Class
