Option Explicit On
Imports System.Windows.Forms
Imports ObneTor 'Uses File Classes.
Imports System.Drawing

<System.ComponentModel.Description("Rennerex's Business' own bottom bar control for applications with permission")> _
Public Class EVLEDEXBottomBar

    ''' <summary>
    ''' Setting the flags before InitializeComponent works because their setters only write backing
    ''' fields and touch no child controls. MouseDown is wired by hand here for the panel, label and
    ''' orb, while MouseMove and MouseUp use Handles clauses on the same three controls.
    ''' </summary>
    Public Sub New()
        Me.ShowDocumentsOnStartMenu = True
        Me.ShowSettingsOnStartMenu = True
        Me.ShowCloseOnStartMenu = True
        Me.UseHyperMode = False
        InitializeComponent()
        AddHandler panelContainer.MouseDown, AddressOf MdownSub
        AddHandler lblCopyright.MouseDown, AddressOf MdownSub
        AddHandler picRotatingOrb.MouseDown, AddressOf MdownSub
    End Sub

    ''' <summary>
    ''' Unlike the other start-menu flags, this one writes straight to the menu item, so it takes
    ''' effect at once. The getter reads Available, which the Load handler copies back onto Visible.
    ''' </summary>
    Public Property ShowProgramsOnStartMenu() As Boolean
        Get
            Return Me.ProgramsToolStripMenuItem.Available
        End Get
        Set(ByVal Value As Boolean)
            Me.ProgramsToolStripMenuItem.Visible = Value
        End Set
    End Property

    Private _ShowDocumentsOnStartMenu As Boolean
    ''' <summary>
    ''' The setter only stores the flag; the Load handler copies it onto the Documents item, and
    ''' nothing in this class copies it again after that.
    ''' </summary>
    Public Property ShowDocumentsOnStartMenu() As Boolean
        Get
            Return _ShowDocumentsOnStartMenu
        End Get
        Set(ByVal Value As Boolean)
            _ShowDocumentsOnStartMenu = Value
        End Set
    End Property

    Private _ShowSettingsOnStartMenu As Boolean
    ''' <summary>
    ''' Stored only, like ShowDocumentsOnStartMenu, and applied to the Settings item at load.
    ''' </summary>
    Public Property ShowSettingsOnStartMenu() As Boolean
        Get
            Return _ShowSettingsOnStartMenu
        End Get
        Set(ByVal Value As Boolean)
            _ShowSettingsOnStartMenu = Value
        End Set
    End Property

    Private _ShowCloseOnStartMenu As Boolean
    ''' <summary>
    ''' Stored only, and applied to the Close item at load.
    ''' </summary>
    Public Property ShowCloseOnStartMenu() As Boolean
        Get
            Return _ShowCloseOnStartMenu
        End Get
        Set(ByVal Value As Boolean)
            _ShowCloseOnStartMenu = Value
        End Set
    End Property

    Private _UseHyperMode As Boolean
    Public Property UseHyperMode() As Boolean
        Get
            Return _UseHyperMode
        End Get
        Set(ByVal Value As Boolean)
            _UseHyperMode = Value
        End Set
    End Property

    Private _LinkedForm As System.Windows.Forms.Form
    ''' <summary>
    ''' Form that a drag on the bar moves; while it is Nothing, MdownSub ignores presses and the
    ''' MouseMove handler does nothing.
    ''' </summary>
    Public Property LinkedForm() As System.Windows.Forms.Form
        Get
            Return _LinkedForm
        End Get
        Set(ByVal Value As System.Windows.Forms.Form)
            _LinkedForm = Value
        End Set
    End Property

    ''' <summary>
    ''' Backing value for ShowOrb, kept equal to the orb's Visible.
    ''' </summary>
    Private showOrbs As Boolean
    Private img As System.Drawing.Image

    Public Property CopyrightText() As String
        Get
            Return lblCopyright.Text
        End Get
        Set(ByVal Value As String)
            lblCopyright.Text = Value
        End Set
    End Property

    Public Property CopyrightLabelBorderStyle() As System.Windows.Forms.BorderStyle
        Get
            Return lblCopyright.BorderStyle
        End Get
        Set(ByVal Value As System.Windows.Forms.BorderStyle)
            lblCopyright.BorderStyle = Value
        End Set
    End Property

    Public Property ShowStartMenu() As Boolean
        Get
            Return StartToolStripMenuItem.Visible
        End Get
        Set(ByVal Value As Boolean)
            StartToolStripMenuItem.Visible = Value
        End Set
    End Property

    Public Property RotatingOrbBorderStyle() As System.Windows.Forms.BorderStyle
        Get
            Return picRotatingOrb.BorderStyle
        End Get
        Set(ByVal Value As System.Windows.Forms.BorderStyle)
            picRotatingOrb.BorderStyle = Value
        End Set
    End Property

    Public Property RotatingOrbBackColour() As System.Drawing.Color
        Get
            Return picRotatingOrb.BackColor
        End Get
        Set(ByVal Value As System.Drawing.Color)
            picRotatingOrb.BackColor = Value
        End Set
    End Property

    Public Property RotatingOrb() As System.Drawing.Image
        Get
            Return picRotatingOrb.Image
        End Get
        Set(ByVal Value As System.Drawing.Image)
            picRotatingOrb.Image = Value
            Try
                ' Sizes the picture box from the new image and its current size through the
                ' helper; any exception from it, whatever the cause, leaves the box at a fixed 37
                ' by 25.
                picRotatingOrb.Size = SYVERELConversion.ReturnSizeUsingHeightAspectRatio(Value, picRotatingOrb.Size)
            Catch ex As System.Exception
                picRotatingOrb.Size = New Size(37, 25)
            End Try
        End Set
    End Property

    Public Property ShowOrb() As Boolean
        Get
            Return showOrbs
        End Get
        Set(ByVal Value As Boolean)
            showOrbs = Value
            picRotatingOrb.Visible = showOrbs
        End Set
    End Property

    ''' <summary>
    ''' Write-only: sets the image on the start button, and there is no getter to read it back.
    ''' </summary>
    Public WriteOnly Property IconFile() As System.Drawing.Image
        Set(ByVal value As System.Drawing.Image)
            StartToolStripMenuItem.Image = value
        End Set

    End Property


    Public Property Recent1String() As String
        Get
            Return Recent1ToolStripMenuItem.Text
        End Get
        Set(ByVal Value As String)
            Recent1ToolStripMenuItem.Text = Value
            ' An empty text hides the item. In VB, comparing Nothing to "" is also True, so
            ' Nothing hides it too; e.g. "" leaves the item blank and hidden, while "report.txt"
            ' shows it.
            If Value = "" Then
                Recent1ToolStripMenuItem.Visible = False
            Else
                Recent1ToolStripMenuItem.Visible = True
            End If
        End Set
    End Property

    Public Property Recent2String() As String
        Get
            Return Recent2ToolStripMenuItem.Text
        End Get
        Set(ByVal Value As String)
            Recent2ToolStripMenuItem.Text = Value
            ' Same hiding rule as Recent1String.
            If Value = "" Then
                Recent2ToolStripMenuItem.Visible = False
            Else
                Recent2ToolStripMenuItem.Visible = True
            End If
        End Set
    End Property

    Public Property Recent3String() As String
        Get
            Return Recent3ToolStripMenuItem.Text
        End Get
        Set(ByVal Value As String)
            Recent3ToolStripMenuItem.Text = Value
            ' Same hiding rule as Recent1String.
            If Value = "" Then
                Recent3ToolStripMenuItem.Visible = False
            Else
                Recent3ToolStripMenuItem.Visible = True
            End If
        End Set
    End Property

    Public Property Recent4String() As String
        Get
            Return Recent4ToolStripMenuItem.Text
        End Get
        Set(ByVal Value As String)
            Recent4ToolStripMenuItem.Text = Value
            ' Same hiding rule as Recent1String.
            If Value = "" Then
                Recent4ToolStripMenuItem.Visible = False
            Else
                Recent4ToolStripMenuItem.Visible = True
            End If
        End Set
    End Property


    Private Sub CobwebInternetBrowserToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CobwebInternetBrowserToolStripMenuItem.Click
        ' Each launcher handler below forwards to a BBMBBSoftware Run method and passes Nothing as
        ' its argument.
        BBMBBSoftware.RunCobwebInternetBrowser(Nothing)
    End Sub

    Private Sub DataProjectToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DataProjectUltraEditionToolStripMenuItem.Click
        BBMBBSoftware.RunDataProjectUltraEdition(Nothing)
    End Sub

    Private Sub PainterProProfessionalEditionToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PainterProUltraEditionToolStripMenuItem.Click
        BBMBBSoftware.RunPainterProUltraEdition(Nothing)
    End Sub

    Private Sub WonderwordBlackEditionToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        BBMBBSoftware.RunWonderwordBlackEdition(Nothing)
    End Sub

    Private Sub WonderwordUltraEditionToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WonderwordUltraEditionToolStripMenuItem.Click
        BBMBBSoftware.RunWonderwordUltraEdition(Nothing)
    End Sub

    Private Sub MelriDex2011ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MelriDex2011ToolStripMenuItem.Click
        BBMBBSoftware.RunMelriDex2011Editor(Nothing)
    End Sub

    Private Sub RalvaTroInterpreter2011ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RalvaTroInterpreter2011ToolStripMenuItem.Click
        BBMBBSoftware.RunMelriDex2011Interpreter(Nothing)
    End Sub

    Private Sub ComputerSystem2009ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComputerSystem2009ToolStripMenuItem.Click
        BBMBBSoftware.RunComputerSystem2009(Nothing)
    End Sub

    Private Sub QuickQuiz2011ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles QuickQuiz2011ToolStripMenuItem.Click
        BBMBBSoftware.RunQuickQuiz2011(Nothing)
    End Sub

    Private Sub TutorialMasterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TutorialMasterToolStripMenuItem.Click
        BBMBBSoftware.RunTutorialMaster(Nothing)
    End Sub

    Private Sub RecordCheckerUltraEditionToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RecordCheckerUltraEditionToolStripMenuItem.Click
        BBMBBSoftware.RunRecordCheckerUltraEdition(Nothing)
    End Sub

    Private Sub VUEBBUltraEditionToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VUEBBUltraEditionToolStripMenuItem.Click
        BBMBBSoftware.RunVUEBB(Nothing)
    End Sub

    ''' <summary>
    ''' Applies the stored start-menu flags to their items once, when the control loads.
    ''' </summary>
    Private Sub EVLEDEXStatusBar_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.CloseToolStripMenuItem.Visible = Me.ShowCloseOnStartMenu
        Me.ProgramsToolStripMenuItem.Visible = Me.ShowProgramsOnStartMenu
        Me.DocumentsToolStripMenuItem.Visible = Me.ShowDocumentsOnStartMenu
        Me.SettingsToolStripMenuItem.Visible = Me.ShowSettingsOnStartMenu
    End Sub


    'CLICK EVENTS
    Public Event RecentClicked(ByRef s As String)
    Private Sub Recent1ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Recent1ToolStripMenuItem.Click, Recent2ToolStripMenuItem.Click, Recent4ToolStripMenuItem.Click, Recent3ToolStripMenuItem.Click
        ' Shared by all four recent items. The sender is the clicked item and its Text is read
        ' late-bound, so RecentClicked handlers receive that entry's text as set through the
        ' RecentNString properties.
        RaiseEvent RecentClicked(sender.Text)
    End Sub

    Public Event SettingsClicked()
    Private Sub SettingsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SettingsToolStripMenuItem.Click
        RaiseEvent SettingsClicked()
    End Sub

    Private Sub CloseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseToolStripMenuItem.Click
        ' Closes the form that contains this control, which need not be LinkedForm.
        Me.ParentForm.Close()
    End Sub
    Private Sub StartToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StartToolStripMenuItem.Click
        ' Shows the menu at a vertical offset of minus its own height from the start item, so it
        ' opens upward above the bar; e.g. a 180-pixel menu is placed at y = -180 relative to the
        ' item, with its bottom at the item's top.
        StartMenuStrip.Show(StartToolStripMenuItem, 0, -StartMenuStrip.Height)
    End Sub

    'DOUBLE CLICK EVENT
    Private Sub lblCopyright_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblCopyright.DoubleClick, picRotatingOrb.DoubleClick
        ' Only the label and the orb forward double-clicks; the panel does not.
        RaiseEvent DoubleClick()
    End Sub

    Public Event DoubleClick()
    'MOVE EVENTS
    Dim Dragging As Boolean
    Dim PointClicked As System.Drawing.Point
    Dim cPoint As System.Drawing.Point

    ''' <summary>
    ''' Starts dragging the linked window from the control under the mouse: PointClicked is where the
    ''' bar was grabbed and cPoint where the bar sits on the window, as the MouseMove handler reads them.
    ''' </summary>
    Private Sub MdownSub(ByVal sender As Object, ByVal e As MouseEventArgs)
        ' Right or middle presses, or a missing LinkedForm, leave Dragging False, so no move
        ' happens.
        If e.Button <> MouseButtons.Left OrElse LinkedForm Is Nothing Then Exit Sub
        ' Converts the press from the sender's own coordinates to the bar's, so a grab on the
        ' label, orb or panel is measured from the same origin.
        PointClicked = Me.PointToClient(CType(sender, Control).PointToScreen(e.Location))
        Dim barOnScreen As Point = Me.PointToScreen(Point.Empty)
        ' Offset in screen pixels of the bar's top-left from the form's top-left; e.g. a bar at
        ' screen (120,640) on a form at (100,200) gives (20,440).
        cPoint = New Point(barOnScreen.X - LinkedForm.Location.X, barOnScreen.Y - LinkedForm.Location.Y)
        Dragging = True
    End Sub

    Private Sub mainMDITabControl_Tabs_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblCopyright.MouseMove, panelContainer.MouseMove, picRotatingOrb.MouseMove

        If LinkedForm IsNot Nothing Then

            If Dragging = True Then ' Drag only when mouse button clicked and moving 

                ' Restores a maximized form to Normal before moving it.
                If LinkedForm.WindowState = FormWindowState.Maximized Then
                    LinkedForm.WindowState = FormWindowState.Normal
                End If

                Dim dragPoint As System.Drawing.Point
                Dim MClicked As System.Drawing.Point = PointClicked

                ' Caps the grab X at the bar's width; the Y coordinate is left as it is.
                If PointClicked.X > Me.Width Then
                    MClicked.X = Me.Width
                End If

                ' Subtracting the grab point gives where the bar's origin should be on screen,
                ' less the gap between the bar's outer height and its client height; subtracting
                ' cPoint then gives the form's location. E.g. with no border, pointer at screen
                ' (500,700), grab (50,10) and cPoint (20,440): (450,690) minus (20,440) puts the
                ' form at (430,250).
                Dim screenPoint As System.Drawing.Point = Me.PointToScreen(New Point(e.X, e.Y))
                screenPoint.Offset(-MClicked.X, -MClicked.Y - (Me.Height - Me.ClientRectangle.Height))
                dragPoint = New Point(screenPoint.X - cPoint.X, screenPoint.Y - cPoint.Y)
                LinkedForm.Location = dragPoint

            End If

        End If

    End Sub


    Private Sub mainMDITabControl_Tabs_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblCopyright.MouseUp, picRotatingOrb.MouseUp, panelContainer.MouseUp
        ' A button release over any of the three controls ends the drag; until then every move
        ' keeps repositioning the form.
        Dragging = False


    End Sub

    Private Sub lblCopyright_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblCopyright.Click

    End Sub
End Class
