' Draws a vertical two-colour gradient behind a pop-up panel that holds a warning picture, an
' options button and a link label, and passes each one's clicks on as its own event. The gradient
' is drawn into a bitmap and set as PanelPopUp's background on load and whenever either colour is
' set. The options button opens OptionsMenu under itself when one is assigned, and otherwise
' raises OptionsButtonClicked.
Imports System.Drawing.Drawing2D
Imports System.Drawing

Public Class EVLEDEXPopUpPanel


    Public Event WarningPictureClicked()
    <System.ComponentModel.Description("Only raised if the OptionsMenu property is empty")>
    Public Event OptionsButtonClicked()
    Public Event LinkTextClicked()

    ''' <summary>
    ''' Both colours start equal, so the default background is one flat colour until either is
    ''' changed.
    ''' </summary>
    Dim mColour1 As Color = Color.FromArgb(255, 255, 255, 192)
    Dim mColour2 As Color = Color.FromArgb(255, 255, 255, 192)

    Public Property Colour1() As Color
        Get
            Return mColour1
        End Get
        Set(ByVal value As Color)
            mColour1 = value
            SetBackgroundImage()
        End Set
    End Property
    Public Property Colour2() As Color
        Get
            Return mColour2
        End Get
        Set(ByVal value As Color)
            mColour2 = value
            SetBackgroundImage()
        End Set
    End Property

    Private Sub SetBackgroundImage()

        ' The bitmap matches the control's size at the moment of the call, since the Resize
        ' handler does not redraw it.
        Dim rect As New Rectangle(0, 0, Me.Width, Me.Height)
        Dim bmp As New Bitmap(Me.Width, Me.Height)
        Using gr As Graphics = Graphics.FromImage(bmp)
        Dim br As LinearGradientBrush

        br = New LinearGradientBrush(rect, Colour1, Colour2, LinearGradientMode.Vertical)
        gr.FillRectangle(br, rect)
        br.Dispose()
        End Using
        ' The new image is assigned before the old one is disposed, so the panel never holds a
        ' disposed image.
        Dim oldImage As Image = Me.PanelPopUp.BackgroundImage
        Me.PanelPopUp.BackgroundImage = bmp
        If oldImage IsNot Nothing Then oldImage.Dispose()

    End Sub

    Public Property ShowOptionsButton() As Boolean
        Get
            Return cmdOptions.Visible
        End Get
        Set(ByVal value As Boolean)
            cmdOptions.Visible = value
        End Set
    End Property

    Public Property ImageForWarning() As Image
        Get
            Return Me.picWarning.Image
        End Get
        Set(ByVal value As Image)
            Me.picWarning.Image = value
        End Set
    End Property

    Public Property LinkText() As String
        Get
            Return EnablePopUp.Text
        End Get
        Set(ByVal value As String)
            EnablePopUp.Text = value
        End Set
    End Property

    Private mOptionsMenu As ContextMenuStrip

    Public Property OptionsMenu() As ContextMenuStrip
        Get
            Return mOptionsMenu
        End Get
        Set(ByVal value As ContextMenuStrip)
            mOptionsMenu = value
        End Set
    End Property

    Private Sub PopUpPanel_Resize(sender As Object, e As System.EventArgs) Handles Me.Resize

        ' Keeps picWarning square. For a 200x50 control and a 32x24 picture, the size becomes
        ' 32x32.
        If Me.Width > Me.Height Then
            picWarning.Size = New Size(picWarning.Size.Width, picWarning.Size.Width)
        Else
            picWarning.Size = New Size(picWarning.Size.Height, picWarning.Size.Height)
        End If

    End Sub

    Private Sub cmdOptions_Click(sender As System.Object, e As System.EventArgs) Handles cmdOptions.Click

        If OptionsMenu IsNot Nothing Then
            ' X is button width minus menu width, which lines up the right edges. With a 120-wide
            ' menu and a 30-wide button, X is -90. Y equal to the button height puts the menu just
            ' below it.
            OptionsMenu.Show(Me.cmdOptions, New Point(0 - OptionsMenu.Width + Me.cmdOptions.Width, 0 + Me.cmdOptions.Height))
        Else
            RaiseEvent OptionsButtonClicked()
        End If

    End Sub

    Private Sub picWarning_Click(sender As System.Object, e As System.EventArgs) Handles picWarning.Click
        RaiseEvent WarningPictureClicked()
    End Sub

    Private Sub EnablePopUp_LinkClicked(sender As Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles EnablePopUp.LinkClicked
        RaiseEvent LinkTextClicked()
    End Sub

    Private Sub EVLEDEXPopUpPanel_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        SetBackgroundImage()
    End Sub
End Class
