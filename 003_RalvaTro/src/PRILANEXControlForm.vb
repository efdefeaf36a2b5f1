Imports EvdeNia
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class PRILANEXControlForm
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents ListFilesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ListDirectoriesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FocusOnWindowToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents GetCommandInformationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FormatScriptToBRToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StaticPathsToDynamicPathsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DelayBeepToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' These defaults are assigned before InitializeComponent runs, so any of these members that
    ''' the designer code also sets ends up with the designer's value. Moving these lines below
    ''' InitializeComponent would make them override the designer instead.
    ''' </summary>
    Public Sub New()
        ' This starts as False, so the form works as an interactive window unless something later
        ' switches it to command-line mode.
        UseCommandLines = False
        mColour1 = Color.White
        ' Alpha 255 means fully opaque. Each of red, green and blue is 51 out of 255, or 0x33,
        ' which gives a dark grey. This differs from the plain White of mColour1.
        mColour2 = Color.FromArgb(255, 51, 51, 51)
        SelectedDropDownColour = Color.Black
        DropDownColour = Color.Black
        SetFormat = True
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base form still releases its handle and child controls
        ' even if disposing the component container throws.
        Try
            ' The disposing argument is False when this is called from the finalizer, and managed
            ' objects such as the container must not be touched then. The components field stays
            ' Nothing when the designer never needed a container for non-visual components.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' This must run last so the base Form is torn down only after the components it
            ' hosted.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
