Imports System.ComponentModel

''' <summary>
''' A search box. While empty and unfocused it shows InitialText in InitialForeColour. Enter or the
''' search button raises SearchStarted with the text, finds it in LinkedDocument and opens
''' SearchLocationPart (a URL with SEARCHTERMS where the text goes) in a linked browser.
''' </summary>
Public Class EVLEDEXSearchBox

    Public Event SearchStarted(ByVal SearchTerms As String)

    Private mInitialText As String = "Search"
    Private mShowingInitialText As Boolean

    Public Sub New()
        InitializeComponent()
        ShowInitialText()
    End Sub

    ''' <summary>The text shown while the box is empty.</summary>
    Public Property InitialText As String
        Get
            Return mInitialText
        End Get
        Set(ByVal value As String)
            mInitialText = value
            If mShowingInitialText OrElse SearchBoxText.Text = "" Then ShowInitialText()
        End Set
    End Property

    Public Property InitialForeColour As Color = Color.Silver
    ''' <summary>The colour of the text typed.</summary>
    Public Property SecondaryForeColour As Color = Color.Black
    ''' <summary>A URL template: SEARCHTERMS stands for the text searched for.</summary>
    Public Property SearchLocationPart As String
    Public Property LinkedDocument As EVLEDEXCobraRichTextBox
    Public Property LinkedWebBrowser As WebBrowser
    Public Property LinkedBelreTecBrowser As EVLEDEXBelretecWebBrowser
    ''' <summary>Give the linked document the focus after a search.</summary>
    Public Property FocusOnDocument As Boolean

    ''' <summary>The text searched for ("" while the initial text shows).</summary>
    Private Function SearchTerms() As String
        Return If(mShowingInitialText, "", SearchBoxText.Text)
    End Function

    Private Sub ShowTypedText(ByVal Text As String)
        mShowingInitialText = False
        SearchBoxText.ForeColor = SecondaryForeColour
        SearchBoxText.Text = Text
    End Sub

    Public Property SearchButtonImage As Image
        Get
            Return cmdSearch.Image
        End Get
        Set(ByVal value As Image)
            cmdSearch.Image = value
            cmdSearch.Text = If(value Is Nothing, "?", "")
        End Set
    End Property

    Public Property FavIconImageVisible As Boolean
        Get
            Return picFavIcon.Visible
        End Get
        Set(ByVal value As Boolean)
            picFavIcon.Visible = value
        End Set
    End Property

    Public Property AutoCompleteMode As AutoCompleteMode
        Get
            Return SearchBoxText.AutoCompleteMode
        End Get
        Set(ByVal value As AutoCompleteMode)
            SearchBoxText.AutoCompleteMode = value
        End Set
    End Property

    Public Property AutoCompleteSource As AutoCompleteSource
        Get
            Return SearchBoxText.AutoCompleteSource
        End Get
        Set(ByVal value As AutoCompleteSource)
            SearchBoxText.AutoCompleteSource = value
        End Set
    End Property

    Public Property HideSelection As Boolean
        Get
            Return SearchBoxText.HideSelection
        End Get
        Set(ByVal value As Boolean)
            SearchBoxText.HideSelection = value
        End Set
    End Property

    Private Sub ShowInitialText()
        mShowingInitialText = True
        SearchBoxText.ForeColor = InitialForeColour
        SearchBoxText.Text = mInitialText
    End Sub

    Private Sub SearchBoxText_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles SearchBoxText.Enter
        If mShowingInitialText Then ShowTypedText("")
    End Sub

    Private Sub SearchBoxText_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles SearchBoxText.Leave
        If SearchBoxText.Text = "" Then ShowInitialText()
    End Sub

    Private Sub SearchBoxText_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles SearchBoxText.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            Search()
        End If
    End Sub

    Private Sub cmdSearch_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdSearch.Click
        Search()
    End Sub

    ''' <summary>Searches for the text: raises SearchStarted, then finds it in the linked document and browsers.</summary>
    Public Sub Search()
        Dim terms As String = SearchTerms()
        RaiseEvent SearchStarted(terms)
        If terms = "" Then Exit Sub
        If LinkedDocument IsNot Nothing Then
            ' Finds the next match after the selection, going round to the start.
            Dim found As Integer = LinkedDocument.Find(terms, Math.Min(LinkedDocument.SelectionStart + LinkedDocument.SelectionLength, LinkedDocument.TextLength), RichTextBoxFinds.None)
            If found < 0 Then found = LinkedDocument.Find(terms, 0, RichTextBoxFinds.None)
            If found >= 0 Then
                LinkedDocument.Select(found, terms.Length)
                LinkedDocument.ScrollToCaret()
            End If
            If FocusOnDocument Then LinkedDocument.Focus()
        End If
        If SearchLocationPart <> Nothing Then
            Dim address As String = SearchLocationPart.Replace("SEARCHTERMS", Uri.EscapeDataString(terms))
            If LinkedWebBrowser IsNot Nothing Then LinkedWebBrowser.Navigate(address)
            If LinkedBelreTecBrowser IsNot Nothing Then LinkedBelreTecBrowser.Navigate(address)
        End If
    End Sub
End Class
