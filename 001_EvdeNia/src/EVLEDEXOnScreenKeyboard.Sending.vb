' Implements the working half of an on-screen keyboard control. Key buttons keep their toggle
' state in their own colours. A sender delivers each key either to a linked text box or, through a
' Win32 window lookup and SendKeys, to the window whose title was last captured. A polling timer
' records the title of whichever other window is in front unless the keyboard is locked, while
' Shift, Ctrl and the mode buttons change the labels and how keys are sent. InitiateTimers drives
' a two-timer auto-repeat that speeds up on each repeat, and the Load handler runs LoadColours
' then Activate to set the first look and start polling.
Imports System.Runtime.InteropServices
Imports System.Threading
Imports ObneTor


Partial Public Class EVLEDEXOnScreenKeyboard
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Each colour setter stores the value and calls LoadColours, which repaints every key; because
    ''' toggle keys keep their on/off state in BackColor, a repaint puts Shift and Ctrl back to off
    ''' without changing the labels the Shift layer set.
    ''' </summary>
    Public Property ForeColourDefaultMainKeys() As System.Drawing.Color
        Get
            Return mForeColourDefaultMainKeys
        End Get
        Set(value As System.Drawing.Color)
            mForeColourDefaultMainKeys = value
            LoadColours()
        End Set
    End Property

    Public Property BackColourDefaultMainKeys() As System.Drawing.Color
        Get
            Return mBackColourDefaultMainKeys
        End Get
        Set(value As System.Drawing.Color)
            mBackColourDefaultMainKeys = value
            LoadColours()
        End Set
    End Property

    ''' <summary>
    ''' The Selected colours mark a toggled outer key; the toggle handlers tell on from off by
    ''' comparing BackColor with BackColourDefaultOuterKeys, so that colour has to differ from
    ''' BackColourSelectedOuterKeys.
    ''' </summary>
    Public Property ForeColourSelectedOuterKeys As System.Drawing.Color
        Get
            Return mForeColourSelectedOuterKeys
        End Get
        Set(value As System.Drawing.Color)
            mForeColourSelectedOuterKeys = value
            LoadColours()
        End Set
    End Property

    Public Property ForeColourDefaultOuterKeys As System.Drawing.Color
        Get
            Return mForeColourDefaultOuterKeys
        End Get
        Set(value As System.Drawing.Color)
            mForeColourDefaultOuterKeys = value
            LoadColours()
        End Set
    End Property

    Public Property BackColourSelectedOuterKeys As System.Drawing.Color
        Get
            Return mBackColourSelectedOuterKeys
        End Get
        Set(value As System.Drawing.Color)
            mBackColourSelectedOuterKeys = value
            LoadColours()
        End Set
    End Property

    Public Property BackColourDefaultOuterKeys As System.Drawing.Color
        Get
            Return mBackColourDefaultOuterKeys
        End Get
        Set(value As System.Drawing.Color)
            mBackColourDefaultOuterKeys = value
            LoadColours()
        End Set
    End Property

    ''' <summary>
    ''' Late-bound target: when set, SendTheKey calls Focus and SelectedText on it at run time, so
    ''' whatever is assigned must expose both; when Nothing, keys go to the window named by
    ''' mWindowTitle instead.
    ''' </summary>
    Friend Property LinkedTextBox As Object

    ''' <summary>
    ''' Written by storeCurrentWindow_Tick on each poll while polling runs, and read by SendTheKey,
    ''' which hands it to FindWindow as an exact title; a host can preset it to aim at a window
    ''' before the first poll.
    ''' </summary>
    <System.ComponentModel.DescriptionAttribute("Specifying the window title is ideal for setting it to work with that window initially")>
    Public Property mWindowTitle() As String

    ''' <summary>
    ''' Only Activate and LoadColours read Locked; setting it directly neither stops nor starts the
    ''' polling timer, whereas cmdLock_Click changes both together.
    ''' </summary>
    <System.ComponentModel.CategoryAttribute("Rennerex's Business"), _
      System.ComponentModel.DescriptionAttribute("Locking the keyboard to a specific application prevents use with anything apart from the initial window.")> _
    Public Property Locked() As Boolean

    Public Sub Activate()
        ' Polling is enabled only when unlocked; when locked the timer is left as it is and the
        ' lock button is shown selected with the text LOCK.
        If Locked = False Then
            storeCurrentWindow.Enabled = True
        End If
        If Locked = True Then
            cmdLock.BackColor = BackColourSelectedOuterKeys
            cmdLock.ForeColor = ForeColourSelectedOuterKeys
            cmdLock.Text = "LOCK"
        End If
    End Sub

    ''' <summary>
    ''' Repaints every key from the colour properties: letter, punctuation and space keys take the
    ''' main-key colours, all others the outer-key colours; Lock alone follows Locked, while Shift,
    ''' Ctrl and Dock are reset to their off colours.
    ''' </summary>
    Private Sub LoadColours()
        cmdQ.BackColor = BackColourDefaultMainKeys
        cmdW.BackColor = BackColourDefaultMainKeys
        cmdE.BackColor = BackColourDefaultMainKeys
        cmdR.BackColor = BackColourDefaultMainKeys
        cmdT.BackColor = BackColourDefaultMainKeys
        cmdY.BackColor = BackColourDefaultMainKeys
        cmdU.BackColor = BackColourDefaultMainKeys
        cmdI.BackColor = BackColourDefaultMainKeys
        cmdO.BackColor = BackColourDefaultMainKeys
        cmdP.BackColor = BackColourDefaultMainKeys
        cmdA.BackColor = BackColourDefaultMainKeys
        cmdS.BackColor = BackColourDefaultMainKeys
        cmdD.BackColor = BackColourDefaultMainKeys
        cmdF.BackColor = BackColourDefaultMainKeys
        cmdG.BackColor = BackColourDefaultMainKeys
        cmdH.BackColor = BackColourDefaultMainKeys
        cmdJ.BackColor = BackColourDefaultMainKeys
        cmdK.BackColor = BackColourDefaultMainKeys
        cmdL.BackColor = BackColourDefaultMainKeys
        cmdZ.BackColor = BackColourDefaultMainKeys
        cmdX.BackColor = BackColourDefaultMainKeys
        cmdC.BackColor = BackColourDefaultMainKeys
        cmdV.BackColor = BackColourDefaultMainKeys
        cmdB.BackColor = BackColourDefaultMainKeys
        cmdN.BackColor = BackColourDefaultMainKeys
        cmdM.BackColor = BackColourDefaultMainKeys
        cmdSpace.BackColor = BackColourDefaultMainKeys
        cmdApostropheAt.BackColor = BackColourDefaultMainKeys
        cmdCommaLessThan.BackColor = BackColourDefaultMainKeys
        cmdFullStopGreaterThan.BackColor = BackColourDefaultMainKeys

        cmdShift.BackColor = BackColourDefaultOuterKeys
        cmdShift2.BackColor = BackColourDefaultOuterKeys
        cmdCtrl.BackColor = BackColourDefaultOuterKeys
        cmdSymbolsAndNumbers.BackColor = BackColourDefaultOuterKeys
        cmdSmilies.BackColor = BackColourDefaultOuterKeys
        cmdBackSpace.BackColor = BackColourDefaultOuterKeys
        cmdHide.BackColor = BackColourDefaultOuterKeys
        cmdEnter.BackColor = BackColourDefaultOuterKeys
        If Locked = True Then
            cmdLock.BackColor = BackColourSelectedOuterKeys
        Else : cmdLock.BackColor = BackColourDefaultOuterKeys
        End If
        cmdUp.BackColor = BackColourDefaultOuterKeys
        cmdLeft.BackColor = BackColourDefaultOuterKeys
        cmdRight.BackColor = BackColourDefaultOuterKeys
        cmdDown.BackColor = BackColourDefaultOuterKeys
        cmdF1.BackColor = BackColourDefaultOuterKeys
        cmdF2.BackColor = BackColourDefaultOuterKeys
        cmdF3.BackColor = BackColourDefaultOuterKeys
        cmdF4.BackColor = BackColourDefaultOuterKeys
        cmdF5.BackColor = BackColourDefaultOuterKeys
        cmdF6.BackColor = BackColourDefaultOuterKeys
        cmdF7.BackColor = BackColourDefaultOuterKeys
        cmdF8.BackColor = BackColourDefaultOuterKeys
        cmdF9.BackColor = BackColourDefaultOuterKeys
        cmdF10.BackColor = BackColourDefaultOuterKeys
        ' Dock is painted as off here even when Docked is True; assigning Docked again paints it
        ' selected.
        cmdDock.BackColor = BackColourDefaultOuterKeys

        cmdQ.ForeColor = ForeColourDefaultMainKeys
        cmdW.ForeColor = ForeColourDefaultMainKeys
        cmdE.ForeColor = ForeColourDefaultMainKeys
        cmdR.ForeColor = ForeColourDefaultMainKeys
        cmdT.ForeColor = ForeColourDefaultMainKeys
        cmdY.ForeColor = ForeColourDefaultMainKeys
        cmdU.ForeColor = ForeColourDefaultMainKeys
        cmdI.ForeColor = ForeColourDefaultMainKeys
        cmdO.ForeColor = ForeColourDefaultMainKeys
        cmdP.ForeColor = ForeColourDefaultMainKeys
        cmdA.ForeColor = ForeColourDefaultMainKeys
        cmdS.ForeColor = ForeColourDefaultMainKeys
        cmdD.ForeColor = ForeColourDefaultMainKeys
        cmdF.ForeColor = ForeColourDefaultMainKeys
        cmdG.ForeColor = ForeColourDefaultMainKeys
        cmdH.ForeColor = ForeColourDefaultMainKeys
        cmdJ.ForeColor = ForeColourDefaultMainKeys
        cmdK.ForeColor = ForeColourDefaultMainKeys
        cmdL.ForeColor = ForeColourDefaultMainKeys
        cmdZ.ForeColor = ForeColourDefaultMainKeys
        cmdX.ForeColor = ForeColourDefaultMainKeys
        cmdC.ForeColor = ForeColourDefaultMainKeys
        cmdV.ForeColor = ForeColourDefaultMainKeys
        cmdB.ForeColor = ForeColourDefaultMainKeys
        cmdN.ForeColor = ForeColourDefaultMainKeys
        cmdM.ForeColor = ForeColourDefaultMainKeys
        cmdSpace.ForeColor = ForeColourDefaultMainKeys
        cmdApostropheAt.ForeColor = ForeColourDefaultMainKeys
        cmdCommaLessThan.ForeColor = ForeColourDefaultMainKeys
        cmdFullStopGreaterThan.ForeColor = ForeColourDefaultMainKeys

        cmdShift.ForeColor = ForeColourDefaultOuterKeys
        cmdShift2.ForeColor = ForeColourDefaultOuterKeys
        cmdCtrl.ForeColor = ForeColourDefaultOuterKeys
        cmdSymbolsAndNumbers.ForeColor = ForeColourDefaultOuterKeys
        cmdSmilies.ForeColor = ForeColourDefaultOuterKeys
        cmdBackSpace.ForeColor = ForeColourDefaultOuterKeys
        cmdHide.ForeColor = ForeColourDefaultOuterKeys
        cmdEnter.ForeColor = ForeColourDefaultOuterKeys
        If Locked = True Then
            cmdLock.ForeColor = ForeColourSelectedOuterKeys
        Else : cmdLock.ForeColor = ForeColourDefaultOuterKeys
        End If

        cmdUp.ForeColor = ForeColourDefaultOuterKeys
        cmdLeft.ForeColor = ForeColourDefaultOuterKeys
        cmdRight.ForeColor = ForeColourDefaultOuterKeys
        cmdDown.ForeColor = ForeColourDefaultOuterKeys
        cmdF1.ForeColor = ForeColourDefaultOuterKeys
        cmdF2.ForeColor = ForeColourDefaultOuterKeys
        cmdF3.ForeColor = ForeColourDefaultOuterKeys
        cmdF4.ForeColor = ForeColourDefaultOuterKeys
        cmdF5.ForeColor = ForeColourDefaultOuterKeys
        cmdF6.ForeColor = ForeColourDefaultOuterKeys
        cmdF7.ForeColor = ForeColourDefaultOuterKeys
        cmdF8.ForeColor = ForeColourDefaultOuterKeys
        cmdF9.ForeColor = ForeColourDefaultOuterKeys
        cmdF10.ForeColor = ForeColourDefaultOuterKeys
        cmdDock.ForeColor = ForeColourDefaultOuterKeys

    End Sub

    ''' <summary>
    ''' Starts a key press: sends the key once straight away, keeps it in lKey for the repeat ticks,
    ''' arms the one-shot initial delay, and resets the repeat interval to 100 ms so each new press
    ''' starts slow.
    ''' </summary>
    Private Sub InitiateTimers(ByVal Key As String)
        SendTheKey(Key)
        lKey = Key
        repeatTimer.Enabled = True
        keepRepeating.Interval = 100
    End Sub

    ''' <summary>
    ''' Stops both stages of auto-repeat; the keepRepeating interval stays where it ended and is
    ''' reset only by the next InitiateTimers.
    ''' </summary>
    Private Sub DisableTimers()
        repeatTimer.Enabled = False
        keepRepeating.Enabled = False
    End Sub

    ''' <summary>
    ''' Letter layer with Shift on; the three punctuation keys become @, &lt; and &gt;.
    ''' </summary>
    Private Sub UpperCaseAllChars()
        cmdQ.Text = "Q"
        cmdW.Text = "W"
        cmdE.Text = "E"
        cmdR.Text = "R"
        cmdT.Text = "T"
        cmdY.Text = "Y"
        cmdU.Text = "U"
        cmdI.Text = "I"
        cmdO.Text = "O"
        cmdP.Text = "P"
        cmdA.Text = "A"
        cmdS.Text = "S"
        cmdD.Text = "D"
        cmdF.Text = "F"
        cmdG.Text = "G"
        cmdH.Text = "H"
        cmdJ.Text = "J"
        cmdK.Text = "K"
        cmdL.Text = "L"
        cmdZ.Text = "Z"
        cmdX.Text = "X"
        cmdC.Text = "C"
        cmdV.Text = "V"
        cmdB.Text = "B"
        cmdN.Text = "N"
        cmdM.Text = "M"
        cmdApostropheAt.Text = "@"
        cmdCommaLessThan.Text = "<"
        cmdFullStopGreaterThan.Text = ">"
    End Sub

    ''' <summary>
    ''' Default letter layer, also restored when Shift goes off with neither mode button selected.
    ''' </summary>
    Private Sub LowerCaseAllChars()
        cmdQ.Text = "q"
        cmdW.Text = "w"
        cmdE.Text = "e"
        cmdR.Text = "r"
        cmdT.Text = "t"
        cmdY.Text = "y"
        cmdU.Text = "u"
        cmdI.Text = "i"
        cmdO.Text = "o"
        cmdP.Text = "p"
        cmdA.Text = "a"
        cmdS.Text = "s"
        cmdD.Text = "d"
        cmdF.Text = "f"
        cmdG.Text = "g"
        cmdH.Text = "h"
        cmdJ.Text = "j"
        cmdK.Text = "k"
        cmdL.Text = "l"
        cmdZ.Text = "z"
        cmdX.Text = "x"
        cmdC.Text = "c"
        cmdV.Text = "v"
        cmdB.Text = "b"
        cmdN.Text = "n"
        cmdM.Text = "m"
        cmdApostropheAt.Text = "'"
        cmdCommaLessThan.Text = ","
        cmdFullStopGreaterThan.Text = "."
    End Sub

    ''' <summary>
    ''' Symbol layer with Shift on; both symbol layers share the same digit row, and the integer
    ''' literals are converted to their text, so cmdQ shows 1.
    ''' </summary>
    Private Sub UpperCaseAllSymbols()
        cmdQ.Text = 1
        cmdW.Text = 2
        cmdE.Text = 3
        cmdR.Text = 4
        cmdT.Text = 5
        cmdY.Text = 6
        cmdU.Text = 7
        cmdI.Text = 8
        cmdO.Text = 9
        cmdP.Text = 0
        cmdA.Text = "!"
        cmdS.Text = """"
        cmdD.Text = "£"
        cmdF.Text = "$"
        cmdG.Text = "%"
        cmdH.Text = "^"
        ' Button text treats a single & as a mnemonic marker, so && makes the key show one
        ' ampersand.
        cmdJ.Text = "&&"
        cmdK.Text = "*"
        cmdL.Text = "("
        cmdZ.Text = "?"
        cmdX.Text = "{"
        cmdC.Text = "}"
        cmdV.Text = "#"
        cmdB.Text = "~"
        cmdN.Text = "+"
        cmdM.Text = "-"
        cmdApostropheAt.Text = ")"
        cmdCommaLessThan.Text = "-"
        cmdFullStopGreaterThan.Text = "/"
    End Sub

    ''' <summary>
    ''' Symbol layer with Shift off, chosen when the symbols mode button is selected.
    ''' </summary>
    Private Sub LowerCaseAllSymbols()
        cmdQ.Text = 1
        cmdW.Text = 2
        cmdE.Text = 3
        cmdR.Text = 4
        cmdT.Text = 5
        cmdY.Text = 6
        cmdU.Text = 7
        cmdI.Text = 8
        cmdO.Text = 9
        cmdP.Text = 0
        cmdA.Text = "["
        cmdS.Text = "]"
        cmdD.Text = "½"
        cmdF.Text = "¼"
        cmdG.Text = "¾"
        cmdH.Text = "⅛"
        cmdJ.Text = "®"
        cmdK.Text = "©"
        cmdL.Text = "№"
        cmdZ.Text = "¿"
        cmdX.Text = "€"
        cmdC.Text = "™"
        cmdV.Text = "Ω"
        cmdB.Text = "√"
        cmdN.Text = "="
        cmdM.Text = "_"
        cmdApostropheAt.Text = "∑"
        cmdCommaLessThan.Text = "≤"
        cmdFullStopGreaterThan.Text = "≥"
    End Sub

    ''' <summary>
    ''' Smiley layer with Shift on; labels here are several characters long rather than single
    ''' characters.
    ''' </summary>
    Private Sub UpperCaseAllSmilies()
        cmdQ.Text = ";)"
        cmdW.Text = ":)"
        cmdE.Text = ":D"
        cmdR.Text = ":P"
        cmdT.Text = ":]"
        cmdY.Text = ":["
        cmdU.Text = ":S"
        cmdI.Text = ":/"
        cmdO.Text = ":¦"
        cmdP.Text = ":("
        cmdA.Text = ";-)"
        cmdS.Text = ":-)"
        cmdD.Text = ":-D"
        cmdF.Text = ":-P"
        cmdG.Text = ":-]"
        cmdH.Text = "<3"
        cmdJ.Text = ":-S"
        cmdK.Text = ":-/"
        cmdL.Text = ":'("
        cmdZ.Text = "=)"
        cmdX.Text = "=D"
        cmdC.Text = "=P"
        cmdV.Text = "=]"
        cmdB.Text = "=["
        cmdN.Text = "=/"
        cmdM.Text = "=("
        cmdApostropheAt.Text = ":-("
        cmdCommaLessThan.Text = ":@"
        cmdFullStopGreaterThan.Text = ":-@"
    End Sub

    ''' <summary>
    ''' Smiley layer with Shift off; cmdF and cmdCommaLessThan both show ^^ in this layer.
    ''' </summary>
    Private Sub LowerCaseAllSmilies()
        cmdQ.Text = "):"
        cmdW.Text = "(:"
        cmdE.Text = ";D"
        cmdR.Text = ";P"
        cmdT.Text = ";]"
        cmdY.Text = ";["
        cmdU.Text = ";S"
        cmdI.Text = ";/"
        cmdO.Text = ";¦"
        cmdP.Text = ";("
        cmdA.Text = "^_~"
        cmdS.Text = "^_^"
        cmdD.Text = "^.^"
        cmdF.Text = "^^"
        cmdG.Text = "-.-"
        cmdH.Text = "-_-"
        cmdJ.Text = "*-*"
        cmdK.Text = ">_<"
        cmdL.Text = ">.<"
        cmdZ.Text = "U_U"
        cmdX.Text = "O_O"
        cmdC.Text = "O.O"
        cmdV.Text = ":O"
        cmdB.Text = ";O)"
        cmdN.Text = ":0)"
        cmdM.Text = ":0("
        cmdApostropheAt.Text = ":-\"
        cmdCommaLessThan.Text = "^^"
        cmdFullStopGreaterThan.Text = "<^^>"
    End Sub


    Protected Overrides ReadOnly Property CreateParams() As System.Windows.Forms.CreateParams
        Get

            'WS_EX_NOACTIVATE will intercept mouse clicks on form (shouldn't activate or focus this form)
            'However, form can still be focused programatically - they'll need to override the form and disable that behaviour.

            Dim lCreateParams As System.Windows.Forms.CreateParams = MyBase.CreateParams
            ' OR adds the flag to the base style bits instead of replacing them, so the control
            ' keeps its usual window styles while clicks on it leave the target window in front.
            lCreateParams.ExStyle = lCreateParams.ExStyle Or WS_EX_NOACTIVATE
            Return lCreateParams

        End Get
    End Property

    ''' <summary>
    ''' Delivers one key. Ctrl state is read from cmdCtrl's colour: when off the key goes as given,
    ''' when on Ctrl is cleared first and the key goes with a ^ prefix. With no linked text box the
    ''' target window is found by title and brought to the front before SendKeys; with one, named
    ''' keys go through SendKeys and everything else is inserted as text.
    ''' </summary>
    Private Sub SendTheKey(ByVal key As String)

        Dim lHWND As IntPtr

        If cmdCtrl.BackColor = BackColourDefaultOuterKeys Then

            If LinkedTextBox Is Nothing Then
                Dim windowtext As String
                windowtext = key
                ' FindWindow with no class name matches a top-level window by its title; if none
                ' matches the handle is zero and the key is dropped without notice.
                lHWND = FindWindow(Nothing, mWindowTitle)

                If lHWND <> IntPtr.Zero Then
                    'This API is vital for this to work.
                    'Alt-tab or Win-key will also work with the SendKeys.Send Method.
                    SetForegroundWindow(lHWND)
                    SendKeys.Send(windowtext)
                End If

            Else

                ' These brace codes are the keys that must go as keystrokes; SendKeys reads them
                ' as named keys, e.g. {F5} presses F5, whereas inserting them as text would put
                ' the literal braces in the box.
                If key = "{BACKSPACE}" Or key = "{ENTER}" Or key = "{UP}" Or key = "{DOWN}" Or key = "{LEFT}" Or key = "{RIGHT}" Or key = "{F1}" Or key = "{F2}" Or key = "{F3}" Or key = "{F4}" Or key = "{F5}" Or key = "{F6}" Or key = "{F7}" Or key = "{F8}" Or key = "{F9}" Or key = "{F10}" Then
                    LinkedTextBox.Focus()
                    SendKeys.Send(key)
                Else
                    LinkedTextBox.Focus()
                    ' SelectedText replaces the current selection, or inserts at the caret when
                    ' nothing is selected, so characters SendKeys treats specially, such as + ^ %
                    ' ~ and parentheses, arrive literally.
                    LinkedTextBox.SelectedText = key
                End If

            End If
        Else
            ' Ctrl is one-shot: it is reset before sending, so when a held key repeats through
            ' keepRepeating only the first send carries Ctrl; e.g. holding C sends ^c once, then
            ' plain C on each repeat.
            cmdCtrl.BackColor = BackColourDefaultOuterKeys
            cmdCtrl.ForeColor = ForeColourDefaultOuterKeys

            If LinkedTextBox Is Nothing Then
                Dim windowtext As String
                windowtext = key
                lHWND = FindWindow(Nothing, mWindowTitle)

                If lHWND <> IntPtr.Zero Then
                    'This API is vital for this to work.
                    'Alt-tab or Win-key will also work with the SendKeys.Send Method.
                    SetForegroundWindow(lHWND)
                    ' Lowercasing makes C and c give the same combination, ^c; brace codes are
                    ' lowercased too, e.g. {ENTER} is sent as ^{enter}.
                    SendKeys.Send("^" & LCase(windowtext))
                End If


            Else

                If key = "{BACKSPACE}" Or key = "{ENTER}" Or key = "{UP}" Or key = "{DOWN}" Or key = "{LEFT}" Or key = "{RIGHT}" Or key = "{F1}" Or key = "{F2}" Or key = "{F3}" Or key = "{F4}" Or key = "{F5}" Or key = "{F6}" Or key = "{F7}" Or key = "{F8}" Or key = "{F9}" Or key = "{F10}" Then
                    LinkedTextBox.Focus()
                    SendKeys.Send("^" & LCase(key))
                Else
                    LinkedTextBox.Focus()
                    ' In the linked path Ctrl reaches only the named keys; a plain character is
                    ' inserted as text without Ctrl, although Ctrl has already been cleared above.
                    LinkedTextBox.SelectedText = key
                End If

            End If
        End If
    End Sub

    ''' <summary>
    ''' The setter only updates mDocked and the Dock button's text and colours; nothing in this
    ''' class moves the control.
    ''' </summary>
    Public Property Docked() As Boolean
        Get
            Return mDocked
        End Get
        Set(value As Boolean)
            If value = True Then
                cmdDock.Text = "UNDOCK"
                mDocked = True
                cmdDock.ForeColor = ForeColourSelectedOuterKeys
                cmdDock.BackColor = BackColourSelectedOuterKeys
            Else
                cmdDock.Text = "DOCK"
                mDocked = False
                cmdDock.ForeColor = ForeColourDefaultOuterKeys
                cmdDock.BackColor = BackColourDefaultOuterKeys

            End If
        End Set
    End Property

    ''' <summary>
    ''' The click does not toggle Docked; it only raises DockButtonClicked, so the handler has to
    ''' set Docked for the button to change.
    ''' </summary>
    Private Sub cmdDock_Click(sender As System.Object, e As System.EventArgs) Handles cmdDock.Click
        RaiseEvent DockButtonClicked()
    End Sub


    Private Sub EVLEDEXOnScreenKeyboard_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Turning off Selectable keeps the control from taking focus, which along with
        ' WS_EX_NOACTIVATE keeps focus in the window receiving keys; LoadColours runs before
        ' Activate so Activate's lock styling lands last.
        Me.SetStyle(System.Windows.Forms.ControlStyles.Selectable, False)
        LoadColours()
        Activate()
    End Sub


    ''' <summary>
    ''' Polls the foreground window and records its title as the send target, skipping the form that
    ''' hosts this keyboard and titles with the fixed prefix checked below, so clicking the keyboard
    ''' does not retarget it at itself.
    ''' </summary>
    Private Sub storeCurrentWindow_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles storeCurrentWindow.Tick
        Dim handle As IntPtr = GetForegroundWindow

        If handle = IntPtr.Zero Then
            Return
        End If

        Dim lengthW As Integer = GetWindowTextLength(handle)
        ' The buffer is one character longer than the title because GetWindowText's count includes
        ' the terminating null; e.g. a 7-character title uses a buffer of 8.
        Dim txt As String = StrDup(lengthW + 1, "*")
        GetWindowText(handle, txt, lengthW + 1)

        'Store switching to any apps apart from the box we are using and the form with this keyboard in
        If txt.StartsWith(Me.FindForm().Text) = False And txt.StartsWith("EvdeNia") = False Then
            mWindowTitle = txt
        End If

    End Sub

    ''' <summary>
    ''' One-shot initial delay: its first tick hands over to keepRepeating and disables itself, so
    ''' its interval is the pause before repeating begins.
    ''' </summary>
    Private Sub repeatTimer_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles repeatTimer.Tick
        keepRepeating.Enabled = True
        repeatTimer.Enabled = False
    End Sub

    ''' <summary>
    ''' Each tick resends lKey and shortens the next wait by 10 ms, floored at 1 ms: from 100 the
    ''' waits run 100, 90, ... 20, 10, then 1 from there on, so repeats reach full speed after ten
    ''' sends.
    ''' </summary>
    Private Sub keepRepeating_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles keepRepeating.Tick
        SendTheKey(lKey)

        If keepRepeating.Interval < 11 Then
            keepRepeating.Interval = 1
        Else : keepRepeating.Interval = keepRepeating.Interval - 10
        End If
    End Sub

    ''' <summary>
    ''' Handles both Shift buttons and keeps them in step, with state held in cmdShift's BackColor.
    ''' The layer is picked from the mode buttons, symbols first, then smilies, then letters. Shift
    ''' stays on until clicked again, since SendTheKey does not clear it.
    ''' </summary>
    Private Sub cmdShift_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdShift.Click, cmdShift2.Click

        If cmdShift.BackColor = BackColourDefaultOuterKeys Then
            cmdShift.BackColor = BackColourSelectedOuterKeys
            cmdShift.ForeColor = ForeColourSelectedOuterKeys
            cmdShift2.BackColor = BackColourSelectedOuterKeys
            cmdShift2.ForeColor = ForeColourSelectedOuterKeys
            If cmdSymbolsAndNumbers.BackColor = BackColourSelectedOuterKeys Then
                UpperCaseAllSymbols()
            ElseIf cmdSmilies.BackColor = BackColourSelectedOuterKeys Then
                UpperCaseAllSmilies()
            Else
                UpperCaseAllChars()
            End If
        Else
            cmdShift.BackColor = BackColourDefaultOuterKeys
            cmdShift.ForeColor = ForeColourDefaultOuterKeys
            cmdShift2.BackColor = BackColourDefaultOuterKeys
            cmdShift2.ForeColor = ForeColourDefaultOuterKeys
            If cmdSymbolsAndNumbers.BackColor = BackColourSelectedOuterKeys Then
                LowerCaseAllSymbols()
            ElseIf cmdSmilies.BackColor = BackColourSelectedOuterKeys Then
                LowerCaseAllSmilies()
            Else
                LowerCaseAllChars()
            End If

        End If
    End Sub

    ''' <summary>
    ''' Toggles Ctrl by colour only; SendTheKey reads that colour and clears it after one key.
    ''' </summary>
    Private Sub cmdCtrl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCtrl.Click
        If cmdCtrl.BackColor = BackColourDefaultOuterKeys Then
            cmdCtrl.BackColor = BackColourSelectedOuterKeys
            cmdCtrl.ForeColor = ForeColourSelectedOuterKeys
        Else
            cmdCtrl.BackColor = BackColourDefaultOuterKeys
            cmdCtrl.ForeColor = ForeColourDefaultOuterKeys

        End If
    End Sub

    ''' <summary>
    ''' Hiding is left to the handler of HideKeyboardButtonPressed; the control does not hide itself
    ''' here.
    ''' </summary>
    Private Sub cmdHide_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdHide.Click
        RaiseEvent HideKeyboardButtonPressed()
    End Sub

    ''' <summary>
    ''' Locking stops the poll so mWindowTitle stays fixed. This toggles the button's colour and
    ''' text, and Locked with them.
    ''' </summary>
    Private Sub cmdLock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLock.Click
        If cmdLock.BackColor = BackColourDefaultOuterKeys Then
            cmdLock.ForeColor = ForeColourSelectedOuterKeys
            cmdLock.BackColor = BackColourSelectedOuterKeys
            ' Stopping the poll fixes mWindowTitle at the last captured title, which SendTheKey
            ' keeps using until unlocked.
            storeCurrentWindow.Enabled = False
            cmdLock.Text = "LOCK"
            Locked = True
        Else
            cmdLock.ForeColor = ForeColourDefaultOuterKeys
            cmdLock.BackColor = BackColourDefaultOuterKeys
            ' Re-enabling polling lets the next tick replace mWindowTitle with whatever other
            ' window is then in front.
            storeCurrentWindow.Enabled = True
            cmdLock.Text = "UNLOCK"
            Locked = False
        End If
    End Sub

End Class
