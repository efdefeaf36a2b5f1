Public Class EVLEDEXMetroUITopBar
    Private Dragging As Boolean
    Private PointClicked As Point
    Private cPoint As Point

    ''' <summary>
    ''' Starts dragging the linked window from the control under the mouse: PointClicked is where the
    ''' bar was grabbed and cPoint where the bar sits on the window, as the MouseMove handler reads them.
    ''' </summary>
    Private Sub MdownSub(ByVal sender As Object, ByVal e As MouseEventArgs)
        If e.Button <> MouseButtons.Left OrElse LinkedForm Is Nothing Then Exit Sub
        PointClicked = Me.PointToClient(CType(sender, Control).PointToScreen(e.Location))
        Dim barOnScreen As Point = Me.PointToScreen(Point.Empty)
        cPoint = New Point(barOnScreen.X - LinkedForm.Location.X, barOnScreen.Y - LinkedForm.Location.Y)
        Dragging = True
    End Sub
    Private WithEvents mLinkedForm As Form
    Public Sub New()
        InitializeComponent()
        ' MouseDown is wired for the same five controls whose MouseMove and MouseUp handlers drive
        ' dragging. The buttons are left out, so clicking them never starts a drag.
        AddHandler TopPanel.MouseDown, AddressOf MdownSub
        AddHandler TitleLabel.MouseDown, AddressOf MdownSub
        AddHandler RightMarginPanel.MouseDown, AddressOf MdownSub
        AddHandler IconPicture.MouseDown, AddressOf MdownSub
        AddHandler LeftMarginPanel.MouseDown, AddressOf MdownSub
    End Sub
    Public Property LinkedForm() As Form
        Get
            Return mLinkedForm
        End Get
        Set(ByVal value As Form)
            mLinkedForm = value
            ' The title and icon are copied only here, when the form is linked. Later changes to
            ' the form's Text or Icon do not show on the bar.
            If mLinkedForm IsNot Nothing Then
                Me.TitleText = Me.LinkedForm.Text
                Me.TopBarIcon = Me.LinkedForm.Icon.ToBitmap
            End If
        End Set
    End Property
    Public Property TextAlign() As HorizontalAlignment
        Get
            ' Only the Middle alignments are recognised; any other value reads back as Left, and
            ' the setter always centres the title vertically.
            Select Case Me.TitleLabel.TextAlign
                Case Drawing.ContentAlignment.MiddleCenter
                    Return HorizontalAlignment.Center
                Case Drawing.ContentAlignment.MiddleRight
                    Return HorizontalAlignment.Right
                Case Else
                    Return HorizontalAlignment.Left
            End Select
        End Get
        Set(ByVal value As HorizontalAlignment)
            Select Case value
                Case HorizontalAlignment.Center
                    Me.TitleLabel.TextAlign = Drawing.ContentAlignment.MiddleCenter
                Case HorizontalAlignment.Right
                    Me.TitleLabel.TextAlign = Drawing.ContentAlignment.MiddleRight
                Case Else
                    Me.TitleLabel.TextAlign = Drawing.ContentAlignment.MiddleLeft
            End Select
        End Set
    End Property
    Public Property TopBarIcon() As Image
        Get
            Return Me.IconPicture.Image
        End Get
        Set(ByVal value As Image)
            Me.IconPicture.Image = value
        End Set
    End Property
    Public Property TitleText() As String
        Get
            Return Me.TitleLabel.Text
        End Get
        Set(ByVal value As String)
            Me.TitleLabel.Text = value
        End Set
    End Property
    Private Sub cmdMinimize_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdMinimize.Click
        If Me.LinkedForm Is Nothing = False Then 'Make sure we are actually linked to a form
            Me.LinkedForm.WindowState = FormWindowState.Minimized 'Minimize it.
        End If
    End Sub
    Private Sub cmdMaximize_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdMaximize.Click
        If Me.LinkedForm Is Nothing = False Then 'Make sure we are actually linked to a form
            ' This form instance is used only to borrow its maximize and restore images, so the
            ' button shows the restore image while the window is maximized.
            Dim cForm As New PRILANEXControlForm
            If LinkedForm.WindowState = FormWindowState.Maximized Then 'If it is maximizes, restore it
                Me.LinkedForm.WindowState = FormWindowState.Normal
                cmdMaximize.BackgroundImage = cForm.cmdMaximize.Image
            Else 'Maximize it
                Me.LinkedForm.WindowState = FormWindowState.Maximized
                cmdMaximize.BackgroundImage = cForm.cmdRestoreDown.Image
            End If
            cForm.Dispose()
        End If
    End Sub
    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        If Me.LinkedForm Is Nothing = False Then 'Make sure we are actually linked to a form
            Me.LinkedForm.Close() 'Close it
        End If
    End Sub
    Private Sub mainMDITabControl_Tabs_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TitleLabel.MouseMove, TopPanel.MouseMove, RightMarginPanel.MouseMove, LeftMarginPanel.MouseMove, IconPicture.MouseMove 'Drag the form to a new position on the screen if we should
        If LinkedForm Is Nothing = True Then Exit Sub 'Only if we know to what form we are associated with 
        If Not Dragging Then Exit Sub ' Make sure the form is not dragged by accident, by default dragging is set to false
        ' Dragging a maximized window first returns it to normal size.
        If LinkedForm.WindowState = FormWindowState.Maximized Then 'If the form is maximized, return it to normal state
            LinkedForm.WindowState = FormWindowState.Normal
            Using cForm As New PRILANEXControlForm
                cmdMaximize.BackgroundImage = cForm.cmdMaximize.Image
            End Using
        End If
        Dim tmpPoint As Point
        Dim newPT As New Point
        newPT = PointClicked ' Get the point that was saved on MouseDown
        ' The saved X is clamped to the bar's width.
        If PointClicked.X > Me.Width Then
            newPT.X = Me.Width
        End If

        tmpPoint = Me.PointToScreen(New Point(e.X, e.Y)) 'Get the new position of the form
        ' The height difference is the bar's border, which is zero when it has no border. Example:
        ' cursor at screen (500, 300) with saved point (40, 10) gives (460, 290) before cPoint is
        ' subtracted.
        tmpPoint.Offset(-newPT.X, -newPT.Y - (Me.Height - Me.ClientRectangle.Height)) 'Offset it by the offset between the upper left corner of the
        Dim newOffset As New Point
        newOffset = New Point(tmpPoint.X - cPoint.X, tmpPoint.Y - cPoint.Y)
        LinkedForm.Location = newOffset 'New offset so we can resetlocation the form
    End Sub
    Private Sub mainMDITabControl_Tabs_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TitleLabel.MouseUp, TopPanel.MouseUp, RightMarginPanel.MouseUp, LeftMarginPanel.MouseUp, IconPicture.MouseUp  'Check to see if dragging should be enabled, and if so enable it based on the form properties 'Click and then this is fired and we need to reset the ability to drag
        ' Button visibility is read again from the form on every mouse release. Changes to its
        ' ControlBox, MaximizeBox or MinimizeBox after load apply at the next click on the bar.
        Dragging = False
        If LinkedForm Is Nothing = True Then
            Exit Sub
        End If
        If LinkedForm.ControlBox = False Then
            Me.ControlBoxes.Visible = False 'Hide the control box itself
            cmdClose.Visible = False 'Hide the button with the control box
            cmdMaximize.Visible = False 'Hide the button with the control box
            cmdMinimize.Visible = False 'Hide the button with the control box
        Else
            cmdMaximize.Visible = LinkedForm.MaximizeBox
            cmdMinimize.Visible = LinkedForm.MinimizeBox
            Me.ControlBoxes.Visible = True
            cmdClose.Visible = True
        End If
    End Sub
    Private Sub EVLEDEXMetroUITopBar_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load 'Make sure all our parameters are right
        Try
            ' Exceptions from linking are ignored. mLinkedForm may already be set when one occurs,
            ' so the check below still uses it.
            Me.LinkedForm = Me.ParentForm
        Catch ex As Exception

        End Try
        If mLinkedForm Is Nothing Then Exit Sub
        If LinkedForm.ControlBox = False Then
            Me.ControlBoxes.Visible = False 'Hide the control box itself
            cmdClose.Visible = False 'Hide the button with the control box
            cmdMaximize.Visible = False 'Hide the button with the control box
            cmdMinimize.Visible = False 'Hide the button with the control box
        Else
            cmdMaximize.Visible = LinkedForm.MaximizeBox
            cmdMinimize.Visible = LinkedForm.MinimizeBox
        End If
    End Sub
End Class
