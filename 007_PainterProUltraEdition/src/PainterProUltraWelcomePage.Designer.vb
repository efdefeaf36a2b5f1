<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PainterProUltraWelcomePage
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PainterProUltraWelcomePage))
        Me.LeftPanel = New System.Windows.Forms.Panel()
        Me.startupTimer = New System.Windows.Forms.Timer(Me.components)
        Me.lblTasks = New System.Windows.Forms.Label()
        Me.TaskPanel = New System.Windows.Forms.Panel()
        Me.EvledexSleekLargeButton8 = New EvdeNia.EVLEDEXSleekLargeButton()
        Me.EvledexSleekLargeButton7 = New EvdeNia.EVLEDEXSleekLargeButton()
        Me.EvledexSleekLargeButton6 = New EvdeNia.EVLEDEXSleekLargeButton()
        Me.EvledexSleekLargeButton5 = New EvdeNia.EVLEDEXSleekLargeButton()
        Me.linkedPictureBox = New System.Windows.Forms.PictureBox()
        Me.LinkedPictureBoxContainer = New System.Windows.Forms.Panel()
        Me.lblTutorialsAndHelp = New System.Windows.Forms.Label()
        Me.RightPanel = New System.Windows.Forms.Panel()
        Me.TutorialContainer = New System.Windows.Forms.Panel()
        Me.EvledexSleekLargeButton4 = New EvdeNia.EVLEDEXSleekLargeButton()
        Me.EvledexSleekLargeButton3 = New EvdeNia.EVLEDEXSleekLargeButton()
        Me.EvledexSleekLargeButton2 = New EvdeNia.EVLEDEXSleekLargeButton()
        Me.EvledexSleekLargeButton1 = New EvdeNia.EVLEDEXSleekLargeButton()
        Me.TutorialsPanel = New System.Windows.Forms.Panel()
        Me.TutorialPanel = New System.Windows.Forms.Panel()
        Me.recentFilesImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.lblRecentFiles = New System.Windows.Forms.Label()
        Me.RecentDocsAndFavesLayoutPanel = New System.Windows.Forms.TableLayoutPanel()
        Me.EvledexStyleSelector1 = New EvdeNia.EVLEDEXStyleSelector()
        Me.RecentFilesPanel = New System.Windows.Forms.Panel()
        Me.MainContainer = New System.Windows.Forms.Panel()
        Me.CheckBoxPanel = New System.Windows.Forms.Panel()
        Me.TopPanel = New System.Windows.Forms.Panel()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.TaskPanel.SuspendLayout()
        CType(Me.linkedPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LinkedPictureBoxContainer.SuspendLayout()
        Me.TutorialContainer.SuspendLayout()
        Me.TutorialsPanel.SuspendLayout()
        Me.TutorialPanel.SuspendLayout()
        Me.RecentDocsAndFavesLayoutPanel.SuspendLayout()
        Me.RecentFilesPanel.SuspendLayout()
        Me.MainContainer.SuspendLayout()
        Me.SuspendLayout()
        '
        'LeftPanel
        '
        Me.LeftPanel.BackColor = System.Drawing.Color.Transparent
        Me.LeftPanel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.LeftPanel.Dock = System.Windows.Forms.DockStyle.Left
        Me.LeftPanel.Location = New System.Drawing.Point(0, 52)
        Me.LeftPanel.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.LeftPanel.MaximumSize = New System.Drawing.Size(47, 0)
        Me.LeftPanel.MinimumSize = New System.Drawing.Size(47, 0)
        Me.LeftPanel.Name = "LeftPanel"
        Me.LeftPanel.Size = New System.Drawing.Size(47, 830)
        Me.LeftPanel.TabIndex = 1015
        '
        'startupTimer
        '
        Me.startupTimer.Interval = 500
        '
        'lblTasks
        '
        Me.lblTasks.AutoSize = True
        Me.lblTasks.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTasks.ForeColor = System.Drawing.Color.FromArgb(CType(CType(57, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.lblTasks.Location = New System.Drawing.Point(6, 21)
        Me.lblTasks.Name = "lblTasks"
        Me.lblTasks.Size = New System.Drawing.Size(57, 25)
        Me.lblTasks.TabIndex = 2
        Me.lblTasks.Text = "Tasks"
        '
        'TaskPanel
        '
        Me.TaskPanel.AutoScroll = True
        Me.TaskPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TaskPanel.Controls.Add(Me.EvledexSleekLargeButton8)
        Me.TaskPanel.Controls.Add(Me.EvledexSleekLargeButton7)
        Me.TaskPanel.Controls.Add(Me.EvledexSleekLargeButton6)
        Me.TaskPanel.Controls.Add(Me.EvledexSleekLargeButton5)
        Me.TaskPanel.Controls.Add(Me.lblTasks)
        Me.TaskPanel.Dock = System.Windows.Forms.DockStyle.Left
        Me.TaskPanel.Location = New System.Drawing.Point(0, 0)
        Me.TaskPanel.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TaskPanel.Name = "TaskPanel"
        Me.TaskPanel.Size = New System.Drawing.Size(338, 830)
        Me.TaskPanel.TabIndex = 5
        '
        'EvledexSleekLargeButton8
        '
        Me.EvledexSleekLargeButton8.AspectRatioMultiplier = 1.33R
        Me.EvledexSleekLargeButton8.BackColor = System.Drawing.Color.Transparent
        Me.EvledexSleekLargeButton8.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.EvledexSleekLargeButton8.BoldLabelText = "Online"
        Me.EvledexSleekLargeButton8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.EvledexSleekLargeButton8.ButtonImage = CType(resources.GetObject("EvledexSleekLargeButton8.ButtonImage"), System.Drawing.Image)
        Me.EvledexSleekLargeButton8.FirstBackgroundImage = Nothing
        Me.EvledexSleekLargeButton8.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EvledexSleekLargeButton8.LinkedPictureControl = Nothing
        Me.EvledexSleekLargeButton8.Location = New System.Drawing.Point(6, 377)
        Me.EvledexSleekLargeButton8.Margin = New System.Windows.Forms.Padding(3, 8, 3, 8)
        Me.EvledexSleekLargeButton8.Name = "EvledexSleekLargeButton8"
        Me.EvledexSleekLargeButton8.RetainImage = Nothing
        Me.EvledexSleekLargeButton8.SecondBackgroundImage = CType(resources.GetObject("EvledexSleekLargeButton8.SecondBackgroundImage"), System.Drawing.Image)
        Me.EvledexSleekLargeButton8.Size = New System.Drawing.Size(324, 84)
        Me.EvledexSleekLargeButton8.SizeInMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.EvledexSleekLargeButton8.SizeOutMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.EvledexSleekLargeButton8.StandardLabelText = "Get more online"
        Me.EvledexSleekLargeButton8.TabIndex = 18
        '
        'EvledexSleekLargeButton7
        '
        Me.EvledexSleekLargeButton7.AspectRatioMultiplier = 1.33R
        Me.EvledexSleekLargeButton7.BackColor = System.Drawing.Color.Transparent
        Me.EvledexSleekLargeButton7.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.EvledexSleekLargeButton7.BoldLabelText = "Help"
        Me.EvledexSleekLargeButton7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.EvledexSleekLargeButton7.ButtonImage = CType(resources.GetObject("EvledexSleekLargeButton7.ButtonImage"), System.Drawing.Image)
        Me.EvledexSleekLargeButton7.FirstBackgroundImage = Nothing
        Me.EvledexSleekLargeButton7.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EvledexSleekLargeButton7.LinkedPictureControl = Nothing
        Me.EvledexSleekLargeButton7.Location = New System.Drawing.Point(6, 276)
        Me.EvledexSleekLargeButton7.Margin = New System.Windows.Forms.Padding(3, 8, 3, 8)
        Me.EvledexSleekLargeButton7.Name = "EvledexSleekLargeButton7"
        Me.EvledexSleekLargeButton7.RetainImage = Nothing
        Me.EvledexSleekLargeButton7.SecondBackgroundImage = CType(resources.GetObject("EvledexSleekLargeButton7.SecondBackgroundImage"), System.Drawing.Image)
        Me.EvledexSleekLargeButton7.Size = New System.Drawing.Size(324, 84)
        Me.EvledexSleekLargeButton7.SizeInMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.EvledexSleekLargeButton7.SizeOutMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.EvledexSleekLargeButton7.StandardLabelText = "Learn Painter Pro"
        Me.EvledexSleekLargeButton7.TabIndex = 17
        '
        'EvledexSleekLargeButton6
        '
        Me.EvledexSleekLargeButton6.AspectRatioMultiplier = 1.33R
        Me.EvledexSleekLargeButton6.BackColor = System.Drawing.Color.Transparent
        Me.EvledexSleekLargeButton6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.EvledexSleekLargeButton6.BoldLabelText = "Open image"
        Me.EvledexSleekLargeButton6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.EvledexSleekLargeButton6.ButtonImage = CType(resources.GetObject("EvledexSleekLargeButton6.ButtonImage"), System.Drawing.Image)
        Me.EvledexSleekLargeButton6.FirstBackgroundImage = Nothing
        Me.EvledexSleekLargeButton6.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EvledexSleekLargeButton6.LinkedPictureControl = Nothing
        Me.EvledexSleekLargeButton6.Location = New System.Drawing.Point(6, 175)
        Me.EvledexSleekLargeButton6.Margin = New System.Windows.Forms.Padding(3, 8, 3, 8)
        Me.EvledexSleekLargeButton6.Name = "EvledexSleekLargeButton6"
        Me.EvledexSleekLargeButton6.RetainImage = Nothing
        Me.EvledexSleekLargeButton6.SecondBackgroundImage = CType(resources.GetObject("EvledexSleekLargeButton6.SecondBackgroundImage"), System.Drawing.Image)
        Me.EvledexSleekLargeButton6.Size = New System.Drawing.Size(324, 84)
        Me.EvledexSleekLargeButton6.SizeInMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.EvledexSleekLargeButton6.SizeOutMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.EvledexSleekLargeButton6.StandardLabelText = "Open an older image"
        Me.EvledexSleekLargeButton6.TabIndex = 16
        '
        'EvledexSleekLargeButton5
        '
        Me.EvledexSleekLargeButton5.AspectRatioMultiplier = 1.33R
        Me.EvledexSleekLargeButton5.BackColor = System.Drawing.Color.Transparent
        Me.EvledexSleekLargeButton5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.EvledexSleekLargeButton5.BoldLabelText = "New image"
        Me.EvledexSleekLargeButton5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.EvledexSleekLargeButton5.ButtonImage = CType(resources.GetObject("EvledexSleekLargeButton5.ButtonImage"), System.Drawing.Image)
        Me.EvledexSleekLargeButton5.FirstBackgroundImage = Nothing
        Me.EvledexSleekLargeButton5.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EvledexSleekLargeButton5.LinkedPictureControl = Nothing
        Me.EvledexSleekLargeButton5.Location = New System.Drawing.Point(6, 75)
        Me.EvledexSleekLargeButton5.Margin = New System.Windows.Forms.Padding(3, 8, 3, 8)
        Me.EvledexSleekLargeButton5.Name = "EvledexSleekLargeButton5"
        Me.EvledexSleekLargeButton5.RetainImage = Nothing
        Me.EvledexSleekLargeButton5.SecondBackgroundImage = CType(resources.GetObject("EvledexSleekLargeButton5.SecondBackgroundImage"), System.Drawing.Image)
        Me.EvledexSleekLargeButton5.Size = New System.Drawing.Size(324, 84)
        Me.EvledexSleekLargeButton5.SizeInMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.EvledexSleekLargeButton5.SizeOutMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.EvledexSleekLargeButton5.StandardLabelText = "Start work on a new image now!"
        Me.EvledexSleekLargeButton5.TabIndex = 15
        '
        'linkedPictureBox
        '
        Me.linkedPictureBox.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.linkedPictureBox.Location = New System.Drawing.Point(195, 21)
        Me.linkedPictureBox.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.linkedPictureBox.Name = "linkedPictureBox"
        Me.linkedPictureBox.Size = New System.Drawing.Size(157, 177)
        Me.linkedPictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.linkedPictureBox.TabIndex = 6
        Me.linkedPictureBox.TabStop = False
        '
        'LinkedPictureBoxContainer
        '
        Me.LinkedPictureBoxContainer.Controls.Add(Me.linkedPictureBox)
        Me.LinkedPictureBoxContainer.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LinkedPictureBoxContainer.Location = New System.Drawing.Point(0, 607)
        Me.LinkedPictureBoxContainer.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.LinkedPictureBoxContainer.Name = "LinkedPictureBoxContainer"
        Me.LinkedPictureBoxContainer.Size = New System.Drawing.Size(525, 221)
        Me.LinkedPictureBoxContainer.TabIndex = 8
        '
        'lblTutorialsAndHelp
        '
        Me.lblTutorialsAndHelp.AutoSize = True
        Me.lblTutorialsAndHelp.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTutorialsAndHelp.ForeColor = System.Drawing.Color.FromArgb(CType(CType(57, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.lblTutorialsAndHelp.Location = New System.Drawing.Point(14, 21)
        Me.lblTutorialsAndHelp.Name = "lblTutorialsAndHelp"
        Me.lblTutorialsAndHelp.Size = New System.Drawing.Size(166, 25)
        Me.lblTutorialsAndHelp.TabIndex = 2
        Me.lblTutorialsAndHelp.Text = "Tutorials and Help"
        '
        'RightPanel
        '
        Me.RightPanel.BackColor = System.Drawing.Color.Transparent
        Me.RightPanel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.RightPanel.Dock = System.Windows.Forms.DockStyle.Right
        Me.RightPanel.Location = New System.Drawing.Point(1401, 52)
        Me.RightPanel.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.RightPanel.MaximumSize = New System.Drawing.Size(47, 0)
        Me.RightPanel.MinimumSize = New System.Drawing.Size(47, 0)
        Me.RightPanel.Name = "RightPanel"
        Me.RightPanel.Size = New System.Drawing.Size(47, 830)
        Me.RightPanel.TabIndex = 1016
        '
        'TutorialContainer
        '
        Me.TutorialContainer.AutoScroll = True
        Me.TutorialContainer.Controls.Add(Me.EvledexSleekLargeButton4)
        Me.TutorialContainer.Controls.Add(Me.EvledexSleekLargeButton3)
        Me.TutorialContainer.Controls.Add(Me.EvledexSleekLargeButton2)
        Me.TutorialContainer.Controls.Add(Me.EvledexSleekLargeButton1)
        Me.TutorialContainer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TutorialContainer.Location = New System.Drawing.Point(0, 73)
        Me.TutorialContainer.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TutorialContainer.Name = "TutorialContainer"
        Me.TutorialContainer.Size = New System.Drawing.Size(525, 534)
        Me.TutorialContainer.TabIndex = 3
        '
        'EvledexSleekLargeButton4
        '
        Me.EvledexSleekLargeButton4.AspectRatioMultiplier = 1.33R
        Me.EvledexSleekLargeButton4.BackColor = System.Drawing.Color.Transparent
        Me.EvledexSleekLargeButton4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.EvledexSleekLargeButton4.BoldLabelText = "How to edit an image"
        Me.EvledexSleekLargeButton4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.EvledexSleekLargeButton4.ButtonImage = Nothing
        Me.EvledexSleekLargeButton4.FirstBackgroundImage = Nothing
        Me.EvledexSleekLargeButton4.LinkedPictureControl = Me.linkedPictureBox
        Me.EvledexSleekLargeButton4.Location = New System.Drawing.Point(20, 450)
        Me.EvledexSleekLargeButton4.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.EvledexSleekLargeButton4.Name = "EvledexSleekLargeButton4"
        Me.EvledexSleekLargeButton4.RetainImage = Nothing
        Me.EvledexSleekLargeButton4.SecondBackgroundImage = CType(resources.GetObject("EvledexSleekLargeButton4.SecondBackgroundImage"), System.Drawing.Image)
        Me.EvledexSleekLargeButton4.Size = New System.Drawing.Size(465, 135)
        Me.EvledexSleekLargeButton4.SizeInMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.EvledexSleekLargeButton4.SizeOutMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.EvledexSleekLargeButton4.StandardLabelText = "This tutorial will show you how you can make an image stand out even more by using" & _
            " some of the effects and tools of Painter Pro."
        Me.EvledexSleekLargeButton4.TabIndex = 10
        '
        'EvledexSleekLargeButton3
        '
        Me.EvledexSleekLargeButton3.AspectRatioMultiplier = 1.33R
        Me.EvledexSleekLargeButton3.BackColor = System.Drawing.Color.Transparent
        Me.EvledexSleekLargeButton3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.EvledexSleekLargeButton3.BoldLabelText = "Using I Want It There! to speed up your workload"
        Me.EvledexSleekLargeButton3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.EvledexSleekLargeButton3.ButtonImage = Nothing
        Me.EvledexSleekLargeButton3.FirstBackgroundImage = Nothing
        Me.EvledexSleekLargeButton3.LinkedPictureControl = Me.linkedPictureBox
        Me.EvledexSleekLargeButton3.Location = New System.Drawing.Point(20, 303)
        Me.EvledexSleekLargeButton3.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.EvledexSleekLargeButton3.Name = "EvledexSleekLargeButton3"
        Me.EvledexSleekLargeButton3.RetainImage = Nothing
        Me.EvledexSleekLargeButton3.SecondBackgroundImage = CType(resources.GetObject("EvledexSleekLargeButton3.SecondBackgroundImage"), System.Drawing.Image)
        Me.EvledexSleekLargeButton3.Size = New System.Drawing.Size(465, 135)
        Me.EvledexSleekLargeButton3.SizeInMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.EvledexSleekLargeButton3.SizeOutMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.EvledexSleekLargeButton3.StandardLabelText = "This tutorial will show how this technology can speed up editing time by using sim" & _
            "ilar techniques to chroma-keying in video editing."
        Me.EvledexSleekLargeButton3.TabIndex = 9
        '
        'EvledexSleekLargeButton2
        '
        Me.EvledexSleekLargeButton2.AspectRatioMultiplier = 1.33R
        Me.EvledexSleekLargeButton2.BackColor = System.Drawing.Color.Transparent
        Me.EvledexSleekLargeButton2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.EvledexSleekLargeButton2.BoldLabelText = "Sending an email"
        Me.EvledexSleekLargeButton2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.EvledexSleekLargeButton2.ButtonImage = Nothing
        Me.EvledexSleekLargeButton2.FirstBackgroundImage = Nothing
        Me.EvledexSleekLargeButton2.LinkedPictureControl = Me.linkedPictureBox
        Me.EvledexSleekLargeButton2.Location = New System.Drawing.Point(20, 157)
        Me.EvledexSleekLargeButton2.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.EvledexSleekLargeButton2.Name = "EvledexSleekLargeButton2"
        Me.EvledexSleekLargeButton2.RetainImage = Nothing
        Me.EvledexSleekLargeButton2.SecondBackgroundImage = CType(resources.GetObject("EvledexSleekLargeButton2.SecondBackgroundImage"), System.Drawing.Image)
        Me.EvledexSleekLargeButton2.Size = New System.Drawing.Size(465, 135)
        Me.EvledexSleekLargeButton2.SizeInMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.EvledexSleekLargeButton2.SizeOutMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.EvledexSleekLargeButton2.StandardLabelText = "This tutorial shows how to prepare, compose and send an email using Wing Mail. Re" & _
            "quires a valid email account."
        Me.EvledexSleekLargeButton2.TabIndex = 8
        '
        'EvledexSleekLargeButton1
        '
        Me.EvledexSleekLargeButton1.AspectRatioMultiplier = 1.33R
        Me.EvledexSleekLargeButton1.BackColor = System.Drawing.Color.Transparent
        Me.EvledexSleekLargeButton1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.EvledexSleekLargeButton1.BoldLabelText = "Creating a professional image"
        Me.EvledexSleekLargeButton1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.EvledexSleekLargeButton1.ButtonImage = Nothing
        Me.EvledexSleekLargeButton1.FirstBackgroundImage = Nothing
        Me.EvledexSleekLargeButton1.LinkedPictureControl = Me.linkedPictureBox
        Me.EvledexSleekLargeButton1.Location = New System.Drawing.Point(20, 10)
        Me.EvledexSleekLargeButton1.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.EvledexSleekLargeButton1.Name = "EvledexSleekLargeButton1"
        Me.EvledexSleekLargeButton1.RetainImage = Nothing
        Me.EvledexSleekLargeButton1.SecondBackgroundImage = CType(resources.GetObject("EvledexSleekLargeButton1.SecondBackgroundImage"), System.Drawing.Image)
        Me.EvledexSleekLargeButton1.Size = New System.Drawing.Size(465, 135)
        Me.EvledexSleekLargeButton1.SizeInMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.EvledexSleekLargeButton1.SizeOutMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.EvledexSleekLargeButton1.StandardLabelText = "This tutorial shows you how to use the time-saving tools of Painter Pro to create" & _
            " a professional level photograph, useable on a website."
        Me.EvledexSleekLargeButton1.TabIndex = 7
        '
        'TutorialsPanel
        '
        Me.TutorialsPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TutorialsPanel.Controls.Add(Me.TutorialContainer)
        Me.TutorialsPanel.Controls.Add(Me.TutorialPanel)
        Me.TutorialsPanel.Controls.Add(Me.LinkedPictureBoxContainer)
        Me.TutorialsPanel.Dock = System.Windows.Forms.DockStyle.Right
        Me.TutorialsPanel.Location = New System.Drawing.Point(827, 0)
        Me.TutorialsPanel.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TutorialsPanel.Name = "TutorialsPanel"
        Me.TutorialsPanel.Size = New System.Drawing.Size(527, 830)
        Me.TutorialsPanel.TabIndex = 2
        '
        'TutorialPanel
        '
        Me.TutorialPanel.Controls.Add(Me.lblTutorialsAndHelp)
        Me.TutorialPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.TutorialPanel.Location = New System.Drawing.Point(0, 0)
        Me.TutorialPanel.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TutorialPanel.Name = "TutorialPanel"
        Me.TutorialPanel.Size = New System.Drawing.Size(525, 73)
        Me.TutorialPanel.TabIndex = 7
        '
        'recentFilesImageList
        '
        Me.recentFilesImageList.ImageStream = CType(resources.GetObject("recentFilesImageList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.recentFilesImageList.TransparentColor = System.Drawing.Color.Transparent
        Me.recentFilesImageList.Images.SetKeyName(0, "Wonderword Black Edition.ico")
        Me.recentFilesImageList.Images.SetKeyName(1, "Wonderword Ultra Edition.ico")
        Me.recentFilesImageList.Images.SetKeyName(2, "Wonderword Extreme Edition.ico")
        Me.recentFilesImageList.Images.SetKeyName(3, "Wonderword Classic Edition.ico")
        '
        'lblRecentFiles
        '
        Me.lblRecentFiles.AutoSize = True
        Me.lblRecentFiles.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRecentFiles.ForeColor = System.Drawing.Color.FromArgb(CType(CType(57, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.lblRecentFiles.Location = New System.Drawing.Point(7, 22)
        Me.lblRecentFiles.Name = "lblRecentFiles"
        Me.lblRecentFiles.Size = New System.Drawing.Size(110, 25)
        Me.lblRecentFiles.TabIndex = 3
        Me.lblRecentFiles.Text = "My Pictures"
        '
        'RecentDocsAndFavesLayoutPanel
        '
        Me.RecentDocsAndFavesLayoutPanel.ColumnCount = 3
        Me.RecentDocsAndFavesLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.RecentDocsAndFavesLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 551.0!))
        Me.RecentDocsAndFavesLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.RecentDocsAndFavesLayoutPanel.Controls.Add(Me.EvledexStyleSelector1, 1, 1)
        Me.RecentDocsAndFavesLayoutPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RecentDocsAndFavesLayoutPanel.Location = New System.Drawing.Point(0, 0)
        Me.RecentDocsAndFavesLayoutPanel.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.RecentDocsAndFavesLayoutPanel.Name = "RecentDocsAndFavesLayoutPanel"
        Me.RecentDocsAndFavesLayoutPanel.RowCount = 3
        Me.RecentDocsAndFavesLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 72.0!))
        Me.RecentDocsAndFavesLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 400.0!))
        Me.RecentDocsAndFavesLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.RecentDocsAndFavesLayoutPanel.Size = New System.Drawing.Size(489, 830)
        Me.RecentDocsAndFavesLayoutPanel.TabIndex = 5
        '
        'EvledexStyleSelector1
        '
        Me.EvledexStyleSelector1.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.EvledexStyleSelector1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.EvledexStyleSelector1.FileExtension = "*.jpg"
        Me.EvledexStyleSelector1.FileLocation = "D:\Users\Sample User\Pictures"
        Me.EvledexStyleSelector1.LinkedPictureBox = Nothing
        Me.EvledexStyleSelector1.Location = New System.Drawing.Point(-28, 77)
        Me.EvledexStyleSelector1.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.EvledexStyleSelector1.Name = "EvledexStyleSelector1"
        Me.EvledexStyleSelector1.PreviewHeight = 0
        Me.EvledexStyleSelector1.PreviewWidth = 0
        Me.EvledexStyleSelector1.ReflectionPercentage = 100
        Me.EvledexStyleSelector1.RoundedCorners = True
        Me.EvledexStyleSelector1.ShowBackButton = True
        Me.EvledexStyleSelector1.ShowNextButton = True
        Me.EvledexStyleSelector1.ShowPreview = False
        Me.EvledexStyleSelector1.Size = New System.Drawing.Size(545, 390)
        Me.EvledexStyleSelector1.TabIndex = 2
        Me.EvledexStyleSelector1.UseReflection = True
        '
        'RecentFilesPanel
        '
        Me.RecentFilesPanel.Controls.Add(Me.lblRecentFiles)
        Me.RecentFilesPanel.Controls.Add(Me.RecentDocsAndFavesLayoutPanel)
        Me.RecentFilesPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RecentFilesPanel.Location = New System.Drawing.Point(338, 0)
        Me.RecentFilesPanel.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.RecentFilesPanel.Name = "RecentFilesPanel"
        Me.RecentFilesPanel.Size = New System.Drawing.Size(489, 830)
        Me.RecentFilesPanel.TabIndex = 6
        '
        'MainContainer
        '
        Me.MainContainer.BackColor = System.Drawing.Color.Transparent
        Me.MainContainer.Controls.Add(Me.RecentFilesPanel)
        Me.MainContainer.Controls.Add(Me.TutorialsPanel)
        Me.MainContainer.Controls.Add(Me.TaskPanel)
        Me.MainContainer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainContainer.Location = New System.Drawing.Point(47, 52)
        Me.MainContainer.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MainContainer.Name = "MainContainer"
        Me.MainContainer.Size = New System.Drawing.Size(1354, 830)
        Me.MainContainer.TabIndex = 1013
        '
        'CheckBoxPanel
        '
        Me.CheckBoxPanel.BackColor = System.Drawing.Color.Transparent
        Me.CheckBoxPanel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.CheckBoxPanel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.CheckBoxPanel.Location = New System.Drawing.Point(0, 882)
        Me.CheckBoxPanel.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CheckBoxPanel.MaximumSize = New System.Drawing.Size(0, 52)
        Me.CheckBoxPanel.MinimumSize = New System.Drawing.Size(0, 52)
        Me.CheckBoxPanel.Name = "CheckBoxPanel"
        Me.CheckBoxPanel.Size = New System.Drawing.Size(1448, 52)
        Me.CheckBoxPanel.TabIndex = 1017
        '
        'TopPanel
        '
        Me.TopPanel.BackColor = System.Drawing.Color.Transparent
        Me.TopPanel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TopPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.TopPanel.Location = New System.Drawing.Point(0, 0)
        Me.TopPanel.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TopPanel.MaximumSize = New System.Drawing.Size(0, 52)
        Me.TopPanel.MinimumSize = New System.Drawing.Size(0, 52)
        Me.TopPanel.Name = "TopPanel"
        Me.TopPanel.Size = New System.Drawing.Size(1448, 52)
        Me.TopPanel.TabIndex = 1014
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 2000
        '
        'PainterProUltraWelcomePage
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 17.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(1448, 934)
        Me.Controls.Add(Me.MainContainer)
        Me.Controls.Add(Me.LeftPanel)
        Me.Controls.Add(Me.RightPanel)
        Me.Controls.Add(Me.CheckBoxPanel)
        Me.Controls.Add(Me.TopPanel)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.ForeColor = System.Drawing.Color.Black
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "PainterProUltraWelcomePage"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Welcome to Painter Pro"
        Me.TaskPanel.ResumeLayout(False)
        Me.TaskPanel.PerformLayout()
        CType(Me.linkedPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LinkedPictureBoxContainer.ResumeLayout(False)
        Me.TutorialContainer.ResumeLayout(False)
        Me.TutorialsPanel.ResumeLayout(False)
        Me.TutorialPanel.ResumeLayout(False)
        Me.TutorialPanel.PerformLayout()
        Me.RecentDocsAndFavesLayoutPanel.ResumeLayout(False)
        Me.RecentFilesPanel.ResumeLayout(False)
        Me.RecentFilesPanel.PerformLayout()
        Me.MainContainer.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents LeftPanel As System.Windows.Forms.Panel
    Friend WithEvents startupTimer As System.Windows.Forms.Timer
    Friend WithEvents EvledexSleekLargeButton8 As EvdeNia.EVLEDEXSleekLargeButton
    Friend WithEvents EvledexSleekLargeButton7 As EvdeNia.EVLEDEXSleekLargeButton
    Friend WithEvents EvledexSleekLargeButton6 As EvdeNia.EVLEDEXSleekLargeButton
    Friend WithEvents EvledexSleekLargeButton5 As EvdeNia.EVLEDEXSleekLargeButton
    Friend WithEvents lblTasks As System.Windows.Forms.Label
    Friend WithEvents TaskPanel As System.Windows.Forms.Panel
    Friend WithEvents EvledexSleekLargeButton4 As EvdeNia.EVLEDEXSleekLargeButton
    Friend WithEvents linkedPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents LinkedPictureBoxContainer As System.Windows.Forms.Panel
    Friend WithEvents EvledexSleekLargeButton3 As EvdeNia.EVLEDEXSleekLargeButton
    Friend WithEvents EvledexSleekLargeButton2 As EvdeNia.EVLEDEXSleekLargeButton
    Friend WithEvents lblTutorialsAndHelp As System.Windows.Forms.Label
    Friend WithEvents EvledexSleekLargeButton1 As EvdeNia.EVLEDEXSleekLargeButton
    Friend WithEvents RightPanel As System.Windows.Forms.Panel
    Friend WithEvents TutorialContainer As System.Windows.Forms.Panel
    Friend WithEvents TutorialsPanel As System.Windows.Forms.Panel
    Friend WithEvents TutorialPanel As System.Windows.Forms.Panel
    Friend WithEvents recentFilesImageList As System.Windows.Forms.ImageList
    Friend WithEvents lblRecentFiles As System.Windows.Forms.Label
    Friend WithEvents RecentDocsAndFavesLayoutPanel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents RecentFilesPanel As System.Windows.Forms.Panel
    Friend WithEvents MainContainer As System.Windows.Forms.Panel
    Friend WithEvents CheckBoxPanel As System.Windows.Forms.Panel
    Friend WithEvents TopPanel As System.Windows.Forms.Panel
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents EvledexStyleSelector1 As EvdeNia.EVLEDEXStyleSelector
End Class
