Imports PLUSManaged
Imports CADEngine.FlexCADCtlDLL
Partial Class frmEDresses
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart13()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEDresses))
        Dim SlideFadeTransition3 As DevExpress.Utils.Animation.SlideFadeTransition = New DevExpress.Utils.Animation.SlideFadeTransition()
        optYokeSeam5.Name = "optYokeSeam5"
        optYokeSeam5.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optYokeSeam5.Properties.Appearance.Options.UseFont = True
        optYokeSeam5.Properties.Caption = "Tuxedo"
        optYokeSeam5.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        optYokeSeam5.Properties.RadioGroupIndex = 2
        optYokeSeam5.Size = New System.Drawing.Size(105, 20)
        optYokeSeam5.TabIndex = 22
        optYokeSeam5.TabStop = False
        optYokeSeam5.Tag = "5"
        optYokeSeam5.Visible = False
        LabelControl38.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl38.Appearance.Options.UseFont = True
        LabelControl38.Location = New System.Drawing.Point(20, 307)
        LabelControl38.Name = "LabelControl38"
        LabelControl38.Size = New System.Drawing.Size(67, 16)
        LabelControl38.TabIndex = 66
        LabelControl38.Text = "Side Dart:"
        LabelControl38.Visible = False
        picBack.ImeMode = System.Windows.Forms.ImeMode.NoControl
        picBack.Location = New System.Drawing.Point(115, 483)
        picBack.Name = "picBack"
        picBack.Size = New System.Drawing.Size(61, 22)
        picBack.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        picBack.TabIndex = 130
        picBack.TabStop = False
        picBack.Visible = False
        optFDarts14.Location = New System.Drawing.Point(177, 326)
        optFDarts14.Name = "optFDarts14"
        optFDarts14.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optFDarts14.Properties.Appearance.Options.UseFont = True
        optFDarts14.Properties.Caption = "Asymmetric"
        optFDarts14.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        optFDarts14.Properties.RadioGroupIndex = 1
        optFDarts14.Size = New System.Drawing.Size(131, 20)
        optFDarts14.TabIndex = 17
        optFDarts14.TabStop = False
        optFDarts14.Tag = "14"
        optFDarts14.Visible = False
        optYokeSeam3.Enabled = False
        optYokeSeam3.Location = New System.Drawing.Point(173, 385)
        optYokeSeam3.Name = "optYokeSeam3"
        optYokeSeam3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optYokeSeam3.Properties.Appearance.Options.UseFont = True
        optYokeSeam3.Properties.Caption = "Chest"
        optYokeSeam3.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        optYokeSeam3.Properties.RadioGroupIndex = 2
        optYokeSeam3.Size = New System.Drawing.Size(67, 20)
        optYokeSeam3.TabIndex = 22
        optYokeSeam3.TabStop = False
        optYokeSeam3.Tag = "3"
        optYokeSeam3.Visible = False
        picFront.ImeMode = System.Windows.Forms.ImeMode.NoControl
        picFront.Location = New System.Drawing.Point(34, 448)
        picFront.Name = "picFront"
        picFront.Size = New System.Drawing.Size(73, 27)
        picFront.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        picFront.TabIndex = 129
        picFront.TabStop = False
        picFront.Visible = False
        picStylePicFront.Location = New System.Drawing.Point(115, 448)
        picStylePicFront.Name = "picStylePicFront"
        picStylePicFront.Size = New System.Drawing.Size(61, 29)
        picStylePicFront.TabIndex = 127
        picStylePicFront.TabStop = False
        picStylePicFront.Visible = False
        picStylePicBack.Location = New System.Drawing.Point(34, 481)
        picStylePicBack.Name = "picStylePicBack"
        picStylePicBack.Size = New System.Drawing.Size(73, 24)
        picStylePicBack.TabIndex = 128
        picStylePicBack.TabStop = False
        picStylePicBack.Visible = False
        cmbFDartPosition.Enabled = False
        cmbFDartPosition.Location = New System.Drawing.Point(30, 244)
        cmbFDartPosition.Name = "cmbFDartPosition"
        cmbFDartPosition.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbFDartPosition.Properties.Appearance.Options.UseFont = True
        cmbFDartPosition.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(-5, DevExpress.XtraEditors.Controls.ButtonPredefines))})
        cmbFDartPosition.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbFDartPosition.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbFDartPosition.Size = New System.Drawing.Size(63, 22)
        cmbFDartPosition.TabIndex = 58
        cmbFDartPosition.Visible = False
        optClosure4.Location = New System.Drawing.Point(177, 224)
        optClosure4.Name = "optClosure4"
        optClosure4.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optClosure4.Properties.Appearance.Options.UseFont = True
        optClosure4.Properties.Caption = "Back Zipper"
        optClosure4.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        optClosure4.Properties.RadioGroupIndex = 1
        optClosure4.Size = New System.Drawing.Size(151, 20)
        optClosure4.TabIndex = 7
        optClosure4.TabStop = False
        optClosure4.Tag = "4"
        optClosure4.Visible = False
        optClosure6.Location = New System.Drawing.Point(177, 249)
        optClosure6.Name = "optClosure6"
        optClosure6.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optClosure6.Properties.Appearance.Options.UseFont = True
        optClosure6.Properties.Caption = "Back Button"
        optClosure6.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        optClosure6.Properties.RadioGroupIndex = 1
        optClosure6.Size = New System.Drawing.Size(151, 20)
        optClosure6.TabIndex = 3
        optClosure6.TabStop = False
        optClosure6.Tag = "6"
        optClosure6.Visible = False
        LabelControl110.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl110.Appearance.Options.UseFont = True
        LabelControl110.Location = New System.Drawing.Point(17, 199)
        LabelControl110.Name = "LabelControl110"
        LabelControl110.Size = New System.Drawing.Size(94, 16)
        LabelControl110.TabIndex = 57
        LabelControl110.Text = "1st Front Dart"
        LabelControl110.Visible = False
        cmbBDartPosition.Location = New System.Drawing.Point(30, 270)
        cmbBDartPosition.Name = "cmbBDartPosition"
        cmbBDartPosition.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbBDartPosition.Properties.Appearance.Options.UseFont = True
        cmbBDartPosition.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(-5, DevExpress.XtraEditors.Controls.ButtonPredefines))})
        cmbBDartPosition.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbBDartPosition.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbBDartPosition.Size = New System.Drawing.Size(63, 22)
        cmbBDartPosition.TabIndex = 47
        cmbBDartPosition.Visible = False
        optFDarts10.Location = New System.Drawing.Point(168, 21)
        optFDarts10.Name = "optFDarts10"
        optFDarts10.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optFDarts10.Properties.Appearance.Options.UseFont = True
        optFDarts10.Properties.Caption = "Panel Styleline"
        optFDarts10.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        optFDarts10.Properties.RadioGroupIndex = 1
        optFDarts10.Size = New System.Drawing.Size(125, 20)
        optFDarts10.TabIndex = 15
        optFDarts10.TabStop = False
        optFDarts10.Tag = "10"
        optFDarts10.Visible = False
        optWaistFit3.Location = New System.Drawing.Point(17, 48)
        optWaistFit3.Name = "optWaistFit3"
        optWaistFit3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optWaistFit3.Properties.Appearance.Options.UseFont = True
        optWaistFit3.Properties.Caption = "Semi-Fitted"
        optWaistFit3.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        optWaistFit3.Properties.RadioGroupIndex = 1
        optWaistFit3.Size = New System.Drawing.Size(108, 20)
        optWaistFit3.TabIndex = 1
        optWaistFit3.TabStop = False
        optWaistFit3.Tag = "3"
        optWaistFit3.Visible = False
        LabelControl109.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl109.Appearance.Options.UseFont = True
        LabelControl109.Location = New System.Drawing.Point(19, 225)
        LabelControl109.Name = "LabelControl109"
        LabelControl109.Size = New System.Drawing.Size(90, 16)
        LabelControl109.TabIndex = 46
        LabelControl109.Text = "1st Back Dart"
        LabelControl109.Visible = False
        tabPatterns.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        tabPatterns.Appearance.Options.UseFont = True
        tabPatterns.AppearancePage.Header.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        tabPatterns.AppearancePage.Header.Options.UseFont = True
        tabPatterns.AppearancePage.HeaderActive.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        tabPatterns.AppearancePage.HeaderActive.Options.UseFont = True
        tabPatterns.Location = New System.Drawing.Point(12, 20)
        tabPatterns.Name = "tabPatterns"
        tabPatterns.SelectedTabPage = tabPatt
        tabPatterns.Size = New System.Drawing.Size(620, 750)
        tabPatterns.TabIndex = 19
        tabPatterns.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {tabPatt, tabSummary, tabDefaults, tabDimensions})
        tabPatterns.Transition.AllowTransition = DevExpress.Utils.DefaultBoolean.True
        tabPatterns.Transition.TransitionType = SlideFadeTransition3
        tabPatt.Controls.Add(Me.TableLayoutPanel2)
        tabPatt.ImageOptions.Image = CType(resources.GetObject("tabPatt.ImageOptions.Image"), System.Drawing.Image)
        tabPatt.Name = "tabPatt"
        tabPatt.Size = New System.Drawing.Size(618, 706)
        tabPatt.Text = "Patterns"
        TableLayoutPanel2.ColumnCount = 2
        TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        TableLayoutPanel2.Controls.Add(Me.PanelControl1, 0, 0)
        TableLayoutPanel2.Controls.Add(Me.PanelControl2, 1, 1)
        TableLayoutPanel2.Controls.Add(Me.PanelControl3, 0, 1)
        TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        TableLayoutPanel2.Location = New System.Drawing.Point(0, 0)
        TableLayoutPanel2.Name = "TableLayoutPanel2"
        TableLayoutPanel2.RowCount = 2
        TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 60.0!))
        TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 40.0!))
        TableLayoutPanel2.Size = New System.Drawing.Size(618, 706)
        TableLayoutPanel2.TabIndex = 5
        TableLayoutPanel2.SetColumnSpan(Me.PanelControl1, 2)
        PanelControl1.Controls.Add(Me.CAD1)
        PanelControl1.Dock = System.Windows.Forms.DockStyle.Fill
        PanelControl1.Location = New System.Drawing.Point(3, 3)
        PanelControl1.Name = "PanelControl1"
        PanelControl1.Size = New System.Drawing.Size(612, 417)
        PanelControl1.TabIndex = 1
        CAD1.BackColor = System.Drawing.Color.White
        CAD1.Dock = System.Windows.Forms.DockStyle.Fill
        CAD1.Location = New System.Drawing.Point(2, 2)
        CAD1.Margin = New System.Windows.Forms.Padding(4)
        CAD1.Name = "CAD1"
        CAD1.Size = New System.Drawing.Size(608, 413)
        CAD1.TabIndex = 0
        PanelControl2.Controls.Add(Me.CAD3)
        PanelControl2.Dock = System.Windows.Forms.DockStyle.Fill
        PanelControl2.Location = New System.Drawing.Point(312, 426)
        PanelControl2.Name = "PanelControl2"
        PanelControl2.Size = New System.Drawing.Size(303, 277)
        PanelControl2.TabIndex = 2
        CAD3.BackColor = System.Drawing.Color.White
        CAD3.Dock = System.Windows.Forms.DockStyle.Fill
        CAD3.Location = New System.Drawing.Point(2, 2)
        CAD3.Margin = New System.Windows.Forms.Padding(4)
        CAD3.Name = "CAD3"
        CAD3.Size = New System.Drawing.Size(299, 273)
        CAD3.TabIndex = 0
        PanelControl3.Controls.Add(Me.CAD2)
        PanelControl3.Dock = System.Windows.Forms.DockStyle.Fill
        PanelControl3.Location = New System.Drawing.Point(3, 426)
        PanelControl3.Name = "PanelControl3"
        PanelControl3.Size = New System.Drawing.Size(303, 277)
        PanelControl3.TabIndex = 3
        CAD2.BackColor = System.Drawing.Color.White
        CAD2.Dock = System.Windows.Forms.DockStyle.Fill
        CAD2.Location = New System.Drawing.Point(2, 2)
        CAD2.Margin = New System.Windows.Forms.Padding(4)
        CAD2.Name = "CAD2"
        CAD2.Size = New System.Drawing.Size(299, 273)
        CAD2.TabIndex = 0
        tabSummary.Controls.Add(Me.rtfSummary)
        tabSummary.Controls.Add(Me.webPrint)
        tabSummary.ImageOptions.Image = CType(resources.GetObject("tabSummary.ImageOptions.Image"), System.Drawing.Image)
        tabSummary.Name = "tabSummary"
        tabSummary.Size = New System.Drawing.Size(618, 706)
        tabSummary.Tag = "1"
        tabSummary.Text = "Style Summary"
        rtfSummary.Dock = System.Windows.Forms.DockStyle.Fill
        rtfSummary.Location = New System.Drawing.Point(0, 0)
        rtfSummary.MenuManager = Me.barTools
        rtfSummary.Name = "rtfSummary"
        rtfSummary.Options.HorizontalRuler.Visibility = DevExpress.XtraRichEdit.RichEditRulerVisibility.Hidden
        rtfSummary.Options.HorizontalScrollbar.Visibility = DevExpress.XtraRichEdit.RichEditScrollbarVisibility.Hidden
        rtfSummary.Options.TableOptions.GridLines = DevExpress.XtraRichEdit.RichEditTableGridLinesVisibility.Hidden
        rtfSummary.Options.VerticalRuler.Visibility = DevExpress.XtraRichEdit.RichEditRulerVisibility.Hidden
        rtfSummary.ReadOnly = True
        rtfSummary.Size = New System.Drawing.Size(618, 706)
        rtfSummary.TabIndex = 374
        webPrint.Location = New System.Drawing.Point(1053, 61)
        webPrint.MinimumSize = New System.Drawing.Size(23, 20)
        webPrint.Name = "webPrint"
        webPrint.Size = New System.Drawing.Size(83, 48)
        webPrint.TabIndex = 116
        webPrint.Visible = False
        tabDefaults.Controls.Add(Me.rtfDefaults)
        tabDefaults.ImageOptions.Image = CType(resources.GetObject("tabDefaults.ImageOptions.Image"), System.Drawing.Image)
        tabDefaults.Name = "tabDefaults"
        tabDefaults.Size = New System.Drawing.Size(618, 706)
        tabDefaults.Text = "Defaults"
        rtfDefaults.Dock = System.Windows.Forms.DockStyle.Fill
        rtfDefaults.Location = New System.Drawing.Point(0, 0)
        rtfDefaults.MenuManager = Me.barTools
        rtfDefaults.Name = "rtfDefaults"
        rtfDefaults.Options.HorizontalRuler.Visibility = DevExpress.XtraRichEdit.RichEditRulerVisibility.Hidden
        rtfDefaults.Options.HorizontalScrollbar.Visibility = DevExpress.XtraRichEdit.RichEditScrollbarVisibility.Hidden
        rtfDefaults.Options.VerticalRuler.Visibility = DevExpress.XtraRichEdit.RichEditRulerVisibility.Hidden
        rtfDefaults.ReadOnly = True
        rtfDefaults.Size = New System.Drawing.Size(618, 706)
        rtfDefaults.TabIndex = 374
        tabDimensions.Controls.Add(Me.rtfDimensions)
        tabDimensions.ImageOptions.Image = CType(resources.GetObject("tabDimensions.ImageOptions.Image"), System.Drawing.Image)
        tabDimensions.Name = "tabDimensions"
        tabDimensions.Size = New System.Drawing.Size(618, 706)
        tabDimensions.Text = "Dimensions"
        rtfDimensions.Dock = System.Windows.Forms.DockStyle.Fill
        rtfDimensions.Location = New System.Drawing.Point(0, 0)
        rtfDimensions.MenuManager = Me.barTools
        rtfDimensions.Name = "rtfDimensions"
        rtfDimensions.Options.HorizontalRuler.Visibility = DevExpress.XtraRichEdit.RichEditRulerVisibility.Hidden
        rtfDimensions.Options.HorizontalScrollbar.Visibility = DevExpress.XtraRichEdit.RichEditScrollbarVisibility.Hidden
        rtfDimensions.Options.VerticalRuler.Visibility = DevExpress.XtraRichEdit.RichEditRulerVisibility.Hidden
        rtfDimensions.ReadOnly = True
        rtfDimensions.Size = New System.Drawing.Size(618, 706)
        rtfDimensions.TabIndex = 373
        XtraScrollableControl22.Controls.Add(Me.tabAll)
        XtraScrollableControl22.Controls.Add(Me.tabPatterns)
        XtraScrollableControl22.Dock = System.Windows.Forms.DockStyle.Fill
        XtraScrollableControl22.Location = New System.Drawing.Point(0, 49)
        XtraScrollableControl22.Name = "XtraScrollableControl22"
        XtraScrollableControl22.Size = New System.Drawing.Size(1512, 781)
        XtraScrollableControl22.TabIndex = 5
        Appearance.Options.UseFont = True
        AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        ClientSize = New System.Drawing.Size(1512, 830)
        ControlBox = False
        Controls.Add(Me.XtraScrollableControl22)
        Controls.Add(Me.barDockControlLeft)
        Controls.Add(Me.barDockControlRight)
        Controls.Add(Me.barDockControlBottom)
        Controls.Add(Me.barDockControlTop)
        Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        MinimizeBox = False
        Name = "frmEDresses"
        ShowInTaskbar = False
        StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Text = "Dresses"
        WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(tabAll, System.ComponentModel.ISupportInitialize).EndInit()
        tabAll.ResumeLayout(False)
        tabStyle.ResumeLayout(False)
        CType(grpLength, System.ComponentModel.ISupportInitialize).EndInit()
        grpLength.ResumeLayout(False)
        XtraScrollableControl59.ResumeLayout(False)
        CType(optSheathLength6.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(optSheathLength5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(optSheathLength4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(optSheathLength3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(optSheathLength2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(grpUClosure, System.ComponentModel.ISupportInitialize).EndInit()
        grpUClosure.ResumeLayout(False)
        XtraScrollableControl5.ResumeLayout(False)
        CType(optClosure0.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(optClosure1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(optClosure2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(optClosure5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(optClosure3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(grpArmscye, System.ComponentModel.ISupportInitialize).EndInit()
        grpArmscye.ResumeLayout(False)
        XtraScrollableControl2.ResumeLayout(False)
        CType(optBodiceStyle4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(optBodiceStyle3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(optBodiceStyle2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(optBodiceStyle1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(grpBClosure, System.ComponentModel.ISupportInitialize).EndInit()
        grpBClosure.ResumeLayout(False)
        XtraScrollableControl33.ResumeLayout(False)
        CType(optBClosure0.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(optBClosure3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(optBClosure1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(GroupControl48, System.ComponentModel.ISupportInitialize).EndInit()
        GroupControl48.ResumeLayout(False)
        CType(lstBNeckStyles, System.ComponentModel.ISupportInitialize).EndInit()
        CType(grpSkirts, System.ComponentModel.ISupportInitialize).EndInit()
        grpSkirts.ResumeLayout(False)
        CType(lstSkirtStyle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(GroupControl34, System.ComponentModel.ISupportInitialize).EndInit()
        GroupControl34.ResumeLayout(False)
        CType(lstFNeckStyles, System.ComponentModel.ISupportInitialize).EndInit()
        CType(grpHemSweep, System.ComponentModel.ISupportInitialize).EndInit()
        grpHemSweep.ResumeLayout(False)
        XtraScrollableControl13.ResumeLayout(False)
        CType(optHemSweep2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(optHemSweep1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(grpPic, System.ComponentModel.ISupportInitialize).EndInit()
        grpPic.ResumeLayout(False)
        CType(picStyle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(GroupControl22, System.ComponentModel.ISupportInitialize).EndInit()
        GroupControl22.ResumeLayout(False)
        CType(lstStyles, System.ComponentModel.ISupportInitialize).EndInit()
        CType(grpSideseam, System.ComponentModel.ISupportInitialize).EndInit()
        grpSideseam.ResumeLayout(False)
        XtraScrollableControl6.ResumeLayout(False)
        CType(optWaistFit2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(optWaistFit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        tabDarts.ResumeLayout(False)
        CType(grpBTorsoDarts, System.ComponentModel.ISupportInitialize).EndInit()
        grpBTorsoDarts.ResumeLayout(False)
        XtraScrollableControl17.ResumeLayout(False)
        CType(optBTorsoDarts1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(optBTorsoDarts0.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(grpFTorsoDarts, System.ComponentModel.ISupportInitialize).EndInit()
        grpFTorsoDarts.ResumeLayout(False)
        XtraScrollableControl16.ResumeLayout(False)
        CType(optFTorsoDarts1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(optFTorsoDarts0.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(GroupControl3, System.ComponentModel.ISupportInitialize).EndInit()
        GroupControl3.ResumeLayout(False)
        CType(lstBackDarts, System.ComponentModel.ISupportInitialize).EndInit()
        CType(grpFDartStyle, System.ComponentModel.ISupportInitialize).EndInit()
        grpFDartStyle.ResumeLayout(False)
        CType(optFTorsoDarts2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(optFTorsoDarts4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(cmbBTorsoDartPos.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(cmbShoulderDartPos.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(optFDartStyle2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(cmbBLDartLength.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(optBTorsoDarts2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(optFTorsoDarts3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(cmbBUDartLength.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(optBDartStyle2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(optBDartStyle0.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(cmbFLDartLength.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(optFDartStyle1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(optBTorsoDarts4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(optBDartStyle1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(optFDartStyle0.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(optBTorsoDarts3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(GroupControl10, System.ComponentModel.ISupportInitialize).EndInit()
        GroupControl10.ResumeLayout(False)
        CType(lstFrontDarts, System.ComponentModel.ISupportInitialize).EndInit()
        CType(GroupControl37, System.ComponentModel.ISupportInitialize).EndInit()
        GroupControl37.ResumeLayout(False)
        XtraScrollableControl36.ResumeLayout(False)
        XtraScrollableControl36.PerformLayout()
        CType(cmbDartPtHorz.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(cmbDartPtVert.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(GroupControl35, System.ComponentModel.ISupportInitialize).EndInit()
        GroupControl35.ResumeLayout(False)
        XtraScrollableControl34.ResumeLayout(False)
        XtraScrollableControl34.PerformLayout()
        CType(cmbBustCupAdj.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(cmbDartOverride.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(GroupControl36, System.ComponentModel.ISupportInitialize).EndInit()
        GroupControl36.ResumeLayout(False)
        XtraScrollableControl35.ResumeLayout(False)
        XtraScrollableControl35.PerformLayout()
        CType(cmbBShoulderDartLen.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(cmbFUDartLength.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        tabSleeve.ResumeLayout(False)
        CType(grpSlvPlacket, System.ComponentModel.ISupportInitialize).EndInit()
        grpSlvPlacket.ResumeLayout(False)
        XtraScrollableControl23.ResumeLayout(False)
        CType(optPlacket3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(optPlacket2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(optPlacket1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(optPlacket0.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        GroupControl2.ResumeLayout(False)
        CType(lstSleeveTreatment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(GroupControl49, System.ComponentModel.ISupportInitialize).EndInit()
        GroupControl49.ResumeLayout(False)
        CType(lstCuffStyles, System.ComponentModel.ISupportInitialize).EndInit()
        CType(GroupControl26, System.ComponentModel.ISupportInitialize).EndInit()
        GroupControl26.ResumeLayout(False)
        CType(lstSleeveStyles, System.ComponentModel.ISupportInitialize).EndInit()
        CType(grpSlvCap, System.ComponentModel.ISupportInitialize).EndInit()
        grpSlvCap.ResumeLayout(False)
        XtraScrollableControl25.ResumeLayout(False)
        XtraScrollableControl25.PerformLayout()
        CType(cmbSleeveGathers.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(cmbSleeveCapHeight.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(grpSlvSettings, System.ComponentModel.ISupportInitialize).EndInit()
        grpSlvSettings.ResumeLayout(False)
        XtraScrollableControl24.ResumeLayout(False)
        XtraScrollableControl24.PerformLayout()
        CType(cmbSleeveFlare.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(cmbSleeveElbowCir.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(cmbSleeveElbowDepth.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(cmbSleeveHemWidth.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(cmbSleeveHem.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(cmbSleeveCuffWidth.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(cmbSleeveCuffLength.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(cmbSleeveLength.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(grpSlvLength, System.ComponentModel.ISupportInitialize).EndInit()
        grpSlvLength.ResumeLayout(False)
        XtraScrollableControl19.ResumeLayout(False)
        CType(optSlvLength4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(optSlvLength3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(optSlvLength2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(optSlvLength1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(grpSlvHemShape, System.ComponentModel.ISupportInitialize).EndInit()
        grpSlvHemShape.ResumeLayout(False)
        XtraScrollableControl18.ResumeLayout(False)
        CType(optSleeveHemShape4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(optSleeveHemShape3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(optSleeveHemShape2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(optSleeveHemShape1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(grpSlvUnderarm, System.ComponentModel.ISupportInitialize).EndInit()
        grpSlvUnderarm.ResumeLayout(False)
        XtraScrollableControl14.ResumeLayout(False)
        CType(chkSleeveGusset.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(optUnderarmSeam6.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(optUnderarmSeam5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(optUnderarmSeam4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(optUnderarmSeam3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(optUnderarmSeam2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(optUnderarmSeam1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        tabCollar.ResumeLayout(False)
        CType(GroupControl32, System.ComponentModel.ISupportInitialize).EndInit()
        GroupControl32.ResumeLayout(False)
        CType(lstCollarStyles, System.ComponentModel.ISupportInitialize).EndInit()
        CType(grpCollarSettings, System.ComponentModel.ISupportInitialize).EndInit()
        grpCollarSettings.ResumeLayout(False)
        XtraScrollableControl30.ResumeLayout(False)
        XtraScrollableControl30.PerformLayout()
        CType(cmbCollar.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(cmbCollarSpread.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(cmbCollarPoints.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        tabPocket.ResumeLayout(False)
        CType(optLPocket11.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        GroupControl1.ResumeLayout(False)
        XtraScrollableControl61.ResumeLayout(False)
        XtraScrollableControl61.PerformLayout()
        CType(cmbPktWidth1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(cmbPktHeight1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(cmbPocket1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(cmbPktWidth2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(cmbPktHeight2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(cmbPocket8.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(cmbPocket2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(cmbPktWidth3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(cmbPktHeight8.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(cmbPktHeight3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(cmbPktWidth8.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(cmbPocket7.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(cmbPocket3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(cmbPktWidth4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(cmbPktHeight7.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(cmbPktHeight4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(cmbPktWidth7.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(cmbPocket6.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(cmbPocket4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(cmbPktWidth5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(cmbPktHeight6.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(cmbPktHeight5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(cmbPktWidth6.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(cmbPocket5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(optLPocket9.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(optLPocket10.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(GroupControl33, System.ComponentModel.ISupportInitialize).EndInit()
        GroupControl33.ResumeLayout(False)
        XtraScrollableControl32.ResumeLayout(False)
        XtraScrollableControl32.PerformLayout()
        CType(optLPocket8.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(optLPocket3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(optLPocket2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(optLPocket1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(optLPocket0.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(cmbLPocketHeight.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(cmbPktBag.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(cmbPktDepth.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(cmbPktOpen.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(optLPocket4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(optLPocket5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(optLPocket6.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(optLPocket7.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        tabDetails.ResumeLayout(False)
        CType(grpPantWaist, System.ComponentModel.ISupportInitialize).EndInit()
        grpPantWaist.ResumeLayout(False)
        XtraScrollableControl10.ResumeLayout(False)
        CType(optWaist12.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(optWaist3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(grpBelted, System.ComponentModel.ISupportInitialize).EndInit()
        grpBelted.ResumeLayout(False)
        XtraScrollableControl26.ResumeLayout(False)
        CType(chkBeltFront.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(GroupControl39, System.ComponentModel.ISupportInitialize).EndInit()
        GroupControl39.ResumeLayout(False)
        XtraScrollableControl75.ResumeLayout(False)
        CType(optHem10.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(optHem8.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(optHem0.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(optHem9.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(optHem2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(optHem1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(optHem7.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(GroupControl12, System.ComponentModel.ISupportInitialize).EndInit()
        GroupControl12.ResumeLayout(False)
        XtraScrollableControl11.ResumeLayout(False)
        CType(optTrim5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(optTrim1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(optTrim4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(optTrim3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(optTrim2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(GroupControl25, System.ComponentModel.ISupportInitialize).EndInit()
        GroupControl25.ResumeLayout(False)
        XtraScrollableControl3.ResumeLayout(False)
        CType(optPanelStyle3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(optPanelStyle2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(optPanelStyle1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(grpBWaistStyle, System.ComponentModel.ISupportInitialize).EndInit()
        grpBWaistStyle.ResumeLayout(False)
        XtraScrollableControl68.ResumeLayout(False)
        CType(optBWaistStyle2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(optBWaistStyle1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(GroupControl5, System.ComponentModel.ISupportInitialize).EndInit()
        GroupControl5.ResumeLayout(False)
        XtraScrollableControl49.ResumeLayout(False)
        CType(optTiers3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(optTiers2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(optTiers1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(grpFWaistStyle, System.ComponentModel.ISupportInitialize).EndInit()
        grpFWaistStyle.ResumeLayout(False)
        XtraScrollableControl67.ResumeLayout(False)
        CType(optFWaistStyle2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(optFWaistStyle1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(GroupControl6, System.ComponentModel.ISupportInitialize).EndInit()
        GroupControl6.ResumeLayout(False)
        XtraScrollableControl48.ResumeLayout(False)
        CType(optInsetPanel3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(optInsetPanel2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(optInsetPanel1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(grpYokes, System.ComponentModel.ISupportInitialize).EndInit()
        grpYokes.ResumeLayout(False)
        XtraScrollableControl7.ResumeLayout(False)
        CType(optYokeStyle3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(optYokeStyle2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        tabSettings.ResumeLayout(False)
        CType(GroupControl13, System.ComponentModel.ISupportInitialize).EndInit()
        GroupControl13.ResumeLayout(False)
        XtraScrollableControl15.ResumeLayout(False)
        CType(cmbStretch.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(grpPantSettings, System.ComponentModel.ISupportInitialize).EndInit()
        grpPantSettings.ResumeLayout(False)
        XtraScrollableControl20.ResumeLayout(False)
        XtraScrollableControl20.PerformLayout()
        CType(cmbWaistband.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(cmbKneeDepth.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(cmbHemCir.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(cmbPantLength.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(GroupControl19, System.ComponentModel.ISupportInitialize).EndInit()
        GroupControl19.ResumeLayout(False)
        XtraScrollableControl42.ResumeLayout(False)
        XtraScrollableControl42.PerformLayout()
        CType(seBArmLeftRight.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(seFArmLeftRight.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(seBArmUpDown.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(seFArmUpDown.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(barTools, System.ComponentModel.ISupportInitialize).EndInit()
        CType(RepositoryItemCalcEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(GroupControl14, System.ComponentModel.ISupportInitialize).EndInit()
        GroupControl14.ResumeLayout(False)
        XtraScrollableControl41.ResumeLayout(False)
        XtraScrollableControl41.PerformLayout()
        CType(seBNeckLeftRight.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(seFNeckLeftRight.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(seBNeckUpDown.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(seFNeckUpDown.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(GroupControl44, System.ComponentModel.ISupportInitialize).EndInit()
        GroupControl44.ResumeLayout(False)
        XtraScrollableControl43.ResumeLayout(False)
        XtraScrollableControl43.PerformLayout()
        CType(cmbHipEase.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(cmbChestEase.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(cmbWaistEase.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(GroupControl43, System.ComponentModel.ISupportInitialize).EndInit()
        GroupControl43.ResumeLayout(False)
        XtraScrollableControl44.ResumeLayout(False)
        XtraScrollableControl44.PerformLayout()
        CType(cmbHem.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(cmbFacings.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(cmbSeams.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(GroupControl45, System.ComponentModel.ISupportInitialize).EndInit()
        GroupControl45.ResumeLayout(False)
        XtraScrollableControl47.ResumeLayout(False)
        XtraScrollableControl47.PerformLayout()
        CType(cmbSideHipPoint.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(cmbSideWaistPoint.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(cmbSideArmPoint.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(GroupControl8, System.ComponentModel.ISupportInitialize).EndInit()
        GroupControl8.ResumeLayout(False)
        XtraScrollableControl54.ResumeLayout(False)
        XtraScrollableControl54.PerformLayout()
        CType(cmbFlare.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(cmbHipDepth.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(cmbLYokeDepth.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(cmbSkirtGathers.Properties, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

End Class
