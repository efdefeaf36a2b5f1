' Keeps account entries (name, password, username, image) in a large-button list view, loaded and
' saved through BBEBlackBookExtension. Each list item stores the password at HiddenStrings(0) and
' the username at HiddenStrings(1), and shows only masking dots as its description. Loading,
' adding, saving and the double-click event all rely on that order. The list's top button adds an
' entry through prompts and a file dialog, and double-clicking an item raises PasswordIsChosen
' with its stored values.
Imports System.ComponentModel
<DefaultEvent("PasswordIsChosen")> _
Public Class EVLEDEXBlackBookControl
    Sub New()
        InitializeComponent()
    End Sub

    Event PasswordIsChosen(ByVal Password As String, ByVal Account As String, ByVal Username As String)
    Event LoadedFile()

    ''' <summary>
    ''' Forwards to the inner list view so a background set on this control shows on the visible
    ''' list.
    ''' </summary>
    Public Overloads Property BackgroundImage() As Image
        Get
            Return EvledexLargeButtonListView1.BackgroundImage
        End Get
        Set(ByVal value As Image)
            EvledexLargeButtonListView1.BackgroundImage = value
        End Set
    End Property

    Public Overloads Property BackgroundImageLayout() As ImageLayout
        Get
            Return EvledexLargeButtonListView1.BackgroundImageLayout
        End Get
        Set(value As ImageLayout)
            EvledexLargeButtonListView1.BackgroundImageLayout = value
        End Set
    End Property

    Dim mLoadedProperly As Boolean
    Public ReadOnly Property LoadedProperly As Boolean
        Get
            Return mLoadedProperly
        End Get
    End Property

    Public Sub LoadFile()
        Dim extension As New BBEBlackBookExtension
        Dim items As New List(Of SYVERELStructures.BBSBlackBookItem)
        ' The returned flag is kept for LoadedProperly; the loop below still shows whatever items
        ' were added, whatever the flag.
        mLoadedProperly = extension.OpenPasswordFile(items, "")

        'Add our loaded items ;-)
        For x As Integer = 0 To items.Count - 1
            Dim currentItem As New SYVERELStructures.BBSLargeListViewItem : Dim item = items(x)
            currentItem.Name = item.AccountName
            Dim stars As String = ""
            For i As Integer = 1 To item.Password.Length - 1
                stars += "●"
            Next
            currentItem.Description = stars
            Dim images As New List(Of String)
            ' The list is attached before being filled, but it is the same List object, so the
            ' item still ends up with both strings.
            currentItem.HiddenStrings = images
            images.Add(item.Password)
            images.Add(item.Username)
            currentItem.Image = item.Image
            EvledexLargeButtonListView1.AddItem(currentItem)
        Next

        'Raise the event
        RaiseEvent LoadedFile()
    End Sub

    Public Sub Save()
        ' An empty list is saved too, so entries that were all deleted stay deleted.
            Dim Passwords As New List(Of SYVERELStructures.BBSBlackBookItem)
            For Each item In EvledexLargeButtonListView1.mItems
                Dim itemToAdd As New SYVERELStructures.BBSBlackBookItem
                itemToAdd.AccountName = item.Name
                ' Reads back the password and username from the fixed positions set when items
                ' were loaded or added.
                itemToAdd.Password = item.HiddenStrings(0)
                itemToAdd.Username = item.HiddenStrings(1)
                itemToAdd.Image = item.Image
                Passwords.Add(itemToAdd)
            Next
            Dim extension As New BBEBlackBookExtension
            extension.SavePasswordFile(Passwords)
    End Sub

    Private Sub EvledexLargeButtonListView1_TopButtonClicked() Handles EvledexLargeButtonListView1.TopButtonClicked
        'Get information
        Dim AccountName As String = Nothing
        Dim Password As String = Nothing
        Dim Username As String = Nothing

        AccountName = BBTextInputBox("Please insert the account name", Me.ForeColor, Me.BackColor, "Account", False, False, False, FormStartPosition.CenterScreen, "")

        Password = BBTextInputBox("Please insert the password for the account " & AccountName & ".", Me.ForeColor, Me.BackColor, "Password", True, False, False, FormStartPosition.CenterScreen, "")

        Username = BBTextInputBox("Please insert the username for the account " & AccountName & ".", Me.ForeColor, Me.BackColor, "Username", False, False, False, FormStartPosition.CenterScreen, "")

        Dim OPF = New OpenFileDialog
        OPF.Title = "Select an image or icon to display for the account"
        OPF.Filter = "All supported (*.png, *.jpg, *.bmp)|*.png; *.bmp; *.jpg"

        Dim chosenImage As Image = New Bitmap(1, 1)
        If OPF.ShowDialog = Windows.Forms.DialogResult.OK Then
            chosenImage = Image.FromFile(OPF.FileName)
        Else
            ' Cancelling the dialog leaves a 1x1 bitmap as the image, so an added entry never has
            ' Nothing as its Image.
            chosenImage = New Bitmap(1, 1)
        End If
        OPF.Dispose()

        Dim lvi As New SYVERELStructures.BBSLargeListViewItem
        lvi.Name = AccountName

        'Add the password item
        Dim stars As String = ""
        ' Guards the Length call when the prompt returns Nothing; in VB an empty string also
        ' compares equal to Nothing here.
        If Password <> Nothing Then
            For i As Integer = 1 To Password.Length - 1
                stars += "●"
            Next
        End If

        'Store the password and username
        Dim images As New List(Of String)
        images.Add(Password)
        images.Add(Username)

        lvi.HiddenStrings = images
        lvi.Description = stars
        lvi.Image = chosenImage
        EvledexLargeButtonListView1.AddItem(lvi)

    End Sub

    Private Sub EvledexLargeButtonListView1_DoubleClick() Handles EvledexLargeButtonListView1.DoubleClick
        ' Arguments follow the event's order: HiddenStrings(0) as Password, the item name as
        ' Account and HiddenStrings(1) as Username.
        RaiseEvent PasswordIsChosen(EvledexLargeButtonListView1.SelectedItem.HiddenStrings.Item(0), EvledexLargeButtonListView1.SelectedItem.Name, EvledexLargeButtonListView1.SelectedItem.HiddenStrings(1))
    End Sub

    Public Sub Sort()
        EvledexLargeButtonListView1.Sort()
    End Sub
End Class
