''' <summary>
''' Provides an on-screen phone-style keypad that types into TextDisplay, with letter keys working
''' by multi-tap and digit keys inserting their captions directly. ShowCharacters and ShowNumbers
''' choose which key group RefreshInformation enables, and setting either to True clears the other.
''' The DontUse timer and mLastControl together hold the multi-tap state. A repeat press of the same
''' letter key while the timer runs replaces the character before the caret with the next letter in
''' that key's cycle, and a tick, Space or Delete ends the cycle. The four edge panels act as drag
''' handles for moving the window, and when IsWindowsAeroEnabled reports true they also give the
''' margins passed to MakeWindowGlass on each paint.
''' </summary>
Friend Class PRILANEXInputPanel
    Private mShowCharacters As Boolean = False
    Private mShowNumbers As Boolean = False
    ''' <summary>
    ''' Letter key pressed last. A tap counts as a repeat only when it is this same button object
    ''' and the timer is still enabled, and only the letter handlers set it.
    ''' </summary>
    Private mLastControl As Button
    Public Property ShowCharacters() As Boolean
        Get
            Return mShowCharacters
        End Get
        Set(ByVal value As Boolean)
            ' Setting True switches the panel to letters only. Setting False leaves ShowNumbers as
            ' it was, so both can end up False, and then every letter and digit key is disabled.
            mShowCharacters = value
            If value = True Then
                mShowNumbers = False
            End If
            ' Runs on every set, even when the value is unchanged, so the buttons follow the flags
            ' at once.
            RefreshInformation()
        End Set
    End Property
    Public Property ShowNumbers() As Boolean
        Get
            Return mShowNumbers
        End Get
        Set(ByVal value As Boolean)
            ' Mirrors ShowCharacters: True forces letters off, and False changes nothing else.
            mShowNumbers = value
            If value = True Then
                mShowCharacters = False
            End If
            RefreshInformation()
        End Set
    End Property
    Private Sub RefreshInformation()
        ' Everything is turned off first so that the group not chosen ends up disabled. The two If
        ' blocks below then re-enable at most one group, because the setters never leave both
        ' flags True.
        abc.Enabled = False
        def.Enabled = False
        ghi.Enabled = False
        jkl.Enabled = False
        mno.Enabled = False
        pqrs.Enabled = False
        tuv.Enabled = False
        wxyz.Enabled = False
        cmdSpace.Enabled = False
        cmd0.Enabled = False
        cmd1.Enabled = False
        cmd2.Enabled = False
        cmd3.Enabled = False
        cmd4.Enabled = False
        cmd5.Enabled = False
        cmd6.Enabled = False
        cmd7.Enabled = False
        cmd8.Enabled = False
        cmd9.Enabled = False
        If ShowCharacters = True Then
            abc.Enabled = True
            def.Enabled = True
            ghi.Enabled = True
            jkl.Enabled = True
            mno.Enabled = True
            pqrs.Enabled = True
            tuv.Enabled = True
            wxyz.Enabled = True
            cmdSpace.Enabled = True
        End If
        If ShowNumbers = True Then
            cmd0.Enabled = True
            cmd1.Enabled = True
            cmd2.Enabled = True
            cmd3.Enabled = True
            cmd4.Enabled = True
            cmd5.Enabled = True
            cmd6.Enabled = True
            cmd7.Enabled = True
            cmd8.Enabled = True
            cmd9.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Ends the multi-tap window. The caret jumps to the end of the text and the timer switches
    ''' off, so the next letter tap inserts a new character instead of changing the last one.
    ''' </summary>
    Private Sub DontUse_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DontUse.Tick
        TextDisplay.Select(TextDisplay.TextLength, 0)
        DontUse.Enabled = False
    End Sub
    Private Sub abc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles abc.Click
        ' A tap is a repeat only while the window is open and the same button was pressed last. A
        ' different letter key, or any tap after a tick, Space or Delete, falls to the Else branch
        ' and inserts a fresh letter.
        If DontUse.Enabled = True AndAlso mLastControl Is sender Then
            ' The cycle reads the character just left of the caret, which the earlier tap put
            ' there. For example, taps on this key give a, then b, then c, and a fourth tap sees
            ' c, takes the Else branch and wraps back to a.
            If TextDisplay.Text.Chars(TextDisplay.SelectionStart - 1) = "a" Then
                DontUse.Enabled = True
                ' Stop then Start restarts the countdown, so each repeat tap gets a full interval
                ' before the tick commits the letter.
                DontUse.Stop()
                DontUse.Start()
                ' Selecting that one character and assigning SelectedText swaps it in place,
                ' leaving the caret just after the new letter, ready for the next repeat.
                TextDisplay.Select(TextDisplay.SelectionStart - 1, 1)
                TextDisplay.SelectedText = "b"
            ElseIf TextDisplay.Text.Chars(TextDisplay.SelectionStart - 1) = "b" Then
                DontUse.Enabled = True
                DontUse.Stop()
                DontUse.Start()
                TextDisplay.Select(TextDisplay.SelectionStart - 1, 1)
                TextDisplay.SelectedText = "c"
            Else
                DontUse.Enabled = True
                DontUse.Stop()
                DontUse.Start()
                TextDisplay.Select(TextDisplay.SelectionStart - 1, 1)
                TextDisplay.SelectedText = "a"
            End If
        Else
            ' Setting Enabled to True starts the timer, which opens the window for repeat taps.
            ' The new letter replaces any current selection.
            DontUse.Enabled = True
            TextDisplay.SelectedText = "a"
        End If
        ' Recorded after every tap, so the next tap can tell whether it repeats this key.
        mLastControl = sender
    End Sub

    ''' <summary>
    ''' Same multi-tap scheme as abc_Click, cycling d, e, f and back to d.
    ''' </summary>
    Private Sub def_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles def.Click
        If DontUse.Enabled = True AndAlso mLastControl Is sender Then
            If TextDisplay.Text.Chars(TextDisplay.SelectionStart - 1) = "d" Then
                DontUse.Enabled = True
                DontUse.Stop()
                DontUse.Start()
                TextDisplay.Select(TextDisplay.SelectionStart - 1, 1)
                TextDisplay.SelectedText = "e"
            ElseIf TextDisplay.Text.Chars(TextDisplay.SelectionStart - 1) = "e" Then
                DontUse.Enabled = True
                DontUse.Stop()
                DontUse.Start()
                TextDisplay.Select(TextDisplay.SelectionStart - 1, 1)
                TextDisplay.SelectedText = "f"
            Else
                DontUse.Enabled = True
                DontUse.Stop()
                DontUse.Start()
                TextDisplay.Select(TextDisplay.SelectionStart - 1, 1)
                TextDisplay.SelectedText = "d"
            End If
        Else
            DontUse.Enabled = True
            TextDisplay.SelectedText = "d"
        End If
        mLastControl = sender
    End Sub
    ''' <summary>
    ''' Same multi-tap scheme, cycling g, h, i and back to g.
    ''' </summary>
    Private Sub ghi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ghi.Click
        If DontUse.Enabled = True AndAlso mLastControl Is sender Then
            If TextDisplay.Text.Chars(TextDisplay.SelectionStart - 1) = "g" Then
                DontUse.Enabled = True
                DontUse.Stop()
                DontUse.Start()
                TextDisplay.Select(TextDisplay.SelectionStart - 1, 1)
                TextDisplay.SelectedText = "h"
            ElseIf TextDisplay.Text.Chars(TextDisplay.SelectionStart - 1) = "h" Then
                DontUse.Enabled = True
                DontUse.Stop()
                DontUse.Start()
                TextDisplay.Select(TextDisplay.SelectionStart - 1, 1)
                TextDisplay.SelectedText = "i"
            Else
                DontUse.Enabled = True
                DontUse.Stop()
                DontUse.Start()
                TextDisplay.Select(TextDisplay.SelectionStart - 1, 1)
                TextDisplay.SelectedText = "g"
            End If
        Else
            DontUse.Enabled = True
            TextDisplay.SelectedText = "g"
        End If
        mLastControl = sender
    End Sub
    ''' <summary>
    ''' Same multi-tap scheme, cycling j, k, l and back to j.
    ''' </summary>
    Private Sub jkl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jkl.Click
        If DontUse.Enabled = True AndAlso mLastControl Is sender Then
            If TextDisplay.Text.Chars(TextDisplay.SelectionStart - 1) = "j" Then
                DontUse.Enabled = True
                DontUse.Stop()
                DontUse.Start()
                TextDisplay.Select(TextDisplay.SelectionStart - 1, 1)
                TextDisplay.SelectedText = "k"
            ElseIf TextDisplay.Text.Chars(TextDisplay.SelectionStart - 1) = "k" Then
                DontUse.Enabled = True
                DontUse.Stop()
                DontUse.Start()
                TextDisplay.Select(TextDisplay.SelectionStart - 1, 1)
                TextDisplay.SelectedText = "l"
            Else
                DontUse.Enabled = True
                DontUse.Stop()
                DontUse.Start()
                TextDisplay.Select(TextDisplay.SelectionStart - 1, 1)
                TextDisplay.SelectedText = "j"
            End If
        Else
            DontUse.Enabled = True
            TextDisplay.SelectedText = "j"
        End If
        mLastControl = sender
    End Sub
    ''' <summary>
    ''' Same multi-tap scheme, cycling m, n, o and back to m.
    ''' </summary>
    Private Sub mno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mno.Click
        If DontUse.Enabled = True AndAlso mLastControl Is sender Then
            If TextDisplay.Text.Chars(TextDisplay.SelectionStart - 1) = "m" Then
                DontUse.Enabled = True
                DontUse.Stop()
                DontUse.Start()
                TextDisplay.Select(TextDisplay.SelectionStart - 1, 1)
                TextDisplay.SelectedText = "n"
            ElseIf TextDisplay.Text.Chars(TextDisplay.SelectionStart - 1) = "n" Then
                DontUse.Enabled = True
                DontUse.Stop()
                DontUse.Start()
                TextDisplay.Select(TextDisplay.SelectionStart - 1, 1)
                TextDisplay.SelectedText = "o"
            Else
                DontUse.Enabled = True
                DontUse.Stop()
                DontUse.Start()
                TextDisplay.Select(TextDisplay.SelectionStart - 1, 1)
                TextDisplay.SelectedText = "m"
            End If
        Else
            DontUse.Enabled = True
            TextDisplay.SelectedText = "m"
        End If
        mLastControl = sender
    End Sub
    ''' <summary>
    ''' A four-letter key: it cycles p, q, r, s and back to p, needing one more ElseIf than the
    ''' three-letter keys.
    ''' </summary>
    Private Sub pqrs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pqrs.Click
        If DontUse.Enabled = True AndAlso mLastControl Is sender Then
            If TextDisplay.Text.Chars(TextDisplay.SelectionStart - 1) = "p" Then
                DontUse.Enabled = True
                DontUse.Stop()
                DontUse.Start()
                TextDisplay.Select(TextDisplay.SelectionStart - 1, 1)
                TextDisplay.SelectedText = "q"
            ElseIf TextDisplay.Text.Chars(TextDisplay.SelectionStart - 1) = "q" Then
                DontUse.Enabled = True
                DontUse.Stop()
                DontUse.Start()
                TextDisplay.Select(TextDisplay.SelectionStart - 1, 1)
                TextDisplay.SelectedText = "r"
            ElseIf TextDisplay.Text.Chars(TextDisplay.SelectionStart - 1) = "r" Then
                DontUse.Enabled = True
                DontUse.Stop()
                DontUse.Start()
                TextDisplay.Select(TextDisplay.SelectionStart - 1, 1)
                TextDisplay.SelectedText = "s"
            Else
                DontUse.Enabled = True
                DontUse.Stop()
                DontUse.Start()
                TextDisplay.Select(TextDisplay.SelectionStart - 1, 1)
                TextDisplay.SelectedText = "p"
            End If
        Else
            DontUse.Enabled = True
            TextDisplay.SelectedText = "p"
        End If
        mLastControl = sender
    End Sub
    ''' <summary>
    ''' Same multi-tap scheme, cycling t, u, v and back to t.
    ''' </summary>
    Private Sub tuv_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tuv.Click
        If DontUse.Enabled = True AndAlso mLastControl Is sender Then
            If TextDisplay.Text.Chars(TextDisplay.SelectionStart - 1) = "t" Then
                DontUse.Enabled = True
                DontUse.Stop()
                DontUse.Start()
                TextDisplay.Select(TextDisplay.SelectionStart - 1, 1)
                TextDisplay.SelectedText = "u"
            ElseIf TextDisplay.Text.Chars(TextDisplay.SelectionStart - 1) = "u" Then
                DontUse.Enabled = True
                DontUse.Stop()
                DontUse.Start()
                TextDisplay.Select(TextDisplay.SelectionStart - 1, 1)
                TextDisplay.SelectedText = "v"
            Else
                DontUse.Enabled = True
                DontUse.Stop()
                DontUse.Start()
                TextDisplay.Select(TextDisplay.SelectionStart - 1, 1)
                TextDisplay.SelectedText = "t"
            End If
        Else
            DontUse.Enabled = True
            TextDisplay.SelectedText = "t"
        End If
        mLastControl = sender
    End Sub
    ''' <summary>
    ''' A four-letter key: it cycles w, x, y, z and back to w.
    ''' </summary>
    Private Sub wxyz_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles wxyz.Click
        If DontUse.Enabled = True AndAlso mLastControl Is sender Then
            If TextDisplay.Text.Chars(TextDisplay.SelectionStart - 1) = "w" Then
                DontUse.Enabled = True
                DontUse.Stop()
                DontUse.Start()
                TextDisplay.Select(TextDisplay.SelectionStart - 1, 1)
                TextDisplay.SelectedText = "x"
            ElseIf TextDisplay.Text.Chars(TextDisplay.SelectionStart - 1) = "x" Then
                DontUse.Enabled = True
                DontUse.Stop()
                DontUse.Start()
                TextDisplay.Select(TextDisplay.SelectionStart - 1, 1)
                TextDisplay.SelectedText = "y"
            ElseIf TextDisplay.Text.Chars(TextDisplay.SelectionStart - 1) = "y" Then
                DontUse.Enabled = True
                DontUse.Stop()
                DontUse.Start()
                TextDisplay.Select(TextDisplay.SelectionStart - 1, 1)
                TextDisplay.SelectedText = "z"
            Else
                DontUse.Enabled = True
                DontUse.Stop()
                DontUse.Start()
                TextDisplay.Select(TextDisplay.SelectionStart - 1, 1)
                TextDisplay.SelectedText = "w"
            End If
        Else
            DontUse.Enabled = True
            TextDisplay.SelectedText = "w"
        End If
        mLastControl = sender
    End Sub
    Private Sub cmdSpace_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSpace.Click
        ' Space replaces any selection and closes the multi-tap window.
        DontUse.Enabled = False
        TextDisplay.SelectedText = " "
    End Sub
    ''' <summary>
    ''' One handler serves the ten digit buttons and cmdPoint. The pressed button's caption is typed
    ''' over the selection, or at the caret when nothing is selected.
    ''' </summary>
    Private Sub cmd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd1.Click, cmd0.Click, cmdPoint.Click, cmd2.Click, cmd3.Click, cmd4.Click, cmd5.Click, cmd6.Click, cmd7.Click, cmd8.Click, cmd9.Click
        ' Because sender is typed Object, Text is resolved at run time. This path leaves the
        ' multi-tap timer and mLastControl untouched.
        TextDisplay.SelectedText = sender.Text
    End Sub
    ''' <summary>
    ''' Applies the current flags so the enabled keys match the chosen mode. With both flags still
    ''' False, no letter or digit key is enabled.
    ''' </summary>
    Private Sub InputPanel_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        RefreshInformation()
    End Sub

    ''' <summary>
    ''' Closing is the only way this handler ends input; whatever TextDisplay holds stays in the
    ''' control.
    ''' </summary>
    Private Sub cmdOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        Close()
    End Sub

    ''' <summary>
    ''' Works as Backspace: with no selection it removes the character left of the caret, otherwise
    ''' it removes the selection. At position 0 with nothing selected, the Else branch replaces an
    ''' empty selection with an empty string, so nothing changes.
    ''' </summary>
    Private Sub cmdDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        ' Turning the timer off first means the next letter tap starts a new character rather than
        ' cycling whatever now sits before the caret.
        DontUse.Enabled = False
        If TextDisplay.SelectedText.Length = 0 AndAlso TextDisplay.SelectionStart > 0 Then
            TextDisplay.Select(TextDisplay.SelectionStart - 1, 1)
            TextDisplay.SelectedText = ""
        Else
            TextDisplay.SelectedText = ""
        End If
    End Sub


    ''' <summary>
    ''' Runs on every repaint. With Aero on, the window gets a glass frame sized by the four edge
    ''' panels (left and right widths, top and bottom heights). Otherwise the panels are hidden, so
    ''' they neither show nor act as drag handles.
    ''' </summary>
    Private Sub PRILANEXInputPanel_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        Dim mTest As New SYVERELInterfaces
        If mTest.IsWindowsAeroEnabled Then
            Dim TP As New SYVERELInterfaces
            ' Gives an untitled window the application's product name as its caption.
            If Me.Text = Nothing Then
                Me.Text = My.Application.Info.ProductName
            End If
            TP.MakeWindowGlass(Me.Handle, LeftPanel.Width, RightPanel.Width, TopPanel.Height, BottomPanel.Height)
        Else
            TopPanel.Visible = False
            LeftPanel.Visible = False
            RightPanel.Visible = False
            BottomPanel.Visible = False
        End If
    End Sub
    Private Sub LabelText_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelText.Click

    End Sub
    ''' <summary>
    ''' Drag state shared by the three mouse handlers below. cPoint is where the button went down
    ''' inside the grabbed panel.
    ''' </summary>
    Private Dragging As Boolean
    Private PointClicked As Point
    Private cPoint As Point
    Private Sub T_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TopPanel.MouseDown, _
                                                                                            LeftPanel.MouseDown, _
                                                                                            RightPanel.MouseDown, _
                                                                                            BottomPanel.MouseDown
        ' Only the left button starts a drag; any other button cancels one.
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Dragging = True
            cPoint = e.Location
        Else
            Dragging = False
        End If
    End Sub
    Private Sub T_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TopPanel.MouseMove, _
                                                                                            LeftPanel.MouseMove, _
                                                                                            RightPanel.MouseMove, _
                                                                                            BottomPanel.MouseMove
        If Dragging = True Then
            Dim TP As New Form
            ' FindForm returns the form that owns the grabbed panel, and that window is the one
            ' moved.
            TP = sender.FindForm
            ' A maximized window is restored first, so the drag acts on its normal-size position.
            If TP.WindowState = FormWindowState.Maximized Then
                TP.WindowState = FormWindowState.Normal
            End If
            ' The point is mapped to the screen through the form's client area, shifted up by the
            ' form height minus the client height, and then shifted by the grab offset cPoint,
            ' giving the new top-left corner. For example, with the client origin at screen
            ' (108,131), a height difference of 31, a grab at (20,5) and the mouse now at (25,5),
            ' the point goes from (133,136) to (133,105) and then to (113,100).
            Dim mPoint As Point = TP.PointToScreen(New Point(e.X, e.Y))
            mPoint.Offset(-PointClicked.X, -PointClicked.Y - (TP.Height - TP.ClientRectangle.Height))
            Dim tempLocation As Point = New Point(mPoint.X - cPoint.X, mPoint.Y - cPoint.Y)
            TP.Location = tempLocation
        End If
    End Sub
    Private Sub T_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TopPanel.MouseUp, _
                                                                                            LeftPanel.MouseUp, _
                                                                                            RightPanel.MouseUp, _
                                                                                            BottomPanel.MouseUp
        ' Releasing any button ends the drag, so later moves over the panels leave the window
        ' where it is.
        Dragging = False
    End Sub
End Class
