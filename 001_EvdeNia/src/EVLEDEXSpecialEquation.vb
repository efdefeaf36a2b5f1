' Displays one equation: LoadFile reads the equation file into MainText and keeps its description
' in about, double-clicking copies the whole RTF into the owner's selection, and hovering shows
' the description in the owner's text box and moves focus to the owner's panel.
Imports ObneTor

Friend Class EVLEDEXSpecialEquation


    Public Property OwnerControl As PRILANEXEquations
    Public Property Filename As String

#Region "Slideshow Timer"
    Private WithEvents TimerTicker As New System.Windows.Forms.Timer
#End Region

    Public Sub Clicked() Handles MainText.DoubleClick, MainLabel.DoubleClick
        MainText.SelectAll()
        MainText.HideSelection = True
        Try
            ' Any exception, such as when OwnerControl is Nothing, is caught and ignored.
            OwnerControl.SelectionRTF = MainText.SelectedRtf()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub EVLEDEXSpecialEquation_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Drops the last nine characters, so a 12-character Filename shows its first 3 in
        ' lowercase; a shorter name throws.
        MainLabel.Text = LCase(Filename.Substring(0, Filename.Length - 9))

        MainText.SelectAll()
        MainText.SelectionIndent = 10
        MainText.DeselectAll()
    End Sub

    Private about As String = Nothing
    Public Sub LoadFile(ByVal s As String)
        Dim obj As New BBEBBEquationExtension
        Dim rtf As String = Nothing
        obj.OpenEquation(s, rtf, about)

        MainText.Rtf = rtf

        ' Selecting all text lets the 10-pixel indent apply to every paragraph, not just the
        ' caret's.
        MainText.SelectAll()
        MainText.SelectionIndent = 10
        MainText.DeselectAll()
    End Sub

    Private Sub MainText_MouseEnter(sender As Object, e As EventArgs) Handles MainText.MouseEnter, MyBase.MouseEnter
        ' about stays Nothing until LoadFile has run.
        OwnerControl.EvledexCobraRichTextBox1.Rtf = about
        OwnerControl.FlowLayoutPanel1.Focus()

    End Sub


 
End Class
