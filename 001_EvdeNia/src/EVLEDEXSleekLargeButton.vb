''' <summary>
''' A Vista themed button
''' </summary>
<System.ComponentModel.Description("Stylish designed button which supports an image and text property"), _
 System.ComponentModel.DefaultEvent("Button_Click")> _
Public Class EVLEDEXSleekLargeButton

#Region "Variables"
	''' <summary>
	''' Used as image width = height × multiplier.
	''' </summary>
	Private _AspectRatioMultiplier As Double = 1.33
	Private _FirstBackgroundImage As Image = Nothing
	''' <summary>
	''' The glow is read from resources for each new button, so every instance starts with its
	''' own bitmap.
	''' </summary>
	Private _SecondBackgroundImage As Image = My.Resources.GlowEffectOrange.ToBitmap
	Private _LinkedPictureControl As PictureBox
	Private _RetainImage As Image
	Private _SizeInMode As PictureBoxSizeMode
	Private _SizeOutMode As PictureBoxSizeMode

#End Region

#Region "Properties"

	''' <summary>
	''' The multiplied used to resize the image in proportion
	''' </summary>
	''' <value>The multiply figure</value>
	''' <returns>The multiply figure</returns>
	Public Property AspectRatioMultiplier() As Double
		Get
			Return _AspectRatioMultiplier
		End Get
		Set(ByVal value As Double)
			_AspectRatioMultiplier = value
		End Set
	End Property

	''' <summary>
	''' The label that has bold text
	''' </summary>
	''' <value>The bold text</value>
	''' <returns>The bold text</returns>
	Public Property BoldLabelText() As String
		Get
			Return boldLabel.Text
		End Get
		Set(ByVal value As String)
			boldLabel.Text = value
		End Set
	End Property

	''' <summary>
	''' A thin text label
	''' </summary>
	''' <value>The smaller text</value>
	''' <returns>The smaller text</returns>
	Public Property StandardLabelText() As String
		Get
			Return normalLabel.Text
		End Get
		Set(ByVal value As String)
			normalLabel.Text = value
		End Set
	End Property

	''' <summary>
	''' The image displayed on the left
	''' </summary>
	''' <value>Button image</value>
	''' <returns>Button image</returns>
	Public Property ButtonImage() As Image
		Get
			Return displayPicture.Image
		End Get
		Set(ByVal value As Image)
			' A hidden picture box docked Left takes no space, so the labels, docked Top and
			' Fill, widen to the full button.
			If value Is Nothing Then
				displayPicture.Visible = False
			Else
				displayPicture.Visible = True
			End If
			displayPicture.Image = value
		End Set
	End Property

	''' <summary>
	''' This is the first background image hidden on the button
	''' </summary>
	''' <value>A bitmap image</value>
	''' <returns>A bitmap image</returns>
	Public Property FirstBackgroundImage() As Image
		Get
			Return _FirstBackgroundImage
		End Get
		Set(ByVal value As Image)
			_FirstBackgroundImage = value
		End Set
	End Property

	''' <summary>
	''' This is the background image which is always high glows over the button
	''' </summary>
	''' <value>A bitmap image</value>
	''' <returns>A bitmap image</returns>
	Public Property SecondBackgroundImage() As Image
		Get
			Return _SecondBackgroundImage
		End Get
		Set(ByVal value As Image)
			_SecondBackgroundImage = value
		End Set
	End Property

	''' <summary>
	''' This is a linked picturebox such as on a toolstrip
	''' </summary>
	''' <value>Picturebox control</value>
	''' <returns>Pictureboxx control</returns>
	Public Property LinkedPictureControl() As PictureBox
		Get
			Return _LinkedPictureControl
		End Get
		Set(ByVal value As PictureBox)
			_LinkedPictureControl = value
		End Set
	End Property

	''' <summary>
	''' The original image to restore
	''' </summary>
	''' <value>Original image</value>
	''' <returns>Original image</returns>
	Public Property RetainImage() As Image
		Get
			Return _RetainImage
		End Get
		Set(ByVal value As Image)
			_RetainImage = value
		End Set
	End Property

	''' <summary>
	''' The new size mode on mouse hover
	''' </summary>
	''' <value>The size of the image</value>
	''' <returns>The size of the image</returns>
	Public Property SizeInMode() As PictureBoxSizeMode
		Get
			Return _SizeInMode
		End Get
		Set(ByVal value As PictureBoxSizeMode)
			_SizeInMode = value
		End Set
	End Property

	''' <summary>
	''' The original size mode
	''' </summary>
	''' <value>The original size</value>
	''' <returns>The original size</returns>
	Public Property SizeOutMode() As PictureBoxSizeMode
		Get
			Return _SizeOutMode
		End Get
		Set(ByVal value As PictureBoxSizeMode)
			_SizeOutMode = value
		End Set
	End Property

#End Region

#Region "Events"
	''' <summary>
	''' The delegate has no parameters, so handlers receive no sender and one handler shared by
	''' several buttons cannot tell them apart.
	''' </summary>
	Public Delegate Sub Button_ClickEventHandler()

	''' <summary>
	''' Single click of the button
	''' </summary>
	Public Event Button_Click As Button_ClickEventHandler

	Public Delegate Sub Button_DoubleClickEventHandler()

	''' <summary>
	''' Double click of the button
	''' </summary>
	Public Event Button_DoubleClick As Button_DoubleClickEventHandler

	'On all mouse clicks, picture box is clicked which activates the parent button click event
	Private Sub displayPicture_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles displayPicture.Click
		RaiseEvent Button_Click()
	End Sub

	'On all mouse clicks, bold label is clicked which activates the parent button click event
	Private Sub boldLabel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles boldLabel.Click
		RaiseEvent Button_Click()
	End Sub

	'On all mouse clicks, normal label is clicked which activates the parent button click event
	Private Sub normalLabel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles normalLabel.Click
		RaiseEvent Button_Click()
	End Sub

	'On all mouse clicks, button is clicked which activates the parent button click event
	Private Sub EVLEDEXSleekLargeButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Click
		RaiseEvent Button_Click()
	End Sub

	'On mouse picture double clicks, button is clicked
	Private Sub displayPicture_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles displayPicture.DoubleClick
		RaiseEvent Button_DoubleClick()
	End Sub

	'On mouse label double clicks, button is clicked
	Private Sub boldLabel_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles boldLabel.MouseDoubleClick
		RaiseEvent Button_DoubleClick()
	End Sub

	'On mouse label double clicks, button is clicked
	Private Sub normalLabel_MouseDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles normalLabel.MouseDoubleClick
		RaiseEvent Button_DoubleClick()
	End Sub

	'On mouse double clicks, button is clicked
	Private Sub EVLEDEXSleekLargeButton_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseDoubleClick
		RaiseEvent Button_DoubleClick()
	End Sub

	'When mouse leaves, it enacts how the button originally was, acts as if left the button before
	Private Sub displayPicture_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles displayPicture.MouseLeave
		' Each part resets the same state, so the four parts behave as one button. While
		' FirstBackgroundImage is Nothing, leaving removes the background altogether.
		Me.BackgroundImage = FirstBackgroundImage
		If LinkedPictureControl Is Nothing Then
			Exit Sub
		End If
		' RetainImage is only restored here, never captured, so if it was never set the linked
		' picture is cleared.
		LinkedPictureControl.Image = RetainImage
		LinkedPictureControl.SizeMode = SizeOutMode
	End Sub

	'When mouse leaves, it enacts how the button originally was, acts as if left the button before
	Private Sub boldLabel_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles boldLabel.MouseLeave
		Me.BackgroundImage = FirstBackgroundImage
		If LinkedPictureControl Is Nothing Then
			Exit Sub
		End If
		LinkedPictureControl.Image = RetainImage
		LinkedPictureControl.SizeMode = SizeOutMode
	End Sub

	'When mouse leaves, it enacts how the button originally was, acts as if left the button before
	Private Sub normalLabel_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles normalLabel.MouseLeave
		Me.BackgroundImage = FirstBackgroundImage
		If LinkedPictureControl Is Nothing Then
			Exit Sub
		End If
		LinkedPictureControl.Image = RetainImage
		LinkedPictureControl.SizeMode = SizeOutMode
	End Sub

	'When mouse leaves, it enacts how the button originally was, acts as if left the button before
	Private Sub EVLEDEXSleekLargeButton_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.MouseLeave
		Me.BackgroundImage = FirstBackgroundImage
		If LinkedPictureControl Is Nothing Then
			Exit Sub
		End If
		LinkedPictureControl.Image = RetainImage
		LinkedPictureControl.SizeMode = SizeOutMode
	End Sub

	'When mouse enters, it shows the glow and the button image on the linked picture
	Private Sub displayPicture_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles displayPicture.MouseEnter
		Me.BackgroundImage = SecondBackgroundImage
		If LinkedPictureControl Is Nothing Then
			Exit Sub
		End If
		' The linked picture shows whatever image the button holds, Nothing included, until
		' the pointer leaves.
		LinkedPictureControl.Image = displayPicture.Image
		LinkedPictureControl.SizeMode = SizeInMode
	End Sub

	'When mouse enters, it shows the glow and the button image on the linked picture
	Private Sub boldLabel_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles boldLabel.MouseEnter
		Me.BackgroundImage = SecondBackgroundImage
		If LinkedPictureControl Is Nothing Then
			Exit Sub
		End If
		LinkedPictureControl.Image = displayPicture.Image
		LinkedPictureControl.SizeMode = SizeInMode
	End Sub

	'When mouse enters, it shows the glow and the button image on the linked picture
	Private Sub normalLabel_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles normalLabel.MouseEnter
		Me.BackgroundImage = SecondBackgroundImage
		If LinkedPictureControl Is Nothing Then
			Exit Sub
		End If
		LinkedPictureControl.Image = displayPicture.Image
		LinkedPictureControl.SizeMode = SizeInMode
	End Sub

	'When mouse enters, it shows the glow and the button image on the linked picture
	Private Sub EVLEDEXSleekLargeButton_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.MouseEnter
		Me.BackgroundImage = SecondBackgroundImage
		If LinkedPictureControl Is Nothing Then
			Exit Sub
		End If
		LinkedPictureControl.Image = displayPicture.Image
		LinkedPictureControl.SizeMode = SizeInMode
	End Sub

	'Resizes the image appropriately
	Private Sub displayPicture_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles displayPicture.Resize
		' Setting Width raises Resize again, but the height is unchanged, so the same width is
		' computed and the loop ends. With the default 1.33, a height of 78 gives CInt(103.74)
		' = 104. A new multiplier takes effect only at the next resize.
		displayPicture.Width = CInt(displayPicture.Height * AspectRatioMultiplier)
	End Sub

	'Sets the font of the label as bold in case it is forgotten in the designer
	Private Sub EVLEDEXSleekLargeButton_FontChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.FontChanged
		' The labels take the control's font name and size but fixed styles, so a bold or
		' italic font set on the button does not carry through. A new Font is made on each
		' change.
		boldLabel.Font = New Font(Font.Name, Font.Size, FontStyle.Bold)
		normalLabel.Font = New Font(Font.Name, Font.Size, FontStyle.Regular)
	End Sub

	'Sets the font of the label as bold in case it is forgotten in the designer
	Private Sub EVLEDEXSleekLargeButton_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
		' Repeats the font setup for a control whose font is never changed after creation,
		' replacing the bold font set in the designer.
		boldLabel.Font = New Font(Font.Name, Font.Size, FontStyle.Bold)
		normalLabel.Font = New Font(Font.Name, Font.Size, FontStyle.Regular)
	End Sub

	''' <summary>
	''' Raises only Button_Click, and Button_DoubleClick handlers do not run.
	''' </summary>
	Public Sub PerformClick()
		RaiseEvent Button_Click()
	End Sub

#End Region

	Public Sub New()

		' This call is required by the Windows Form Designer.
		InitializeComponent()

		' Add any initialization after the InitializeComponent() call.

	End Sub

End Class
