' Shows a backslash-separated path as a row of clickable section controls, one per non-empty
' segment, each holding the path up to and including itself. Setting AddressLocation rebuilds the
' row through RefreshAddress. A section click or the input button writes AddressChanger, which
' stores the path and raises AddressChanged, and a section click then also raises SubButtonClicked
' through ButtonClicked. A font change resets the height to one text line and rebuilds, since each
' section takes its height from this control.
Imports System.ComponentModel

<Description("An advanced navigation box with highlighting along each section of an address")> _
Public Class EVLEDEXAddressBox
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Public Event AddressChanged(ByVal AddressLocation As String)
    Public Event SubButtonClicked()

    ''' <summary>
    ''' Toggles the button that prompts for a typed address; the value is the button's visibility,
    ''' not a stored flag.
    ''' </summary>
    Public Property ShowAddressInput() As Boolean
        Get
            Return cmdPicChooseFolder.Visible
        End Get
        Set(value As Boolean)
            cmdPicChooseFolder.Visible = value
        End Set
    End Property

#Region "Events"
    ''' <summary>
    ''' Acts as a trigger: any assigned value raises SubButtonClicked and the getter always gives 0,
    ''' so section controls can raise this class's event from outside it.
    ''' </summary>
    Friend Property ButtonClicked() As Integer
        Get
            Return 0
        End Get
        Set(value As Integer)
            RaiseEvent SubButtonClicked()
        End Set
    End Property
    Friend Property AddressChanger() As String
        Get
            Return "" 'Required property as you must be able to read/write to the property
        End Get
        Set(ByVal value As String)
            ' Assigning AddressLocation rebuilds the sections, and the AddressChanged handler
            ' below then rebuilds them once more.
            AddressLocation = value
            RaiseEvent AddressChanged(value)
        End Set
    End Property
    Dim mText As String = ""
    Public Property AddressLocation() As String
        Get
            Return mText
        End Get
        Set(ByVal value As String)
            mText = value
            RefreshAddress()
        End Set
    End Property

    Public Sub RefreshAddress()
        Try
            Dim x As Integer = 0
            Dim ConformedText As String = Nothing
            Dim settingTopColour As Boolean = False

            'Clear the controls
            Dim oldSections(Me.ContainerPanel.Controls.Count - 1) As Control
            ' Copied out first because disposing a child control removes it from its parent, which
            ' would change the collection while it was being walked.
            Me.ContainerPanel.Controls.CopyTo(oldSections, 0)
            Me.ContainerPanel.Controls.Clear()
            For Each oldSection As Control In oldSections
                oldSection.Dispose()
            Next

            'Loop through each group
            For Each text As String In AddressLocation.Split("\")
                ' Empty segments from leading, trailing or doubled backslashes are skipped and do
                ' not advance x, so "\\srv\share\" gives two sections, the first shown as "srv\".
                If text <> "" Then
                    'Create a EVLEDEXAddressBoxSection
                    Dim section As New EVLEDEXAddressBoxSection

                    'The first item
                    If x = 0 Then
                        section.MyText = text & "\"
                    Else
                        section.MyText = text
                    End If

                    'Choose the colour
                    Dim TopColour As Color
                    ' settingTopColour starts False, so the colours alternate starting with the
                    ' darker shade: LightBlue (173, 216, 230) with blue lowered by 30 to 200, then
                    ' plain LightBlue.
                    If settingTopColour Then
                        TopColour = Color.LightBlue
                        settingTopColour = False
                    Else
                        TopColour = Color.FromArgb(Color.LightBlue.R, _
                                                        Color.LightBlue.G, _
                                                        Color.LightBlue.B - 30)
                        settingTopColour = True
                    End If

                    'Add to x
                    x += 1

                    'Add to conformed text
                    ConformedText += (text & "\")

                    'Update text and colours
                    section.MyFont = Font
                    section.Label1.BackColor = TopColour
                    section.MyForeColour = Me.ForeColor
                    ' Each section's address is the prefix so far plus a backslash, so
                    ' "C:\Users\Bob" gives sections holding "C:\", "C:\Users\" and
                    ' "C:\Users\Bob\".
                    section.MyAddress = ConformedText
                    section.LinkedAddressBox = Me
                    section.Dock = DockStyle.Left

                    'Add the control to the panel
                    ContainerPanel.Controls.Add(section)
                    ' Bringing each new section to the front makes it dock after the earlier ones,
                    ' so the sections run left to right in path order.
                    section.BringToFront()
                End If
            Next
        Catch ex As Exception

        End Try
    End Sub


#End Region

    Private Sub EVLEDEXAddressBox_FontChanged(sender As Object, e As System.EventArgs) Handles Me.FontChanged
        Dim NewSizeOfString As New Bitmap(Me.Size.Width, Me.Size.Height)
        Dim g As Graphics = Graphics.FromImage(NewSizeOfString)
        Dim sizeOfString = g.MeasureString("test", Me.Font).ToSize
        g.Dispose()
        NewSizeOfString.Dispose()
        ' Measuring a sample string gives one line height in the new font, and the rebuild then
        ' sizes the sections two pixels shorter than that.
        Me.Size = New Size(Me.Width, sizeOfString.Height)
        RefreshAddress()
    End Sub

    Private Sub EVLEDEXAddressBox_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        RefreshAddress()
        Dim NewSizeOfString As New Bitmap(Me.Size.Width, Me.Size.Height)
        Dim g As Graphics = Graphics.FromImage(NewSizeOfString)
        Dim sizeOfString = g.MeasureString("test", Me.Font).ToSize
        g.Dispose()
        NewSizeOfString.Dispose()
        Me.Size = New Size(Me.Width, Me.Size.Height)
    End Sub

    Private Sub MeChangedAddress(ByVal AddressLocation As String) Handles Me.AddressChanged
        RefreshAddress()
    End Sub

    Private Sub cmdPicChooseFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPicChooseFolder.Click
        ' Goes through AddressChanger rather than AddressLocation, so the typed text also raises
        ' AddressChanged.
        AddressChanger = BBTextInputBox("Insert the URL to navigate to below", Me.ForeColor, Me.BackColor, "Input Box", False, False, False, FormStartPosition.CenterScreen, "")
    End Sub

    Private Sub cmdPicChooseFolder_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdPicChooseFolder.MouseEnter
        Dim oldImage As Image = cmdPicChooseFolder.BackgroundImage
        Using glowIcon As Icon = My.Resources.Resources.GlowEffectOrange, glow As Bitmap = glowIcon.ToBitmap
            ' The thumbnail is a separate image scaled to the button, so it outlives the Using
            ' block that disposes the icon and its bitmap.
            cmdPicChooseFolder.BackgroundImage = glow.GetThumbnailImage(cmdPicChooseFolder.Width, cmdPicChooseFolder.Height, New Image.GetThumbnailImageAbort(AddressOf SYVERELImageFunctions.ThumbnailCallback), IntPtr.Zero)
        End Using
        If oldImage IsNot Nothing Then oldImage.Dispose()
    End Sub

    Private Sub cmdPicChooseFolder_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdPicChooseFolder.MouseLeave
        Dim oldImage As Image = cmdPicChooseFolder.BackgroundImage
        cmdPicChooseFolder.BackgroundImage = Nothing
        If oldImage IsNot Nothing Then oldImage.Dispose()
    End Sub
End Class
