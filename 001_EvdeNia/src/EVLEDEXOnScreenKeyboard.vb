Imports System.ComponentModel
Imports System.Runtime.InteropServices

<DefaultEvent("HideKeyboardButtonPressed")> _
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class EVLEDEXOnScreenKeyboard
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Returns IntPtr.Zero when no top-level window matches. Passing Nothing for either argument
    ''' makes that argument match any window.
    ''' </summary>
    <DllImport("user32.dll", EntryPoint:="FindWindow", SetLastError:=True)> _
    Private Shared Function FindWindow(ByVal lpClassName As String, ByVal lpWindowName As String) As IntPtr
    End Function

    ''' <summary>
    ''' Returns False when Windows refuses the foreground change. SetLastError lets
    ''' Marshal.GetLastWin32Error read the reason straight after the call.
    ''' </summary>
    <DllImport("user32.dll", EntryPoint:="SetForegroundWindow", SetLastError:=True)> _
    Private Shared Function SetForegroundWindow(ByVal hWnd As IntPtr) As Boolean
    End Function

    ''' <summary>
    ''' Can return IntPtr.Zero, for example while the foreground window is changing, so callers
    ''' should check for zero before using the handle.
    ''' </summary>
    Private Declare Function GetForegroundWindow Lib "user32.dll" () As IntPtr

    ''' <summary>
    ''' The return value is the thread id. The process id comes back through lpdwProcessID.
    ''' </summary>
    Private Declare Function GetWindowThreadProcessId Lib "user32.dll" (ByVal hwnd As IntPtr, ByRef lpdwProcessID As Integer) As Integer
    ''' <summary>
    ''' The ANSI alias copies at most MaxLength - 1 characters plus a terminating null into
    ''' WinTitle, so the caller must pass a string already padded to at least MaxLength characters.
    ''' </summary>
    Private Declare Function GetWindowText Lib "user32.dll" Alias "GetWindowTextA" (ByVal hWnd As IntPtr, ByVal WinTitle As String, ByVal MaxLength As Integer) As Integer
    Private Declare Function GetWindowTextLength Lib "user32.dll" Alias "GetWindowTextLengthA" (ByVal hwnd As IntPtr) As Integer


    Dim lKey As String
    ''' <summary>
    ''' Each selected colour is the inverse of its default, so a pressed key reads as highlighted.
    ''' Main and outer keys keep separate fields so they can be coloured independently.
    ''' </summary>
    Dim mForeColourSelectedMainKeys As Color = Color.Black
    Dim mForeColourDefaultMainKeys As Color = Color.White
    Dim mBackColourSelectedMainKeys As Color = Color.White
    ''' <summary>
    ''' Alpha 255 keeps the dark grey fully opaque.
    ''' </summary>
    Dim mBackColourDefaultMainKeys As Color = Color.FromArgb(255, 51, 51, 51)
    Dim mForeColourSelectedOuterKeys As Color = Color.Black
    Dim mForeColourDefaultOuterKeys As Color = Color.White
    Dim mBackColourSelectedOuterKeys As Color = Color.White
    Dim mBackColourDefaultOuterKeys As Color = Color.FromArgb(255, 51, 51, 51)
    ''' <summary>
    ''' This is the Win32 extended window style that stops a window being activated when it is
    ''' clicked, so the window that had focus keeps it.
    ''' </summary>
    Private Const WS_EX_NOACTIVATE As Integer = &H8000000

    ''' <summary>
    ''' The DefaultEvent attribute makes this the handler the designer creates when the control is
    ''' double-clicked.
    ''' </summary>
    Public Event HideKeyboardButtonPressed As HideKeyboardButtonPressedEventHandler
    Public Event DockButtonClicked As DockButtonClickedEventHandler
    Private mDocked As Boolean

    ''' <summary>
    ''' Every designer-created control below is Nothing until InitializeComponent has run, so
    ''' nothing may touch them before this call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'EVLEDEXOnScreenKeyboard overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components are released only when disposing is True. On the finaliser path those
            ' managed objects may already be collected.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The Finally block makes the base class clean up even if disposing the components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents cmdQ As System.Windows.Forms.Button
    Friend WithEvents cmdW As System.Windows.Forms.Button
    Friend WithEvents cmdE As System.Windows.Forms.Button
    Friend WithEvents cmdR As System.Windows.Forms.Button
    Friend WithEvents cmdT As System.Windows.Forms.Button
    Friend WithEvents cmdY As System.Windows.Forms.Button
    Friend WithEvents cmdU As System.Windows.Forms.Button
    Friend WithEvents cmdI As System.Windows.Forms.Button
    Friend WithEvents cmdO As System.Windows.Forms.Button
    Friend WithEvents cmdP As System.Windows.Forms.Button
    Friend WithEvents cmdA As System.Windows.Forms.Button
    Friend WithEvents cmdS As System.Windows.Forms.Button
    Friend WithEvents cmdD As System.Windows.Forms.Button
    Friend WithEvents cmdF As System.Windows.Forms.Button
    Friend WithEvents cmdG As System.Windows.Forms.Button
    Friend WithEvents cmdH As System.Windows.Forms.Button
    Friend WithEvents cmdJ As System.Windows.Forms.Button
    Friend WithEvents cmdK As System.Windows.Forms.Button
    Friend WithEvents cmdL As System.Windows.Forms.Button
    Friend WithEvents cmdBackSpace As System.Windows.Forms.Button
    Friend WithEvents cmdApostropheAt As System.Windows.Forms.Button
    Friend WithEvents cmdEnter As System.Windows.Forms.Button
    Friend WithEvents cmdShift As System.Windows.Forms.Button
    Friend WithEvents cmdZ As System.Windows.Forms.Button
    Friend WithEvents cmdX As System.Windows.Forms.Button
    Friend WithEvents cmdC As System.Windows.Forms.Button
    Friend WithEvents cmdV As System.Windows.Forms.Button
    Friend WithEvents MagentaAndBlackThemeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmdDock As System.Windows.Forms.Button

End Class
