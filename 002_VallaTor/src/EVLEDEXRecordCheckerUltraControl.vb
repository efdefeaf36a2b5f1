' Extends a grid so it can be filled from and saved to comma-delimited text or .rux files,
' searched, edited through colour, font and image dialogs, and copied to and from the clipboard.
' Text loading goes through StringToContents, which splits each line with CsvFields and builds
' columns from the header line, where a name starting with "bool" gives a checkbox column. Text
' saving goes through ReturnStringOfContents, which quotes fields with CsvField so that saved text
' splits back into the same fields. The search methods share SearchCells and move CurrentCell to
' the row it finds, and CheckUncheckColumnAutomatically relies on that move. Whenever a context
' menu is assigned it gains an image item, which is enabled only while the current cell is an
' image cell.
Imports System.ComponentModel
Imports System.Windows.Forms
Imports EvdeNia
Imports ObneTor


Public Class EVLEDEXRecordCheckerUltraControl
    Inherits DataGridView

    ''' <summary>
    ''' Creates the image menu item once so every later menu assignment reuses the same item; the
    ''' dialog colours start as dark grey with white text.
    ''' </summary>
    Public Sub New()
        MyContext = ContextMenuStrip
        ImageContextItem = New ToolStripMenuItem()
        Me.DialogBackColour = Color.FromArgb(255, 51, 51, 51)
        Me.DialogForeColour = Color.White
    End Sub

    ''' <summary>
    ''' Returned by GetCellType; numbering starts at 1.
    ''' </summary>
    Public Enum CellType
        Text = 1
        Checkbox = 2
        Combo = 3
        Image = 4
    End Enum
    Private ImageContextItem As ToolStripMenuItem
    ''' <summary>
    ''' WithEvents lets ContextOpened follow whichever menu is stored here, so ContextChanged must
    ''' keep it in step with ContextMenuStrip.
    ''' </summary>
    Private WithEvents MyContext As ContextMenuStrip
    Private mDatabaseTitle As String
    Private mDatabaseAuthor As String
    Private _DialogBackColour As Color
    Private _DialogForeColour As Color

    <Category("Appearance"), _
    Description("Describes the colour of the background in any BBDialogs")> _
    Public Property DialogBackColour As Color
        Get
            Return _DialogBackColour
        End Get
        Set(value As Color)
            _DialogBackColour = value
        End Set
    End Property

    <Category("Appearance"), _
    Description("Describes the colour of the foreground in any BBDialogs")> _
    Public Property DialogForeColour As Color
        Get
            Return _DialogForeColour
        End Get
        Set(value As Color)
            _DialogForeColour = value
        End Set
    End Property

    ''' <summary>
    ''' The setter raises TitleChanged on every assignment, even when the value is the same; the
    ''' title is also passed to the .rux load and save calls.
    ''' </summary>
    Public Property DatabaseTitle As String
        Get
            Return mDatabaseTitle
        End Get
        Set(value As String)
            mDatabaseTitle = value
            RaiseEvent TitleChanged(value)
        End Set
    End Property

    ''' <summary>
    ''' Raises AuthorChanged on every assignment, like DatabaseTitle.
    ''' </summary>
    Public Property DatabaseAuthor As String
        Get
            Return mDatabaseAuthor
        End Get
        Set(value As String)
            mDatabaseAuthor = value
            RaiseEvent AuthorChanged(value)
        End Set
    End Property

    Public Event TitleChanged(Title As String)

    Public Event AuthorChanged(Author As String)

    ''' <summary>
    ''' Needs a current cell; the dialog opens on the cell's existing colour, and cancelling leaves
    ''' the cell unchanged.
    ''' </summary>
    Public Sub ChangeCellBackColour()
        Dim accDialog As New ColorDialog
        accDialog.Color = CurrentCell.Style.BackColor
        If accDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
            CurrentCell.Style.BackColor = accDialog.Color
        End If
    End Sub

    Public Sub ChangeCellForeColour()
        Dim accDialog As New ColorDialog
        accDialog.Color = CurrentCell.Style.ForeColor
        If accDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
            CurrentCell.Style.ForeColor = accDialog.Color
        End If
    End Sub

    ''' <summary>
    ''' ShowColor is on, so one dialog sets both the font and the text colour, and OK writes both
    ''' back together.
    ''' </summary>
    Public Sub ChangeCellFont()
        Dim accDialog As New FontDialog
        accDialog.ShowColor = True
        accDialog.Color = CurrentCell.Style.ForeColor
        accDialog.Font = CurrentCell.Style.Font
        If accDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
            CurrentCell.Style.ForeColor = accDialog.Color
            CurrentCell.Style.Font = accDialog.Font
        End If
    End Sub

    ''' <summary>
    ''' Runs from the image item that ContextChanged adds. A cell holding something other than an
    ''' image fails the cast, and the catch shows a message without changing the cell; an empty cell
    ''' passes Nothing to the dialog.
    ''' </summary>
    Private Sub ImageEdit()
        Try
            Dim tempImage As Image = Nothing
            tempImage = DirectCast(CurrentCell.Value, Image)
            tempImage = SYVERELDisplays.BBEditImageDialog(DialogForeColour, DialogBackColour, tempImage)
            CurrentCell.Value = tempImage
        Catch ex As Exception
            MsgBox("There seems to be an issue with this cell")
        End Try

    End Sub

    ''' <summary>
    ''' Clears all columns and leaves one row before loading. Any name not ending in ".rux" is read
    ''' as comma text, whatever its extension.
    ''' </summary>
    Public Sub OpenFile(Filename As String, Optional Password As String = "")
        Me.RowCount = 1
        Me.ColumnCount = 0
        Dim accFile As String
        Dim TextBoxPadding As New List(Of Integer)
        accFile = Nothing
        Dim SplitChar As String = ","
        ' EndsWith is case-sensitive here, so a name ending ".RUX" takes the text path.
        If Filename.EndsWith(".rux") Then
            Dim accBBERUXSerial As New BBERUXSerial
            Dim accSCList As List(Of BBSColumn) = accBBERUXSerial.OpenFile(Filename, Me.DatabaseTitle, Me.DatabaseAuthor)
            accBBERUXSerial.DatabaseToDataGridView(accSCList, Me, Nothing)
        Else
            accFile = My.Computer.FileSystem.ReadAllText(Filename)
            Me.StringToContents(accFile, SplitChar, TextBoxPadding)
        End If
        EditMode = DataGridViewEditMode.EditOnEnter
    End Sub

    ''' <summary>
    ''' A name ending in neither ".rux" nor ".csv" writes nothing; the .csv path overwrites any
    ''' existing file.
    ''' </summary>
    Public Sub SaveFile(Filename As String, Optional StickyEncryptEnabled As Boolean = False, Optional Password As String = "")
        If Filename.EndsWith(".rux") Then
            Dim accBBERUXSerial As New BBERUXSerial
            accBBERUXSerial.SaveFile(Filename, Me, Me.DatabaseTitle, Me.DatabaseAuthor, Nothing)
        ElseIf Filename.EndsWith(".csv") Then
            My.Computer.FileSystem.WriteAllText(Filename, ReturnStringOfContents(","), False)
        End If
    End Sub

    Public Sub SpellChecker()
        Dim BBMSCDS3W As New SYVERELSpellingChecker
        BBMSCDS3W.SpellCheckerWithDialog(Me)
    End Sub

    Public Sub StringToContents(fString As String, spliter As String, Optional o As List(Of Integer) = Nothing)
        Dim BackupRich As New RichTextBox With {.Text = fString}
        Dim SplitString() As String
        Dim accChkBox As DataGridViewCheckBoxColumn
        Dim accColumn As DataGridViewColumn
        Dim cellOl As DataGridViewCell
        For i As Integer = 0 To BackupRich.Lines.Length - 2 'changed to -2 because of extra new line at end of file
            SplitString = CsvFields(BackupRich.Lines(i), spliter)
            If i = 0 Then 'for titles
                For t As Integer = 0 To SplitString.Length - 1
                    ' The "bool" prefix is stripped from the header text but kept in Name, which
                    ' GetCellValue and the row loop test. For example, "boolDone" shows as "Done"
                    ' with Name "boolDone".
                    If SplitString(t).StartsWith("bool") Then
                        accChkBox = New DataGridViewCheckBoxColumn
                        accChkBox.HeaderText = SplitString(t).Substring(4, SplitString(t).Length - 4)
                        accChkBox.Name = SplitString(t)
                        accChkBox.Resizable = DataGridViewTriState.True
                        accChkBox.SortMode = DataGridViewColumnSortMode.Automatic
                        Me.Columns.Add(accChkBox)
                    Else
                        accColumn = New DataGridViewColumn
                        cellOl = New DataGridViewTextBoxCell
                        Dim Stuff As DataGridViewCell = cellOl
                        Stuff = Nothing
                        accColumn.SortMode = DataGridViewColumnSortMode.Automatic
                        accColumn.Resizable = DataGridViewTriState.True
                        accColumn.CellTemplate = cellOl
                        accColumn.HeaderText = SplitString(t)
                        accColumn.Name = SplitString(t)
                        Me.Columns.Add(accColumn)
                    End If

                Next
            Else
                Me.Rows.Add()
                For p As Integer = 0 To SplitString.Length - 1
                    ' Or and And do not short-circuit, so Columns(p) is always evaluated. "False"
                    ' becomes Boolean False in any column, and an empty field becomes False only
                    ' in a bool column. "True" becomes Boolean True only in a bool column, so
                    ' "True" in a text column stays a string while "False" there does not.
                    If SplitString(p) = "False" Or (SplitString(p) = Nothing And Me.Columns(p).Name.StartsWith("bool")) Then
                        Me.Item(p, i - 1).Value = False
                    ElseIf SplitString(p) = "True" And Me.Columns(p).Name.StartsWith("bool") Then
                        Me.Item(p, i - 1).Value = True
                    Else
                        Me.Item(p, i - 1).Value = SplitString(p)
                    End If
                Next
            End If
        Next
    End Sub

    ''' <summary>
    ''' Name serves as both column name and header; the column gets a text cell even if its name
    ''' starts with "bool".
    ''' </summary>
    Public Sub AddColumn(Name As String)
        Me.Columns.Add(Name, Name)
    End Sub

    ''' <summary>
    ''' When nothing matches, the selection is left where it was.
    ''' </summary>
    Public Sub SelectSearchCells(SearchTerm As String, Column As Integer, Optional StartPosition As Integer = 0)
        Dim accNumber As Integer = SearchCells(SearchTerm, Column, StartPosition)
        If accNumber <> -1 Then
            Me.CurrentCell = Me.Item(Column, accNumber)
        End If

    End Sub

    ''' <summary>
    ''' Every column is searched from the same start row and each hit moves CurrentCell, so the
    ''' match in the highest-numbered column with a hit is the one left selected.
    ''' </summary>
    Public Sub SelectSearchAllCells(SearchTerm As String, Optional StartPosition As Integer = 0)
        For i As Integer = 0 To Me.Columns.Count - 1
            Dim accNumber As Integer = SearchCells(SearchTerm, i, StartPosition)
            If accNumber <> -1 Then
                Me.CurrentCell = Me.Item(i, accNumber)
            End If
        Next

    End Sub

    ''' <summary>
    ''' With no current cell, reading ColumnIndex throws, and the last column is removed instead.
    ''' </summary>
    Public Sub RemoveColumn()
        Try
            RemoveColumn(CurrentCell.ColumnIndex)
        Catch ex As Exception
            RemoveColumn(Me.Columns.Count - 1)
        End Try
    End Sub

    ''' <summary>
    ''' A bad index, including any index when no columns remain, is reported on the console and
    ''' nothing is removed.
    ''' </summary>
    Public Sub RemoveColumn(Index As Integer)
        Try
            Columns.RemoveAt(Index)
        Catch ex As Exception
            Console.WriteLine("Index is out of bounds")
        End Try
    End Sub

    ''' <summary>
    ''' Searches the current column from the row below the current one, then toggles the check
    ''' column on whatever row is then current. If nothing matches, the original row is toggled. A
    ''' value that compares equal to True becomes False, and any other value, including empty,
    ''' becomes True.
    ''' </summary>
    Public Sub CheckUncheckColumnAutomatically(SearchTerm As String, AutoCheckColumn As Integer)
        Dim ColumnToSearch As Integer = CurrentCell.ColumnIndex
        If CurrentCell.RowIndex + 1 <= Rows.Count Then
            SelectSearchCells(SearchTerm, ColumnToSearch, CurrentCell.RowIndex + 1)
            If Item(AutoCheckColumn, CurrentCell.RowIndex).Value = True Then
                Item(AutoCheckColumn, CurrentCell.RowIndex).Value = False
            Else
                Item(AutoCheckColumn, CurrentCell.RowIndex).Value = True
            End If
        Else
            SelectSearchCells(SearchTerm, ColumnToSearch)
            If Item(AutoCheckColumn, CurrentCell.RowIndex).Value = True Then
                Item(AutoCheckColumn, CurrentCell.RowIndex).Value = False
            Else
                Item(AutoCheckColumn, CurrentCell.RowIndex).Value = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Setting ColumnCount to 0 drops every column and all cell data.
    ''' </summary>
    Public Sub NewFile()
        ColumnCount = 0
    End Sub

    ''' <summary>
    ''' Joins the selected values, in SelectedCells order and with no separator, and clears each
    ''' cell that joined without error. If the text ends up empty or Nothing, SetText throws, and
    ''' the catch tries to cut the first selected cell as an image instead.
    ''' </summary>
    Public Sub Cut()
        Try
            Dim accString As String = Nothing
            For i As Integer = 0 To SelectedCells.Count - 1
                Try
                    accString &= SelectedCells(i).Value
                    SelectedCells(i).Value = Nothing
                Catch ex As Exception

                End Try
            Next
            My.Computer.Clipboard.SetText(accString)
        Catch ex As Exception
            Dim accImage As Image = Nothing
            Try
                accImage = DirectCast(SelectedCells(0).Value, Image)
                SelectedCells(0).Value = Nothing
            Catch ex2 As Exception

            End Try
            If accImage IsNot Nothing Then My.Computer.Clipboard.SetImage(accImage)
        End Try
    End Sub

    ''' <summary>
    ''' Works like Cut but leaves the cells unchanged.
    ''' </summary>
    Public Sub Copy()
        Try
            Dim accString As String = Nothing
            For i As Integer = 0 To SelectedCells.Count - 1
                Try
                    accString &= SelectedCells(i).Value
                Catch ex As Exception

                End Try
            Next
            My.Computer.Clipboard.SetText(accString)
        Catch ex As Exception
            Dim accImage As Image = Nothing
            Try
                accImage = DirectCast(SelectedCells(0).Value, Image)
            Catch ex2 As Exception

            End Try
            If accImage IsNot Nothing Then My.Computer.Clipboard.SetImage(accImage)
        End Try
    End Sub

    ''' <summary>
    ''' Only the first selected cell receives the text. Any exception, such as having no selected
    ''' cell, shows the same clipboard message.
    ''' </summary>
    Public Sub Paste()
        Try
            SelectedCells(0).Value = My.Computer.Clipboard.GetText
        Catch ex As Exception
            MsgBox("There is nothing on the clipboard", MsgBoxStyle.Information + MsgBoxStyle.OkOnly)
        End Try
    End Sub

    ''' <summary>
    ''' Returns the value as text. An empty cell in a bool column yields False, which CStr later
    ''' saves as "False"; an empty cell in another column, or a bad index, yields Nothing, which
    ''' saves as an empty field.
    ''' </summary>
    Public Function GetCellValue(Column As Integer, Row As Integer)
        Try
            If Me.Columns.Item(Column).Name.StartsWith("bool") Then
                Try
                    Return Item(Column, Row).Value.ToString
                Catch ex As Exception
                    Return False
                End Try
            Else
                Return Item(Column, Row).Value.ToString
            End If
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    Public Function ReturnStringOfContents(splitter As String) As String
        ' Moving the current cell ends any edit in progress so its value is read. It also means
        ' the grid needs at least one row and one column.
        Me.CurrentCell = Me.Rows(0).Cells(0)
        Dim acc As String = Nothing
        Dim retString As String = Nothing, columnIndex As Integer, rowIndex As Integer
        ' The last row is never written. Inside this loop rowIndex stays below RowCount - 1, so
        ' every written row ends with vbNewLine, the trailing line that StringToContents skips.
        While rowIndex <> Me.RowCount - 1
            columnIndex = 0
            While columnIndex <> Me.ColumnCount
                If columnIndex = Me.ColumnCount - 1 Then
                    If rowIndex = Me.RowCount - 1 Then
                        acc &= CsvField(GetCellValue(columnIndex, rowIndex), splitter)
                    Else
                        acc &= CsvField(GetCellValue(columnIndex, rowIndex), splitter) & vbNewLine
                    End If

                Else
                    acc &= CsvField(GetCellValue(columnIndex, rowIndex), splitter) & splitter
                End If
                columnIndex += 1
            End While
            rowIndex += 1
        End While
        retString = Nothing
        ' The header line is built after the body but placed first. For example, columns A and
        ' boolB with one data row ("x", empty) give "A,boolB", a newline, then "x,False" and a
        ' newline.
        For i As Integer = 0 To Me.ColumnCount - 1
            If i = Me.ColumnCount - 1 Then
                retString &= CsvField(Me.Columns.Item(i).Name, splitter) & vbNewLine
            Else
                retString &= CsvField(Me.Columns.Item(i).Name, splitter) & splitter
            End If
        Next
        Return retString & acc
    End Function

    ''' <summary>
    ''' A value holding the splitter or a quote is written in quotes, with its own quotes doubled,
    ''' so it reads back as one field.
    ''' </summary>
    Private Shared Function CsvField(Value As Object, splitter As String) As String
        Dim Field As String = CStr(Value)
        ' For example, with a comma splitter, a,b becomes "a,b" in quotes, and say "hi" becomes
        ' "say ""hi""" with its quotes doubled. A Nothing value stays Nothing and joins as an
        ' empty field.
        If Field IsNot Nothing AndAlso (Field.Contains(splitter) Or Field.Contains("""")) Then Return """" & Field.Replace("""", """""") & """"
        Return Field
    End Function

    ''' <summary>
    ''' Splits one line into its fields. A line with no field in quotes is split as it always was.
    ''' </summary>
    Private Shared Function CsvFields(Line As String, spliter As String) As String()
        ' Only a line that starts with a quote or contains the splitter followed by a quote goes
        ' to the parser. For example, x,"a,b" parses to the two fields x and a,b. TrimWhiteSpace
        ' is off so that spaces are kept, matching Split.
        If Not Line.StartsWith("""") And Not Line.Contains(spliter & """") Then Return Split(Line, spliter)
        Using Parser As New FileIO.TextFieldParser(New IO.StringReader(Line)) With {.HasFieldsEnclosedInQuotes = True, .TrimWhiteSpace = False}
            Parser.SetDelimiters(spliter)
            Return Parser.ReadFields
        End Using
    End Function

    ''' <summary>
    ''' A start equal to the last row index wraps to 0. For example, with 5 rows and start 4, the
    ''' search runs from row 0. Matching is a case-insensitive substring test; empty cells throw on
    ''' ToString and are skipped. The result is the first matching row at or after the start, or -1.
    ''' </summary>
    Public Function SearchCells(SearchTerm As String, Column As Integer, Optional StartPosition As Integer = 0) As Integer
        If StartPosition = Rows.Count - 1 Then
            StartPosition = 0
        End If
        For i As Integer = StartPosition To Rows.Count - 1
            Try
                If LCase(Me.Item(Column, i).Value.ToString).Contains(LCase(SearchTerm)) Then
                    Return i
                End If
            Catch ex As Exception

            End Try
        Next
        Return -1
    End Function

    ''' <summary>
    ''' Matching is on the type's name text, so any type whose name contains one of these names
    ''' counts as that kind; everything else is Text.
    ''' </summary>
    Public Function GetCellType(s As Type) As CellType
        If s.ToString.Contains("DataGridViewComboBoxCell") Then
            Return CellType.Combo
        ElseIf s.ToString.Contains("DataGridViewCheckBoxCell") Then
            Return CellType.Checkbox
        ElseIf s.ToString.Contains("DataGridViewImageCell") Then
            Return CellType.Image
        Else
            Return CellType.Text
        End If
    End Function

    ''' <summary>
    ''' Runs on every menu assignment and appends another separator and the shared item to the new
    ''' menu. Removing before adding keeps exactly one Click handler. Assigning Nothing throws at
    ''' Items, and the exception is swallowed.
    ''' </summary>
    Private Sub ContextChanged() Handles MyBase.ContextMenuStripChanged
        Try
            MyContext = Me.ContextMenuStrip
            Dim accToolStripSeperator As New ToolStripSeparator()
            Me.ContextMenuStrip.Items.Add(accToolStripSeperator)
            ImageContextItem.Text = "Edit image"
            ImageContextItem.Image = My.Resources.VSProject_imagefile2
            RemoveHandler ImageContextItem.Click, AddressOf ImageEdit
            AddHandler ImageContextItem.Click, AddressOf ImageEdit
            Me.ContextMenuStrip.Items.Add(ImageContextItem)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The image item is enabled only while the current cell is an image cell, so ImageEdit is
    ''' offered only for images.
    ''' </summary>
    Private Sub ContextOpened() Handles MyContext.Opened
        If CurrentCell IsNot Nothing AndAlso GetCellType(CurrentCell.GetType) = CellType.Image Then
            ImageContextItem.Enabled = True
        Else
            ImageContextItem.Enabled = False
        End If
    End Sub

End Class
