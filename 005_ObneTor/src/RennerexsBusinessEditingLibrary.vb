Imports System.IO.Packaging
Imports System.IO
Imports System.Drawing
Imports System.Drawing.Printing
Imports System.Windows.Forms

''' <summary>
''' Serializable container for a quiz title with either a standard question list or a list of option
''' strings; the same class also opens and saves these containers inside a package file whose only
''' part read or written is "qq.prilanex".
''' </summary>
<Serializable()> Public Class BBEQuickQuizUltraExtension
    Friend mQuizTitle As String
    Friend mStandardQuestionList As List(Of BBSQuizQuestion)
    Friend mListQuizOptions As List(Of String)

    Friend Property QuizTitle() As String
        Get
            Return mQuizTitle
        End Get
        Set(ByVal value As String)
            mQuizTitle = value
        End Set
    End Property
    Friend Property StandardQuestionList() As List(Of BBSQuizQuestion)
        Get
            Return mStandardQuestionList
        End Get
        Set(ByVal value As List(Of BBSQuizQuestion))
            mStandardQuestionList = value
        End Set
    End Property
    Friend Property ListQuizOptions() As List(Of String)
        Get
            Return mListQuizOptions
        End Get
        Set(ByVal value As List(Of String))
            mListQuizOptions = value
        End Set
    End Property

    ''' <summary>
    ''' Path of the package last opened or saved; OpenStandardQuizFile reads the package from here,
    ''' while both save methods only record it.
    ''' </summary>
    Private mCurrentZip As String
    ''' <summary>
    ''' Returns the question list and passes the title out through QuizTitle. If the package has no
    ''' "qq.prilanex" part, both come from a fresh instance, so the list and title are Nothing. A
    ''' file written by SaveListQuizFile also yields a Nothing list, since that save leaves
    ''' StandardQuestionList unset.
    ''' </summary>
    Public Function OpenStandardQuizFile(ByVal Path As String, ByRef QuizTitle As String) As List(Of BBSQuizQuestion)
        Dim quizUEHelper As New BBEQuickQuizUltraExtension
        ' FixCorruptedFile runs before the package is opened and CorruptBBFile after it is closed;
        ' this pairing brackets every package read in this library except the tutorial pages.
        RennerexsBusiness.FixCorruptedFile(Path)
        RennerexsBusiness.Delay(100)

        mCurrentZip = Path
        ' With OpenOrCreate, a path that does not exist at this point gets an empty package
        ' instead of an exception, which leads to the Nothing results described above.
        Dim oPackage As Package = Package.Open(mCurrentZip, FileMode.OpenOrCreate, FileAccess.ReadWrite)
        Dim sUri As String
        Dim part As PackagePart
        Dim currentSerialsFile As String
        Dim pPart As Stream
        Try
        For Each part In oPackage.GetParts
            ' Part URIs start with "/", so dropping the first character lets the name be compared
            ' with the plain part name the save methods produce.
            sUri = part.Uri.OriginalString.Substring(1)
            Select Case sUri
                Case "qq.prilanex"
                    pPart = part.GetStream
                    ' SYVERELSerialize.Deserialize is given a file path, so the part bytes are
                    ' first copied to a fixed temp file; the save methods use the same temp path,
                    ' so an open and a save overwrite each other's copy.
                    Dim bytes() As Byte = New BinaryReader(pPart).ReadBytes(CInt(pPart.Length))
                    IO.File.WriteAllBytes(My.Computer.FileSystem.SpecialDirectories.Temp & "\qq.prilanex", bytes)
                    currentSerialsFile = My.Computer.FileSystem.SpecialDirectories.Temp & "\qq.prilanex"
                    quizUEHelper = New BBEQuickQuizUltraExtension
                    quizUEHelper = SYVERELSerialize.Deserialize(currentSerialsFile)
            End Select
        Next
        Finally
        ' Closing and CorruptBBFile sit in Finally so they run even when reading or deserialising
        ' throws; the exception still reaches the caller.
        oPackage.Close()

        RennerexsBusiness.CorruptBBFile(Path)
        End Try
        QuizTitle = quizUEHelper.QuizTitle
        Return quizUEHelper.StandardQuestionList
    End Function

    ''' <summary>
    ''' Writes the questions and title as one serialized object into a new archive at Path, leaving
    ''' ListQuizOptions Nothing. Nothing is written when Compression.NewArchive returns False.
    ''' </summary>
    Public Sub SaveStandardQuizFile(ByVal Path As String, ByVal QuestionList As List(Of BBSQuizQuestion), ByVal QuizTitle As String)
        Dim quizUEHelper As New BBEQuickQuizUltraExtension
        If Compression.NewArchive(Path) = False Then Exit Sub
        quizUEHelper = New BBEQuickQuizUltraExtension
        quizUEHelper.StandardQuestionList = QuestionList
        quizUEHelper.QuizTitle = QuizTitle
        SYVERELSerialize.Serialize(My.Computer.FileSystem.SpecialDirectories.Temp & "\qq.prilanex", quizUEHelper)
        mCurrentZip = Path
        ' An empty part name is passed, so the part takes the temp file's name, "qq.prilanex",
        ' which is the name OpenStandardQuizFile looks for.
        Compression.AddFileToZip(My.Computer.FileSystem.SpecialDirectories.Temp & "\qq.prilanex", "", SYVERELCompressions.CompressionType.Normal)
        RennerexsBusiness.CorruptBBFile(Path)
    End Sub
    ''' <summary>
    ''' Same archive layout as SaveStandardQuizFile but fills ListQuizOptions and leaves
    ''' StandardQuestionList Nothing; both kinds share one part name, so the file alone does not
    ''' record which kind it holds.
    ''' </summary>
    Public Sub SaveListQuizFile(ByVal Path As String, ByVal QuizOptions As List(Of String), ByVal QuizTitle As String)
        Dim quizUEHelper As New BBEQuickQuizUltraExtension
        If Compression.NewArchive(Path) = False Then Exit Sub
        quizUEHelper = New BBEQuickQuizUltraExtension
        quizUEHelper.ListQuizOptions = QuizOptions
        quizUEHelper.QuizTitle = QuizTitle
        SYVERELSerialize.Serialize(My.Computer.FileSystem.SpecialDirectories.Temp & "\qq.prilanex", quizUEHelper)
        mCurrentZip = Path
        Compression.AddFileToZip(My.Computer.FileSystem.SpecialDirectories.Temp & "\qq.prilanex", "", SYVERELCompressions.CompressionType.Normal)
        RennerexsBusiness.CorruptBBFile(Path)
    End Sub
End Class
''' <summary>
''' Serializable grid document of title, author and a list of columns, each holding its own cells;
''' it also converts between this model and a DataGridView or TreeView, and reads and writes it as a
''' "data.ser" part.
''' </summary>
<Serializable()> Public Class BBERUXSerial
    Private mTitle As String
    Private mAuthor As String
    Private mColumns As List(Of SYVERELStructures.BBSColumn)
    Friend Property Columns() As List(Of SYVERELStructures.BBSColumn)
        Get
            Return mColumns
        End Get
        Set(ByVal value As List(Of SYVERELStructures.BBSColumn))
            mColumns = value
        End Set
    End Property
    Friend Property Title() As String
        Get
            Return mTitle
        End Get
        Set(ByVal value As String)
            mTitle = value
        End Set
    End Property
    Friend Property Author() As String
        Get
            Return mAuthor
        End Get
        Set(ByVal value As String)
            mAuthor = value
        End Set
    End Property
    ''' <summary>
    ''' Returns the columns from the first "data.ser" part and passes title and author out. Returns
    ''' Nothing when no such part exists or when any step throws; each exit path closes the package
    ''' and calls CorruptBBFile before returning.
    ''' </summary>
    Public Function OpenFile(ByVal Path As String, ByRef Title As String, ByRef Author As String) As List(Of SYVERELStructures.BBSColumn)
        RennerexsBusiness.FixCorruptedFile(Path)
        RennerexsBusiness.Delay(100)

        Dim oPackage As Package = Package.Open(Path, FileMode.OpenOrCreate, FileAccess.ReadWrite)
        Dim sUri As String
        Dim part As PackagePart
        Dim currentSerialsFile As String
        Dim pPart As Stream
        Try
            For Each part In oPackage.GetParts
                sUri = part.Uri.OriginalString.Substring(1)
                Select Case sUri

                    Case "data.ser"
                        pPart = part.GetStream
                        Dim bytes() As Byte = New BinaryReader(pPart).ReadBytes(CInt(pPart.Length))
                        IO.File.WriteAllBytes(My.Computer.FileSystem.SpecialDirectories.Temp & "\sers.temp", bytes)
                        currentSerialsFile = My.Computer.FileSystem.SpecialDirectories.Temp & "\sers.temp"
                        Dim ERUXFile As New BBERUXSerial
                        ERUXFile = SYVERELSerialize.Deserialize(currentSerialsFile)
                        ' The package is closed before CorruptBBFile touches the file, because
                        ' this early return skips the closing code after the loop.
                        oPackage.Close()
                        RennerexsBusiness.CorruptBBFile(Path)
                        Title = ERUXFile.Title
                        Author = ERUXFile.Author
                        Return ERUXFile.Columns
                End Select
            Next
            oPackage.Close()

            RennerexsBusiness.CorruptBBFile(Path)
            Return Nothing

        Catch ex As Exception
            oPackage.Close()
            RennerexsBusiness.CorruptBBFile(Path)
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Builds the column model from the grid and hands it to the other SaveFile overload. The grid
    ''' needs at least one row and one column, or the first line throws. Cells of the new-entry row
    ''' are skipped, so each column's RowList holds one cell per committed row, in row order.
    ''' </summary>
    Public Sub SaveFile(ByVal Path As String, ByRef DataGridViewIn As DataGridView, ByVal Title As String,
                        ByVal Author As String, Optional ByVal BacksceneInformation As List(Of SYVERELStructures.BBSColumnBackSceneInformation) = Nothing)


        ' Moving the current cell makes the grid end any edit in progress, so the values read
        ' below include it.
        DataGridViewIn.CurrentCell = DataGridViewIn.Rows(0).Cells(0)
        Dim SColumnList As New List(Of SYVERELStructures.BBSColumn)
        Dim SCell As New SYVERELStructures.BBSCell
        For ColumnCounter As Integer = 0 To DataGridViewIn.ColumnCount - 1
            Dim CellList As New List(Of SYVERELStructures.BBSCell)
            Dim NewColumn As New SYVERELStructures.BBSColumn
            NewColumn.Title = DataGridViewIn.Columns(ColumnCounter).HeaderText
            NewColumn.Width = DataGridViewIn.Columns(ColumnCounter).Width
            ' A column's CellType is its cell template's type, so GetColumnType can classify
            ' columns and cells with the same name test.
            NewColumn.CellType = GetColumnType(DataGridViewIn.Columns(ColumnCounter).CellType)

            For rowCounter As Integer = 0 To DataGridViewIn.RowCount - 1
                If DataGridViewIn.Rows(rowCounter).IsNewRow = True Then
                Else
                    SCell = New SYVERELStructures.BBSCell
                    SCell.Font = DataGridViewIn.Rows(rowCounter).Cells(ColumnCounter).Style.Font
                    SCell.Height = DataGridViewIn.Rows(rowCounter).Height
                    SCell.BackColour = DataGridViewIn.Rows(rowCounter).Cells(ColumnCounter).Style.BackColor
                    SCell.ForeColour = DataGridViewIn.Rows(rowCounter).Cells(ColumnCounter).Style.ForeColor
                    SCell.Value = DataGridViewIn.Rows(rowCounter).Cells(ColumnCounter).Value
                    ' Alignment is stored as its integer value and cast back to
                    ' DataGridViewContentAlignment on load.
                    SCell.Alignment = CInt(DataGridViewIn.Rows(rowCounter).Cells(ColumnCounter).Style.Alignment)
                    If GetColumnType(DataGridViewIn.Rows(rowCounter).Cells(ColumnCounter).GetType) = CellType.Checkbox Then

                        ' A Nothing or False checkbox value fails this comparison, so the grid
                        ' cell is set to False; SCell.Value was already taken above.
                        If Not DataGridViewIn.Rows(rowCounter).Cells(ColumnCounter).Value = True Then
                            DataGridViewIn.Rows(rowCounter).Cells(ColumnCounter).Value = False
                        End If
                    End If
                    If NewColumn.CellType = CellType.Combo Then
                        ' Each combo cell keeps its own item list, so options are saved per cell
                        ' as strings, not per column.
                        Dim dgvCombocell As DataGridViewComboBoxCell = DataGridViewIn.Rows(rowCounter).Cells(ColumnCounter)
                        Dim dgvCombocellOptionsList As New List(Of String)
                        For Each obj In dgvCombocell.Items
                            dgvCombocellOptionsList.Add(CStr(obj))
                        Next
                        SCell.OptionValues = dgvCombocellOptionsList
                    End If
                    CellList.Add(SCell)
                End If
            Next
            NewColumn.RowList = CellList
            SColumnList.Add(NewColumn)
        Next
        SaveFile(Path, SColumnList, Title, Author, BacksceneInformation)
    End Sub

    ''' <summary>
    ''' Writes the model as a single serialized object in part "data.ser" of a new archive; nothing
    ''' is written when Compression.NewArchive returns False.
    ''' </summary>
    Public Sub SaveFile(ByVal Path As String, ByRef Columns As List(Of SYVERELStructures.BBSColumn), ByVal Title As String,
                        ByVal Author As String, Optional ByVal BacksceneInformation As List(Of SYVERELStructures.BBSColumnBackSceneInformation) = Nothing)
        If Compression.NewArchive(Path) = False Then Exit Sub
        Dim ERUX As New BBERUXSerial
        ERUX.Author = Author
        ERUX.Title = Title
        ERUX.Columns = Columns
        SYVERELSerialize.Serialize(My.Computer.FileSystem.SpecialDirectories.Temp & "\data.ser", ERUX)
        Compression.AddFileToZip(My.Computer.FileSystem.SpecialDirectories.Temp & "\data.ser", "", SYVERELCompressions.CompressionType.Normal)
        RennerexsBusiness.CorruptBBFile(Path)
    End Sub

    ''' <summary>
    ''' Rebuilds the grid from the model: one column of the matching kind per entry, then each
    ''' cell's value and style, then one extra empty row at the end.
    ''' </summary>
    Public Sub DatabaseToDataGridView(ByVal ColumnList As List(Of SYVERELStructures.BBSColumn), ByVal DataGridViewIn As DataGridView, Optional ByRef BacksceneInformation As List(Of SYVERELStructures.BBSColumnBackSceneInformation) = Nothing)
        Dim SkipFixAllRows As Boolean
        ' Clearing may throw; the failure is ignored and loading continues on whatever the grid
        ' still holds.
        Try
            DataGridViewIn.Columns.Clear()
            DataGridViewIn.Rows.Clear()
        Catch ex As Exception

        End Try
        For ColumnCounter As Integer = 0 To ColumnList.Count - 1
            If ColumnList(ColumnCounter).CellType = CellType.Checkbox Then
                Dim NewDataCheckBox As New DataGridViewCheckBoxColumn
                NewDataCheckBox.HeaderText = ColumnList(ColumnCounter).Title
                NewDataCheckBox.Width = ColumnList(ColumnCounter).Width
                DataGridViewIn.Columns.Add(NewDataCheckBox)
            ElseIf ColumnList(ColumnCounter).CellType = CellType.Combo Then

                Dim newdatacombo As New DataGridViewComboBoxColumn
                newdatacombo.HeaderText = ColumnList(ColumnCounter).Title
                newdatacombo.Width = ColumnList(ColumnCounter).Width
                DataGridViewIn.Columns.Add(newdatacombo)

            ElseIf ColumnList(ColumnCounter).CellType = CellType.Image Then

                Dim newdataimage As New DataGridViewImageColumn
                newdataimage.HeaderText = ColumnList(ColumnCounter).Title
                newdataimage.Width = ColumnList(ColumnCounter).Width
                DataGridViewIn.Columns.Add(newdataimage)

            Else
                Dim newdatacolumn As New DataGridViewTextBoxColumn
                newdatacolumn.HeaderText = ColumnList(ColumnCounter).Title
                newdatacolumn.Width = ColumnList(ColumnCounter).Width
                DataGridViewIn.Columns.Add(newdatacolumn)
            End If
            ' Rows are added only until the flag is set at the last cell of the first column that
            ' has cells. Example: column 0 with 3 cells adds a row at indexes 0 and 1 and, being
            ' column 0, one more at 2, giving 3 rows; later columns add none and fill those rows,
            ' so every column is expected to have the same count.
            For rowcounter As Integer = 0 To ColumnList(ColumnCounter).RowList.Count - 1
                If SkipFixAllRows = True Then
                Else
                    If rowcounter = ColumnList(ColumnCounter).RowList.Count - 1 Then
                        SkipFixAllRows = True

                        If ColumnCounter = 0 Then
                            DataGridViewIn.Rows.Add(1)
                        End If
                    Else
                        DataGridViewIn.Rows.Add(1)
                    End If
                End If
                Dim NewCell As SYVERELStructures.BBSCell = ColumnList(ColumnCounter).RowList(rowcounter)

                ' Row height is set from each cell in turn, so the last column's cell decides the
                ' row's final height.
                DataGridViewIn.Rows(rowcounter).Height = NewCell.Height
                DataGridViewIn.Rows(rowcounter).Cells(ColumnCounter).Style.BackColor = NewCell.BackColour
                DataGridViewIn.Rows(rowcounter).Cells(ColumnCounter).Style.ForeColor = NewCell.ForeColour
                DataGridViewIn.Rows(rowcounter).Cells(ColumnCounter).Value = NewCell.Value
                DataGridViewIn.Rows(rowcounter).Cells(ColumnCounter).Style.Font = NewCell.Font
                DataGridViewIn.Rows(rowcounter).Cells(ColumnCounter).Style.Alignment = CType(NewCell.Alignment, DataGridViewContentAlignment)
                ' Options are added after the value is assigned, and each cell gets only the
                ' options saved with it.
                If ColumnList(ColumnCounter).CellType = CellType.Combo Then
                    Dim NewCombo As DataGridViewComboBoxCell = DataGridViewIn.Rows(rowcounter).Cells(ColumnCounter)
                    For Each obj In NewCell.OptionValues
                        NewCombo.Items.Add(CStr(obj))
                    Next
                End If
            Next
        Next

        DataGridViewIn.Rows.Add(1)
        DataGridViewIn.Refresh()
    End Sub

    ''' <summary>
    ''' Adds one node per record, "Record 1", "Record 2" and so on, each with one child per column
    ''' holding that cell's text. The record count comes from the first column, so ColumnList must
    ''' not be empty and other columns need at least as many cells. Existing nodes are kept and new
    ''' ones appended.
    ''' </summary>
    Public Sub DatabaseToTreeView(ByVal ColumnList As List(Of SYVERELStructures.BBSColumn), ByVal Treeview As TreeView)
        Dim tvNode As TreeNode
        Dim tvLeaf As TreeNode
        Dim RowCount As Integer = ColumnList(0).RowList.Count
        For RowCounter As Integer = 0 To RowCount - 1
            tvNode = New TreeNode
            tvNode.Text = "Record " & RowCounter + 1
            For Each column In ColumnList
                tvLeaf = New TreeNode
                If column.RowList(RowCounter).Value Is Nothing Then
                    tvLeaf.Text = ""
                Else
                    tvLeaf.Text = column.RowList(RowCounter).Value.ToString
                End If
                tvNode.Nodes.Add(tvLeaf)
            Next
            Treeview.Nodes.Add(tvNode)
            tvNode.ExpandAll()
        Next
    End Sub

    ''' <summary>
    ''' Classifies by whether the type's full name contains a cell class name; anything matching
    ''' none, including a column type, counts as Text.
    ''' </summary>
    Public Function GetColumnType(ByVal s As System.Type) As CellType
        If s.ToString.Contains("DataGridViewComboBoxCell") = True Then
            Return CellType.Combo
        ElseIf s.ToString.Contains("DataGridViewCheckBoxCell") = True Then
            Return CellType.Checkbox
        ElseIf s.ToString.Contains("DataGridViewImageCell") = True Then
            Return CellType.Image
        Else
            Return CellType.Text
        End If
    End Function
End Class
''' <summary>
''' Serializable slide of control objects and a background image, stored directly as one serialized
''' file without a package.
''' </summary>
<Serializable()> Public Class BBESlideAwaySlideExtension
    Friend mControls As Object
    Friend mBackground As Image

    ''' <summary>
    ''' The field is declared As Object while this property exposes it as List(Of Object), relying
    ''' on implicit conversion both ways.
    ''' </summary>
    Friend Property Controls() As List(Of Object)
        Get
            Return mControls
        End Get
        Set(ByVal value As List(Of Object))
            mControls = value
        End Set
    End Property
    Friend Property Background() As Image
        Get
            Return mBackground
        End Get
        Set(ByVal value As Image)
            mBackground = value
        End Set
    End Property

    ''' <summary>
    ''' Reads the whole slide from Filename, which must hold an object written by SaveSlide, and
    ''' passes both members out.
    ''' </summary>
    Public Sub OpenSlide(ByVal Filename As String, ByRef Controls As List(Of Object), ByRef Background As Image)
        Dim SlideObjects As New BBESlideAwaySlideExtension
        SlideObjects = SYVERELSerialize.Deserialize(Filename)
        Controls = SlideObjects.Controls
        Background = SlideObjects.Background
    End Sub

    Public Sub SaveSlide(ByVal Filename As String, ByVal Controls As List(Of Object), ByVal Background As Image)
        Dim SlideObjects As New BBESlideAwaySlideExtension
        SlideObjects.Controls = Controls
        SlideObjects.Background = Background
        SYVERELSerialize.Serialize(Filename, SlideObjects)
    End Sub
End Class
''' <summary>
''' Serializable tutorial page (contents plus a content type string) with a two-step write: SaveFile
''' puts each page in a temp Write folder, CompileTutorial packs them all into one archive, and
''' LoadFile extracts one page by number through a temp Read folder.
''' </summary>
<Serializable()> Public Class BBETutorialMasterSerials
    Friend rtfStuff As Object
    Friend typeOfFile As String
    Private mCurrentZip As String
    Friend Property tutorialContents() As Object
        Get
            Return rtfStuff
        End Get
        Set(ByVal value As Object)
            rtfStuff = value
        End Set
    End Property
    Friend Property ContentType() As String
        Get
            Return typeOfFile
        End Get

        Set(ByVal value As String)
            typeOfFile = value
        End Set
    End Property

    ''' <summary>
    ''' Each call writes a new page file, numbered from 0 at the first free name. Example: with
    ''' Page0.serials and Page1.serials present, this call writes Page2.serials. The Write folder
    ''' must be flushed between tutorials, or old pages carry into the next compile.
    ''' </summary>
    Public Sub SaveFile(ByVal TutorialData As Object, ByVal ContentType As String)
        Dim SerialsFile As String
        Dim PageCount As Integer
        pd = New BBETutorialMasterSerials
        pd.ContentType = ContentType
        pd.tutorialContents = TutorialData
        My.Computer.FileSystem.CreateDirectory(My.Computer.FileSystem.SpecialDirectories.Temp & "\Rennerex's Business\Tutorial Master\Write")
        While My.Computer.FileSystem.FileExists(My.Computer.FileSystem.SpecialDirectories.Temp & "\Rennerex's Business\Tutorial Master\Write\" & "Page" & PageCount & ".serials")
            PageCount += 1
        End While
        SerialsFile = My.Computer.FileSystem.SpecialDirectories.Temp & "\Rennerex's Business\Tutorial Master\Write\" & "Page" & PageCount & ".serials"
        SYVERELSerialize.Serialize(SerialsFile, pd)
    End Sub

    ''' <summary>
    ''' Deletes any existing file at Filename, then adds every .serials file in the Write folder as
    ''' its own part. Names written by SaveFile have no spaces, so their parts stay "PageN.serials",
    ''' which LoadFile matches.
    ''' </summary>
    Public Sub CompileTutorial(ByVal Filename As String)
        NewArchive(Filename)
        For Each s In My.Computer.FileSystem.GetFiles(My.Computer.FileSystem.SpecialDirectories.Temp & "\Rennerex's Business\Tutorial Master\Write", FileIO.SearchOption.SearchTopLevelOnly, "*.serials")
            Dim item = s
            ' 0 selects CompressionOption.Maximum in AddFileToZip.
            AddFileToZip(item, "", 0)
        Next
    End Sub

    ''' <summary>
    ''' DeleteDirectory throws if the folder does not exist, so both flush methods need a prior load
    ''' or save to have created it.
    ''' </summary>
    Public Sub FlushTutorialRead()
        My.Computer.FileSystem.DeleteDirectory(My.Computer.FileSystem.SpecialDirectories.Temp & "\Rennerex's Business\Tutorial Master\Read", FileIO.DeleteDirectoryOption.DeleteAllContents)
    End Sub
    Public Sub FlushTutorialWrite()
        My.Computer.FileSystem.DeleteDirectory(My.Computer.FileSystem.SpecialDirectories.Temp & "\Rennerex's Business\Tutorial Master\Write", FileIO.DeleteDirectoryOption.DeleteAllContents)

    End Sub
    ''' <summary>
    ''' Holds the page last written by SaveFile or read by LoadFile.
    ''' </summary>
    Private pd As BBETutorialMasterSerials
    ''' <summary>
    ''' Passes out the contents and content type of page TutorialPageNumber, counting from 0 as
    ''' SaveFile does. If no part matches, TutorialData and ContentType keep the values the caller
    ''' passed in.
    ''' </summary>
    Public Sub LoadFile(ByVal path As String, ByRef TutorialData As Object, ByVal TutorialPageNumber As Integer, ByRef ContentType As String)
        ' Deletion fails when the Read folder does not exist yet; that is ignored and the folder
        ' is recreated below.
        Try
            My.Computer.FileSystem.DeleteDirectory(My.Computer.FileSystem.SpecialDirectories.Temp & "\Rennerex's Business\Tutorial Master\Read", FileIO.DeleteDirectoryOption.DeleteAllContents)
        Catch ex As Exception

        End Try

        My.Computer.FileSystem.CreateDirectory(My.Computer.FileSystem.SpecialDirectories.Temp & "\Rennerex's Business\Tutorial Master\Read")

        mCurrentZip = path
        Dim oPackage As Package = Package.Open(mCurrentZip, FileMode.OpenOrCreate, FileAccess.ReadWrite)
        Dim sUri As String
        Dim part As PackagePart
        Dim currentSerialsFile As String
        Dim pPart As Stream
        Try
        For Each part In oPackage.GetParts
            sUri = part.Uri.OriginalString.Substring(1)
            ' Part names are matched ignoring case, so "page3.serials" and "Page3.serials" both
            ' match page 3.
            If String.Equals(sUri, "Page" & CStr(TutorialPageNumber) & ".serials", StringComparison.OrdinalIgnoreCase) Then
                pPart = part.GetStream
                Dim bytes() As Byte = New BinaryReader(pPart).ReadBytes(CInt(pPart.Length))
                IO.File.WriteAllBytes(My.Computer.FileSystem.SpecialDirectories.Temp & "\Rennerex's Business\Tutorial Master\Read\" & "sers." & TutorialPageNumber & ".temp", bytes)
                currentSerialsFile = My.Computer.FileSystem.SpecialDirectories.Temp & "\Rennerex's Business\Tutorial Master\Read\" & "sers." & TutorialPageNumber & ".temp"
                pd = New BBETutorialMasterSerials
                pd = SYVERELSerialize.Deserialize(currentSerialsFile)
                TutorialData = pd.tutorialContents
                ContentType = pd.ContentType
            End If
        Next
        Finally
        oPackage.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Only removes the target and records its path; the package itself is created by the first
    ''' AddFileToZip call through OpenOrCreate.
    ''' </summary>
    Private Sub NewArchive(ByVal Filename As String)
        If My.Computer.FileSystem.FileExists(Filename) = True Then
            My.Computer.FileSystem.DeleteFile(Filename)
        End If
        mCurrentZip = Filename
    End Sub

    ''' <summary>
    ''' Opens the archive, adds the file as a new part and closes it again on every call, so parts
    ''' accumulate across calls. CreatePart throws if a part with that name already exists. compress
    ''' 0 maps to Maximum, 1 to Normal, any other value to Fast; the content type is always
    ''' "application/rtf".
    ''' </summary>
    Private Function AddFileToZip(ByVal filePath As String, Optional ByVal partUri As String = "", Optional ByVal compress As Integer = 0) As SYVERELArchiveFile
        Dim sFile As New SYVERELArchiveFile(filePath)
        Dim BytesInFile As Byte()
        Dim NewBytes As Byte()
        Dim pPackage As Package
        Dim sContentType As String
        Dim pUri As Uri
        Dim pPart As PackagePart
        pPackage = Package.Open(mCurrentZip, FileMode.OpenOrCreate, FileAccess.ReadWrite)
        If partUri <> "" Then
            ' A supplied part name only has backslashes turned into slashes, so it must already be
            ' a valid relative part URI.
            partUri = CStr(partUri).Replace("\", "/")
        Else
            partUri = "/" & Path.GetFileName(filePath)
            partUri = partUri.Replace(" ", "_")
        End If
        pUri = New Uri(partUri, UriKind.Relative)
        sContentType = "application/rtf"
        Select Case compress
            Case 0
                pPart = pPackage.CreatePart(pUri, sContentType, CompressionOption.Maximum)
            Case 1
                pPart = pPackage.CreatePart(pUri, sContentType, CompressionOption.Normal)
            Case Else
                pPart = pPackage.CreatePart(pUri, sContentType, CompressionOption.Fast)
        End Select
        Dim bytes() As Byte = System.IO.File.ReadAllBytes(filePath)
        ' Each added file overwrites the package's Modified property, so the last file added sets
        ' it.
        pPart.Package.PackageProperties.Modified = sFile.Modified
        pPart.GetStream().Write(bytes, 0, bytes.Length)
        sFile.Uri = partUri
        pPackage.Close()
        ' After the package is closed, a copy of the byte at index 67 is appended to the source
        ' file on disk; the packaged part was written before and lacks that byte. The source must
        ' be at least 68 bytes long or the index throws, and each call grows it by one byte.
        BytesInFile = My.Computer.FileSystem.ReadAllBytes(filePath)
        NewBytes = My.Computer.FileSystem.ReadAllBytes(filePath)
        Array.Resize(BytesInFile, BytesInFile.Length + 1)
        BytesInFile(BytesInFile.Length - 1) = NewBytes(67)
        My.Computer.FileSystem.WriteAllBytes(filePath, BytesInFile, False)
        Return sFile
    End Function
End Class
