Imports System.Drawing.Printing

''' <summary>
''' Prints rich text with a header, a footer, page numbers and a page stamp, laying the pages out
''' as the print preview (PRILANEXPrintPreviewDocument) shows them.
''' </summary>
Public Class SYVERELGreenPrint

    ''' <summary>The watermark drawn over every page: the same set as PRILANEXPrintPreviewDocument.PageStampType.</summary>
    Public Enum PageStampType
        None = 0
        Text = 1
        Image = 2
    End Enum

    ''' <summary>
    ''' Prints RTF on the printer of PrinterSettings. HeaderRTF and FooterRTF (rich text, may be empty)
    ''' are drawn in their fonts at the top and bottom of each page.
    ''' </summary>
    Public Sub PrintRTB(ByVal RTF As String, ByVal HeaderRTF As String, ByVal FooterRTF As String, ByVal HeaderFont As Font, ByVal FooterFont As Font,
                        ByVal BackgroundColour As Color, ByVal UseBackgroundColour As Boolean, ByVal PageStamp As PageStampType,
                        ByVal HideHeaderAndFooterOnFirstPage As Boolean, ByVal ShowPageNumbers As Boolean, ByVal StartPageNumberAtZero As Boolean,
                        ByVal HidePageNumberOnFirstPage As Boolean, ByVal PrinterSettings As PrinterSettings, ByVal PageStampImage As Image, ByVal PageStampText As String)
        Using layout As New PRILANEXPrintPreviewDocument
            layout.Document = New EVLEDEXCobraRichTextBox With {.Rtf = RTF}
            layout.HeaderRTB = New EVLEDEXCobraRichTextBox With {.Font = HeaderFont}
            If HeaderRTF <> Nothing Then layout.HeaderRTB.Rtf = HeaderRTF
            layout.FooterRTB = New EVLEDEXCobraRichTextBox With {.Font = FooterFont}
            If FooterRTF <> Nothing Then layout.FooterRTB.Rtf = FooterRTF
            layout.mHeaderFont = HeaderFont
            layout.mFooterFont = FooterFont
            layout.mDocumentBackgroundColor = If(UseBackgroundColour, BackgroundColour, Color.White)
            layout.mPageStamp = PageStamp
            layout.mPageStampImage = PageStampImage
            layout.mPageStampText = PageStampText
            layout.mHideHeaderAndFooterOnFirstPage = HideHeaderAndFooterOnFirstPage
            layout.mShowPageNumbers = ShowPageNumbers
            layout.mStartPageNumberAtZero = StartPageNumberAtZero
            layout.mHidePageNumberOnFirstPage = HidePageNumberOnFirstPage
            layout.PrintDocument1 = New PrintDocument With {.PrinterSettings = PrinterSettings}
            layout.PreparePrintDocument().Print()
        End Using
    End Sub
End Class
