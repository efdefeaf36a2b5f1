' A title bar control that shows an icon, up to three text labels and a help area, and moves or
' maximizes whatever Form is assigned to LinkedForm. The text setters rebuild each label's font
' from a shared Arial 36 base. When UseNonStandardSizes is on, they also pin the label to height
' 55 at its auto-sized width. Seven surface controls share one set of mouse handlers: MouseDown
' records the grab point and the bar's offset inside the form, MouseMove repositions the form from
' those two values while Dragging is set, and MouseUp clears the flag. Double-clicking the same
' controls toggles a sizable linked form, and clicks on the help area or icon are raised as events
' for the host.
Imports Microsoft.Win32
Imports System.Windows.Forms
Imports System.Drawing
Public Class EVLEDEXTopBar

#Region "Variables"

    ''' <summary>
    ''' Foreground colour given to lblHelp while the pointer is over any part of the help area; the
    ''' host can change it through HoverColor.
    ''' </summary>
    Private mHoverColor As Color = System.Drawing.Color.LightBlue
    Private mTheme As String = 0
#End Region

    ''' <summary>
    ''' MouseDown is wired here by AddHandler, while MouseMove, MouseUp and DoubleClick use Handles
    ''' clauses. All four cover the same seven controls, so a drag can start on any of them but not
    ''' on the help controls.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        AddHandler layoutPanel.MouseDown, AddressOf MdownSub
        AddHandler panelLeftContainer.MouseDown, AddressOf MdownSub
        AddHandler picIconBox.MouseDown, AddressOf MdownSub
        AddHandler panelRightContainer.MouseDown, AddressOf MdownSub
        AddHandler lblStandard.MouseDown, AddressOf MdownSub
        AddHandler lblBold.MouseDown, AddressOf MdownSub
        AddHandler lblStandard2.MouseDown, AddressOf MdownSub
    End Sub

#Region "Events"
    Public Event HelpButtonClicked()
    Public Event IconClicked()
    Public Property LinkedForm As Form
#End Region

#Region "Subs And Functions"

    Private mMainImage As Image
    Private mUseGenericBBTheme As Boolean
    Private ThemeImage As Image
    ''' <summary>
    ''' Base font for all three text labels; only its family and size are reused, and each setter
    ''' picks the style.
    ''' </summary>
    Private mFontToUse As Font = New Font("Arial", 36)
    Private Fadeback As Boolean
    Private mLinkedBottomBar As EVLEDEXBottomBar
    Private mUseNonStandardSizes As Boolean = False

    ''' <summary>
    ''' The setter resizes all three labels at once, so switching the mode after text is set still
    ''' reshapes them.
    ''' </summary>
    Public Property UseNonStandardSizes() As Boolean
        Get
            Return mUseNonStandardSizes
        End Get
        Set(ByVal value As Boolean)
            mUseNonStandardSizes = value
            If UseNonStandardSizes = True Then
                ' AutoSize is briefly turned on so the label measures its current text; that width
                ' is kept with a fixed height of 55. For example, a label that auto-sizes to 120
                ' wide ends up 120 by 55.
                lblStandard.AutoSize = True
                Dim sLBL As Size
                sLBL.Width = lblStandard.Width
                sLBL.Height = 55
                lblStandard.AutoSize = False
                lblStandard.Size = sLBL
            Else
                lblStandard.AutoSize = True
            End If
            If UseNonStandardSizes = True Then
                lblStandard2.AutoSize = True
                Dim sLBL As Size
                sLBL.Width = lblStandard2.Width
                sLBL.Height = 55
                lblStandard2.AutoSize = False
                lblStandard2.Size = sLBL
            Else
                lblStandard2.AutoSize = True
            End If

            If UseNonStandardSizes = True Then
                lblBold.AutoSize = True
                Dim sLBL As Size
                sLBL.Width = lblBold.Width
                sLBL.Height = 55
                lblBold.AutoSize = False
                lblBold.Size = sLBL
            Else
                lblBold.AutoSize = True
            End If
        End Set
    End Property
    ''' <summary>
    ''' Reads panelHelp.Visible, so by WinForms rules it can report False while the bar itself is
    ''' hidden, even if it was set to True.
    ''' </summary>
    Public Property ShowHelpAndSupport() As Boolean
        Get
            Return panelHelp.Visible
        End Get
        Set(ByVal value As Boolean)
            panelHelp.Visible = value
        End Set
    End Property

    Public Property MainImage() As Image
        Get
            Return mMainImage
        End Get
        Set(ByVal value As Image)
            mMainImage = value
            picIconBox.Image = value
        End Set
    End Property

    Public Property StandardText1() As String
        Get
            Return lblStandard.Text
        End Get
        Set(ByVal value As String)
            lblStandard.Text = value
            ' The font is rebuilt from mFontToUse on every set, so any font applied to the label
            ' directly is replaced with regular Arial 36.
            Dim ConstructFont As New Font(mFontToUse.FontFamily, mFontToUse.Size, FontStyle.Regular)
            lblStandard.Font = ConstructFont
            If UseNonStandardSizes = True Then
                lblStandard.AutoSize = True
                Dim sLBL As Size
                sLBL.Width = lblStandard.Width
                sLBL.Height = 55
                lblStandard.AutoSize = False
                lblStandard.Size = sLBL
            Else
                lblStandard.AutoSize = True
            End If

        End Set
    End Property

    Public Property StandardText2() As String
        Get
            Return lblStandard2.Text
        End Get
        Set(ByVal value As String)
            ' Unlike StandardText1, the font is applied before the text; the sizing step below
            ' runs after both, so the measured width reflects the new font and text either way.
            Dim ConstructFont As New Font(mFontToUse.FontFamily, mFontToUse.Size, FontStyle.Regular)
            lblStandard2.Font = ConstructFont

            lblStandard2.Text = value
            If UseNonStandardSizes = True Then
                lblStandard2.AutoSize = True
                Dim sLBL As Size
                sLBL.Width = lblStandard2.Width
                sLBL.Height = 55
                lblStandard2.AutoSize = False
                lblStandard2.Size = sLBL
            Else
                lblStandard2.AutoSize = True
            End If
        End Set
    End Property


    Public Property BoldText() As String
        Get
            Return lblBold.Text
        End Get
        Set(ByVal value As String)
            ' The bold label always gets the Bold style of the base font, whatever style it had
            ' before.
            Dim ConstructFont As New Font(mFontToUse.FontFamily, mFontToUse.Size, FontStyle.Bold)
            lblBold.Font = ConstructFont
            lblBold.Text = value

            If UseNonStandardSizes = True Then
                lblBold.AutoSize = True
                Dim sLBL As Size
                sLBL.Width = lblBold.Width
                sLBL.Height = 55
                lblBold.AutoSize = False
                lblBold.Size = sLBL
            Else
                lblBold.AutoSize = True
            End If
        End Set
    End Property

    Public Property HoverColor() As Color
        Get
            Return mHoverColor
        End Get
        Set(ByVal value As Color)
            mHoverColor = value
        End Set
    End Property

    Private Sub lblHelp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblHelp.Click
        RaiseEvent HelpButtonClicked()
    End Sub

    Private Sub lblHelp_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblHelp.MouseEnter
        lblHelp.ForeColor = HoverColor
    End Sub

    Private Sub lblHelp_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblHelp.MouseLeave
        ' On leave, the help text takes the standard label's colour rather than a stored value, so
        ' it follows any later ForeColor change to lblStandard.
        lblHelp.ForeColor = lblStandard.ForeColor
    End Sub

    Private Sub picHelp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picHelp.Click
        RaiseEvent HelpButtonClicked()
    End Sub

    Private Sub picHelp_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles picHelp.MouseEnter
        lblHelp.ForeColor = HoverColor
    End Sub

    Private Sub picHelp_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picHelp.MouseLeave
        lblHelp.ForeColor = lblStandard.ForeColor
    End Sub

    Private Sub panelHelp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles panelHelp.Click
        RaiseEvent HelpButtonClicked()
    End Sub

    Private Sub panelHelp_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles panelHelp.MouseEnter
        lblHelp.ForeColor = HoverColor
    End Sub

    Private Sub panelHelp_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles panelHelp.MouseLeave
        lblHelp.ForeColor = lblStandard.ForeColor
    End Sub

    Private Sub picIconBox_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picIconBox.Click
        RaiseEvent IconClicked()
    End Sub

    Private Sub picIconBox_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles picIconBox.MouseEnter
        picIconBox.BackgroundImageLayout = ImageLayout.Stretch
    End Sub

    Private Sub picIconBox_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picIconBox.MouseLeave
        picIconBox.BackgroundImageLayout = ImageLayout.Stretch
    End Sub
#End Region

    Public Event DoubleClick()

    ''' <summary>
    ''' The DoubleClick event is raised in every case, whether or not a linked form exists or is
    ''' sizable.
    ''' </summary>
    Private Sub layoutPanel_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles layoutPanel.DoubleClick, panelLeftContainer.DoubleClick, lblStandard.DoubleClick, lblStandard2.DoubleClick, panelRightContainer.DoubleClick, lblBold.DoubleClick, picIconBox.DoubleClick
        'Double click within the panel. Resizable form toggles between maximized and normal.

        'Check to see if there is a linked form, and if its border style is 'sizable'
        If LinkedForm IsNot Nothing Then
            If LinkedForm.FormBorderStyle = Windows.Forms.FormBorderStyle.Sizable Then
                If LinkedForm.WindowState = FormWindowState.Maximized Then
                    LinkedForm.WindowState = FormWindowState.Normal
                Else
                    LinkedForm.WindowState = FormWindowState.Maximized
                End If
            End If
        End If
        RaiseEvent DoubleClick()
    End Sub

    Private Sub layoutPanel_FontChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles layoutPanel.FontChanged
        ' Whenever the layout panel's font changes, the bold label is given a bold copy of its own
        ' current font.
        lblBold.Font = New Font(lblBold.Font, FontStyle.Bold)
    End Sub

    ''' <summary>
    ''' Drag state shared by MdownSub, the MouseMove handler and the MouseUp handler; Dragging is
    ''' only set by a left-button press while a LinkedForm is assigned.
    ''' </summary>
    Dim Dragging As Boolean
    Dim PointClicked As New Point
    Dim cPoint As Point

    ''' <summary>
    ''' Starts dragging the linked window from the control under the mouse: PointClicked is where the
    ''' bar was grabbed and cPoint where the bar sits on the window, as the MouseMove handler reads them.
    ''' </summary>
    Private Sub MdownSub(ByVal sender As Object, ByVal e As MouseEventArgs)
        If e.Button <> MouseButtons.Left OrElse LinkedForm Is Nothing Then Exit Sub
        ' e.Location is relative to the control that was pressed, so it is mapped through screen
        ' coordinates into the bar's own client coordinates.
        PointClicked = Me.PointToClient(CType(sender, Control).PointToScreen(e.Location))
        Dim barOnScreen As Point = Me.PointToScreen(Point.Empty)
        ' cPoint is the bar's screen origin minus the form's location. For example, with the bar
        ' at screen (110,130) and the form at (100,100), cPoint is (10,30).
        cPoint = New Point(barOnScreen.X - LinkedForm.Location.X, barOnScreen.Y - LinkedForm.Location.Y)
        Dragging = True
    End Sub
    Private Sub mainMDITabControl_Tabs_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles panelLeftContainer.MouseMove, layoutPanel.MouseMove, panelRightContainer.MouseMove, lblStandard.MouseMove, lblStandard2.MouseMove, lblBold.MouseMove, picIconBox.MouseMove
        'Need to re-snap to min (normal) size.
        'LinkedForm is resizable and the form has been clicked.
        If LinkedForm IsNot Nothing AndAlso Dragging = True Then
            If LinkedForm.WindowState = FormWindowState.Maximized Then
                LinkedForm.WindowState = FormWindowState.Normal
            End If
            'clicked point is X. But screen location of panel is X-px away. Need to negate...
            Dim difference As Point = PointClicked
            ' The horizontal grab offset is capped at the bar's width. For example, a
            ' PointClicked.X of 900 on an 800-wide bar uses 800.
            If PointClicked.X > Me.Width Then
                difference.X = Me.Width
            End If
            Dim cursorOffset As Point = New Point(e.X, e.Y)
            'Get current cursor location
            Dim tempPoint As Point = Me.PointToScreen(cursorOffset)
            'Cursor location is off as my user starts clicking either border etc. Need to negate...
            tempPoint.Offset(0 - difference.X, (0 - difference.Y) - (Me.Height - Me.ClientRectangle.Height))
            'Set new point so window is dragged to position with same given offset from pointer cursor
            Dim pnt2 As New Point(tempPoint.X - cPoint.X, tempPoint.Y - cPoint.Y)
            LinkedForm.Location = pnt2
        End If

    End Sub

    ''' <summary>
    ''' Releasing the button over any of the seven controls ends the drag, so later MouseMove events
    ''' leave the form in place.
    ''' </summary>
    Private Sub mainMDITabControl_Tabs_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles panelLeftContainer.MouseUp, layoutPanel.MouseUp, panelRightContainer.MouseUp, lblStandard.MouseUp, lblStandard2.MouseUp, lblBold.MouseUp, picIconBox.MouseUp
        Dragging = False
    End Sub

End Class
