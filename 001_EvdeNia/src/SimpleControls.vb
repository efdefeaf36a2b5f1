' Three WinForms controls with extra behaviour. The button swaps its background image and
' FlatStyle when the pointer enters and leaves, keeps a tooltip bound to itself, and re-raises
' Click as a parameterless MouseClick event. The checkbox and the radio button keep their state in
' the registry through SYVERELRegistryActions. Each reads the registry whenever its visibility
' changes and writes it when its checked state changes. Because the read sets Checked, it can fire
' CheckedChanged and write the same value straight back.
Imports System
Imports System.Drawing
Imports System.Windows.Forms

<System.ComponentModel.Description("Supports specialised hover functions and background images.")> _
Public Class EVLEDEXRevolutionaryButton
    Inherits Button


    Private originalInImage As Image
    Private hoverInImage As Image
    Private btext As String
    Private mTooltip As String
    ''' <summary>
    ''' One ToolTip component per button, created with the instance and reused by every rebinding.
    ''' </summary>
    Private m_ToolTip As New System.Windows.Forms.ToolTip()
    Private _OriginalFormat As FlatStyle
    Private _HoverFormat As FlatStyle

    Public Shadows Property Tooltip() As String
        Get
            Return mTooltip
        End Get
        Set(ByVal value As String)
            mTooltip = value
            ' Each assignment rebinds the text on this button's single ToolTip component.
            m_ToolTip.SetToolTip(Me, mTooltip)
        End Set
    End Property

    ''' <summary>
    ''' Mirrors into Text; setting Text directly leaves this property returning the old value.
    ''' </summary>
    Public Shadows Property ButtonText() As String
        Get
            Return btext
        End Get
        Set(ByVal value As String)
            btext = value
            Me.Text = btext
        End Set
    End Property

    ''' <summary>
    ''' Only stored here; it appears on MouseEnter, and a Nothing value clears the background while
    ''' the pointer is over the button.
    ''' </summary>
    Public Property HoverImage() As Image
        Get
            Return hoverInImage
        End Get
        Set(ByVal value As Image)
            hoverInImage = value
        End Set
    End Property

    ''' <summary>
    ''' Applied immediately, so the image shows before any hover, and MouseLeave restores it.
    ''' </summary>
    Public Property OriginalImage() As Image
        Get
            Return originalInImage
        End Get
        Set(ByVal value As Image)
            originalInImage = value
            Me.BackgroundImage = OriginalImage
        End Set
    End Property


    ''' <summary>
    ''' Not applied until the first MouseLeave; left unset it holds the enum default 0, which is
    ''' FlatStyle.Flat, so hovering then switches the button to Flat.
    ''' </summary>
    Public Shadows Property OriginalFormat() As System.Windows.Forms.FlatStyle
        Get
            Return _OriginalFormat
        End Get
        Set(ByVal value As System.Windows.Forms.FlatStyle)
            _OriginalFormat = value
        End Set
    End Property

    Public Shadows Property HoverFormat() As System.Windows.Forms.FlatStyle
        Get
            Return _HoverFormat
        End Get
        Set(ByVal value As System.Windows.Forms.FlatStyle)
            _HoverFormat = value
        End Set
    End Property


    ''' <summary>
    ''' Has no sender or arguments and is raised from Click, so keyboard activation of the button
    ''' raises it as well as a mouse click.
    ''' </summary>
    Public Event MouseClick()
    Private Sub BBRevolutionButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click
        RaiseEvent MouseClick()
    End Sub


    Private Sub BBRevolutionButton_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.MouseEnter
        Me.BackgroundImage = HoverImage
        Me.FlatStyle = HoverFormat
    End Sub

    Private Sub BBRevolutionButton_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.MouseLeave
        Me.BackgroundImage = OriginalImage
        Me.FlatStyle = OriginalFormat
    End Sub
    ''' <summary>
    ''' Each visibility change binds the stored text to this button's ToolTip again.
    ''' </summary>
    Private Sub EVLEDEXRevolutionaryButton_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        m_ToolTip.SetToolTip(Me, mTooltip)
    End Sub
End Class

<System.ComponentModel.Description("Setting the registry from the checkbox is easy with the Revolution Checkbox")> _
Public Class EVLEDEXRevolutionaryCheckbox
    Inherits CheckBox


    Private _RegistryLocationToWriteValue As String
    Private _RegistryLocationToWritePath As String
    ''' <summary>
    ''' Selects the registry root that the path and value name are resolved under.
    ''' </summary>
    Private _RegistryKeyToWriteValue As SYVERELRegistryActions.RegistryType


    Public Property RegistryLocationToWriteValue() As String
        Get
            Return _RegistryLocationToWriteValue
        End Get
        Set(ByVal value As String)
            _RegistryLocationToWriteValue = value
        End Set
    End Property


    Public Property RegistryLocationToWritePath() As String
        Get
            Return _RegistryLocationToWritePath
        End Get
        Set(ByVal value As String)
            _RegistryLocationToWritePath = value
        End Set
    End Property

    Public Property RegistryKeyToWriteValue() As SYVERELRegistryActions.RegistryType
        Get
            Return _RegistryKeyToWriteValue
        End Get
        Set(ByVal value As SYVERELRegistryActions.RegistryType)
            _RegistryKeyToWriteValue = value
        End Set
    End Property

    ''' <summary>
    ''' Writes on every change, including changes made in code such as the load in VisibleChanged.
    ''' </summary>
    Private Sub MeChecked() Handles Me.CheckedChanged
        Dim RegistryFunctions As New SYVERELRegistryActions
        RegistryFunctions.BooleanWriteRegistry(RegistryKeyToWriteValue, RegistryLocationToWritePath, RegistryLocationToWriteValue, Me.Checked)
    End Sub

    ''' <summary>
    ''' Runs on both show and hide; if the stored value differs from the current state, setting
    ''' Checked fires MeChecked, which writes the read value back.
    ''' </summary>
    Private Sub EVLEDEXRevolutionaryCheckbox_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        Dim RegistryFunctions As New SYVERELRegistryActions

        Me.Checked = RegistryFunctions.BooleanReadRegistry(RegistryKeyToWriteValue, RegistryLocationToWritePath, RegistryLocationToWriteValue)
    End Sub

    Sub New()
        MyBase.New()

        ' Placeholder value name and path so a freshly dropped control reads and writes somewhere;
        ' real uses are expected to set all three properties.
        RegistryLocationToWriteValue = "CheckTest"

        RegistryLocationToWritePath = "Software\Rennerex's Business"
        RegistryKeyToWriteValue = SYVERELRegistryActions.RegistryType.CurrentUser
    End Sub

End Class


Public Class EVLEDEXRevolutionaryRadioButton
    Inherits RadioButton

    Private _RegistryLocationToWriteValue As String
    Private _RegistryLocationToWritePath As String
    Private _RegistryKeyToWriteValue As SYVERELRegistryActions.RegistryType
    Private _ValueToWriteOnCheck As String

    Public Property RegistryLocationToWriteValue() As String
        Get
            Return _RegistryLocationToWriteValue
        End Get
        Set(ByVal value As String)
            _RegistryLocationToWriteValue = value
        End Set
    End Property


    Public Property RegistryLocationToWritePath() As String
        Get
            Return _RegistryLocationToWritePath
        End Get
        Set(ByVal value As String)
            _RegistryLocationToWritePath = value
        End Set
    End Property

    Public Property RegistryKeyToWriteValue() As SYVERELRegistryActions.RegistryType
        Get
            Return _RegistryKeyToWriteValue
        End Get
        Set(ByVal value As SYVERELRegistryActions.RegistryType)
            _RegistryKeyToWriteValue = value
        End Set
    End Property

    ''' <summary>
    ''' The string this button writes when selected; sibling buttons sharing one path and value name
    ''' but using different strings together record which one is selected.
    ''' </summary>
    Public Property ValueToWriteOnCheck() As String
        Get
            Return _ValueToWriteOnCheck
        End Get
        Set(ByVal value As String)
            _ValueToWriteOnCheck = value
        End Set
    End Property

    ''' <summary>
    ''' Only the newly checked button writes; the button losing its check writes nothing, so the
    ''' stored value always names the selected sibling.
    ''' </summary>
    Private Sub MeChecked() Handles Me.CheckedChanged
        If Checked Then
            Dim RegistryFunctions As New SYVERELRegistryActions
            RegistryFunctions.WriteRegistry(RegistryKeyToWriteValue, RegistryLocationToWritePath, RegistryLocationToWriteValue, ValueToWriteOnCheck)
        End If
    End Sub


    Private Sub Me_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        Dim RegistryFunctions As New SYVERELRegistryActions

        Dim ReadResult As String = RegistryFunctions.ReadRegistry(RegistryKeyToWriteValue, RegistryLocationToWritePath, RegistryLocationToWriteValue)
        ' Plain string comparison: with a stored "2" and ValueToWriteOnCheck "0" this button is
        ' unchecked; when they match, becoming checked fires MeChecked and writes "0" again.
        If ReadResult = ValueToWriteOnCheck Then
            Me.Checked = True
        Else
            Me.Checked = False
        End If
    End Sub


    Sub New()
        MyBase.New()

        RegistryLocationToWriteValue = "RadioTest"

        RegistryLocationToWritePath = "Software\Rennerex's Business"
        RegistryKeyToWriteValue = SYVERELRegistryActions.RegistryType.CurrentUser

        ' Default written on check when no other value has been assigned.
        ValueToWriteOnCheck = "0"
    End Sub

End Class
