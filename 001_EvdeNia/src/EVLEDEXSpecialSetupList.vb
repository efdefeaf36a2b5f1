' Lists saved quick styles as entries in ContainerPanel and applies a chosen one to the linked
' rich text box. RefreshStyles clears the panel and reads every .quickstyle file under
' LocationOfFiles, building one entry per file. It files each style's font into the Title,
' Subtitle or Section list by its name prefix, then may append built-in entries through
' AddStandard. Setting LastClickedFont raises FontStyleChanged, which this class handles itself:
' it formats the document's selection and, for heading styles, adds a bookmark to
' LinkedBookmarkViewer.
Imports System.Collections.ObjectModel

<System.ComponentModel.DefaultEvent("FontStyleChanged")> _
Public Class EVLEDEXSpecialSetupList

    <System.ComponentModel.Description("Sets the location to where the control will look for the Quick Style files")> _
      Public Property LocationOfFiles() As String

    Public Property ColourChoice() As System.Drawing.Color = Drawing.Color.LightBlue
    Public Property RequireDoubleClick() As Boolean = True

    Public Property LinkedBookmarkViewer As EVLEDEXCobraBookmarkViewer
    Public Property Document As EVLEDEXCobraRichTextBox

    Public Property UseStandardStyles As Boolean
    Public Property TitleFonts As List(Of String)
    Public Property SubTitleFonts As List(Of String)
    Public Property SectionFonts As List(Of String)

    ''' <summary>
    ''' Setting the font is the trigger. It raises FontStyleChanged with the stored name and colour,
    ''' so LastClickedName and LastClickedColour must be assigned first or the handler uses their
    ''' previous values.
    ''' </summary>
    Friend Property LastClickedFont As Font
        Get
            Return f
        End Get
        Set(value As Font)
            f = value
            RaiseEvent FontStyleChanged(f, c, t)
        End Set
    End Property
    Friend Property LastClickedName As String
        Get
            Return t
        End Get
        Set(value As String)
            t = value
        End Set
    End Property
    Friend Property LastClickedColour As Color
        Get
            Return c
        End Get
        Set(value As System.Drawing.Color)
            c = value
        End Set
    End Property

    ''' <summary>
    ''' Backing fields shared by the LastClicked properties; Changed reads these directly rather
    ''' than the event arguments.
    ''' </summary>
    Private f As Font, c As Color, t As String
    ''' <summary>
    ''' Every ToolTip created for an entry is kept here so RefreshStyles can dispose of them before
    ''' rebuilding.
    ''' </summary>
    Private styleTips As New List(Of ToolTip)
    Public Event FontStyleChanged(ByVal Font As Font, ByVal Colour As System.Drawing.Color, ByVal Name As String)
    ''' <summary>
    ''' Runs on every raise of this control's own event, applying font and colour to the current
    ''' selection whenever Document is set, even without a bookmark viewer.
    ''' </summary>
    Private Sub Changed() Handles Me.FontStyleChanged
        If Not Document Is Nothing Then
            Document.SelectionFont = f
            Document.SelectionColor = c
            ' Prefixes are case-sensitive. A style named "Subtitle 2" makes a sub bookmark,
            ' "Title" makes a bookmark, and "Section A" makes a subtitle bookmark; any other name
            ' only restyles the text. StartsWith is called on t, so a name must have been set.
            If t.StartsWith("Subtitle") Then
                If LinkedBookmarkViewer IsNot Nothing Then
                    ' A bookmark is created only when text is selected, using that text as its
                    ' label.
                    If Document.SelectedText.Length <> 0 Then LinkedBookmarkViewer.CreateSubBookmark(Document.SelectedText)
                End If
            ElseIf t.StartsWith("Title") Then
                If LinkedBookmarkViewer IsNot Nothing Then
                    If Document.SelectedText.Length <> 0 Then LinkedBookmarkViewer.CreateBookmark(Document.SelectedText)
                End If
            ElseIf t.StartsWith("Section") Then
                If LinkedBookmarkViewer IsNot Nothing Then
                    If Document.SelectedText.Length <> 0 Then LinkedBookmarkViewer.CreateSubTitleBookmark(Document.SelectedText)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Appends a Default font entry copied from the document's font, then fixed bold Arial entries
    ''' for Section (11), Subtitle (12) and Title (14), each also recorded in its font list. It
    ''' calls Add on those lists, so it relies on RefreshStyles having created them.
    ''' </summary>
    Private Sub AddStandard()
        ' If Document is Nothing or the cast fails, only the Default font entry is skipped; the
        ' three heading entries below are still added.
        Try
            Dim Standard As New EVLEDEXSpecialSetupFont
            Standard.Dock = DockStyle.Top
            Standard.Name = "Default font"
            Standard.Text = Standard.Name
            Dim sf As Font = CType(Document, RichTextBox).Font
            ' The 1x1 bitmap only supplies a Graphics for MeasureString and is disposed right
            ' after.
            Dim bmp As New Bitmap(1, 1)
            Dim g As Graphics = Graphics.FromImage(bmp)
            Dim str As String = Standard.Text
            Dim stringSize = g.MeasureString(str, sf)
            g.Dispose()
            bmp.Dispose()
            Dim size As System.Drawing.Size
            ' The entry is the text height plus 5, but MinimumSize keeps it at least 50 tall. For
            ' example, a measured 18.4 gives 23.4, which is stored as 23 and then raised to 50.
            size.Height = stringSize.Height + 5
            Standard.Font = sf
            Standard.MinimumSize = New Size(0, 50)
            Standard.Size = size
            Standard.TextAlign = ContentAlignment.MiddleLeft
            Standard.AutoEllipsis = True
            Standard.OwnerControl = Me
            Standard.ForeColor = Color.Black
            Dim tool As New ToolTip
            tool.SetToolTip(Standard, sf.FontFamily.Name & " " & sf.Size & " " & sf.Style.ToString)
            styleTips.Add(tool)
            Me.ContainerPanel.Controls.Add(Standard)
        Catch ex As Exception

        End Try

        Dim s As New EVLEDEXSpecialSetupFont
        s.Dock = DockStyle.Top
        s.Name = "Section"
        s.Text = s.Name
        Dim jf As New Font("Arial", 11, FontStyle.Bold)
        Dim cb As New Bitmap(1, 1)
        Dim c As Graphics = Graphics.FromImage(cb)
        Dim m As String = s.Text
        Dim si2 = c.MeasureString(m, jf)
        c.Dispose()
        cb.Dispose()
        Dim sz As System.Drawing.Size
        sz.Height = si2.Height + 5
        s.Font = jf
        s.MinimumSize = New Size(0, 50)
        s.Size = sz
        s.TextAlign = ContentAlignment.MiddleLeft
        s.AutoEllipsis = True
        s.OwnerControl = Me
        s.ForeColor = Color.Black
        Dim tool2 As New ToolTip
        tool2.SetToolTip(s, jf.FontFamily.Name & " " & jf.Size & " " & jf.Style.ToString)
        styleTips.Add(tool2)
        Me.ContainerPanel.Controls.Add(s)
        ' Recorded as font name, size and style joined by commas, the same form RefreshStyles uses
        ' for file styles.
        SectionFonts.Add(jf.Name & "," & jf.Size & "," & jf.Style)


        Dim b As New EVLEDEXSpecialSetupFont
        b.Dock = DockStyle.Top
        b.Name = "Subtitle"
        b.Text = b.Name
        Dim sjf As New Font("Arial", 12, FontStyle.Bold)
        Dim sb As New Bitmap(1, 1)
        Dim sc As Graphics = Graphics.FromImage(sb)
        Dim sm As String = b.Text
        Dim ssi2 = sc.MeasureString(sm, sjf)
        sc.Dispose()
        sb.Dispose()
        Dim ssz As System.Drawing.Size
        ssz.Height = ssi2.Height + 5
        b.Font = sjf
        b.MinimumSize = New Size(0, 50)
        b.Size = ssz
        b.TextAlign = ContentAlignment.MiddleLeft
        b.AutoEllipsis = True
        b.OwnerControl = Me
        b.ForeColor = Color.Black
        Dim stool2 As New ToolTip
        stool2.SetToolTip(b, sjf.FontFamily.Name & " " & sjf.Size & " " & sjf.Style.ToString)
        styleTips.Add(stool2)
        Me.ContainerPanel.Controls.Add(b)
        SubTitleFonts.Add(sjf.Name & "," & sjf.Size & "," & sjf.Style)


        Dim t As New EVLEDEXSpecialSetupFont
        t.Dock = DockStyle.Top
        t.Name = "Title"
        t.Text = t.Name
        Dim tjf As New Font("Arial", 14, FontStyle.Bold)
        Dim tb As New Bitmap(1, 1)
        Dim tc As Graphics = Graphics.FromImage(tb)
        Dim tm As String = t.Text
        Dim tsi2 = tc.MeasureString(tm, tjf)
        tc.Dispose()
        tb.Dispose()
        Dim tsz As System.Drawing.Size
        tsz.Height = tsi2.Height + 5
        t.Font = tjf
        t.MinimumSize = New Size(0, 50)
        t.Size = tsz
        t.TextAlign = ContentAlignment.MiddleLeft
        t.AutoEllipsis = True
        t.ForeColor = Color.Black
        t.OwnerControl = Me
        Dim ttool2 As New ToolTip
        ttool2.SetToolTip(t, tjf.FontFamily.Name & " " & tjf.Size & " " & tjf.Style.ToString)
        styleTips.Add(ttool2)
        Me.ContainerPanel.Controls.Add(t)
        TitleFonts.Add(tjf.Name & "," & tjf.Size & "," & tjf.Style)


    End Sub
    ''' <summary>
    ''' Rebuilds the whole list. It replaces the three font lists, disposes old tooltips and
    ''' entries, loads one entry per style file, and then adds the standard entries if
    ''' UseStandardStyles is set.
    ''' </summary>
    Public Sub RefreshStyles()
        Try
            TitleFonts = New List(Of String)
            SubTitleFonts = New List(Of String)
            SectionFonts = New List(Of String)
            For Each tip As ToolTip In styleTips
                tip.Dispose()
            Next
            styleTips.Clear()
            ' Walks backwards because disposing a child removes it from the collection, which
            ' would shift the indices of a forward loop.
            For i As Integer = Me.ContainerPanel.Controls.Count - 1 To 0 Step -1
                Me.ContainerPanel.Controls(i).Dispose()
            Next
            Me.ContainerPanel.Controls.Clear()
            ' Subfolders are searched too. Any exception here or in the loop ends loading silently
            ' and keeps the entries already added; the standard entries are still appended because
            ' that call sits outside the Try.
            Dim Files As ReadOnlyCollection(Of String) = My.Computer.FileSystem.GetFiles(Me.LocationOfFiles, FileIO.SearchOption.SearchAllSubDirectories, "*.quickstyle")
            ' Files are taken from last to first. Since every entry docks to the top, the order of
            ' adding decides how entries stack in the panel.
            For i As Integer = Files.Count - 1 To 0 Step -1
                Dim f As String = Files(i)
                Dim e As New ObneTor.BBEQuickStyleSerials
                Dim font As New Font("Courier New", 12, FontStyle.Regular)
                Dim label As New EVLEDEXSpecialSetupFont
                label.Dock = DockStyle.Top
                ' OpenStyle receives the file path, the entry's ForeColor and a Courier New 12
                ' default font; its result becomes the entry's name and text. The entry is then
                ' built from the font variable as it stands after the call.
                label.Name = e.OpenStyle(f, label.ForeColor, font)
                label.Text = label.Name
                ' Names without one of these prefixes still get an entry but go into no font list.
                If label.Name.StartsWith("Title") Then
                    TitleFonts.Add(font.Name & "," & font.Size & "," & font.Style)
                ElseIf label.Name.StartsWith("Subtitle") Then
                    SubTitleFonts.Add(font.Name & "," & font.Size & "," & font.Style)
                ElseIf label.Name.StartsWith("Section") Then
                    SectionFonts.Add(font.Name & "," & font.Size & "," & font.Style)
                End If
                Dim bmp As New Bitmap(1, 1)
                Dim g As Graphics = Graphics.FromImage(bmp)
                Dim str As String = label.Text
                Dim size As System.Drawing.Size
                Dim stringSize = g.MeasureString(str, font)
                g.Dispose()
                bmp.Dispose()

                size.Height = stringSize.Height + 5
                label.Font = font
                label.MinimumSize = New Size(0, 50)
                label.Size = size
                label.TextAlign = ContentAlignment.MiddleLeft
                label.AutoEllipsis = True
                label.OwnerControl = Me
                Dim tool2 As New ToolTip
                tool2.SetToolTip(label, font.FontFamily.Name & " " & font.Size & " " & font.Style.ToString)
                styleTips.Add(tool2)
                Me.ContainerPanel.Controls.Add(label)
            Next
        Catch ex As Exception

        End Try
        If Me.UseStandardStyles Then AddStandard()
    End Sub
    ''' <summary>
    ''' Return the backing-field values left by the most recent assignments through the LastClicked
    ''' properties.
    ''' </summary>
    Public Function GetLastClickedFont() As Font
        Return LastClickedFont
    End Function
    Public Function GetLastClickedColour() As Color
        Return LastClickedColour
    End Function

End Class
