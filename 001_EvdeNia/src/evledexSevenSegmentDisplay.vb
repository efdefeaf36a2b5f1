' Draws one digit using seven Label controls as segments. RefreshDisplay first resets all seven:
' it shows them in HiddenColour when ShowHiddenColour is set and hides them otherwise. It then
' shows the digit's segments and paints them in ForeColor. Setting DisplayNumber or HiddenColour,
' or changing ForeColor, triggers that redraw. Setting ShowHiddenColour does not, so the new
' setting appears at the next redraw.
Imports System.Drawing
''' <summary>
''' Label1 to Label7 are the segments; which label is which is seen only through the digit patterns
''' in RefreshDisplay.
''' </summary>
Public Class EVLEDEXSevenSegmentDisplay
    ''' <summary>
    ''' The digit shown; values outside 0 to 9 fall to Case Else.
    ''' </summary>
    Dim dnumber As Integer
    Dim hColour As System.Drawing.Color
    ''' <summary>
    ''' Setting this redraws at once, so unlit segments take the new colour without waiting for a
    ''' digit change.
    ''' </summary>
    Property HiddenColour() As System.Drawing.Color
        Get
            Return hColour
        End Get
        Set(ByVal value As System.Drawing.Color)
            hColour = value
            RefreshDisplay()
        End Set
    End Property
    Dim _ShowHiddenColour As Boolean
    ''' <summary>
    ''' No redraw here; the setting shows on the next RefreshDisplay call.
    ''' </summary>
    Property ShowHiddenColour() As Boolean
        Get
            Return _ShowHiddenColour
        End Get
        Set(ByVal value As Boolean)
            _ShowHiddenColour = value
        End Set
    End Property
    Property DisplayNumber() As Integer
        Get
            Return dnumber
        End Get
        Set(ByVal value As Integer)
            dnumber = value
            RefreshDisplay()
        End Set
    End Property

    ''' <summary>
    ''' The reset must come before lighting. Without it, segments lit for the previous digit would
    ''' keep ForeColor, so going from 8 to 1 would leave all seven lit.
    ''' </summary>
    Sub RefreshDisplay()
        ' Worked case, 4 with ShowHiddenColour set: all seven labels become visible in
        ' HiddenColour. Then Label7, Label3, Label2 and Label4 are repainted in ForeColor, leaving
        ' Label1, Label5 and Label6 in HiddenColour as unlit segments.
        If ShowHiddenColour = True Then
            Label1.Show()
            Label2.Show()
            Label3.Show()
            Label5.Show()
            Label4.Show()
            Label6.Show()
            Label7.Show()
            Label1.BackColor = HiddenColour
            Label2.BackColor = HiddenColour
            Label3.BackColor = HiddenColour
            Label5.BackColor = HiddenColour
            Label4.BackColor = HiddenColour
            Label6.BackColor = HiddenColour
            Label7.BackColor = HiddenColour
        Else
            Label1.Hide()
            Label2.Hide()
            Label3.Hide()
            Label5.Hide()
            Label4.Hide()
            Label6.Hide()
            Label7.Hide()
        End If

        Select Case dnumber
            ' Lights every label except Label3, the one label that 8 adds to 0.
            Case 0
                Label1.Show()
                Label1.BackColor = Me.ForeColor
                Label2.Show()
                Label2.BackColor = Me.ForeColor
                Label5.Show()
                Label5.BackColor = Me.ForeColor
                Label4.Show()
                Label4.BackColor = Me.ForeColor
                Label6.Show()
                Label6.BackColor = Me.ForeColor
                Label7.Show()
                Label7.BackColor = Me.ForeColor
            ' Label2 and Label4 alone make a 1; 7 adds Label1, and 4 adds Label3 and Label7.
            Case 1
                Label2.Show()
                Label2.BackColor = Me.ForeColor
                Label4.Show()
                Label4.BackColor = Me.ForeColor
            Case 2
                Label1.Show()
                Label1.BackColor = Me.ForeColor
                Label2.Show()
                Label2.BackColor = Me.ForeColor
                Label3.Show()
                Label3.BackColor = Me.ForeColor
                Label6.Show()
                Label6.BackColor = Me.ForeColor
                Label5.Show()
                Label5.BackColor = Me.ForeColor
            ' 3 is 2 with Label4 in place of Label6.
            Case 3
                Label1.Show()
                Label1.BackColor = Me.ForeColor
                Label2.Show()
                Label2.BackColor = Me.ForeColor
                Label3.Show()
                Label3.BackColor = Me.ForeColor
                Label4.Show()
                Label4.BackColor = Me.ForeColor
                Label5.Show()
                Label5.BackColor = Me.ForeColor
            Case 4
                Label7.Show()
                Label7.BackColor = Me.ForeColor
                Label3.Show()
                Label3.BackColor = Me.ForeColor
                Label2.Show()
                Label2.BackColor = Me.ForeColor
                Label4.Show()
                Label4.BackColor = Me.ForeColor
            Case 5
                Label1.Show()
                Label1.BackColor = Me.ForeColor
                Label7.Show()
                Label7.BackColor = Me.ForeColor
                Label3.Show()
                Label3.BackColor = Me.ForeColor
                Label4.Show()
                Label4.BackColor = Me.ForeColor
                Label5.Show()
                Label5.BackColor = Me.ForeColor
            ' Compared with 5, this set leaves out Label1 and adds Label6.
            Case 6
                Label7.Show()
                Label7.BackColor = Me.ForeColor
                Label6.Show()
                Label6.BackColor = Me.ForeColor
                Label3.Show()
                Label3.BackColor = Me.ForeColor
                Label4.Show()
                Label4.BackColor = Me.ForeColor
                Label5.Show()
                Label5.BackColor = Me.ForeColor
            Case 7
                Label1.Show()
                Label1.BackColor = Me.ForeColor
                Label2.Show()
                Label2.BackColor = Me.ForeColor
                Label4.Show()
                Label4.BackColor = Me.ForeColor
            ' Lights all seven labels, so no HiddenColour segment remains even when
            ' ShowHiddenColour is set.
            Case 8
                Label1.Show()
                Label1.BackColor = Me.ForeColor
                Label7.Show()
                Label7.BackColor = Me.ForeColor
                Label2.Show()
                Label2.BackColor = Me.ForeColor
                Label3.Show()
                Label3.BackColor = Me.ForeColor
                Label6.Show()
                Label6.BackColor = Me.ForeColor
                Label4.Show()
                Label4.BackColor = Me.ForeColor
                Label5.Show()
                Label5.BackColor = Me.ForeColor
            ' 9 is 8 without Label6 and Label5.
            Case 9
                Label1.Show()
                Label1.BackColor = Me.ForeColor
                Label2.Show()
                Label2.BackColor = Me.ForeColor
                Label3.Show()
                Label3.BackColor = Me.ForeColor
                Label7.Show()
                Label7.BackColor = Me.ForeColor
                Label4.Show()
                Label4.BackColor = Me.ForeColor
            ' Any other value, such as 10 or -1, lights the same six labels as 0.
            Case Else
                Label1.Show()
                Label1.BackColor = Me.ForeColor
                Label7.Show()
                Label7.BackColor = Me.ForeColor
                Label2.Show()
                Label2.BackColor = Me.ForeColor
                Label6.Show()
                Label6.BackColor = Me.ForeColor
                Label4.Show()
                Label4.BackColor = Me.ForeColor
                Label5.Show()
                Label5.BackColor = Me.ForeColor
        End Select
    End Sub

    ''' <summary>
    ''' Keeps lit segments in step with ForeColor, because RefreshDisplay reads Me.ForeColor on each
    ''' call.
    ''' </summary>
    Private Sub EVLEDEXSevenSegmentDisplay_ForeColorChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ForeColorChanged
        RefreshDisplay()
    End Sub

    Private Sub EVLEDEXSevenSegmentDisplay_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

    End Sub
End Class
