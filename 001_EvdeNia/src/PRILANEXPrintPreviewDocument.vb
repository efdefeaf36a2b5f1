''' <summary>
''' Shows a rich-text document in a print preview and prints it, optionally adding a translucent
''' image or diagonal text stamp, header and footer text, and page numbers on every page. Each
''' preview or print pass uses a fresh PrintDocument from PreparePrintDocument. Its BeginPrint,
''' PrintPage and EndPrint handlers share CheckPrint, PNumber, PageCount and DrawImage: BeginPrint
''' resets them and builds the stamp bitmap, PrintPage renders one page and advances them, and
''' EndPrint publishes the final page count. PrintDocument1 must be assigned before the form loads,
''' because its page settings seed every new document. The navigation buttons keep the preview's
''' StartPage within PageCount, and the printer list, duplex box and anti-alias preference (kept in
''' the current user's registry) feed the print actions.
''' </summary>
Class PRILANEXPrintPreviewDocument

    ''' <summary>
    ''' Chooses what PrintPage lays over each page: nothing, mPageStampText drawn along the page
    ''' diagonal, or a translucent copy of mPageStampImage centred on the page.
    ''' </summary>
    Enum PageStampType

        None = 0
        Text = 1
        Image = 2

    End Enum

    Private bbTheme As Boolean
    Private themeFile As String

    ''' <summary>
    ''' Source for the image stamp. BeginPrint copies it into DrawImage once per pass, so a change
    ''' made here shows up only on the next preview or print pass.
    ''' </summary>
    Private _mPageStampImage As Image
    Property mPageStampImage() As Image
        Get
            Return _mPageStampImage
        End Get
        Set(ByVal value As Image)
            _mPageStampImage = value
        End Set
    End Property

    ''' <summary>
    ''' The character count of this text sets the stamp's font size in PrintPage, so longer text is
    ''' drawn smaller. If the text is Nothing or empty, the stamp step throws, the exception is
    ''' caught, and that page has no stamp.
    ''' </summary>
    Private _mPageStampText As String
    Property mPageStampText() As String
        Get
            Return _mPageStampText
        End Get
        Set(ByVal value As String)
            _mPageStampText = value
        End Set
    End Property

    ''' <summary>
    ''' Defaults to None, so no stamp is drawn unless a caller picks Text or Image.
    ''' </summary>
    Private _mPageStamp As PageStampType = PageStampType.None
    Property mPageStamp() As PageStampType
        Get
            Return _mPageStamp
        End Get
        Set(ByVal value As PageStampType)
            _mPageStamp = value
        End Set
    End Property

    ''' <summary>
    ''' PrintPage paints this colour with Graphics.Clear before anything else, so it lies under the
    ''' body, the stamp and the header and footer.
    ''' </summary>
    Private _mDocumentBackgroundColor As System.Drawing.Color = Color.White
    Property mDocumentBackgroundColor() As System.Drawing.Color
        Get
            Return _mDocumentBackgroundColor
        End Get
        Set(ByVal value As System.Drawing.Color)
            _mDocumentBackgroundColor = value
        End Set
    End Property

    ''' <summary>
    ''' Applies only when PNumber is 1 and hides both header and footer. The page number on the
    ''' first page is controlled separately by mHidePageNumberOnFirstPage.
    ''' </summary>
    Private _mHideHeaderAndFooterOnFirstPage As Boolean
    Property mHideHeaderAndFooterOnFirstPage() As Boolean
        Get
            Return _mHideHeaderAndFooterOnFirstPage
        End Get
        Set(ByVal value As Boolean)
            _mHideHeaderAndFooterOnFirstPage = value
        End Set
    End Property

    ''' <summary>
    ''' When True, the printed number is PNumber - 1, so pages read 0, 1, 2 instead of 1, 2, 3.
    ''' </summary>
    Private _mStartPageNumberAtZero As Boolean
    Property mStartPageNumberAtZero() As Boolean
        Get
            Return _mStartPageNumberAtZero
        End Get
        Set(ByVal value As Boolean)
            _mStartPageNumberAtZero = value
        End Set
    End Property

    ''' <summary>
    ''' Page numbers use FooterRTB's font and colour at the bottom right, together with the footer
    ''' separator line.
    ''' </summary>
    Private _mShowPageNumbers As Boolean
    Property mShowPageNumbers() As Boolean
        Get
            Return _mShowPageNumbers
        End Get
        Set(ByVal value As Boolean)
            _mShowPageNumbers = value
        End Set
    End Property

    Private _mHidePageNumberOnFirstPage As Boolean
    Property mHidePageNumberOnFirstPage() As Boolean
        Get
            Return _mHidePageNumberOnFirstPage
        End Get
        Set(ByVal value As Boolean)
            _mHidePageNumberOnFirstPage = value
        End Set
    End Property

    Private _mHeaderFont As New Font("Arial", 10, FontStyle.Regular)
    Property mHeaderFont() As Font
        Get
            Return _mHeaderFont
        End Get
        Set(ByVal value As Font)
            _mHeaderFont = value
        End Set
    End Property

    Private _mFooterFont As New Font("Arial", 10, FontStyle.Regular)
    Property mFooterFont() As Font
        Get
            Return _mFooterFont
        End Get
        Set(ByVal value As Font)
            _mFooterFont = value
        End Set
    End Property

    ''' <summary>
    ''' PrintPage draws this box's Text in its own Font and ForeColor at the top of each page. If it
    ''' is Nothing, the second block of PrintPage throws before anything is drawn. That skips the
    ''' footer and page number too, and PageCount is not incremented for that page.
    ''' </summary>
    Private _HeaderRTB As EVLEDEXCobraRichTextBox
    Property HeaderRTB() As EVLEDEXCobraRichTextBox
        Get
            Return _HeaderRTB
        End Get
        Set(ByVal value As EVLEDEXCobraRichTextBox)
            _HeaderRTB = value
        End Set
    End Property

    ''' <summary>
    ''' The footer text and the page numbers both use this box's Font and ForeColor, through
    ''' textBrush1.
    ''' </summary>
    Private _FooterRTB As EVLEDEXCobraRichTextBox
    Property FooterRTB() As EVLEDEXCobraRichTextBox
        Get
            Return _FooterRTB
        End Get
        Set(ByVal value As EVLEDEXCobraRichTextBox)
            _FooterRTB = value
        End Set
    End Property

    ''' <summary>
    ''' The page body. PrintPage passes its running CheckPrint position to Print and stores the
    ''' returned value, continuing page by page until that value reaches TextLength.
    ''' </summary>
    Private _Document As EVLEDEXCobraRichTextBox
    Property Document() As EVLEDEXCobraRichTextBox
        Get
            Return _Document
        End Get
        Set(ByVal value As EVLEDEXCobraRichTextBox)
            _Document = value
        End Set
    End Property

    ''' <summary>
    ''' PreparePrintDocument copies this document's DefaultPageSettings, so it must be set before
    ''' Load runs. The print handlers then replace it with the newly prepared document each time.
    ''' </summary>
    Public WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument

    ''' <summary>
    ''' Builds a new document for each pass and attaches the shared page handlers. Because a print
    ''' run also triggers BeginPrint, it resets the counters and recomputes PageCount just as a
    ''' preview pass does.
    ''' </summary>
    Friend Function PreparePrintDocument() As System.Drawing.Printing.PrintDocument

        Dim tempPart As New System.Drawing.Printing.PrintDocument

        ' A NullReferenceException here, when PrintDocument1 is unset, reaches the Catch in Load,
        ' which closes the form.
        tempPart.DefaultPageSettings = Me.PrintDocument1.DefaultPageSettings

        AddHandler tempPart.BeginPrint, AddressOf Me.PrintDocument1_BeginPrint
        AddHandler tempPart.EndPrint, AddressOf Me.PrintDocument1_EndPrint
        AddHandler tempPart.PrintPage, AddressOf Me.PrintDocument1_PrintPage

        Return tempPart

    End Function

    ''' <summary>
    ''' The anti-alias setting is restored first, then the printer list is filled and its first
    ''' entry selected. The document is assigned last, which starts rendering the preview. Changing
    ''' checkUseAntiAliasing.Checked here raises CheckedChanged, which writes the same value back to
    ''' the registry.
    ''' </summary>
    Private Sub PRILANEXPrintPreviewDocument_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Dim regActions As New EvdeNia.SYVERELRegistryActions

        ' Only the exact string "False" turns anti-aliasing off. Any other value, including a
        ' missing entry, turns it on.
        If regActions.ReadRegistry(SYVERELRegistryActions.RegistryType.CurrentUser, "Software\Rennerex's Business", "bbPrintPreviewUseAntiAlias") = "False" Then

            PrintPreview.UseAntiAlias = False
            checkUseAntiAliasing.Checked = False

        Else

            checkUseAntiAliasing.Checked = True
            PrintPreview.UseAntiAlias = True

        End If


        Dim printer As String

        For Each printer In System.Drawing.Printing.PrinterSettings.InstalledPrinters
            PrinterListBox.Items.Add(printer)
        Next

        ' With no installed printers, index 0 is out of range, and the empty Catch leaves the list
        ' with no selection.
        Try

            PrinterListBox.SelectedIndex = 0

        Catch

        End Try

        ' If PreparePrintDocument or the assignment throws, the form closes instead of showing an
        ' empty preview.
        Try

            PrintPreview.Document = PreparePrintDocument()

        Catch ex As Exception

            Me.Close()

        End Try

    End Sub

    ''' <summary>
    ''' Runs once at the start of every pass. It rebuilds DrawImage as a copy of the stamp image
    ''' with each pixel's alpha set to 100 of 255 and its colour kept, so a pixel (A255, R200, G10,
    ''' B10) becomes (A100, R200, G10, B10).
    ''' </summary>
    Private Sub PrintDocument1_BeginPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs)

        Try

            ' If the stamp image is not a Bitmap, or is Nothing while an image stamp is chosen,
            ' the exception is swallowed and DrawImage keeps whatever it held before.
            Dim PageImage As Bitmap = CType(mPageStampImage, Bitmap)

            If mPageStamp = PageStampType.Image Then


                ' GetPixel and SetPixel are called once per pixel, so a 1000 by 1000 image costs a
                ' million calls of each on every pass.
                DrawImage = New Bitmap(mPageStampImage.Width, mPageStampImage.Height)

                Dim x As Integer
                Dim y As Integer

                For x = 0 To mPageStampImage.Width - 1

                    For y = 0 To mPageStampImage.Height - 1

                        Dim orig As Color = PageImage.GetPixel(x, y)

                        DrawImage.SetPixel(x, y, Color.FromArgb(100, orig.R, orig.G, orig.B))

                    Next

                Next

            End If


        Catch ex As Exception

        End Try

        ' These resets sit after the Try, so they happen even when stamp preparation fails. Each
        ' pass therefore starts at character 0 and page 1.
        CheckPrint = 0
        PageCount = 0
        PNumber = 0

    End Sub

    ''' <summary>
    ''' One-based number of the page being rendered. PrintPage increments it first, then uses it for
    ''' the first-page rules and the printed number.
    ''' </summary>
    Private PNumber As Integer = 0

    ' Keep track of what part has been printed so far.
    Private CheckPrint As Integer = 0

    ''' <summary>
    ''' Translucent stamp built by BeginPrint. PrintPage draws it only when it is not Nothing.
    ''' </summary>
    Private DrawImage As Bitmap

    ''' <summary>
    ''' After a full pass, PageCount holds the number of pages rendered. Copying it into txtEndPage
    ''' makes the print-with-settings range end at the last page, and AutoZoom refits the finished
    ''' preview.
    ''' </summary>
    Private Sub PrintDocument1_EndPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs)

        PrintPreview.AutoZoom = True
        txtEndPage.Text = PageCount

    End Sub

    ''' <summary>
    ''' Incremented at the end of each PrintPage call and read by the navigation handlers to limit
    ''' StartPage.
    ''' </summary>
    Private PageCount As Integer

    ''' <summary>
    ''' Renders one page in this order: background, body, stamp over the body, then header, footer
    ''' and page number. The two Try blocks are separate, so a failing body or stamp step still lets
    ''' the header, footer and page count run.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)

        Try

            ' Incremented before drawing, so the first page is numbered 1.
            PNumber = PNumber + 1
            e.Graphics.Clear(mDocumentBackgroundColor)
            e.Graphics.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias

            ' Print the document to fill the page.
            CheckPrint = Document.Print(CheckPrint, Document.TextLength, e)

            ' Check for more pages.
            If CheckPrint < Document.TextLength Then
                e.HasMorePages = True
            Else
                e.HasMorePages = False
            End If

            If mPageStamp = PageStampType.Image And DrawImage IsNot Nothing Then

                Dim PageImageLoc As Point

                ' An image as wide as the page or wider is pinned to the left edge. Otherwise it
                ' is centred: page width 850 and image width 450 give X = 200. An odd gap such as
                ' 401 gives 200.5, and assigning that to the Integer X rounds it to the nearest
                ' even number, 200.
                If e.PageBounds.Width <= DrawImage.Width Then
                    PageImageLoc.X = 0
                Else
                    PageImageLoc.X = (e.PageBounds.Width - DrawImage.Width) / 2
                End If

                If e.PageBounds.Height <= DrawImage.Height Then
                    PageImageLoc.Y = 0
                Else
                    PageImageLoc.Y = (e.PageBounds.Height - DrawImage.Height) / 2
                End If


                e.Graphics.DrawImage(DrawImage, PageImageLoc)

            ElseIf mPageStamp = PageStampType.Text Then


                Dim toDraw As String = mPageStampText

                ' Font size is the page diagonal divided by the character count, minus 10. For an
                ' 850 by 1100 page the diagonal is about 1390.1, so "DRAFT" gets about 268. Text
                ' longer than about 139 characters gives a size of 0 or less, the Font constructor
                ' throws, and the stamp is skipped.
                Dim fntSize As Single = (Math.Sqrt(Math.Pow(e.PageBounds.Width, 2) + Math.Pow(e.PageBounds.Height, 2)) / toDraw.Length) - 10

                Dim drfont As New Font(FontFamily.GenericMonospace, fntSize, FontStyle.Regular)
                ' Gray is (128,128,128), so the brush is alpha 100 with RGB (98,128,128): a faint
                ' grey-teal.
                Dim drbrush As New SolidBrush(Color.FromArgb(100, Color.Gray.R - 30, Color.Gray.G, Color.Gray.B))
                Dim dra As Single

                Try
                    ' The angle of the page diagonal in degrees. For an 850 by 1100 page,
                    ' atan(1100/850) is about 52.3.
                    dra = Math.Atan(e.PageBounds.Height / e.PageBounds.Width) * (180 / Math.PI)
                Catch ex As Exception
                    dra = 45
                End Try

                ' The rotation is about the page origin at the top-left corner. The string
                ' therefore runs down the diagonal, starting fntSize units along the rotated axis.
                e.Graphics.RotateTransform(dra)


                e.Graphics.DrawString(toDraw, drfont, drbrush, fntSize, 0)

                ' Rotating by 360 - dra brings the total to a full turn, so the header and footer
                ' that follow are drawn upright again.
                e.Graphics.RotateTransform(360 - dra)

            End If

        Catch

        End Try

        Try

            Dim textBrush As New SolidBrush(HeaderRTB.ForeColor)
            ' Comparing a String with Nothing in VB is also true for an empty string, so a blank
            ' header draws neither text nor separator line.
            If HeaderRTB.Text = Nothing Then
            Else
                If (PNumber = 1 And mHideHeaderAndFooterOnFirstPage = True) Then

                Else
                    e.Graphics.DrawString(HeaderRTB.Text, HeaderRTB.Font, textBrush, 60, 40)
                    ' The separator sits 20 units below the header baseline plus the font size, so
                    ' a 10-point header gives a line at y = 70.
                    e.Graphics.DrawLine(Pens.Gray, 30, 60 + HeaderRTB.Font.Size, e.PageBounds.Width - 30, 60 + HeaderRTB.Font.Size)
                End If

            End If

            Dim textBrush1 As New SolidBrush(FooterRTB.ForeColor)

            If FooterRTB.Text = Nothing Then
            Else

                If (PNumber = 1 And mHideHeaderAndFooterOnFirstPage = True) Then

                Else

                    ' The footer line is 90 units above the bottom edge, and the text is 80 units
                    ' above it. The page-number branch draws the same line at the same place, so
                    ' the two lines coincide.
                    e.Graphics.DrawLine(Pens.Gray, 30, e.PageBounds.Height - 90, e.PageBounds.Width - 30, e.PageBounds.Height - 90)
                    e.Graphics.DrawString(FooterRTB.Text, FooterRTB.Font, textBrush1, 60, e.PageBounds.Height - 80)

                End If
            End If

            If mShowPageNumbers Then

                If (PNumber = 1 And mHidePageNumberOnFirstPage = True) Then

                Else
                    e.Graphics.DrawLine(Pens.Gray, 30, e.PageBounds.Height - 90, e.PageBounds.Width - 30, e.PageBounds.Height - 90)
                    If mStartPageNumberAtZero = True Then
                        ' The page number goes 100 units from the right edge, on the same baseline
                        ' as the footer text.
                        e.Graphics.DrawString((PNumber - 1), FooterRTB.Font, textBrush1, e.PageBounds.Width - 100, e.PageBounds.Height - 80)
                    Else
                        e.Graphics.DrawString(PNumber, FooterRTB.Font, textBrush1, e.PageBounds.Width - 100, e.PageBounds.Height - 80)
                    End If
                End If


            End If      'End If mShowPageNumbers

            ' PageCount grows as pages render, so the label shows the current preview page
            ' (StartPage is zero-based) over the number of pages rendered so far.
            PageCount = PageCount + 1

            pgCountlbl.Text = PrintPreview.StartPage + 1 & "/" & PageCount

        Catch

        End Try

    End Sub

    Private Sub BindingNavigatorMoveFirstItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BindingNavigatorMoveFirstItem.Click
        Try
            PrintPreview.StartPage = 0

            pgCountlbl.Text = PrintPreview.StartPage + 1 & "/" & PageCount

            BindingNavigatorPositionItem.Text = PrintPreview.StartPage + 1
        Catch ex As Exception
            MsgBox("This task cannot be completed", MsgBoxStyle.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Stops at StartPage 0. Otherwise it steps back one page and keeps the label and position box
    ''' in step.
    ''' </summary>
    Private Sub BindingNavigatorMovePreviousItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BindingNavigatorMovePreviousItem.Click
        Try
            If PrintPreview.StartPage = 0 Then

                MsgBox("There are no more pages this way, you have reached the beginning of the document", MsgBoxStyle.Information)

            Else
                PrintPreview.StartPage = PrintPreview.StartPage - 1

                pgCountlbl.Text = PrintPreview.StartPage + 1 & "/" & PageCount

                BindingNavigatorPositionItem.Text = PrintPreview.StartPage + 1
            End If
        Catch ex As Exception
            MsgBox("An error occured")
        End Try
    End Sub

    ''' <summary>
    ''' Val reads the leading number, so non-numeric input gives 0 and shows the page 0 message.
    ''' With PageCount 5, entries 1 through 6 pass the upper check and set StartPage to 0 through 5.
    ''' This handler does not update pgCountlbl.
    ''' </summary>
    Private Sub BindingNavigatorPositionItem_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles BindingNavigatorPositionItem.KeyUp
        If e.KeyCode = Keys.Enter Then

            Try
                If Val(BindingNavigatorPositionItem.Text) = 0 Then

                    MsgBox("A document can not contain a page 0", MsgBoxStyle.Information)
                    Exit Sub

                ElseIf Val(BindingNavigatorPositionItem.Text) - 1 > PageCount Then

                    MsgBox("An error occured")

                Else

                    PrintPreview.StartPage = Val(BindingNavigatorPositionItem.Text) - 1

                End If
            Catch ex As Exception
                MsgBox("An error occured")
            End Try
        End If
    End Sub

    ''' <summary>
    ''' The last page has zero-based index PageCount - 1, so StartPage stops there.
    ''' </summary>
    Private Sub BindingNavigatorMoveNextItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BindingNavigatorMoveNextItem.Click
        Try
            If PrintPreview.StartPage = PageCount - 1 Then

                MsgBox("There are no more pages this way, you have reached the end of the document", MsgBoxStyle.Information)

            Else
                PrintPreview.StartPage = PrintPreview.StartPage + 1

                pgCountlbl.Text = PrintPreview.StartPage + 1 & "/" & PageCount

                BindingNavigatorPositionItem.Text = PrintPreview.StartPage + 1
            End If
        Catch ex As Exception
            MsgBox("An error occured")
        End Try
    End Sub

    Private Sub BindingNavigatorMoveLastItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BindingNavigatorMoveLastItem.Click
        Try
            PrintPreview.StartPage = PageCount - 1

            pgCountlbl.Text = PrintPreview.StartPage + 1 & "/" & PageCount

            BindingNavigatorPositionItem.Text = PrintPreview.StartPage + 1
        Catch ex As Exception
            MsgBox("This task cannot be completed", MsgBoxStyle.Information)
        End Try
    End Sub

    ''' <summary>
    ''' A factor of 1 shows pages at full size and 0.5 at half size.
    ''' </summary>
    Private Sub SetZoom(ByVal ZoomFactor As Double)
        PrintPreview.Zoom = ZoomFactor
    End Sub

    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        SetZoom(0.5)
    End Sub

    Private Sub ToolStripMenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem6.Click
        SetZoom(0.75)
    End Sub

    Private Sub ToolStripMenuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem7.Click
        SetZoom(0.85)
    End Sub

    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        SetZoom(1)
    End Sub

    Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click
        SetZoom(1.5)
    End Sub

    Private Sub ToolStripMenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem5.Click
        SetZoom(2)
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAutoZoom.Click
        PrintPreview.AutoZoom = True
    End Sub

    ''' <summary>
    ''' Each grid option sets equal rows and columns, so n shows up to n times n pages at once, for
    ''' example 9 pages for 3.
    ''' </summary>
    Private Sub ToolStripMenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem8.Click
        PrintPreview.Columns = 1
        PrintPreview.Rows = 1
    End Sub

    Private Sub ToolStripMenuItem9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem9.Click
        PrintPreview.Columns = 2
        PrintPreview.Rows = 2
    End Sub

    Private Sub ToolStripMenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem10.Click
        PrintPreview.Columns = 3
        PrintPreview.Rows = 3
    End Sub

    Private Sub ToolStripMenuItem11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem11.Click
        PrintPreview.Columns = 4
        PrintPreview.Rows = 4
    End Sub

    Private Sub ToolStripMenuItem13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem13.Click
        PrintPreview.Columns = 5
        PrintPreview.Rows = 5
    End Sub

    Private Sub ToolStripMenuItem12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem12.Click
        PrintPreview.Columns = 10
        PrintPreview.Rows = 10
    End Sub

    ''' <summary>
    ''' Prints only the page shown in the preview, by setting FromPage and ToPage to the same
    ''' number.
    ''' </summary>
    Private Sub PrintToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripButton.Click
        PrintDocument1 = PreparePrintDocument()

        ' StartPage counts from 0 and printer pages from 1.
        PrintDocument1.PrinterSettings.FromPage = PrintPreview.StartPage + 1
        PrintDocument1.PrinterSettings.ToPage = PrintPreview.StartPage + 1
        PrintDocument1.PrinterSettings.PrintRange = Printing.PrintRange.SomePages
        PrintDocument1.Print()

    End Sub

    ''' <summary>
    ''' Prints every page with the new document's default printer settings and no page range.
    ''' </summary>
    Private Sub PrintFile()

        PrintDocument1 = PreparePrintDocument()

        PrintDocument1.Print() 'Print directly

    End Sub

    ''' <summary>
    ''' The picture, the link and the panel each start the same direct print through PrintFile.
    ''' </summary>
    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click

        PrintFile()

    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked

        PrintFile()

    End Sub

    Private Sub Panel1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Panel1.Click

        PrintFile()

    End Sub

    ''' <summary>
    ''' Stores the preference for the next Load. It does not change the anti-aliasing of the preview
    ''' already shown.
    ''' </summary>
    Private Sub checkUseAntiAliasing_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles checkUseAntiAliasing.CheckedChanged

        Dim regActions As New EvdeNia.SYVERELRegistryActions

        If checkUseAntiAliasing.Checked = True Then

            regActions.WriteRegistry(SYVERELRegistryActions.RegistryType.CurrentUser, "Software\Rennerex's Business", "bbPrintPreviewUseAntiAlias", "True")

        Else

            regActions.WriteRegistry(SYVERELRegistryActions.RegistryType.CurrentUser, "Software\Rennerex's Business", "bbPrintPreviewUseAntiAlias", "False")

        End If

    End Sub

    ''' <summary>
    ''' Each selection asks the chosen printer whether it supports duplex. If it does, the duplex
    ''' box is enabled and ticked; if not, it is cleared and disabled, so cmdPrintWithSettings falls
    ''' back to Simplex.
    ''' </summary>
    Private Sub PrinterListBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrinterListBox.SelectedIndexChanged

        Dim pSettings As New Printing.PrinterSettings

        pSettings.PrinterName = PrinterListBox.SelectedItem

        If pSettings.CanDuplex = True Then

            checkUseDuplex.Enabled = True
            checkUseDuplex.Checked = True

        Else

            checkUseDuplex.Checked = False
            checkUseDuplex.Enabled = False

        End If


    End Sub

    ''' <summary>
    ''' Builds new printer settings from the form: the selected printer, duplex mode, and a page
    ''' range read from the two text boxes with Val, where non-numeric text gives 0. These settings
    ''' replace the document's printer settings entirely before printing.
    ''' </summary>
    Private Sub cmdPrintWithSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrintWithSettings.Click

        Dim BBPrint As New SYVERELGreenPrint
        Dim pSettings As New Printing.PrinterSettings

        PrintDocument1 = PreparePrintDocument()
        pSettings.PrinterName = PrinterListBox.SelectedItem
        ' A ticked box selects the Vertical duplex mode; otherwise the job prints one-sided with
        ' Simplex.
        pSettings.Duplex = If(checkUseDuplex.Checked, Printing.Duplex.Vertical, Printing.Duplex.Simplex)
        pSettings.FromPage = Val(txtStartPg.Text)
        pSettings.ToPage = Val(txtEndPage.Text)
        pSettings.PrintRange = Printing.PrintRange.SomePages

        PrintDocument1.PrinterSettings = pSettings

        PrintDocument1.Print()

    End Sub

End Class
