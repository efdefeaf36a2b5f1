' Wires the on-screen keyboard's buttons and menu items to their behaviour. Letter and punctuation
' keys send their current caption on mouse release. On press they store that caption in lKey and
' enable repeatTimer, and on release they call DisableTimers. Space, Backspace, Enter and the
' arrow keys send a brace-wrapped key name on Click, start InitiateTimers on MouseDown and share
' one release handler. The symbols and smilies toggles use their own BackColor as on/off state and
' read Shift's BackColor to pick a case. The theme items assign the six shared colour fields that
' those toggle checks compare against.
Imports System
Imports System.Media
Imports System.Drawing
Imports System.Threading
Imports System.Windows.Forms
Imports System.Text.RegularExpressions.Regex

Partial Public Class EVLEDEXOnScreenKeyboard
    Inherits System.Windows.Forms.UserControl

#Region "Declarations"

#Region "Key Press"
#End Region

#Region "Components"

#End Region 'Components

#Region "Event delegates"
    ''' <summary>
    ''' Parameterless delegate type for a dock-button event; nothing in this part declares or raises
    ''' an event of this type.
    ''' </summary>
    Public Delegate Sub DockButtonClickedEventHandler()
    ''' <summary>
    ''' Parameterless delegate type for a hide-keyboard event; like the one above, it is only
    ''' declared here.
    ''' </summary>
    Public Delegate Sub HideKeyboardButtonPressedEventHandler()
#End Region

#End Region

#Region "Symbols, smilies and keyboard language"

#Region "Item changed event"
    ''' <summary>
    ''' Toggles the symbols-and-numbers layout, using the button's BackColor as the on/off flag
    ''' instead of a separate field.
    ''' </summary>
    Private Sub cmdSymbolsAndNumbers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSymbolsAndNumbers.Click
        ' Color equality also compares whether a colour is named, so Color.White does not equal an
        ' ARGB-built white; the button must hold exactly the value in BackColourSelectedOuterKeys
        ' to count as on.
        If cmdSymbolsAndNumbers.BackColor = BackColourSelectedOuterKeys Then
            cmdSymbolsAndNumbers.BackColor = BackColourDefaultOuterKeys
            cmdSymbolsAndNumbers.ForeColor = ForeColourDefaultOuterKeys

            ' Switching symbols off restores letters in Shift's case; any Shift colour other than
            ' the default outer-key colour counts as shifted here.
            If cmdShift.BackColor = BackColourDefaultOuterKeys Then
                LowerCaseAllChars()
            Else
                UpperCaseAllChars()
            End If

        Else
            ' Switching on marks this button selected and, just below, deselects smilies, so at
            ' most one of the two layouts is ever shown.
            cmdSymbolsAndNumbers.BackColor = BackColourSelectedOuterKeys
            cmdSymbolsAndNumbers.ForeColor = ForeColourSelectedOuterKeys

            ' Smilies are reset only by colour; its own click handler is not run, so its casing
            ' call is skipped and the symbol call below sets the key captions.
            cmdSmilies.BackColor = BackColourDefaultOuterKeys
            cmdSmilies.ForeColor = ForeColourDefaultOuterKeys

            ' Here only the exact selected colour counts as shifted, the reverse test of the one
            ' above, so a Shift colour matching neither field gives lower-case symbols. Example:
            ' Shift white and selected colour white gives UpperCaseAllSymbols.
            If cmdShift.BackColor = BackColourSelectedOuterKeys Then
                UpperCaseAllSymbols()
            Else
                LowerCaseAllSymbols()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Mirrors the symbols toggle for the smilies layout, with the two buttons swapped.
    ''' </summary>
    Private Sub cmdSmilies_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSmilies.Click
        ' Smilies is on only while its BackColor equals the selected outer-key colour exactly.
        If cmdSmilies.BackColor = BackColourSelectedOuterKeys Then
            cmdSmilies.BackColor = BackColourDefaultOuterKeys
            cmdSmilies.ForeColor = ForeColourDefaultOuterKeys

            ' Turning smilies off returns to letters, upper case unless Shift still holds the
            ' default outer-key colour.
            If cmdShift.BackColor = BackColourDefaultOuterKeys Then
                LowerCaseAllChars()
            Else
                UpperCaseAllChars()
            End If

        Else
            ' Symbols is forced off first so that both toggles never show as selected together.
            cmdSymbolsAndNumbers.BackColor = BackColourDefaultOuterKeys
            cmdSymbolsAndNumbers.ForeColor = ForeColourDefaultOuterKeys

            cmdSmilies.BackColor = BackColourSelectedOuterKeys
            cmdSmilies.ForeColor = ForeColourSelectedOuterKeys

            ' With Shift selected, the upper-case smilies set is loaded; any other Shift colour
            ' loads the lower-case set.
            If cmdShift.BackColor = BackColourSelectedOuterKeys Then
                UpperCaseAllSmilies()
            Else
                LowerCaseAllSmilies()
            End If
        End If
    End Sub
#End Region

#Region "Key presses and releases"

    ''' <summary>
    ''' Despite its name, this handles MouseUp rather than Click, so a letter is sent when the
    ''' button is released. The same MouseUp events also reach keysPress_MouseUp, which stops the
    ''' repeat.
    ''' </summary>
    Private Sub keysPress_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdQ.MouseUp, cmdW.MouseUp, cmdE.MouseUp, cmdR.MouseUp, cmdT.MouseUp, cmdY.MouseUp, cmdU.MouseUp, _
cmdI.MouseUp, cmdO.MouseUp, cmdP.MouseUp, cmdA.MouseUp, cmdS.MouseUp, _
cmdD.MouseUp, cmdF.MouseUp, cmdG.MouseUp, cmdH.MouseUp, cmdJ.MouseUp, _
cmdK.MouseUp, cmdL.MouseUp, cmdApostropheAt.MouseUp, cmdZ.MouseUp, cmdX.MouseUp, _
cmdC.MouseUp, cmdV.MouseUp, cmdB.MouseUp, cmdN.MouseUp, cmdM.MouseUp, cmdCommaLessThan.MouseUp, _
cmdFullStopGreaterThan.MouseUp

        ' sender is typed Object, so reading Text uses late binding and needs Option Strict off.
        ' The caption is read at release, so after a case or layout toggle the new caption is what
        ' gets sent, for example "Q" rather than "q" with Shift selected.
        SendTheKey(sender.Text)
    End Sub

    ''' <summary>
    ''' Has an empty body, so key-up events from these buttons and from the control itself are
    ''' received but produce no output.
    ''' </summary>
    Private Sub keysPressed(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmdQ.KeyUp, cmdW.KeyUp, cmdE.KeyUp, cmdR.KeyUp, cmdT.KeyUp, cmdY.KeyUp, cmdU.KeyUp, _
cmdI.KeyUp, cmdO.KeyUp, cmdP.KeyUp, cmdA.KeyUp, cmdS.KeyUp, _
cmdD.KeyUp, cmdF.KeyUp, cmdG.KeyUp, cmdH.KeyUp, cmdJ.KeyUp, _
cmdK.KeyUp, cmdL.KeyUp, cmdApostropheAt.KeyUp, cmdZ.KeyUp, cmdX.KeyUp, _
cmdC.KeyUp, cmdV.KeyUp, cmdB.KeyUp, cmdN.KeyUp, cmdM.KeyUp, cmdCommaLessThan.KeyUp, _
cmdFullStopGreaterThan.KeyUp, Me.KeyUp

    End Sub

    ''' <summary>
    ''' Starts repeat for a held letter or punctuation key by enabling repeatTimer directly rather
    ''' than through InitiateTimers as the special keys do.
    ''' </summary>
    Private Sub keysPress_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cmdQ.MouseDown, cmdW.MouseDown, cmdE.MouseDown, cmdR.MouseDown, cmdT.MouseDown, cmdY.MouseDown, cmdU.MouseDown, _
cmdI.MouseDown, cmdO.MouseDown, cmdP.MouseDown, cmdA.MouseDown, cmdS.MouseDown, _
cmdD.MouseDown, cmdF.MouseDown, cmdG.MouseDown, cmdH.MouseDown, cmdJ.MouseDown, _
cmdK.MouseDown, cmdL.MouseDown, cmdApostropheAt.MouseDown, cmdZ.MouseDown, cmdX.MouseDown, _
cmdC.MouseDown, cmdV.MouseDown, cmdB.MouseDown, cmdN.MouseDown, cmdM.MouseDown, cmdCommaLessThan.MouseDown, _
cmdFullStopGreaterThan.MouseDown

        ' lKey keeps the caption seen at press time; the release handler does not clear it, it
        ' only stops the timers.
        lKey = sender.Text
        ' Enabling the timer is the only step here; nothing is sent on press, so the first
        ' character of a tap comes from the MouseUp handler.
        repeatTimer.Enabled = True

    End Sub

    ''' <summary>
    ''' The release half of the press-and-hold pair above; it handles the same buttons' MouseUp
    ''' events as keysPress_Click.
    ''' </summary>
    Private Sub keysPress_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cmdQ.MouseUp, cmdW.MouseUp, cmdE.MouseUp, cmdR.MouseUp, cmdT.MouseUp, cmdY.MouseUp, cmdU.MouseUp, _
cmdI.MouseUp, cmdO.MouseUp, cmdP.MouseUp, cmdA.MouseUp, cmdS.MouseUp, _
cmdD.MouseUp, cmdF.MouseUp, cmdG.MouseUp, cmdH.MouseUp, cmdJ.MouseUp, _
cmdK.MouseUp, cmdL.MouseUp, cmdApostropheAt.MouseUp, cmdZ.MouseUp, cmdX.MouseUp, _
cmdC.MouseUp, cmdV.MouseUp, cmdB.MouseUp, cmdN.MouseUp, cmdM.MouseUp, cmdCommaLessThan.MouseUp, _
cmdFullStopGreaterThan.MouseUp

        ' Every character key release stops the timers, so repeat lasts only while a button is
        ' held down.
        DisableTimers()
    End Sub

    ''' <summary>
    ''' A tap on Space raises MouseDown, then MouseUp, then Click, so InitiateTimers, DisableTimers
    ''' and this single send all run for one press.
    ''' </summary>
    Private Sub cmdSpace_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSpace.Click
        SendTheKey(" ")
    End Sub

    Private Sub cmdBackSpace_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBackSpace.Click
        SendTheKey("{BACKSPACE}")
    End Sub

    Private Sub cmdEnter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEnter.Click
        SendTheKey("{ENTER}")
    End Sub

    ''' <summary>
    ''' Space, Backspace, Enter and the arrow keys share one release handler, so any of them
    ''' stops a repeat that another started.
    ''' </summary>
    Private Sub cmd_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cmdEnter.MouseUp, _
             cmdBackSpace.MouseUp, cmdSpace.MouseUp, cmdLeft.MouseUp, cmdUp.MouseUp, cmdDown.MouseUp, cmdRight.MouseUp
        ' Runs for every release of these seven keys, whether or not repeat was started.
        DisableTimers()
    End Sub

    ''' <summary>
    ''' Hands the same string that Click sends to InitiateTimers, so held and tapped Space produce
    ''' the same key.
    ''' </summary>
    Private Sub cmdSpace_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cmdSpace.MouseDown
        InitiateTimers(" ")
    End Sub

    Private Sub cmdBackSpace_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cmdBackSpace.MouseDown
        InitiateTimers("{BACKSPACE}")
    End Sub

    Private Sub cmdEnter_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cmdEnter.MouseDown
        InitiateTimers("{ENTER}")
    End Sub

#Region "Arrow Click events"

    ''' <summary>
    ''' Arrow keys send brace-wrapped key names, which lets one string path carry both characters
    ''' and navigation keys.
    ''' </summary>
    Private Sub cmdLeft_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLeft.Click
        SendTheKey("{LEFT}")
    End Sub

    Private Sub cmdDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDown.Click
        SendTheKey("{DOWN}")
    End Sub

    Private Sub cmdUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUp.Click
        SendTheKey("{UP}")
    End Sub

    Private Sub cmdRight_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRight.Click
        SendTheKey("{RIGHT}")
    End Sub
#End Region

#Region "Arrow MouseDown events"

    ''' <summary>
    ''' As with Space, the arrow's key name is handed to InitiateTimers on press, and the shared
    ''' release handler above stops it.
    ''' </summary>
    Private Sub cmdLeft_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cmdLeft.MouseDown
        InitiateTimers("{LEFT}")
    End Sub

    Private Sub cmdUp_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cmdUp.MouseDown
        InitiateTimers("{UP}")
    End Sub

    Private Sub cmdDown_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cmdDown.MouseDown
        InitiateTimers("{DOWN}")
    End Sub

    Private Sub cmdRight_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cmdRight.MouseDown
        InitiateTimers("{RIGHT}")
    End Sub
#End Region

#Region "Function Key Clickss"

    ''' <summary>
    ''' The function keys have no MouseDown handlers here, so they send once per click and never
    ''' repeat.
    ''' </summary>
    Private Sub cmdF1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdF1.Click
        ' The caption must be exactly the key name: a caption of "F5" sends "{F5}". Like the
        ' letter keys, this reads Text through late binding on an Object sender.
        SendTheKey("{" & sender.Text & "}")
    End Sub

    Private Sub cmdF2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdF2.Click
        SendTheKey("{" & sender.Text & "}")
    End Sub

    Private Sub cmdF3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdF3.Click
        SendTheKey("{" & sender.Text & "}")
    End Sub

    Private Sub cmdF4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdF4.Click
        SendTheKey("{" & sender.Text & "}")
    End Sub

    Private Sub cmdF5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdF5.Click
        SendTheKey("{" & sender.Text & "}")
    End Sub

    Private Sub cmdF6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdF6.Click
        SendTheKey("{" & sender.Text & "}")
    End Sub

    Private Sub cmdF7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdF7.Click
        SendTheKey("{" & sender.Text & "}")
    End Sub

    Private Sub cmdF8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdF8.Click
        SendTheKey("{" & sender.Text & "}")
    End Sub

    Private Sub cmdF9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdF9.Click
        SendTheKey("{" & sender.Text & "}")
    End Sub

    Private Sub cmdF10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdF10.Click
        SendTheKey("{" & sender.Text & "}")
    End Sub
#End Region

#End Region

#End Region

#Region "Themes"

    ''' <summary>
    ''' Clears all eleven theme items so each theme handler can check exactly one; a new theme item
    ''' must be added here, or it stays checked alongside the next choice.
    ''' </summary>
    Private Sub UnCheckAll()
        DefaultThemeToolStripMenuItem.Checked = False
        RedThemeToolStripMenuItem.Checked = False
        GreenThemeToolStripMenuItem.Checked = False
        BlueThemeToolStripMenuItem.Checked = False
        OrangeThemeToolStripMenuItem.Checked = False
        RedAndBlackThemeToolStripMenuItem.Checked = False
        GreenAndBlackThemeToolStripMenuItem.Checked = False
        BlueAndBlackThemeToolStripMenuItem.Checked = False
        OrangeAndBlackThemeToolStripMenuItem.Checked = False
        MagentaThemeToolStripMenuItem.Checked = False
        MagentaAndBlackThemeToolStripMenuItem.Checked = False
    End Sub


    ''' <summary>
    ''' Theme handlers only assign the six colour fields and the menu checks; nothing in this part
    ''' repaints buttons already on screen.
    ''' </summary>
    Private Sub DefaultThemeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DefaultThemeToolStripMenuItem.Click
        ' Alpha 255 makes the colour fully opaque, with red, green and blue all set to 51.
        BackColourDefaultMainKeys = Color.FromArgb(255, 51, 51, 51)
        ForeColourDefaultMainKeys = Color.White
        BackColourDefaultOuterKeys = Color.FromArgb(255, 51, 51, 51)
        ForeColourDefaultOuterKeys = Color.White
        BackColourSelectedOuterKeys = Color.White
        ForeColourSelectedOuterKeys = Color.Black

        ' Unchecking every item before checking this one keeps exactly one theme shown as active.
        UnCheckAll()
        DefaultThemeToolStripMenuItem.Checked = True
    End Sub

    Private Sub RedThemeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RedThemeToolStripMenuItem.Click
        BackColourDefaultMainKeys = Color.Red
        ForeColourDefaultMainKeys = Color.White
        BackColourDefaultOuterKeys = Color.Red
        ForeColourDefaultOuterKeys = Color.White
        BackColourSelectedOuterKeys = Color.White
        ForeColourSelectedOuterKeys = Color.Black

        UnCheckAll()
        RedThemeToolStripMenuItem.Checked = True
    End Sub

    Private Sub GreenThemeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GreenThemeToolStripMenuItem.Click
        BackColourDefaultMainKeys = Color.Green
        ForeColourDefaultMainKeys = Color.White
        BackColourDefaultOuterKeys = Color.Green
        ForeColourDefaultOuterKeys = Color.White
        BackColourSelectedOuterKeys = Color.White
        ForeColourSelectedOuterKeys = Color.Black

        UnCheckAll()
        GreenThemeToolStripMenuItem.Checked = True
    End Sub

    Private Sub BlueThemeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BlueThemeToolStripMenuItem.Click
        BackColourDefaultMainKeys = Color.Blue
        ForeColourDefaultMainKeys = Color.White
        BackColourDefaultOuterKeys = Color.Blue
        ForeColourDefaultOuterKeys = Color.White
        BackColourSelectedOuterKeys = Color.White
        ForeColourSelectedOuterKeys = Color.Black

        UnCheckAll()
        BlueThemeToolStripMenuItem.Checked = True
    End Sub

    Private Sub OrangeThemeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OrangeThemeToolStripMenuItem.Click
        BackColourDefaultMainKeys = Color.Orange
        ForeColourDefaultMainKeys = Color.White
        BackColourDefaultOuterKeys = Color.Orange
        ForeColourDefaultOuterKeys = Color.White
        BackColourSelectedOuterKeys = Color.White
        ForeColourSelectedOuterKeys = Color.Black

        UnCheckAll()
        OrangeThemeToolStripMenuItem.Checked = True
    End Sub


    Private Sub MagentaThemeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MagentaThemeToolStripMenuItem.Click
        BackColourDefaultMainKeys = Color.Magenta
        ForeColourDefaultMainKeys = Color.White
        BackColourDefaultOuterKeys = Color.Magenta
        ForeColourDefaultOuterKeys = Color.White
        BackColourSelectedOuterKeys = Color.White
        ForeColourSelectedOuterKeys = Color.Black

        UnCheckAll()
        MagentaThemeToolStripMenuItem.Checked = True
    End Sub

#Region "Mixed colour themes"

    ''' <summary>
    ''' Mixed themes colour only the main keys; the outer keys keep the same dark ARGB value used by
    ''' the default theme.
    ''' </summary>
    Private Sub RedAndBlackThemeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RedAndBlackThemeToolStripMenuItem.Click
        BackColourDefaultMainKeys = Color.Red
        ForeColourDefaultMainKeys = Color.White
        ' Every theme sets BackColourSelectedOuterKeys to Color.White, so a toggle that is on
        ' still matches the selected colour after a theme change.
        BackColourDefaultOuterKeys = Color.FromArgb(255, 51, 51, 51)
        ForeColourDefaultOuterKeys = Color.White
        BackColourSelectedOuterKeys = Color.White
        ForeColourSelectedOuterKeys = Color.Black

        UnCheckAll()
        RedAndBlackThemeToolStripMenuItem.Checked = True
    End Sub

    Private Sub GreenAndBlackThemeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GreenAndBlackThemeToolStripMenuItem.Click
        BackColourDefaultMainKeys = Color.Green
        ForeColourDefaultMainKeys = Color.White
        BackColourDefaultOuterKeys = Color.FromArgb(255, 51, 51, 51)
        ForeColourDefaultOuterKeys = Color.White
        BackColourSelectedOuterKeys = Color.White
        ForeColourSelectedOuterKeys = Color.Black

        UnCheckAll()
        GreenAndBlackThemeToolStripMenuItem.Checked = True
    End Sub

    Private Sub BlueAndBlackThemeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BlueAndBlackThemeToolStripMenuItem.Click
        BackColourDefaultMainKeys = Color.Blue
        ForeColourDefaultMainKeys = Color.White
        BackColourDefaultOuterKeys = Color.FromArgb(255, 51, 51, 51)
        ForeColourDefaultOuterKeys = Color.White
        BackColourSelectedOuterKeys = Color.White
        ForeColourSelectedOuterKeys = Color.Black

        UnCheckAll()
        BlueAndBlackThemeToolStripMenuItem.Checked = True
    End Sub

    Private Sub OrangeAndBlackThemeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OrangeAndBlackThemeToolStripMenuItem.Click
        BackColourDefaultMainKeys = Color.Orange
        ForeColourDefaultMainKeys = Color.White
        BackColourDefaultOuterKeys = Color.FromArgb(255, 51, 51, 51)
        ForeColourDefaultOuterKeys = Color.White
        BackColourSelectedOuterKeys = Color.White
        ForeColourSelectedOuterKeys = Color.Black

        UnCheckAll()
        OrangeAndBlackThemeToolStripMenuItem.Checked = True
    End Sub

    Private Sub MagentaAndBlackThemeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MagentaAndBlackThemeToolStripMenuItem.Click
        BackColourDefaultMainKeys = Color.Magenta
        ForeColourDefaultMainKeys = Color.White
        BackColourDefaultOuterKeys = Color.FromArgb(255, 51, 51, 51)
        ForeColourDefaultOuterKeys = Color.White
        BackColourSelectedOuterKeys = Color.White
        ForeColourSelectedOuterKeys = Color.Black

        UnCheckAll()
        MagentaAndBlackThemeToolStripMenuItem.Checked = True
    End Sub

#End Region

#End Region 'Themes

    ''' <summary>
    ''' Has an empty body; Q's output comes from the MouseUp handlers above, so this adds nothing to
    ''' a click.
    ''' </summary>
    Private Sub cmdQ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdQ.Click

    End Sub

End Class
