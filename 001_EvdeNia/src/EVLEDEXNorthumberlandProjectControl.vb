' Runs a tabbed notebook inside MainMDITabControl that holds three kinds of tab: rich-text project
' pages, image pages and welcome pages. SaveFile writes each project page as a numbered .dpf file,
' each image page as a PNG, and a Welcome.dpw into temp folders named after the archive, then
' hands the target path to BBEDataProjectUltraExtension to write the .dux. OpenFile clears the
' tabs, calls OpenDataProjectFile, and builds one tab for each file it then finds in the DPOut and
' DPImg temp folders. Editing, printing, macro, password and link commands are passed to the
' selected tab's form cast to PRILANEXDataProjectPage; their exceptions are swallowed, so they do
' nothing when another tab type is selected. The field position is shared by the page and image
' creators to cycle tab colours.
Option Explicit On
Imports System.ComponentModel
Imports ObneTor

Public Class EVLEDEXNorthumberlandProjectControl
    Private mFontToUseInitially As New System.Drawing.Font("Arial", 10, System.Drawing.FontStyle.Regular)
    ''' <summary>
    ''' Read by NewChild only when it builds a page, so changing it later leaves pages that already
    ''' exist as they are.
    ''' </summary>
    Private mShowStandardToolbar As Boolean = True


    Public Property FontToUseInitially() As System.Drawing.Font
        Get
            Return mFontToUseInitially
        End Get
        Set(ByVal value As System.Drawing.Font)
            mFontToUseInitially = value
        End Set
    End Property


    Public Property ShowStandardToolbar() As Boolean
        Get
            Return mShowStandardToolbar
        End Get
        Set(ByVal value As Boolean)
            mShowStandardToolbar = value
        End Set
    End Property


    ''' <summary>
    ''' SaveFile writes whatever this holds into Welcome.dpw as Image data.
    ''' </summary>
    Private WelcomeImage As Image
    ''' <summary>
    ''' Checked by the tab double-click handler at the end of the class.
    ''' </summary>
    Public Property AllowDoubleClickToOpenNewPage As Boolean = False

    ''' <summary>
    ''' NewChild reads this for each new page, making the page read-only and disabling its
    ''' toolstrip; pages created earlier keep their state.
    ''' </summary>
    Public Property AlwaysReadOnly As Boolean = False

    ''' <summary>
    ''' Passed unchanged to SaveDataProjectUltraFile when the .dux is written.
    ''' </summary>
    Public Property CompressionType As SYVERELCompressions.CompressionType


    <Browsable(False)> _
    Public ReadOnly Property CurrentFile As String
        Get
            Return mCurrentFile
        End Get
    End Property

    ''' <summary>
    ''' Set by OpenBackwardFile, and by SaveFile only after the .dux is written, so a cancelled
    ''' dialog or a non-.dux name leaves it unchanged.
    ''' </summary>
    Private mCurrentFile As String

    ''' <summary>
    ''' Adds a dark tab with no close button and selects it; only the name part of Filename goes
    ''' into the title, so the same call works for Welcome.dpw and for the archive path.
    ''' </summary>
    Friend Sub NewWelcomePage(ByVal Filename As String)

        Dim bbw As New PRILANEXDataProjectWelcomePage
        Dim f As IO.FileInfo = My.Computer.FileSystem.GetFileInfo(Filename)
        bbw.Text = "Welcome page - " & f.Name
        bbw.MainContainer = Me
        Dim _LightRed As Color = Color.FromArgb(255, 49, 53, 88)
        Dim p As EVLEDEXTabPage = MainMDITabControl.TabPages.Add(bbw, _LightRed, _LightRed, _LightRed, _LightRed, False, Color.White, Color.White, True, 0, Nothing, Nothing)
        p.CloseButtonVisible = False
        p.Select()

    End Sub


    ''' <summary>
    ''' Colour cycle index shared by NewPageIntoNotebook and NewImageIntoNotebook, so mixing the two
    ''' calls interleaves their colours; it runs 0..7, and at 7 it is set to -1 and then
    ''' incremented, so the eighth tab is grey and the ninth is red again.
    ''' </summary>
    Dim position As Integer

    ''' <summary>
    ''' Picks the next cycle colour and delegates to NewChild; because VB compares a string with
    ''' Nothing as if it were "", an empty Filename also creates an untitled page.
    ''' </summary>
    Public Sub NewPageIntoNotebook(Optional ByVal Filename As String = Nothing)
        Dim _LightRed As Color
        Select Case position
            Case 0 ' red
                _LightRed = Color.Red
            Case 1 'blue
                _LightRed = Color.PowderBlue
            Case 2 'orange
                _LightRed = Color.Orange
            Case 3 'green
                _LightRed = Color.Lime
            Case 4 'purple
                _LightRed = Color.Magenta
            Case 5 ' pink
                _LightRed = Color.Pink
            Case 6 ' yellow
                _LightRed = Color.BurlyWood
            Case 7 'grey
                _LightRed = Color.FromKnownColor(KnownColor.Control)
                position = -1
        End Select
        position += 1
        If Filename = Nothing Then
            NewChild(_LightRed)
        Else
            NewChild(_LightRed, Filename)
        End If
    End Sub
    ''' <summary>
    ''' Filename must be a real image path, since Image.FromFile reads it directly; the tab title is
    ''' the file name without extension, which SaveFile reuses as the PNG name, so the title
    ''' survives a save and reopen.
    ''' </summary>
    Public Sub NewImageIntoNotebook(Optional ByVal Filename As String = Nothing)
        Dim syverel As New SYVERELFileInformation
        Dim _LightRed As Color
        Select Case position
            Case 0 ' red
                _LightRed = Color.Red
            Case 1 'blue
                _LightRed = Color.PowderBlue
            Case 2 'orange
                _LightRed = Color.Orange
            Case 3 'green
                _LightRed = Color.Lime
            Case 4 'purple
                _LightRed = Color.Magenta
            Case 5 ' pink
                _LightRed = Color.Pink
            Case 6 ' yellow
                _LightRed = Color.BurlyWood
            Case 7 'grey
                _LightRed = Color.FromKnownColor(KnownColor.Control)
                position = -1
        End Select
        position += 1
        Dim bbIn As New PRILANEXNewImagePage
        bbIn.BackgroundImage = Image.FromFile(Filename)
        Dim f As IO.FileInfo = My.Computer.FileSystem.GetFileInfo(Filename)
        bbIn.Text = syverel.ReturnFilenameWithoutExtension(f.Name)
        MainMDITabControl.TabPages.Add(bbIn, _LightRed, _LightRed, _LightRed, _LightRed, False, Color.Black, Nothing, True, 0, Nothing, Nothing)
    End Sub
    ''' <summary>
    ''' Builds a project page, applies the toolbar and read-only settings, closes the first welcome
    ''' tab it finds, and then adds the page's tab in Colour1, which also becomes the page's
    ''' SpecialSecondaryColour.
    ''' </summary>
    Friend Sub NewChild(ByVal Colour1 As Color, Optional ByVal Filename As String = Nothing)

        Dim newchild As New PRILANEXDataProjectPage
        newchild.Text = "[Untitled page]"
        newchild.FileToOpen = Filename
        newchild.OwnerControl = Me
        newchild.SpecialSecondaryColour = Colour1

        If Me.ShowStandardToolbar = True Then
            newchild.StandardToolstrip.Visible = True
        Else
            newchild.StandardToolstrip.Visible = False
        End If

        If AlwaysReadOnly = True Then
            newchild.Document.AlwaysReadOnly = True
            newchild.Document.ReadOnly = True
            newchild.StandardToolstrip.Enabled = False
        End If

        Dim pages As EVLEDEXTabPage

        'check if the start page is open
        Dim bbw As New PRILANEXDataProjectWelcomePage
        For Each p As EVLEDEXTabPage In MainMDITabControl.TabPages
            ' Types are compared by name, so only an exact PRILANEXDataProjectWelcomePage matches and a
            ' subclass would not. The jump leaves the loop after closing the first match.
            If p.Form.GetType.ToString = bbw.GetType.ToString Then
                p.Form.Close()
                GoTo item
            End If
        Next
item:

        ' Added only after any welcome tab is closed, so the new page is the tab that ends up
        ' selected below.
        pages = MainMDITabControl.TabPages.Add(newchild, Colour1, Colour1, Colour1, Colour1, False, Color.Black, Nothing, True, 0, Nothing, Nothing)

        ' As with the Nothing check above, an empty Filename skips the title lookup; otherwise the
        ' tab's Tag holds ReturnTitle's result.
        If Filename <> Nothing Then
            Dim title As String = Nothing
            Dim pbf As New BBEDataProjectFileExtension
            title = pbf.ReturnTitle(Filename)
            pages.Tag = title
        End If
        pages.Select()

    End Sub
    Sub SaveFile(ByVal Filename As String)


        ' Only Nothing opens the dialog; an empty string passes on and then fails the .dux check,
        ' so nothing is written.
        If Filename Is Nothing Then
            Dim sfd As New SaveFileDialog
            sfd.Filter = "Data Project Ultra Extension (*.dux)|*.dux"
            If sfd.ShowDialog = Windows.Forms.DialogResult.OK Then
                Filename = sfd.FileName
            Else
                Exit Sub
            End If
        End If

        Dim bf As New SYVERELFileInformation
        Dim im As String = bf.ReturnFileExtensionOnly(Filename)
        ' Any extension other than .dux makes the method end without writing anything or changing
        ' CurrentFile.
        If im = ".dux" Then
            Dim f As IO.FileInfo = My.Computer.FileSystem.GetFileInfo(Filename)
            Dim syverel As New SYVERELFileInformation
            ' Clears stale output from an earlier save; DeleteDirectory throws when a folder does
            ' not exist yet, as on a first save, and that is ignored so the folders are still
            ' created below.
            Try
                My.Computer.FileSystem.DeleteDirectory(My.Computer.FileSystem.SpecialDirectories.Temp & "\" & syverel.ReturnFilenameWithoutExtension(f.Name) & "\DPOut\", FileIO.DeleteDirectoryOption.DeleteAllContents)
                My.Computer.FileSystem.DeleteDirectory(My.Computer.FileSystem.SpecialDirectories.Temp & "\" & syverel.ReturnFilenameWithoutExtension(f.Name) & "\DPVid\", FileIO.DeleteDirectoryOption.DeleteAllContents)
                My.Computer.FileSystem.DeleteDirectory(My.Computer.FileSystem.SpecialDirectories.Temp & "\" & syverel.ReturnFilenameWithoutExtension(f.Name) & "\DPImg\", FileIO.DeleteDirectoryOption.DeleteAllContents)
            Catch ex As Exception

            End Try
            My.Computer.FileSystem.CreateDirectory(My.Computer.FileSystem.SpecialDirectories.Temp & "\" & syverel.ReturnFilenameWithoutExtension(f.Name) & "\DPOut\")
            My.Computer.FileSystem.CreateDirectory(My.Computer.FileSystem.SpecialDirectories.Temp & "\" & syverel.ReturnFilenameWithoutExtension(f.Name) & "\DPVid\")
            My.Computer.FileSystem.CreateDirectory(My.Computer.FileSystem.SpecialDirectories.Temp & "\" & syverel.ReturnFilenameWithoutExtension(f.Name) & "\DPImg\")

            ' Clears .dpf files left over if the deletion above failed, so pages closed since the
            ' last save are not packed again.
            For Each file In My.Computer.FileSystem.GetFiles(My.Computer.FileSystem.SpecialDirectories.Temp & "\" & syverel.ReturnFilenameWithoutExtension(f.Name) & "\DPOut\")
                My.Computer.FileSystem.DeleteFile(file)
            Next

            Dim nbs As New BBEDataProjectFileExtension
            Dim i As Int32
            Dim TempFilename As String
            For Each p As EVLEDEXTabPage In MainMDITabControl.TabPages
                ' i counts every tab, including welcome and image tabs, so file numbers can have
                ' gaps: tabs welcome, page, image, page give 2.dpf and 4.dpf.
                i += 1
                Dim welccm As New PRILANEXDataProjectWelcomePage
                Dim welci As New PRILANEXNewImagePage
                ' Only PRILANEXDataProjectPage tabs are written as .dpf files; image pages go to DPImg
                ' under their title. The DirectCast below would throw for the other two form types.
                If p.Form.GetType.ToString = welci.GetType.ToString Then
                    ' Image tabs are saved as PNG under their tab text, the name that
                    ' NewImageIntoNotebook set from the file name.
                    p.Form.BackgroundImage.Save(IO.Path.Combine(My.Computer.FileSystem.SpecialDirectories.Temp, syverel.ReturnFilenameWithoutExtension(f.Name), "DPImg", p.Form.Text & ".png"), Imaging.ImageFormat.Png)
                End If
                If p.Form.GetType.ToString = welccm.GetType.ToString Or p.Form.GetType.ToString = welci.GetType.ToString Then
                    GoTo control
                End If
                Dim pr As PRILANEXDataProjectPage = DirectCast(p.Form, PRILANEXDataProjectPage)
                TempFilename = My.Computer.FileSystem.SpecialDirectories.Temp & "\" & syverel.ReturnFilenameWithoutExtension(f.Name) & "\DPOut\\" & i & ".dpf"
                ' Each page's password, RTF text, title label, colour, RalvaTro data, macros and
                ' bookmarks go into its own .dpf.
                nbs.SaveDataProjectFile(TempFilename, pr.Password, pr.Document.Rtf, BBEDataProjectFileExtension.DataTypes.RTF, pr.PageTitleLbl.Text, pr.SpecialSecondaryColour, pr.Document.RalvaTro, pr.Document.DocumentMacros, pr.EvledexCobraBookmarkViewer1.OutputBookmarks)
control:
            Next

            ' The welcome file has a fixed name, which OpenBackwardFile recognises by its suffix.
            TempFilename = My.Computer.FileSystem.SpecialDirectories.Temp & "\" & syverel.ReturnFilenameWithoutExtension(f.Name) & "\DPOut\\Welcome.dpw"
            nbs.SaveDataProjectFile(TempFilename, "", WelcomeImage, ObneTor.BBEDataProjectFileExtension.DataTypes.Image, "Welcome Page", Color.Green, "", "", "")

            Dim pbu As New BBEDataProjectUltraExtension
            ' Receives only the target path and compression type, not the temp folder paths built
            ' above.
            pbu.SaveDataProjectUltraFile(Filename, CompressionType)

            mCurrentFile = Filename

        End If

    End Sub


    ''' <summary>
    ''' Nothing, an empty string or the literal "newopen" opens a dialog, and cancelling it returns
    ''' Nothing; any other value is opened directly and returned as given.
    ''' </summary>
    Public Function OpenFile(Optional ByVal Filename As String = Nothing) As String
        If Filename = Nothing Or Filename = "newopen" Then
            Dim ofd As New OpenFileDialog
            ofd.Filter = "Data Project Ultra Extension (*.dux)|*.dux"
            If ofd.ShowDialog = Windows.Forms.DialogResult.OK Then
                Return OpenBackwardFile(ofd.FileName)
            End If
        Else
            Return OpenBackwardFile(Filename)
        End If
        Return Nothing
    End Function

    ''' <summary>
    ''' Clears all tabs before anything is read, so open pages are dropped without a prompt even if
    ''' the open then fails.
    ''' </summary>
    Private Function OpenBackwardFile(ByVal Filename) As String

        Dim vt As String = Nothing

        Dim syverel As New SYVERELFileInformation
        MainMDITabControl.TabPages.Clear()

        Dim f As IO.FileInfo = My.Computer.FileSystem.GetFileInfo(Filename)

        ' Created up front because GetFiles throws for a missing folder, as for an archive that
        ' holds no images.
        My.Computer.FileSystem.CreateDirectory(My.Computer.FileSystem.SpecialDirectories.Temp & "\" & syverel.ReturnFilenameWithoutExtension(f.Name) & "\DPOut\")
        My.Computer.FileSystem.CreateDirectory(My.Computer.FileSystem.SpecialDirectories.Temp & "\" & syverel.ReturnFilenameWithoutExtension(f.Name) & "\DPVid\")
        My.Computer.FileSystem.CreateDirectory(My.Computer.FileSystem.SpecialDirectories.Temp & "\" & syverel.ReturnFilenameWithoutExtension(f.Name) & "\DPImg\")

        Dim pbu As New BBEDataProjectUltraExtension

        Dim openedFiles As List(Of String) = Nothing
        pbu.OpenDataProjectFile(Filename, openedFiles)
        mCurrentFile = Filename

        ' A welcome tab created here is closed by NewChild if a page file is handled after it, so
        ' whether it stays depends on the order GetFiles returns.
        For Each file As String In My.Computer.FileSystem.GetFiles(My.Computer.FileSystem.SpecialDirectories.Temp & "\" & syverel.ReturnFilenameWithoutExtension(f.Name) & "\DPOut\")
            If file.EndsWith("Welcome.dpw") Then
                NewWelcomePage(file)
            Else
                NewPageIntoNotebook(file)
                vt &= file & vbNewLine
            End If
        Next

        ' Image tabs come after all page tabs and continue the colour cycle from wherever position
        ' stands.
        For Each file As String In My.Computer.FileSystem.GetFiles(My.Computer.FileSystem.SpecialDirectories.Temp & "\" & syverel.ReturnFilenameWithoutExtension(f.Name) & "\DPImg\")
            NewImageIntoNotebook(file)
        Next
        ' Added after every NewChild call, so this welcome tab, titled with the archive name, is
        ' never closed by them and ends up selected.
        NewWelcomePage(Filename)
        Return Filename
    End Function

    ''' <summary>
    ''' Public route to the write-only SelectionFont below.
    ''' </summary>
    Public Sub SetSelectionFont(ByVal Font As System.Drawing.Font)
        Me.SelectionFont = Font
    End Sub

    ''' <summary>
    ''' Sets the font of the selected page's text; if the selected tab is not a project page, or
    ''' none is selected, the cast or access throws and the exception is swallowed.
    ''' </summary>
    Friend WriteOnly Property SelectionFont() As System.Drawing.Font
        Set(ByVal value As System.Drawing.Font)
            'use selection strip if available, otherwise redirect to new middle strip
            Try
                Dim BBDataPage As PRILANEXDataProjectPage = DirectCast(MainMDITabControl.SelectedForm, PRILANEXDataProjectPage)
                BBDataPage.Document.SelectionFont = value
            Catch ex As Exception
            End Try
        End Set
    End Property

    ''' <summary>
    ''' Despite the name, this sets the selected page's SpecialSecondaryColour, the value NewChild
    ''' seeds from the tab colour and SaveFile stores in the .dpf.
    ''' </summary>
    <Browsable(False)> _
    Public WriteOnly Property SelectionBackColour() As System.Drawing.Color
        Set(ByVal value As System.Drawing.Color)
            'use selection strip if available, otherwise redirect to new middle strip
            Try
                Dim BBDataPage As PRILANEXDataProjectPage = DirectCast(MainMDITabControl.SelectedForm, PRILANEXDataProjectPage)
                BBDataPage.SpecialSecondaryColour() = value
            Catch ex As Exception
            End Try
        End Set
    End Property


    ''' <summary>
    ''' Has no Try, so reading it throws when a welcome or image tab is selected or no tab is
    ''' selected.
    ''' </summary>
    <Browsable(False)> _
    Public ReadOnly Property SelectedColour() As System.Drawing.Color
        Get
            Dim BBDataPage As PRILANEXDataProjectPage = DirectCast(MainMDITabControl.SelectedForm, PRILANEXDataProjectPage)
            Return BBDataPage.SpecialSecondaryColour
        End Get
    End Property

    Public Sub PrintFile()
        Try
            Dim Document As PRILANEXDataProjectPage = DirectCast(MainMDITabControl.SelectedForm, PRILANEXDataProjectPage)
            Document.PrintFile()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Returns Nothing instead of a preview form when the selected tab is not a project page.
    ''' </summary>
    Public Function PrintPreview() As Form
        Try
            Dim DocumentForm As PRILANEXDataProjectPage = DirectCast(MainMDITabControl.SelectedForm, PRILANEXDataProjectPage)
            Return DocumentForm.PrintPreview
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' The cast comes before the dialog, so with a non-page tab selected no dialog appears at all.
    ''' </summary>
    Public Sub AttachRalvaTro()
        Try
            Dim openfile As New OpenFileDialog
            Dim Document As PRILANEXDataProjectPage = DirectCast(MainMDITabControl.SelectedForm, PRILANEXDataProjectPage)
            openfile.Filter = "MelriDex Manipulative Project (*.brp)|*.brp"
            If openfile.ShowDialog() = Windows.Forms.DialogResult.OK Then
                Document.Document.AttachRalvaTro(openfile.FileName)
            End If

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Runs the whole page text in procedural mode and discards the output; answering Yes calls the
    ''' method again, rereading the current text, and each repeat adds one level of call depth.
    ''' </summary>
    Public Sub Debug()
        Try
            Dim Document As PRILANEXDataProjectPage = DirectCast(Me.MainMDITabControl.SelectedForm, PRILANEXDataProjectPage)
            Dim BRS As New RalvaTro.RalvaTroInterpreter
            Dim output As String = Nothing
            BRS.RunMacroInProceduralMode(Document.Document.Text, output, Nothing)
            If MessageBox.Show("The procedure is completed. Would you like to run it again?", "MelriDex Script Interpreter", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = Windows.Forms.DialogResult.Yes Then
                Debug()
            End If
        Catch ex As Exception
        End Try
    End Sub
    Public Sub TestScript()
        Try
            Dim Document As PRILANEXDataProjectPage = DirectCast(Me.MainMDITabControl.SelectedForm, PRILANEXDataProjectPage)
            Document.Document.RunMacros()
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Turns the selection into a macro link: the selected text is removed, a line is appended to
    ''' DocumentMacros, and a link with the same text is inserted where it was; selecting "Go" at
    ''' position 10 with syntax "x" appends Go'(macro: x)[10].
    ''' </summary>
    Public Sub MSIScriptingInterfaceLanguageOnSelection()
        Try
            Dim Document As PRILANEXDataProjectPage = DirectCast(Me.MainMDITabControl.SelectedForm, PRILANEXDataProjectPage)
            ' An empty selection counts as Nothing here too, so the user is told to select text
            ' and nothing changes.
            If Document.Document.SelectedText = Nothing Then
                MsgBox("Please select where the macro is attached to")
                Exit Sub
            End If
            Dim BRSR As String = Document.Document.SelectedText
            Dim Syntax As String = EvdeNia.SYVERELDisplays.BBTextInputBox("Insert in the box below the syntax of the macro script that will be run", Color.Black, Color.FromKnownColor(KnownColor.Control), "Input Box", False, False, False, FormStartPosition.CenterScreen, "")

            ' Clearing the selection leaves SelectionStart at the removed text's start, so the
            ' recorded index and the link position match.
            Document.Document.SelectedText = ""

            Document.Document.DocumentMacros = Document.Document.DocumentMacros & BRSR & "'(macro: " & Syntax & ")[" & Document.Document.SelectionStart & "]" & vbNewLine
            Document.Document.InsertLink(BRSR, Document.Document.SelectionStart)
        Catch ex As Exception
        End Try
    End Sub

    Public Sub EditDocumentMacros()
        Try
            Dim Document As PRILANEXDataProjectPage = DirectCast(Me.MainMDITabControl.SelectedForm, PRILANEXDataProjectPage)
            Document.Document.EditMacros()
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Cut, Copy, Paste, Undo, Redo and SelectAll pass straight to the selected page's document and
    ''' do nothing when another tab type is selected.
    ''' </summary>
    Public Sub Cut()
        Try
            Dim Document As PRILANEXDataProjectPage = DirectCast(Me.MainMDITabControl.SelectedForm, PRILANEXDataProjectPage)
            Document.Document.Cut()
        Catch ex As Exception
        End Try
    End Sub

    Public Sub Copy()
        Try
            Dim Document As PRILANEXDataProjectPage = DirectCast(Me.MainMDITabControl.SelectedForm, PRILANEXDataProjectPage)
            Document.Document.Copy()
        Catch ex As Exception
        End Try
    End Sub

    Public Sub Paste()
        Try
            Dim Document As PRILANEXDataProjectPage = DirectCast(Me.MainMDITabControl.SelectedForm, PRILANEXDataProjectPage)
            Document.Document.Paste()
        Catch ex As Exception
        End Try
    End Sub

    Public Sub Undo()
        Try
            Dim Document As PRILANEXDataProjectPage = DirectCast(Me.MainMDITabControl.SelectedForm, PRILANEXDataProjectPage)
            Document.Document.Undo()
        Catch ex As Exception
        End Try
    End Sub

    Public Sub Redo()
        Try
            Dim Document As PRILANEXDataProjectPage = DirectCast(Me.MainMDITabControl.SelectedForm, PRILANEXDataProjectPage)
            Document.Document.Redo()
        Catch ex As Exception
        End Try
    End Sub

    Public Sub SelectAll()
        Try
            Dim Document As PRILANEXDataProjectPage = DirectCast(Me.MainMDITabControl.SelectedForm, PRILANEXDataProjectPage)
            Document.Document.SelectAll()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Stored on the page and passed to SaveDataProjectFile when that page's .dpf is written.
    ''' </summary>
    Public Sub SetPassword(ByVal Password As String)
        Try
            Dim Document As PRILANEXDataProjectPage = DirectCast(MainMDITabControl.SelectedForm, PRILANEXDataProjectPage)
            Document.Password = Password
        Catch ex As Exception
        End Try
    End Sub


    ''' <summary>
    ''' Page-level insert; a failing cast or insert is swallowed, as in InsertImageLink below.
    ''' </summary>
    Public Sub InsertVideoLink(ByVal Filename As String)
        Try
            Dim Document As PRILANEXDataProjectPage = DirectCast(MainMDITabControl.SelectedForm, PRILANEXDataProjectPage)
            Document.InsertVideoLink(Filename)
        Catch ex As Exception
        End Try
    End Sub
    Public Sub InsertImageLink(ByVal Filename As String)
        Try
            Dim Document As PRILANEXDataProjectPage = DirectCast(MainMDITabControl.SelectedForm, PRILANEXDataProjectPage)
            Document.InsertImageLink(Filename)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub MainMDITabControl_OrbClicked(ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainMDITabControl.OrbClicked
        Dim ofd As New OpenFileDialog
        ofd.Filter = "All supported image types (*.jpg, *.bmp, *.gif, *.png)|*.bmp; *.jpg; *.gif; *.png"
        ' Load errors are caught and shown to the user, and the previous orb image is kept.
        If ofd.ShowDialog = Windows.Forms.DialogResult.OK Then
            Try
                MainMDITabControl.OrbImage = Image.FromFile(ofd.FileName)
            Catch ex As Exception
                MsgBox("The image cannot be loaded", MsgBoxStyle.Exclamation)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Opens a new untitled page only when AllowDoubleClickToOpenNewPage is set.
    ''' </summary>
    Private Sub MainMDITabControl_Tabs_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles MainMDITabControl.Tabs_DoubleClick
        If AllowDoubleClickToOpenNewPage = True Then
            NewPageIntoNotebook()
        End If
    End Sub

    Private Sub EVLEDEXDataProjectUltraControl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Starts with no tabs, so any pages added in the designer are removed on load.
        MainMDITabControl.TabPages.Clear()
    End Sub

End Class
