<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PRILANEXEditImage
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PRILANEXEditImage))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.chkAddReflect = New System.Windows.Forms.CheckBox()
        Me.btnGeneratePreview = New System.Windows.Forms.Button()
        Me.chkAddGrayscale = New System.Windows.Forms.CheckBox()
        Me.chkAddSepia = New System.Windows.Forms.CheckBox()
        Me.ppInfoLbl = New System.Windows.Forms.Label()
        Me.PreviewImage = New System.Windows.Forms.PictureBox()
        Me.percentInfoLbl = New System.Windows.Forms.Label()
        Me.trackPercentage = New System.Windows.Forms.TrackBar()
        Me.percentLbl = New System.Windows.Forms.Label()
        Me.chkInvertColor = New System.Windows.Forms.CheckBox()
        Me.trackReflect = New System.Windows.Forms.TrackBar()
        Me.chkRoundCorners = New System.Windows.Forms.CheckBox()
        Me.sizeBox = New System.Windows.Forms.GroupBox()
        Me.radioBShrinkToFit = New System.Windows.Forms.RadioButton()
        Me.heightInfoLbl = New System.Windows.Forms.Label()
        Me.widthInfoLbl = New System.Windows.Forms.Label()
        Me.txtHeight = New System.Windows.Forms.TextBox()
        Me.txtWidth = New System.Windows.Forms.TextBox()
        Me.radioBDynamic = New System.Windows.Forms.RadioButton()
        Me.radioBPercentage = New System.Windows.Forms.RadioButton()
        Me.reflectLbl = New System.Windows.Forms.Label()
        Me.IrradianceSelector = New System.Windows.Forms.ComboBox()
        Me.PreviewImageBox = New System.Windows.Forms.GroupBox()
        Me.EffectsGroup = New System.Windows.Forms.GroupBox()
        Me.chkMakeCartoon = New System.Windows.Forms.CheckBox()
        Me.chckWashout = New System.Windows.Forms.CheckBox()
        Me.SpecialGroupBox = New System.Windows.Forms.GroupBox()
        Me.lblIntensity = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lblFlip = New System.Windows.Forms.Label()
        Me.cmboxFlip = New System.Windows.Forms.ComboBox()
        Me.lblRotate = New System.Windows.Forms.Label()
        Me.cmboxRotate = New System.Windows.Forms.ComboBox()
        Me.PanelBottom = New System.Windows.Forms.Panel()
        Me.PanelLeft = New System.Windows.Forms.Panel()
        Me.PanelRight = New System.Windows.Forms.Panel()
        Me.EvledexMetroUITopBar1 = New EVLEDEXMetroUITopBar()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.PreviewImage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.trackPercentage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.trackReflect, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.sizeBox.SuspendLayout()
        Me.PreviewImageBox.SuspendLayout()
        Me.EffectsGroup.SuspendLayout()
        Me.SpecialGroupBox.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.BackColor = System.Drawing.Color.Transparent
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(466, 567)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(146, 29)
        Me.TableLayoutPanel1.TabIndex = 14
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.ForeColor = System.Drawing.Color.Black
        Me.OK_Button.Location = New System.Drawing.Point(3, 3)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(67, 23)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "OK"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.ForeColor = System.Drawing.Color.Black
        Me.Cancel_Button.Location = New System.Drawing.Point(76, 3)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 23)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "Cancel"
        '
        'chkAddReflect
        '
        Me.chkAddReflect.AutoSize = True
        Me.chkAddReflect.Location = New System.Drawing.Point(6, 10)
        Me.chkAddReflect.Name = "chkAddReflect"
        Me.chkAddReflect.Size = New System.Drawing.Size(91, 17)
        Me.chkAddReflect.TabIndex = 2
        Me.chkAddReflect.Text = "Add reflection"
        Me.chkAddReflect.UseVisualStyleBackColor = True
        '
        'btnGeneratePreview
        '
        Me.btnGeneratePreview.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.btnGeneratePreview.ForeColor = System.Drawing.Color.Black
        Me.btnGeneratePreview.Location = New System.Drawing.Point(199, 226)
        Me.btnGeneratePreview.Name = "btnGeneratePreview"
        Me.btnGeneratePreview.Size = New System.Drawing.Size(249, 23)
        Me.btnGeneratePreview.TabIndex = 12
        Me.btnGeneratePreview.Text = "Generate preview"
        Me.btnGeneratePreview.UseVisualStyleBackColor = True
        '
        'chkAddGrayscale
        '
        Me.chkAddGrayscale.AutoSize = True
        Me.chkAddGrayscale.Location = New System.Drawing.Point(7, 62)
        Me.chkAddGrayscale.Name = "chkAddGrayscale"
        Me.chkAddGrayscale.Size = New System.Drawing.Size(101, 17)
        Me.chkAddGrayscale.TabIndex = 5
        Me.chkAddGrayscale.Text = "Make greyscale"
        Me.chkAddGrayscale.UseVisualStyleBackColor = True
        '
        'chkAddSepia
        '
        Me.chkAddSepia.AutoSize = True
        Me.chkAddSepia.Location = New System.Drawing.Point(7, 85)
        Me.chkAddSepia.Name = "chkAddSepia"
        Me.chkAddSepia.Size = New System.Drawing.Size(81, 17)
        Me.chkAddSepia.TabIndex = 6
        Me.chkAddSepia.Text = "Make sepia"
        Me.chkAddSepia.UseVisualStyleBackColor = True
        '
        'ppInfoLbl
        '
        Me.ppInfoLbl.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ppInfoLbl.AutoSize = True
        Me.ppInfoLbl.Location = New System.Drawing.Point(12, 580)
        Me.ppInfoLbl.Name = "ppInfoLbl"
        Me.ppInfoLbl.Size = New System.Drawing.Size(166, 13)
        Me.ppInfoLbl.TabIndex = 13
        Me.ppInfoLbl.Text = "Copyright 2009 Rennerex's Business"
        '
        'PreviewImage
        '
        Me.PreviewImage.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.PreviewImage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PreviewImage.Location = New System.Drawing.Point(199, 19)
        Me.PreviewImage.Name = "PreviewImage"
        Me.PreviewImage.Size = New System.Drawing.Size(249, 201)
        Me.PreviewImage.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PreviewImage.TabIndex = 10
        Me.PreviewImage.TabStop = False
        '
        'percentInfoLbl
        '
        Me.percentInfoLbl.AutoSize = True
        Me.percentInfoLbl.Location = New System.Drawing.Point(30, 45)
        Me.percentInfoLbl.Name = "percentInfoLbl"
        Me.percentInfoLbl.Size = New System.Drawing.Size(86, 13)
        Me.percentInfoLbl.TabIndex = 1
        Me.percentInfoLbl.Text = "Percentage size:"
        '
        'trackPercentage
        '
        Me.trackPercentage.AutoSize = False
        Me.trackPercentage.Location = New System.Drawing.Point(33, 61)
        Me.trackPercentage.Maximum = 100
        Me.trackPercentage.Name = "trackPercentage"
        Me.trackPercentage.Size = New System.Drawing.Size(122, 26)
        Me.trackPercentage.TabIndex = 2
        Me.trackPercentage.TickFrequency = 10
        Me.trackPercentage.Value = 100
        '
        'percentLbl
        '
        Me.percentLbl.AutoSize = True
        Me.percentLbl.Location = New System.Drawing.Point(122, 45)
        Me.percentLbl.Name = "percentLbl"
        Me.percentLbl.Size = New System.Drawing.Size(33, 13)
        Me.percentLbl.TabIndex = 3
        Me.percentLbl.Text = "100%"
        '
        'chkInvertColor
        '
        Me.chkInvertColor.AutoSize = True
        Me.chkInvertColor.Location = New System.Drawing.Point(7, 19)
        Me.chkInvertColor.Name = "chkInvertColor"
        Me.chkInvertColor.Size = New System.Drawing.Size(90, 17)
        Me.chkInvertColor.TabIndex = 10
        Me.chkInvertColor.Text = "Invert colours"
        Me.chkInvertColor.UseVisualStyleBackColor = True
        '
        'trackReflect
        '
        Me.trackReflect.AutoSize = False
        Me.trackReflect.Enabled = False
        Me.trackReflect.Location = New System.Drawing.Point(6, 47)
        Me.trackReflect.Maximum = 100
        Me.trackReflect.Name = "trackReflect"
        Me.trackReflect.Size = New System.Drawing.Size(213, 27)
        Me.trackReflect.TabIndex = 4
        Me.trackReflect.TickFrequency = 10
        Me.trackReflect.Value = 100
        '
        'chkRoundCorners
        '
        Me.chkRoundCorners.AutoSize = True
        Me.chkRoundCorners.Location = New System.Drawing.Point(7, 109)
        Me.chkRoundCorners.Name = "chkRoundCorners"
        Me.chkRoundCorners.Size = New System.Drawing.Size(96, 17)
        Me.chkRoundCorners.TabIndex = 1
        Me.chkRoundCorners.Text = "Round corners"
        Me.chkRoundCorners.UseVisualStyleBackColor = True
        '
        'sizeBox
        '
        Me.sizeBox.Controls.Add(Me.radioBShrinkToFit)
        Me.sizeBox.Controls.Add(Me.heightInfoLbl)
        Me.sizeBox.Controls.Add(Me.widthInfoLbl)
        Me.sizeBox.Controls.Add(Me.txtHeight)
        Me.sizeBox.Controls.Add(Me.txtWidth)
        Me.sizeBox.Controls.Add(Me.radioBDynamic)
        Me.sizeBox.Controls.Add(Me.radioBPercentage)
        Me.sizeBox.Controls.Add(Me.percentInfoLbl)
        Me.sizeBox.Controls.Add(Me.trackPercentage)
        Me.sizeBox.Controls.Add(Me.percentLbl)
        Me.sizeBox.Location = New System.Drawing.Point(449, 295)
        Me.sizeBox.Name = "sizeBox"
        Me.sizeBox.Size = New System.Drawing.Size(170, 186)
        Me.sizeBox.TabIndex = 11
        Me.sizeBox.TabStop = False
        '
        'radioBShrinkToFit
        '
        Me.radioBShrinkToFit.AutoSize = True
        Me.radioBShrinkToFit.Location = New System.Drawing.Point(9, 156)
        Me.radioBShrinkToFit.Name = "radioBShrinkToFit"
        Me.radioBShrinkToFit.Size = New System.Drawing.Size(78, 17)
        Me.radioBShrinkToFit.TabIndex = 9
        Me.radioBShrinkToFit.TabStop = True
        Me.radioBShrinkToFit.Text = "Shrink to fit"
        Me.radioBShrinkToFit.UseVisualStyleBackColor = True
        '
        'heightInfoLbl
        '
        Me.heightInfoLbl.AutoSize = True
        Me.heightInfoLbl.Location = New System.Drawing.Point(30, 133)
        Me.heightInfoLbl.Name = "heightInfoLbl"
        Me.heightInfoLbl.Size = New System.Drawing.Size(38, 13)
        Me.heightInfoLbl.TabIndex = 7
        Me.heightInfoLbl.Text = "Height"
        '
        'widthInfoLbl
        '
        Me.widthInfoLbl.AutoSize = True
        Me.widthInfoLbl.Location = New System.Drawing.Point(30, 109)
        Me.widthInfoLbl.Name = "widthInfoLbl"
        Me.widthInfoLbl.Size = New System.Drawing.Size(35, 13)
        Me.widthInfoLbl.TabIndex = 5
        Me.widthInfoLbl.Text = "Width"
        '
        'txtHeight
        '
        Me.txtHeight.Enabled = False
        Me.txtHeight.Location = New System.Drawing.Point(80, 130)
        Me.txtHeight.Name = "txtHeight"
        Me.txtHeight.Size = New System.Drawing.Size(36, 20)
        Me.txtHeight.TabIndex = 8
        '
        'txtWidth
        '
        Me.txtWidth.Enabled = False
        Me.txtWidth.Location = New System.Drawing.Point(80, 106)
        Me.txtWidth.Name = "txtWidth"
        Me.txtWidth.Size = New System.Drawing.Size(36, 20)
        Me.txtWidth.TabIndex = 6
        '
        'radioBDynamic
        '
        Me.radioBDynamic.AutoSize = True
        Me.radioBDynamic.Location = New System.Drawing.Point(9, 89)
        Me.radioBDynamic.Name = "radioBDynamic"
        Me.radioBDynamic.Size = New System.Drawing.Size(89, 17)
        Me.radioBDynamic.TabIndex = 4
        Me.radioBDynamic.Text = "Dynamic Size"
        Me.radioBDynamic.UseVisualStyleBackColor = True
        '
        'radioBPercentage
        '
        Me.radioBPercentage.AutoSize = True
        Me.radioBPercentage.Checked = True
        Me.radioBPercentage.Location = New System.Drawing.Point(9, 19)
        Me.radioBPercentage.Name = "radioBPercentage"
        Me.radioBPercentage.Size = New System.Drawing.Size(103, 17)
        Me.radioBPercentage.TabIndex = 0
        Me.radioBPercentage.TabStop = True
        Me.radioBPercentage.Text = "Percentage Size"
        Me.radioBPercentage.UseVisualStyleBackColor = True
        '
        'reflectLbl
        '
        Me.reflectLbl.AutoSize = True
        Me.reflectLbl.Location = New System.Drawing.Point(3, 31)
        Me.reflectLbl.Name = "reflectLbl"
        Me.reflectLbl.Size = New System.Drawing.Size(112, 13)
        Me.reflectLbl.TabIndex = 22
        Me.reflectLbl.Text = "Reflection percentage"
        '
        'IrradianceSelector
        '
        Me.IrradianceSelector.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.IrradianceSelector.FormattingEnabled = True
        Me.IrradianceSelector.Items.AddRange(New Object() {"None", "Red", "Green", "Blue", "Cyan", "Magenta", "Yellow"})
        Me.IrradianceSelector.Location = New System.Drawing.Point(6, 109)
        Me.IrradianceSelector.Name = "IrradianceSelector"
        Me.IrradianceSelector.Size = New System.Drawing.Size(213, 21)
        Me.IrradianceSelector.TabIndex = 23
        '
        'PreviewImageBox
        '
        Me.PreviewImageBox.Controls.Add(Me.PreviewImage)
        Me.PreviewImageBox.Controls.Add(Me.btnGeneratePreview)
        Me.PreviewImageBox.Dock = System.Windows.Forms.DockStyle.Top
        Me.PreviewImageBox.Location = New System.Drawing.Point(5, 32)
        Me.PreviewImageBox.Name = "PreviewImageBox"
        Me.PreviewImageBox.Size = New System.Drawing.Size(614, 256)
        Me.PreviewImageBox.TabIndex = 24
        Me.PreviewImageBox.TabStop = False
        '
        'EffectsGroup
        '
        Me.EffectsGroup.Controls.Add(Me.chkMakeCartoon)
        Me.EffectsGroup.Controls.Add(Me.chckWashout)
        Me.EffectsGroup.Controls.Add(Me.chkRoundCorners)
        Me.EffectsGroup.Controls.Add(Me.chkAddSepia)
        Me.EffectsGroup.Controls.Add(Me.chkInvertColor)
        Me.EffectsGroup.Controls.Add(Me.chkAddGrayscale)
        Me.EffectsGroup.Location = New System.Drawing.Point(5, 294)
        Me.EffectsGroup.Name = "EffectsGroup"
        Me.EffectsGroup.Size = New System.Drawing.Size(207, 186)
        Me.EffectsGroup.TabIndex = 25
        Me.EffectsGroup.TabStop = False
        '
        'chkMakeCartoon
        '
        Me.chkMakeCartoon.AutoSize = True
        Me.chkMakeCartoon.Location = New System.Drawing.Point(7, 41)
        Me.chkMakeCartoon.Name = "chkMakeCartoon"
        Me.chkMakeCartoon.Size = New System.Drawing.Size(92, 17)
        Me.chkMakeCartoon.TabIndex = 12
        Me.chkMakeCartoon.Text = "Make cartoon"
        Me.chkMakeCartoon.UseVisualStyleBackColor = True
        '
        'chckWashout
        '
        Me.chckWashout.AutoSize = True
        Me.chckWashout.Location = New System.Drawing.Point(7, 132)
        Me.chckWashout.Name = "chckWashout"
        Me.chckWashout.Size = New System.Drawing.Size(100, 17)
        Me.chckWashout.TabIndex = 11
        Me.chckWashout.Text = "Washout image"
        Me.chckWashout.UseVisualStyleBackColor = True
        '
        'SpecialGroupBox
        '
        Me.SpecialGroupBox.Controls.Add(Me.lblIntensity)
        Me.SpecialGroupBox.Controls.Add(Me.IrradianceSelector)
        Me.SpecialGroupBox.Controls.Add(Me.chkAddReflect)
        Me.SpecialGroupBox.Controls.Add(Me.trackReflect)
        Me.SpecialGroupBox.Controls.Add(Me.reflectLbl)
        Me.SpecialGroupBox.Location = New System.Drawing.Point(218, 295)
        Me.SpecialGroupBox.Name = "SpecialGroupBox"
        Me.SpecialGroupBox.Size = New System.Drawing.Size(225, 186)
        Me.SpecialGroupBox.TabIndex = 26
        Me.SpecialGroupBox.TabStop = False
        '
        'lblIntensity
        '
        Me.lblIntensity.AutoSize = True
        Me.lblIntensity.Location = New System.Drawing.Point(6, 88)
        Me.lblIntensity.Name = "lblIntensity"
        Me.lblIntensity.Size = New System.Drawing.Size(67, 13)
        Me.lblIntensity.TabIndex = 24
        Me.lblIntensity.Text = "Set intensity:"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lblFlip)
        Me.GroupBox1.Controls.Add(Me.cmboxFlip)
        Me.GroupBox1.Controls.Add(Me.lblRotate)
        Me.GroupBox1.Controls.Add(Me.cmboxRotate)
        Me.GroupBox1.Location = New System.Drawing.Point(5, 486)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(614, 78)
        Me.GroupBox1.TabIndex = 31
        Me.GroupBox1.TabStop = False
        '
        'lblFlip
        '
        Me.lblFlip.AutoSize = True
        Me.lblFlip.Location = New System.Drawing.Point(226, 16)
        Me.lblFlip.Name = "lblFlip"
        Me.lblFlip.Size = New System.Drawing.Size(26, 13)
        Me.lblFlip.TabIndex = 27
        Me.lblFlip.Text = "Flip:"
        '
        'cmboxFlip
        '
        Me.cmboxFlip.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmboxFlip.FormattingEnabled = True
        Me.cmboxFlip.Items.AddRange(New Object() {"None", "Vertically", "Horizontally", "Both"})
        Me.cmboxFlip.Location = New System.Drawing.Point(229, 42)
        Me.cmboxFlip.Name = "cmboxFlip"
        Me.cmboxFlip.Size = New System.Drawing.Size(213, 21)
        Me.cmboxFlip.TabIndex = 26
        '
        'lblRotate
        '
        Me.lblRotate.AutoSize = True
        Me.lblRotate.Location = New System.Drawing.Point(7, 16)
        Me.lblRotate.Name = "lblRotate"
        Me.lblRotate.Size = New System.Drawing.Size(50, 13)
        Me.lblRotate.TabIndex = 25
        Me.lblRotate.Text = "Rotation:"
        '
        'cmboxRotate
        '
        Me.cmboxRotate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmboxRotate.FormattingEnabled = True
        Me.cmboxRotate.Items.AddRange(New Object() {"None", "Left 90/Right 270", "Left 180/Right 180", "Left 270/Right 90"})
        Me.cmboxRotate.Location = New System.Drawing.Point(10, 42)
        Me.cmboxRotate.Name = "cmboxRotate"
        Me.cmboxRotate.Size = New System.Drawing.Size(213, 21)
        Me.cmboxRotate.TabIndex = 24
        '
        'PanelBottom
        '
        Me.PanelBottom.BackColor = System.Drawing.Color.Black
        Me.PanelBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelBottom.Location = New System.Drawing.Point(5, 600)
        Me.PanelBottom.Name = "PanelBottom"
        Me.PanelBottom.Size = New System.Drawing.Size(614, 5)
        Me.PanelBottom.TabIndex = 30
        '
        'PanelLeft
        '
        Me.PanelLeft.BackColor = System.Drawing.Color.Black
        Me.PanelLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.PanelLeft.Location = New System.Drawing.Point(0, 32)
        Me.PanelLeft.Name = "PanelLeft"
        Me.PanelLeft.Size = New System.Drawing.Size(5, 573)
        Me.PanelLeft.TabIndex = 29
        '
        'PanelRight
        '
        Me.PanelRight.BackColor = System.Drawing.Color.Black
        Me.PanelRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.PanelRight.Location = New System.Drawing.Point(619, 32)
        Me.PanelRight.Name = "PanelRight"
        Me.PanelRight.Size = New System.Drawing.Size(5, 573)
        Me.PanelRight.TabIndex = 28
        '
        'EvledexMetroUITopBar1
        '
        Me.EvledexMetroUITopBar1.BackColor = System.Drawing.Color.Black
        Me.EvledexMetroUITopBar1.Dock = System.Windows.Forms.DockStyle.Top
        Me.EvledexMetroUITopBar1.LinkedForm = Me
        Me.EvledexMetroUITopBar1.Location = New System.Drawing.Point(0, 0)
        Me.EvledexMetroUITopBar1.Name = "EvledexMetroUITopBar1"
        Me.EvledexMetroUITopBar1.Size = New System.Drawing.Size(624, 32)
        Me.EvledexMetroUITopBar1.TabIndex = 28
        Me.EvledexMetroUITopBar1.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.EvledexMetroUITopBar1.TitleText = "Rennerex's Business Image Editor"
        Me.EvledexMetroUITopBar1.TopBarIcon = CType(resources.GetObject("EvledexMetroUITopBar1.TopBarIcon"), System.Drawing.Image)
        '
        'PRILANEXEditImage
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(624, 605)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.PanelBottom)
        Me.Controls.Add(Me.SpecialGroupBox)
        Me.Controls.Add(Me.EffectsGroup)
        Me.Controls.Add(Me.PreviewImageBox)
        Me.Controls.Add(Me.ppInfoLbl)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.sizeBox)
        Me.Controls.Add(Me.PanelRight)
        Me.Controls.Add(Me.PanelLeft)
        Me.Controls.Add(Me.EvledexMetroUITopBar1)
        Me.ForeColor = System.Drawing.Color.White
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "PRILANEXEditImage"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Edit image"
        Me.TableLayoutPanel1.ResumeLayout(False)
        CType(Me.PreviewImage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.trackPercentage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.trackReflect, System.ComponentModel.ISupportInitialize).EndInit()
        Me.sizeBox.ResumeLayout(False)
        Me.sizeBox.PerformLayout()
        Me.PreviewImageBox.ResumeLayout(False)
        Me.EffectsGroup.ResumeLayout(False)
        Me.EffectsGroup.PerformLayout()
        Me.SpecialGroupBox.ResumeLayout(False)
        Me.SpecialGroupBox.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents chkAddReflect As System.Windows.Forms.CheckBox
    Friend WithEvents btnGeneratePreview As System.Windows.Forms.Button
    Friend WithEvents chkAddGrayscale As System.Windows.Forms.CheckBox
    Friend WithEvents chkAddSepia As System.Windows.Forms.CheckBox
    Friend WithEvents ppInfoLbl As System.Windows.Forms.Label
    Friend WithEvents PreviewImage As System.Windows.Forms.PictureBox
    Friend WithEvents percentInfoLbl As System.Windows.Forms.Label
    Friend WithEvents trackPercentage As System.Windows.Forms.TrackBar
    Friend WithEvents percentLbl As System.Windows.Forms.Label
    Friend WithEvents chkInvertColor As System.Windows.Forms.CheckBox
    Friend WithEvents trackReflect As System.Windows.Forms.TrackBar
    Friend WithEvents chkRoundCorners As System.Windows.Forms.CheckBox
    Friend WithEvents sizeBox As System.Windows.Forms.GroupBox
    Friend WithEvents txtHeight As System.Windows.Forms.TextBox
    Friend WithEvents txtWidth As System.Windows.Forms.TextBox
    Friend WithEvents radioBDynamic As System.Windows.Forms.RadioButton
    Friend WithEvents radioBPercentage As System.Windows.Forms.RadioButton
    Friend WithEvents heightInfoLbl As System.Windows.Forms.Label
    Friend WithEvents widthInfoLbl As System.Windows.Forms.Label
    Friend WithEvents radioBShrinkToFit As System.Windows.Forms.RadioButton
    Friend WithEvents reflectLbl As System.Windows.Forms.Label
    Friend WithEvents IrradianceSelector As System.Windows.Forms.ComboBox
    Friend WithEvents PreviewImageBox As System.Windows.Forms.GroupBox
    Friend WithEvents EffectsGroup As System.Windows.Forms.GroupBox
    Friend WithEvents SpecialGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents chckWashout As System.Windows.Forms.CheckBox
    Friend WithEvents chkMakeCartoon As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lblRotate As System.Windows.Forms.Label
    Friend WithEvents cmboxRotate As System.Windows.Forms.ComboBox
    Friend WithEvents lblFlip As System.Windows.Forms.Label
    Friend WithEvents cmboxFlip As System.Windows.Forms.ComboBox
    Friend WithEvents lblIntensity As System.Windows.Forms.Label
    Friend WithEvents EvledexMetroUITopBar1 As EVLEDEXMetroUITopBar
    Friend WithEvents PanelBottom As System.Windows.Forms.Panel
    Friend WithEvents PanelRight As System.Windows.Forms.Panel
    Friend WithEvents PanelLeft As System.Windows.Forms.Panel
End Class
