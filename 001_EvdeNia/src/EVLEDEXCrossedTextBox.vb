Imports System.ComponentModel

''' <summary>
''' A text box with a label before it and up to three buttons after it (Button1 nearest the text).
''' A button click raises ButtonNClicked and briefly shows the box in PingBackColour.
''' </summary>
Public Class EVLEDEXCrossedTextBox

    Public Event Button1Clicked()
    Public Event Button2Clicked()
    Public Event Button3Clicked()

    Public Sub New()
        InitializeComponent()
        ' Docked right: the last added stands rightmost, so Button1 is nearest the text.
        cmdButton1.BringToFront()
        Separator1.BringToFront()
        TextBox1.BringToFront()
    End Sub

#Region "Text box"
    <Browsable(True), EditorBrowsable(EditorBrowsableState.Always), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)>
    Public Overrides Property Text As String
        Get
            Return TextBox1.Text
        End Get
        Set(ByVal value As String)
            TextBox1.Text = value
        End Set
    End Property

    Private Sub TextBox1_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TextBox1.TextChanged
        OnTextChanged(e)
    End Sub

    Public Property AcceptsReturn As Boolean
        Get
            Return TextBox1.AcceptsReturn
        End Get
        Set(ByVal value As Boolean)
            TextBox1.AcceptsReturn = value
        End Set
    End Property

    Public Property AcceptsTab As Boolean
        Get
            Return TextBox1.AcceptsTab
        End Get
        Set(ByVal value As Boolean)
            TextBox1.AcceptsTab = value
        End Set
    End Property

    Public Property AutoCompleteMode As AutoCompleteMode
        Get
            Return TextBox1.AutoCompleteMode
        End Get
        Set(ByVal value As AutoCompleteMode)
            TextBox1.AutoCompleteMode = value
        End Set
    End Property

    Public Property AutoCompleteSource As AutoCompleteSource
        Get
            Return TextBox1.AutoCompleteSource
        End Get
        Set(ByVal value As AutoCompleteSource)
            TextBox1.AutoCompleteSource = value
        End Set
    End Property

    Public Property CharacterCasing As CharacterCasing
        Get
            Return TextBox1.CharacterCasing
        End Get
        Set(ByVal value As CharacterCasing)
            TextBox1.CharacterCasing = value
        End Set
    End Property

    Public Property HideSelection As Boolean
        Get
            Return TextBox1.HideSelection
        End Get
        Set(ByVal value As Boolean)
            TextBox1.HideSelection = value
        End Set
    End Property

    Public Property MaxLength As Integer
        Get
            Return TextBox1.MaxLength
        End Get
        Set(ByVal value As Integer)
            TextBox1.MaxLength = value
        End Set
    End Property

    Public Property Multiline As Boolean
        Get
            Return TextBox1.Multiline
        End Get
        Set(ByVal value As Boolean)
            TextBox1.Multiline = value
        End Set
    End Property

    Public Property PasswordChar As Char
        Get
            Return TextBox1.PasswordChar
        End Get
        Set(ByVal value As Char)
            TextBox1.PasswordChar = value
        End Set
    End Property

    Public Property UseSystemPasswordChar As Boolean
        Get
            Return TextBox1.UseSystemPasswordChar
        End Get
        Set(ByVal value As Boolean)
            TextBox1.UseSystemPasswordChar = value
        End Set
    End Property

    Public Property Scrollbars As ScrollBars
        Get
            Return TextBox1.ScrollBars
        End Get
        Set(ByVal value As ScrollBars)
            TextBox1.ScrollBars = value
        End Set
    End Property

    <Browsable(False)> Public Property SelectedText As String
        Get
            Return TextBox1.SelectedText
        End Get
        Set(ByVal value As String)
            TextBox1.SelectedText = value
        End Set
    End Property

    <Browsable(False)> Public Property SelectionStart As Integer
        Get
            Return TextBox1.SelectionStart
        End Get
        Set(ByVal value As Integer)
            TextBox1.SelectionStart = value
        End Set
    End Property

    <Browsable(False)> Public Property SelectionLength As Integer
        Get
            Return TextBox1.SelectionLength
        End Get
        Set(ByVal value As Integer)
            TextBox1.SelectionLength = value
        End Set
    End Property

    ''' <summary>The colour of the text.</summary>
    Public Property SecondaryColour As Color
        Get
            Return TextBox1.ForeColor
        End Get
        Set(ByVal value As Color)
            TextBox1.ForeColor = value
        End Set
    End Property

    ''' <summary>The back colour of the text box.</summary>
    Public Property InitialBackColour As Color
        Get
            Return TextBox1.BackColor
        End Get
        Set(ByVal value As Color)
            TextBox1.BackColor = value
        End Set
    End Property

    ''' <summary>The colour of the label while the box is empty.</summary>
    Public Property InitialColour As Color = Color.Silver
    ''' <summary>The colour the box flashes when a button is clicked.</summary>
    Public Property PingBackColour As Color = Color.FromArgb(255, 228, 194, 100)

    Private Sub EVLEDEXCrossedTextBox_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Enter
        TextBox1.Focus()
    End Sub
#End Region

#Region "Label and icon"
    Public Property LabelTextString As String
        Get
            Return LabelText.Text
        End Get
        Set(ByVal value As String)
            LabelText.Text = value
        End Set
    End Property

    Public Property LabelTextFont As Font
        Get
            Return LabelText.Font
        End Get
        Set(ByVal value As Font)
            LabelText.Font = value
        End Set
    End Property

    Public Property LabelTextForeColour As Color
        Get
            Return LabelText.ForeColor
        End Get
        Set(ByVal value As Color)
            LabelText.ForeColor = value
        End Set
    End Property

    Public Property LabelTextVisible As Boolean = True
    Public Property ShowLabelText As Boolean = True

    Private Sub UpdateLabel() Handles TextBox1.TextChanged, Me.Layout
        LabelText.Visible = LabelTextVisible AndAlso ShowLabelText AndAlso LabelText.Text <> ""
    End Sub

    Public Property FavIcon As Image
        Get
            Return picFavIcon.Image
        End Get
        Set(ByVal value As Image)
            picFavIcon.Image = value
            picFavIcon.Visible = value IsNot Nothing
        End Set
    End Property
#End Region

#Region "Buttons"
    Public Property ShowButton1 As Boolean
        Get
            Return cmdButton1.Visible
        End Get
        Set(ByVal value As Boolean)
            cmdButton1.Visible = value
        End Set
    End Property

    Public Property ShowButton2 As Boolean
        Get
            Return cmdButton2.Visible
        End Get
        Set(ByVal value As Boolean)
            cmdButton2.Visible = value
        End Set
    End Property

    Public Property ShowButton3 As Boolean
        Get
            Return cmdButton3.Visible
        End Get
        Set(ByVal value As Boolean)
            cmdButton3.Visible = value
        End Set
    End Property

    Public Property ShowSeperator1 As Boolean
        Get
            Return Separator1.Visible
        End Get
        Set(ByVal value As Boolean)
            Separator1.Visible = value
        End Set
    End Property

    Public Property ShowSeperator2 As Boolean
        Get
            Return Separator2.Visible
        End Get
        Set(ByVal value As Boolean)
            Separator2.Visible = value
        End Set
    End Property

    Public Property Button1Enabled As Boolean
        Get
            Return cmdButton1.Enabled
        End Get
        Set(ByVal value As Boolean)
            cmdButton1.Enabled = value
        End Set
    End Property

    Public Property Button2Enabled As Boolean
        Get
            Return cmdButton2.Enabled
        End Get
        Set(ByVal value As Boolean)
            cmdButton2.Enabled = value
        End Set
    End Property

    Public Property Button3Enabled As Boolean
        Get
            Return cmdButton3.Enabled
        End Get
        Set(ByVal value As Boolean)
            cmdButton3.Enabled = value
        End Set
    End Property

    Public Property Button1Image As Image
        Get
            Return cmdButton1.Image
        End Get
        Set(ByVal value As Image)
            cmdButton1.Image = value
        End Set
    End Property

    Public Property Button2Image As Image
        Get
            Return cmdButton2.Image
        End Get
        Set(ByVal value As Image)
            cmdButton2.Image = value
        End Set
    End Property

    Public Property Button3Image As Image
        Get
            Return cmdButton3.Image
        End Get
        Set(ByVal value As Image)
            cmdButton3.Image = value
        End Set
    End Property

    Public Property Button1BackColour As Color
        Get
            Return cmdButton1.BackColor
        End Get
        Set(ByVal value As Color)
            cmdButton1.BackColor = value
        End Set
    End Property

    Public Property Button2BackColour As Color
        Get
            Return cmdButton2.BackColor
        End Get
        Set(ByVal value As Color)
            cmdButton2.BackColor = value
        End Set
    End Property

    Public Property Button3BackColour As Color
        Get
            Return cmdButton3.BackColor
        End Get
        Set(ByVal value As Color)
            cmdButton3.BackColor = value
        End Set
    End Property

    Public Property Button1Tooltip As String
        Get
            Return ToolTip1.GetToolTip(cmdButton1)
        End Get
        Set(ByVal value As String)
            ToolTip1.SetToolTip(cmdButton1, value)
        End Set
    End Property

    Public Property Button2Tooltip As String
        Get
            Return ToolTip1.GetToolTip(cmdButton2)
        End Get
        Set(ByVal value As String)
            ToolTip1.SetToolTip(cmdButton2, value)
        End Set
    End Property

    Public Property Button3Tooltip As String
        Get
            Return ToolTip1.GetToolTip(cmdButton3)
        End Get
        Set(ByVal value As String)
            ToolTip1.SetToolTip(cmdButton3, value)
        End Set
    End Property

    Private Sub cmdButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdButton1.Click, cmdButton2.Click, cmdButton3.Click
        Ping()
        If sender Is cmdButton1 Then RaiseEvent Button1Clicked()
        If sender Is cmdButton2 Then RaiseEvent Button2Clicked()
        If sender Is cmdButton3 Then RaiseEvent Button3Clicked()
    End Sub

    Private mBackBeforePing As Color

    ''' <summary>Shows the box in PingBackColour for a moment.</summary>
    Private Sub Ping()
        If Not PingTimer.Enabled Then mBackBeforePing = TextBox1.BackColor
        TextBox1.BackColor = PingBackColour
        PingTimer.Start()
    End Sub

    Private Sub PingTimer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles PingTimer.Tick
        PingTimer.Stop()
        TextBox1.BackColor = mBackBeforePing
    End Sub
#End Region
End Class
