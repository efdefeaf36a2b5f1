''' <summary>
''' A special control which display a list of all the fonts on the system. When the font is clicked, future changes to the form will be this font and is applied accordingly
''' </summary>
Friend Class EVLEDEXSpecialSetupFont
	Inherits Label

	'This is the parent control
	Private _OwnerControl As EVLEDEXSpecialSetupList
	Private bImage As Image

	''' <summary>
	''' This font control will be set to the parent control. It will only be technically 1 control per form but it doesn't hurt having the property just in case
	''' </summary>
	''' <value>The parent object control</value>
	''' <returns>The parent object control</returns>
	Public Property OwnerControl() As EVLEDEXSpecialSetupList
		Get
			Return _OwnerControl
		End Get
		Set(ByVal value As EVLEDEXSpecialSetupList)
			_OwnerControl = value
		End Set
	End Property

	''' <summary>
	''' OwnerControl must be set before the label is clicked or hovered. A double click also
	''' raises Click first, and the two conditions exclude each other, so only one handler
	''' records the choice.
	''' </summary>
	Private Sub EVLEDEXSpecialSetupFont_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Click
		'This sub checks does it require a double click before it sets the last font name for applying
		If Not OwnerControl.RequireDoubleClick Then
			OwnerControl.LastClickedColour = Me.ForeColor
			OwnerControl.LastClickedName = Me.Text
			OwnerControl.LastClickedFont = Me.Font
		End If
	End Sub

	Public Sub FontStyleClicked() Handles Me.DoubleClick
		If OwnerControl.RequireDoubleClick Then
			OwnerControl.LastClickedColour = Me.ForeColor
			OwnerControl.LastClickedName = Me.Text
			OwnerControl.LastClickedFont = Me.Font
		End If
	End Sub

	Private Sub EVLEDEXSpecialSetupFont_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.MouseHover
		'This sets the background image when mouse hovers the control
		If bImage Is Nothing Then
			' Built once, at the size the label has on its first hover, and reused on every
			' later hover.
			bImage = New Bitmap(Me.Width, Me.Height)
			Dim g As Graphics = Graphics.FromImage(bImage)
			' One pixel short so the border drawn by DrawRectangle stays inside the bitmap. A
			' 100 by 20 label gives a 99 by 19 rectangle whose outline ends on pixel 99, the
			' last column.
			Dim r As New Rectangle(0, 0, Me.Width - 1, Me.Height - 1)
			Using l As New Drawing2D.LinearGradientBrush(r, OwnerControl.ColourChoice, _
											   OwnerControl.BackColor, Drawing2D.LinearGradientMode.Horizontal)
				g.FillRectangle(l, r)
			End Using
			g.DrawRectangle(Pens.Silver, r)
		End If
		Me.BackgroundImage = bImage
	End Sub

	Private Sub EVLEDEXSpecialSetupFont_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.MouseLeave
		'Removes the background image when the mouse leaves the control
		Me.BackgroundImage = Nothing
	End Sub
End Class
