Partial Class frmBlouses
	Inherits DevExpress.XtraEditors.XtraForm

	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.  
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()>
	Private Sub InitializeComponentPart2()
		Dim SlideFadeTransition3 As DevExpress.Utils.Animation.SlideFadeTransition = New DevExpress.Utils.Animation.SlideFadeTransition()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBlouses))
		CType(Me.optLPocket8.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.optLPocket3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.optLPocket2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.optLPocket1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.optLPocket0.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.cmbLPocketHeight.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.cmbPktBag.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.cmbPktDepth.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.cmbPktOpen.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.tabHemline.SuspendLayout()
		CType(Me.grpPleats, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.grpPleats.SuspendLayout()
		Me.XtraScrollableControl11.SuspendLayout()
		CType(Me.chkShoulderPlacket.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.chkCbBoxPleat.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.chkSFPleat.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.chkCfBoxPleat.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.GroupControl23, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.GroupControl23.SuspendLayout()
		Me.XtraScrollableControl65.SuspendLayout()
		CType(Me.optMidriffStyle4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.optMidriffStyle3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.optMidriffStyle2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.optMidriffStyle1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.GroupControl5, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.GroupControl5.SuspendLayout()
		Me.XtraScrollableControl51.SuspendLayout()
		CType(Me.optPeplum10.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.chkBeltBack.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.chkBeltFront.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.optPeplum9.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.optPeplum8.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.optPeplum7.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.optPeplum6.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.optPeplum5.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.optPeplum3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.optPeplum2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.optPeplum1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.GroupControl41, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.GroupControl41.SuspendLayout()
		Me.XtraScrollableControl40.SuspendLayout()
		CType(Me.optHemShape9.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.optHemShape6.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.optHemShape7.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.optHemShape5.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.optHemShape4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.optHemShape3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.optHemShape2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.optHemShape8.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.optHemShape1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.GroupControl40, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.GroupControl40.SuspendLayout()
		Me.XtraScrollableControl39.SuspendLayout()
		CType(Me.optGodetStyle3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.optGodetStyle2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.optGodetStyle1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.GroupControl39, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.GroupControl39.SuspendLayout()
		Me.XtraScrollableControl38.SuspendLayout()
		CType(Me.optHem0.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.optHem9.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.optHem8.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.optHem7.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.optHem6.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.optHem5.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.optHem4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.optHem2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.optHem1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.GroupControl38, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.GroupControl38.SuspendLayout()
		Me.XtraScrollableControl37.SuspendLayout()
		CType(Me.cmbBeltWidth.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.chkCasing.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.cmbPleatWidth.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.cmbFHemDepth.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.cmbGodetWidth.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.cmbGodetHeight.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.cmbRuffleGathers.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.cmbRuffleWidth.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.tabSettings.SuspendLayout()
		CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.GroupControl3.SuspendLayout()
		CType(Me.cmbBHemDepth.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.optLPocket9.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.chkBKickPleat.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.optLPocket5.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.optLPocket4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.optClosure6.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.optLPocket7.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.optClosure4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.optLPocket10.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.chkFKickPleat.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.optLPocket6.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.optWaistFit2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.optPeplum4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.cmbRaiseWaist.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.cmbShoulderPoint.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.optHem3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.cmbFlareDepth.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.optClosure17.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.cmbKickPleat.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.cmbHipDepth.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.optHemSweep3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.GroupControl25, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.GroupControl25.SuspendLayout()
		Me.XtraScrollableControl22.SuspendLayout()
		CType(Me.seBNeckLeftRight.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.seFNeckLeftRight.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.seBNeckUpDown.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.seFNeckUpDown.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.GroupControl11, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.GroupControl11.SuspendLayout()
		Me.XtraScrollableControl48.SuspendLayout()
		CType(Me.seBArmLeftRight.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.seFArmLeftRight.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.seBArmUpDown.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.seFArmUpDown.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.GroupControl9, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.GroupControl9.SuspendLayout()
		Me.XtraScrollableControl7.SuspendLayout()
		CType(Me.cmbStretch.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.picBack, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.picFront, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.picStylePicFront, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.picStylePicBack, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.GroupControl47, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.GroupControl47.SuspendLayout()
		Me.XtraScrollableControl46.SuspendLayout()
		CType(Me.cmbYokeGathers.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.cmbBYokeDepth.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.cmbFYokeDepth.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.GroupControl44, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.GroupControl44.SuspendLayout()
		Me.XtraScrollableControl43.SuspendLayout()
		CType(Me.cmbHipEase.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.cmbWaistEase.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.cmbChestEase.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.GroupControl43, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.GroupControl43.SuspendLayout()
		Me.XtraScrollableControl42.SuspendLayout()
		CType(Me.cmbHem.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.cmbFacings.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.cmbSeams.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.GroupControl46, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.GroupControl46.SuspendLayout()
		Me.XtraScrollableControl45.SuspendLayout()
		CType(Me.cmbZipperType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.cmbShoulderHeight.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.cmbSideArmPoint.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.cmbCfExtension.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.cmbShoulderLength.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.cmbButton.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.cmbArmhole.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.cmbCbExtension.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.cmbFlare.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.cmbLength.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.GroupControl42, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.GroupControl42.SuspendLayout()
		Me.XtraScrollableControl41.SuspendLayout()
		CType(Me.cmbNeckPoint.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.cmbNeckWidth.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.cmbBNeckDepth.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.cmbFNeckDepth.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.tabPatterns, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.tabPatterns.SuspendLayout()
		Me.tabPatt.SuspendLayout()
		Me.TableLayoutPanel2.SuspendLayout()
		CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.PanelControl1.SuspendLayout()
		CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.PanelControl2.SuspendLayout()
		CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.PanelControl3.SuspendLayout()
		Me.tabSummary.SuspendLayout()
		CType(Me.barTools, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.RepositoryItemCalcEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.tabDefaults.SuspendLayout()
		Me.tabDimensions.SuspendLayout()
		Me.XtraScrollableControl2.SuspendLayout()
		Me.SuspendLayout()
		'
		'tabAll
		'
		Me.tabAll.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.tabAll.Appearance.Options.UseFont = True
		Me.tabAll.AppearancePage.Header.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.tabAll.AppearancePage.Header.Options.UseFont = True
		Me.tabAll.Location = New System.Drawing.Point(647, 19)
		Me.tabAll.Name = "tabAll"
		Me.tabAll.SelectedTabPage = Me.tabStyle
		Me.tabAll.Size = New System.Drawing.Size(851, 750)
		Me.tabAll.TabIndex = 16
		Me.tabAll.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.tabStyle, Me.tabDarts, Me.tabSleeve, Me.tabCollar, Me.tabPocket, Me.tabHemline, Me.tabSettings})
		Me.tabAll.Transition.AllowTransition = DevExpress.Utils.DefaultBoolean.[True]
		Me.tabAll.Transition.TransitionType = SlideFadeTransition3
		'
		'tabStyle
		'
		Me.tabStyle.Appearance.Header.Font = New System.Drawing.Font("Verdana", 11.0!)
		Me.tabStyle.Appearance.Header.Options.UseFont = True
		Me.tabStyle.Appearance.HeaderActive.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
		Me.tabStyle.Appearance.HeaderActive.Options.UseFont = True
		Me.tabStyle.AutoScroll = True
		Me.tabStyle.Controls.Add(Me.GroupControl8)
		Me.tabStyle.Controls.Add(Me.GroupControl22)
		Me.tabStyle.Controls.Add(Me.grpBClosure)
		Me.tabStyle.Controls.Add(Me.grpUClosure)
		Me.tabStyle.Controls.Add(Me.grpHemSweep)
		Me.tabStyle.Controls.Add(Me.grpYokes)
		Me.tabStyle.Controls.Add(Me.grpBNeck)
		Me.tabStyle.Controls.Add(Me.grpSideseam)
		Me.tabStyle.ImageOptions.Image = CType(resources.GetObject("tabStyle.ImageOptions.Image"), System.Drawing.Image)
		Me.tabStyle.Name = "tabStyle"
		Me.tabStyle.Size = New System.Drawing.Size(849, 706)
		Me.tabStyle.Text = "Style"
		'
		'GroupControl8
		'
		Me.GroupControl8.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
		Me.GroupControl8.Appearance.Options.UseFont = True
		Me.GroupControl8.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.GroupControl8.AppearanceCaption.Options.UseFont = True
		Me.GroupControl8.Controls.Add(Me.lstFNeckStyles)
		Me.GroupControl8.Location = New System.Drawing.Point(168, 14)
		Me.GroupControl8.Name = "GroupControl8"
		Me.GroupControl8.Size = New System.Drawing.Size(123, 501)
		Me.GroupControl8.TabIndex = 364
		Me.GroupControl8.Text = "Front Neck"
		'
		'lstFNeckStyles
		'
		Me.lstFNeckStyles.Appearance.BackColor = System.Drawing.Color.White
		Me.lstFNeckStyles.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lstFNeckStyles.Appearance.Options.UseBackColor = True
		Me.lstFNeckStyles.Appearance.Options.UseFont = True
		Me.lstFNeckStyles.AppearanceHighlight.BackColor = System.Drawing.Color.Transparent
		Me.lstFNeckStyles.AppearanceHighlight.Font = New System.Drawing.Font("Verdana", 10.0!)
		Me.lstFNeckStyles.AppearanceHighlight.Options.UseBackColor = True
		Me.lstFNeckStyles.AppearanceHighlight.Options.UseFont = True
		Me.lstFNeckStyles.AppearanceSelected.BackColor = System.Drawing.Color.Transparent
		Me.lstFNeckStyles.AppearanceSelected.Font = New System.Drawing.Font("Verdana", 10.0!)
		Me.lstFNeckStyles.AppearanceSelected.Options.UseBackColor = True
		Me.lstFNeckStyles.AppearanceSelected.Options.UseFont = True
		Me.lstFNeckStyles.Dock = System.Windows.Forms.DockStyle.Fill
		Me.lstFNeckStyles.ImageList = Me.imgStyles
		Me.lstFNeckStyles.Location = New System.Drawing.Point(2, 23)
		Me.lstFNeckStyles.Name = "lstFNeckStyles"
		Me.lstFNeckStyles.Size = New System.Drawing.Size(119, 476)
		Me.lstFNeckStyles.TabIndex = 361
		'
		'imgStyles
		'
		Me.imgStyles.ImageStream = CType(resources.GetObject("imgStyles.ImageStream"), System.Windows.Forms.ImageListStreamer)
		Me.imgStyles.TransparentColor = System.Drawing.Color.Transparent
		Me.imgStyles.Images.SetKeyName(0, "b1.png")
		Me.imgStyles.Images.SetKeyName(1, "b2.png")
		Me.imgStyles.Images.SetKeyName(2, "b3.png")
		Me.imgStyles.Images.SetKeyName(3, "b4.png")
		Me.imgStyles.Images.SetKeyName(4, "b5.png")
		Me.imgStyles.Images.SetKeyName(5, "b6.png")
		Me.imgStyles.Images.SetKeyName(6, "b7.png")
		Me.imgStyles.Images.SetKeyName(7, "b8.png")
		Me.imgStyles.Images.SetKeyName(8, "b9.png")
		Me.imgStyles.Images.SetKeyName(9, "b10.png")
		'
		'GroupControl22
		'
		Me.GroupControl22.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
		Me.GroupControl22.Appearance.Options.UseFont = True
		Me.GroupControl22.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.GroupControl22.AppearanceCaption.Options.UseFont = True
		Me.GroupControl22.Controls.Add(Me.lstMainStyles)
		Me.GroupControl22.Location = New System.Drawing.Point(17, 14)
		Me.GroupControl22.Name = "GroupControl22"
		Me.GroupControl22.Size = New System.Drawing.Size(138, 538)
		Me.GroupControl22.TabIndex = 363
		Me.GroupControl22.Text = "Style"
		'
		'lstMainStyles
		'
		Me.lstMainStyles.Appearance.BackColor = System.Drawing.Color.White
		Me.lstMainStyles.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lstMainStyles.Appearance.Options.UseBackColor = True
		Me.lstMainStyles.Appearance.Options.UseFont = True
		Me.lstMainStyles.AppearanceHighlight.BackColor = System.Drawing.Color.Transparent
		Me.lstMainStyles.AppearanceHighlight.Font = New System.Drawing.Font("Verdana", 10.0!)
		Me.lstMainStyles.AppearanceHighlight.Options.UseBackColor = True
		Me.lstMainStyles.AppearanceHighlight.Options.UseFont = True
		Me.lstMainStyles.AppearanceSelected.BackColor = System.Drawing.Color.Transparent
		Me.lstMainStyles.AppearanceSelected.Font = New System.Drawing.Font("Verdana", 10.0!)
		Me.lstMainStyles.AppearanceSelected.Options.UseBackColor = True
		Me.lstMainStyles.AppearanceSelected.Options.UseFont = True
		Me.lstMainStyles.Dock = System.Windows.Forms.DockStyle.Fill
		Me.lstMainStyles.ImageList = Me.imgStyles
		Me.lstMainStyles.Location = New System.Drawing.Point(2, 23)
		Me.lstMainStyles.Name = "lstMainStyles"
		Me.lstMainStyles.Size = New System.Drawing.Size(134, 513)
		Me.lstMainStyles.TabIndex = 361
		'
		'grpBClosure
		'
		Me.grpBClosure.Appearance.BackColor = System.Drawing.Color.White
		Me.grpBClosure.Appearance.Options.UseBackColor = True
		Me.grpBClosure.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.grpBClosure.AppearanceCaption.Options.UseFont = True
		Me.grpBClosure.Controls.Add(Me.XtraScrollableControl33)
		Me.grpBClosure.Location = New System.Drawing.Point(452, 245)
		Me.grpBClosure.Name = "grpBClosure"
		Me.grpBClosure.Size = New System.Drawing.Size(150, 193)
		Me.grpBClosure.TabIndex = 61
		Me.grpBClosure.Text = "Back Closure"
		'
		'XtraScrollableControl33
		'
		Me.XtraScrollableControl33.Appearance.BackColor = System.Drawing.Color.White
		Me.XtraScrollableControl33.Appearance.Options.UseBackColor = True
		Me.XtraScrollableControl33.Controls.Add(Me.optBClosure0)
		Me.XtraScrollableControl33.Controls.Add(Me.optBClosure4)
		Me.XtraScrollableControl33.Controls.Add(Me.optBClosure3)
		Me.XtraScrollableControl33.Controls.Add(Me.optBClosure2)
		Me.XtraScrollableControl33.Controls.Add(Me.optBClosure1)
		Me.XtraScrollableControl33.Dock = System.Windows.Forms.DockStyle.Fill
		Me.XtraScrollableControl33.Location = New System.Drawing.Point(2, 23)
		Me.XtraScrollableControl33.LookAndFeel.UseDefaultLookAndFeel = False
		Me.XtraScrollableControl33.Name = "XtraScrollableControl33"
		Me.XtraScrollableControl33.Size = New System.Drawing.Size(146, 168)
		Me.XtraScrollableControl33.TabIndex = 0
		'
		'optBClosure0
		'
		Me.optBClosure0.EditValue = True
		Me.optBClosure0.Location = New System.Drawing.Point(11, 8)
		Me.optBClosure0.Name = "optBClosure0"
		Me.optBClosure0.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optBClosure0.Properties.Appearance.Options.UseFont = True
		Me.optBClosure0.Properties.Caption = "No Closure"
		Me.optBClosure0.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
		Me.optBClosure0.Properties.RadioGroupIndex = 1
		Me.optBClosure0.Size = New System.Drawing.Size(114, 20)
		Me.optBClosure0.TabIndex = 1
		Me.optBClosure0.Tag = "0"
		'
		'optBClosure4
		'
		Me.optBClosure4.Location = New System.Drawing.Point(11, 136)
		Me.optBClosure4.Name = "optBClosure4"
		Me.optBClosure4.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optBClosure4.Properties.Appearance.Options.UseFont = True
		Me.optBClosure4.Properties.Caption = "Back Overlap"
		Me.optBClosure4.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
		Me.optBClosure4.Properties.RadioGroupIndex = 1
		Me.optBClosure4.Size = New System.Drawing.Size(112, 20)
		Me.optBClosure4.TabIndex = 0
		Me.optBClosure4.TabStop = False
		Me.optBClosure4.Tag = "4"
		'
		'optBClosure3
		'
		Me.optBClosure3.Location = New System.Drawing.Point(11, 104)
		Me.optBClosure3.Name = "optBClosure3"
		Me.optBClosure3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optBClosure3.Properties.Appearance.Options.UseFont = True
		Me.optBClosure3.Properties.Caption = "Back Placket"
		Me.optBClosure3.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
		Me.optBClosure3.Properties.RadioGroupIndex = 1
		Me.optBClosure3.Size = New System.Drawing.Size(112, 20)
		Me.optBClosure3.TabIndex = 0
		Me.optBClosure3.TabStop = False
		Me.optBClosure3.Tag = "3"
		'
		'optBClosure2
		'
		Me.optBClosure2.Location = New System.Drawing.Point(11, 72)
		Me.optBClosure2.Name = "optBClosure2"
		Me.optBClosure2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optBClosure2.Properties.Appearance.Options.UseFont = True
		Me.optBClosure2.Properties.Caption = "Back Gusset"
		Me.optBClosure2.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
		Me.optBClosure2.Properties.RadioGroupIndex = 1
		Me.optBClosure2.Size = New System.Drawing.Size(112, 20)
		Me.optBClosure2.TabIndex = 0
		Me.optBClosure2.TabStop = False
		Me.optBClosure2.Tag = "2"
		'
		'optBClosure1
		'
		Me.optBClosure1.Location = New System.Drawing.Point(11, 40)
		Me.optBClosure1.Name = "optBClosure1"
		Me.optBClosure1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optBClosure1.Properties.Appearance.Options.UseFont = True
		Me.optBClosure1.Properties.Caption = "Back Zipper"
		Me.optBClosure1.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
		Me.optBClosure1.Properties.RadioGroupIndex = 1
		Me.optBClosure1.Size = New System.Drawing.Size(112, 20)
		Me.optBClosure1.TabIndex = 0
		Me.optBClosure1.TabStop = False
		Me.optBClosure1.Tag = "1"
		'
		'grpUClosure
		'
		Me.grpUClosure.Appearance.BackColor = System.Drawing.Color.White
		Me.grpUClosure.Appearance.Options.UseBackColor = True
		Me.grpUClosure.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.grpUClosure.AppearanceCaption.Options.UseFont = True
		Me.grpUClosure.Controls.Add(Me.XtraScrollableControl5)
		Me.grpUClosure.Location = New System.Drawing.Point(452, 14)
		Me.grpUClosure.Name = "grpUClosure"
		Me.grpUClosure.Size = New System.Drawing.Size(150, 218)
		Me.grpUClosure.TabIndex = 60
		Me.grpUClosure.Text = "Front Closure"
		'
		'XtraScrollableControl5
		'
		Me.XtraScrollableControl5.Appearance.BackColor = System.Drawing.Color.White
		Me.XtraScrollableControl5.Appearance.Options.UseBackColor = True
		Me.XtraScrollableControl5.Controls.Add(Me.optClosure8)
		Me.XtraScrollableControl5.Controls.Add(Me.optClosure0)
		Me.XtraScrollableControl5.Controls.Add(Me.optClosure1)
		Me.XtraScrollableControl5.Controls.Add(Me.optClosure7)
		Me.XtraScrollableControl5.Controls.Add(Me.optClosure2)
		Me.XtraScrollableControl5.Controls.Add(Me.optClosure5)
		Me.XtraScrollableControl5.Controls.Add(Me.optClosure3)
		Me.XtraScrollableControl5.Dock = System.Windows.Forms.DockStyle.Fill
		Me.XtraScrollableControl5.Location = New System.Drawing.Point(2, 23)
		Me.XtraScrollableControl5.LookAndFeel.UseDefaultLookAndFeel = False
		Me.XtraScrollableControl5.Name = "XtraScrollableControl5"
		Me.XtraScrollableControl5.Size = New System.Drawing.Size(146, 193)
		Me.XtraScrollableControl5.TabIndex = 0
		'
		'optClosure8
		'
		Me.optClosure8.Location = New System.Drawing.Point(8, 61)
		Me.optClosure8.Name = "optClosure8"
		Me.optClosure8.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optClosure8.Properties.Appearance.Options.UseFont = True
		Me.optClosure8.Properties.Caption = "Button Placket"
		Me.optClosure8.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
		Me.optClosure8.Properties.RadioGroupIndex = 1
		Me.optClosure8.Size = New System.Drawing.Size(135, 20)
		Me.optClosure8.TabIndex = 0
		Me.optClosure8.TabStop = False
		Me.optClosure8.Tag = "8"
		'
		'optClosure0
		'
		Me.optClosure0.Location = New System.Drawing.Point(8, 161)
		Me.optClosure0.Name = "optClosure0"
		Me.optClosure0.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optClosure0.Properties.Appearance.Options.UseFont = True
		Me.optClosure0.Properties.Caption = "No Closure"
		Me.optClosure0.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
		Me.optClosure0.Properties.RadioGroupIndex = 1
		Me.optClosure0.Size = New System.Drawing.Size(135, 20)
		Me.optClosure0.TabIndex = 0
		Me.optClosure0.TabStop = False
		Me.optClosure0.Tag = "0"
		'
		'optClosure1
		'
		Me.optClosure1.EditValue = True
		Me.optClosure1.Location = New System.Drawing.Point(8, 11)
		Me.optClosure1.Name = "optClosure1"
		Me.optClosure1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optClosure1.Properties.Appearance.Options.UseFont = True
		Me.optClosure1.Properties.Caption = "Single Breasted"
		Me.optClosure1.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
		Me.optClosure1.Properties.RadioGroupIndex = 1
		Me.optClosure1.Size = New System.Drawing.Size(135, 20)
		Me.optClosure1.TabIndex = 1
		Me.optClosure1.Tag = "1"
		'
		'optClosure7
		'
		Me.optClosure7.Location = New System.Drawing.Point(8, 86)
		Me.optClosure7.Name = "optClosure7"
		Me.optClosure7.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optClosure7.Properties.Appearance.Options.UseFont = True
		Me.optClosure7.Properties.Caption = "Hidden Placket"
		Me.optClosure7.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
		Me.optClosure7.Properties.RadioGroupIndex = 1
		Me.optClosure7.Size = New System.Drawing.Size(135, 20)
		Me.optClosure7.TabIndex = 4
		Me.optClosure7.TabStop = False
		Me.optClosure7.Tag = "7"
		'
		'optClosure2
		'
		Me.optClosure2.Location = New System.Drawing.Point(8, 36)
		Me.optClosure2.Name = "optClosure2"
		Me.optClosure2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optClosure2.Properties.Appearance.Options.UseFont = True
		Me.optClosure2.Properties.Caption = "Double Breasted"
		Me.optClosure2.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
		Me.optClosure2.Properties.RadioGroupIndex = 1
		Me.optClosure2.Size = New System.Drawing.Size(135, 20)
		Me.optClosure2.TabIndex = 2
		Me.optClosure2.TabStop = False
		Me.optClosure2.Tag = "2"
		'
		'optClosure5
		'
		Me.optClosure5.Location = New System.Drawing.Point(8, 136)
		Me.optClosure5.Name = "optClosure5"
		Me.optClosure5.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optClosure5.Properties.Appearance.Options.UseFont = True
		Me.optClosure5.Properties.Caption = "Side Zipper"
		Me.optClosure5.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
		Me.optClosure5.Properties.RadioGroupIndex = 1
		Me.optClosure5.Size = New System.Drawing.Size(135, 20)
		Me.optClosure5.TabIndex = 8
		Me.optClosure5.TabStop = False
		Me.optClosure5.Tag = "5"
		'
		'optClosure3
		'
		Me.optClosure3.Location = New System.Drawing.Point(8, 111)
		Me.optClosure3.Name = "optClosure3"
		Me.optClosure3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optClosure3.Properties.Appearance.Options.UseFont = True
		Me.optClosure3.Properties.Caption = "Front Zipper"
		Me.optClosure3.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
		Me.optClosure3.Properties.RadioGroupIndex = 1
		Me.optClosure3.Size = New System.Drawing.Size(135, 20)
		Me.optClosure3.TabIndex = 6
		Me.optClosure3.TabStop = False
		Me.optClosure3.Tag = "3"
		'
		'grpHemSweep
		'
		Me.grpHemSweep.Appearance.BackColor = System.Drawing.Color.White
		Me.grpHemSweep.Appearance.Options.UseBackColor = True
		Me.grpHemSweep.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.grpHemSweep.AppearanceCaption.Options.UseFont = True
		Me.grpHemSweep.Controls.Add(Me.XtraScrollableControl10)
		Me.grpHemSweep.Location = New System.Drawing.Point(305, 347)
		Me.grpHemSweep.Name = "grpHemSweep"
		Me.grpHemSweep.Size = New System.Drawing.Size(129, 91)
		Me.grpHemSweep.TabIndex = 58
		Me.grpHemSweep.Text = "Hem Sweep"
		'
		'XtraScrollableControl10
		'
		Me.XtraScrollableControl10.Appearance.BackColor = System.Drawing.Color.White
		Me.XtraScrollableControl10.Appearance.Options.UseBackColor = True
		Me.XtraScrollableControl10.Controls.Add(Me.optHemSweep2)
		Me.XtraScrollableControl10.Controls.Add(Me.optHemSweep1)
		Me.XtraScrollableControl10.Dock = System.Windows.Forms.DockStyle.Fill
		Me.XtraScrollableControl10.Location = New System.Drawing.Point(2, 23)
		Me.XtraScrollableControl10.LookAndFeel.UseDefaultLookAndFeel = False
		Me.XtraScrollableControl10.Name = "XtraScrollableControl10"
		Me.XtraScrollableControl10.Size = New System.Drawing.Size(125, 66)
		Me.XtraScrollableControl10.TabIndex = 0
		'
		'optHemSweep2
		'
		Me.optHemSweep2.Location = New System.Drawing.Point(9, 33)
		Me.optHemSweep2.Name = "optHemSweep2"
		Me.optHemSweep2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optHemSweep2.Properties.Appearance.Options.UseFont = True
		Me.optHemSweep2.Properties.Caption = "Flared"
		Me.optHemSweep2.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
		Me.optHemSweep2.Properties.RadioGroupIndex = 1
		Me.optHemSweep2.Size = New System.Drawing.Size(75, 20)
		Me.optHemSweep2.TabIndex = 1
		Me.optHemSweep2.TabStop = False
		Me.optHemSweep2.Tag = "2"
		'
		'optHemSweep1
		'
		Me.optHemSweep1.EditValue = True
		Me.optHemSweep1.Location = New System.Drawing.Point(9, 8)
		Me.optHemSweep1.Name = "optHemSweep1"
		Me.optHemSweep1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optHemSweep1.Properties.Appearance.Options.UseFont = True
		Me.optHemSweep1.Properties.Caption = "Straight"
		Me.optHemSweep1.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
		Me.optHemSweep1.Properties.RadioGroupIndex = 1
		Me.optHemSweep1.Size = New System.Drawing.Size(75, 20)
		Me.optHemSweep1.TabIndex = 0
		Me.optHemSweep1.Tag = "1"
		'
		'grpYokes
		'
		Me.grpYokes.Appearance.BackColor = System.Drawing.Color.White
		Me.grpYokes.Appearance.Options.UseBackColor = True
		Me.grpYokes.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.grpYokes.AppearanceCaption.Options.UseFont = True
		Me.grpYokes.Controls.Add(Me.XtraScrollableControl52)
		Me.grpYokes.Location = New System.Drawing.Point(620, 14)
		Me.grpYokes.Name = "grpYokes"
		Me.grpYokes.Size = New System.Drawing.Size(135, 352)
		Me.grpYokes.TabIndex = 59
		Me.grpYokes.Text = "Yoke"
		'
		'XtraScrollableControl52
		'
		Me.XtraScrollableControl52.Appearance.BackColor = System.Drawing.Color.White
		Me.XtraScrollableControl52.Appearance.Options.UseBackColor = True
		Me.XtraScrollableControl52.Controls.Add(Me.optYokeSeam5)
		Me.XtraScrollableControl52.Controls.Add(Me.optYokeSeam4)
		Me.XtraScrollableControl52.Controls.Add(Me.optYokeSeam3)
		Me.XtraScrollableControl52.Controls.Add(Me.optYokeSeam2)
		Me.XtraScrollableControl52.Controls.Add(Me.optYokeSeam1)
		Me.XtraScrollableControl52.Controls.Add(Me.LabelControl37)
		Me.XtraScrollableControl52.Controls.Add(Me.LabelControl43)
		Me.XtraScrollableControl52.Controls.Add(Me.optYokeStyle3)
		Me.XtraScrollableControl52.Controls.Add(Me.optYokeStyle2)
		Me.XtraScrollableControl52.Controls.Add(Me.optYokeStyle1)
		Me.XtraScrollableControl52.Controls.Add(Me.optYokeStyle4)
		Me.XtraScrollableControl52.Controls.Add(Me.chkBYoke)
		Me.XtraScrollableControl52.Controls.Add(Me.chkFYoke)
		Me.XtraScrollableControl52.Dock = System.Windows.Forms.DockStyle.Fill
		Me.XtraScrollableControl52.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.XtraScrollableControl52.Location = New System.Drawing.Point(2, 23)
		Me.XtraScrollableControl52.LookAndFeel.UseDefaultLookAndFeel = False
		Me.XtraScrollableControl52.Name = "XtraScrollableControl52"
		Me.XtraScrollableControl52.Size = New System.Drawing.Size(131, 327)
		Me.XtraScrollableControl52.TabIndex = 0
		'
		'optYokeSeam5
		'
		Me.optYokeSeam5.Enabled = False
		Me.optYokeSeam5.Location = New System.Drawing.Point(10, 170)
		Me.optYokeSeam5.Name = "optYokeSeam5"
		Me.optYokeSeam5.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optYokeSeam5.Properties.Appearance.Options.UseFont = True
		Me.optYokeSeam5.Properties.Caption = "Tuxedo"
		Me.optYokeSeam5.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
		Me.optYokeSeam5.Properties.RadioGroupIndex = 2
		Me.optYokeSeam5.Size = New System.Drawing.Size(105, 20)
		Me.optYokeSeam5.TabIndex = 32
		Me.optYokeSeam5.TabStop = False
		Me.optYokeSeam5.Tag = "5"
		'
		'optYokeSeam4
		'
		Me.optYokeSeam4.Enabled = False
		Me.optYokeSeam4.Location = New System.Drawing.Point(10, 145)
		Me.optYokeSeam4.Name = "optYokeSeam4"
		Me.optYokeSeam4.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optYokeSeam4.Properties.Appearance.Options.UseFont = True
		Me.optYokeSeam4.Properties.Caption = "Neckline"
		Me.optYokeSeam4.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
		Me.optYokeSeam4.Properties.RadioGroupIndex = 2
		Me.optYokeSeam4.Size = New System.Drawing.Size(105, 20)
		Me.optYokeSeam4.TabIndex = 31
		Me.optYokeSeam4.TabStop = False
		Me.optYokeSeam4.Tag = "4"
		'
		'optYokeSeam3
		'
		Me.optYokeSeam3.Enabled = False
		Me.optYokeSeam3.Location = New System.Drawing.Point(10, 120)
		Me.optYokeSeam3.Name = "optYokeSeam3"
		Me.optYokeSeam3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optYokeSeam3.Properties.Appearance.Options.UseFont = True
		Me.optYokeSeam3.Properties.Caption = "Chest"
		Me.optYokeSeam3.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
		Me.optYokeSeam3.Properties.RadioGroupIndex = 2
		Me.optYokeSeam3.Size = New System.Drawing.Size(105, 20)
		Me.optYokeSeam3.TabIndex = 30
		Me.optYokeSeam3.TabStop = False
		Me.optYokeSeam3.Tag = "3"
		'
		'optYokeSeam2
		'
		Me.optYokeSeam2.Enabled = False
		Me.optYokeSeam2.Location = New System.Drawing.Point(10, 95)
		Me.optYokeSeam2.Name = "optYokeSeam2"
		Me.optYokeSeam2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optYokeSeam2.Properties.Appearance.Options.UseFont = True
		Me.optYokeSeam2.Properties.Caption = "Shoulder"
		Me.optYokeSeam2.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
		Me.optYokeSeam2.Properties.RadioGroupIndex = 2
		Me.optYokeSeam2.Size = New System.Drawing.Size(105, 20)
		Me.optYokeSeam2.TabIndex = 29
		Me.optYokeSeam2.TabStop = False
		Me.optYokeSeam2.Tag = "2"
		'
		'optYokeSeam1
		'
		Me.optYokeSeam1.EditValue = True
		Me.optYokeSeam1.Enabled = False
		Me.optYokeSeam1.Location = New System.Drawing.Point(10, 70)
		Me.optYokeSeam1.Name = "optYokeSeam1"
		Me.optYokeSeam1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optYokeSeam1.Properties.Appearance.Options.UseFont = True
		Me.optYokeSeam1.Properties.Caption = "Armscye"
		Me.optYokeSeam1.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
		Me.optYokeSeam1.Properties.RadioGroupIndex = 2
		Me.optYokeSeam1.Size = New System.Drawing.Size(105, 20)
		Me.optYokeSeam1.TabIndex = 28
		Me.optYokeSeam1.Tag = "1"
		'
		'LabelControl37
		'
		Me.LabelControl37.Appearance.BackColor = System.Drawing.Color.Gainsboro
		Me.LabelControl37.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LabelControl37.Appearance.Options.UseBackColor = True
		Me.LabelControl37.Appearance.Options.UseFont = True
		Me.LabelControl37.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
		Me.LabelControl37.Location = New System.Drawing.Point(11, 59)
		Me.LabelControl37.Name = "LabelControl37"
		Me.LabelControl37.Size = New System.Drawing.Size(100, 2)
		Me.LabelControl37.TabIndex = 26
		'
		'LabelControl43
		'
		Me.LabelControl43.Appearance.BackColor = System.Drawing.Color.Gainsboro
		Me.LabelControl43.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LabelControl43.Appearance.Options.UseBackColor = True
		Me.LabelControl43.Appearance.Options.UseFont = True
		Me.LabelControl43.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
		Me.LabelControl43.Location = New System.Drawing.Point(9, 202)
		Me.LabelControl43.Name = "LabelControl43"
		Me.LabelControl43.Size = New System.Drawing.Size(100, 2)
		Me.LabelControl43.TabIndex = 27
		'
		'optYokeStyle3
		'
		Me.optYokeStyle3.Enabled = False
		Me.optYokeStyle3.Location = New System.Drawing.Point(10, 265)
		Me.optYokeStyle3.Name = "optYokeStyle3"
		Me.optYokeStyle3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optYokeStyle3.Properties.Appearance.Options.UseFont = True
		Me.optYokeStyle3.Properties.Caption = "Vee"
		Me.optYokeStyle3.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
		Me.optYokeStyle3.Properties.RadioGroupIndex = 1
		Me.optYokeStyle3.Size = New System.Drawing.Size(105, 20)
		Me.optYokeStyle3.TabIndex = 25
		Me.optYokeStyle3.TabStop = False
		Me.optYokeStyle3.Tag = "3"
		'
		'optYokeStyle2
		'
		Me.optYokeStyle2.Enabled = False
		Me.optYokeStyle2.Location = New System.Drawing.Point(10, 240)
		Me.optYokeStyle2.Name = "optYokeStyle2"
	End Sub
End Class
