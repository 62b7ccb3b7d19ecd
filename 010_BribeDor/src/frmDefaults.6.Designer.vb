Partial Class frmDefaults
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart7()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDefaults))
        Dim SlideFadeTransition3 As DevExpress.Utils.Animation.SlideFadeTransition = New DevExpress.Utils.Animation.SlideFadeTransition()
        Me.GroupControl1.AppearanceCaption.Options.UseFont = True
        Me.GroupControl1.Controls.Add(Me.XtraScrollableControl1)
        Me.GroupControl1.Location = New System.Drawing.Point(21, 169)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(227, 100)
        Me.GroupControl1.TabIndex = 56
        Me.GroupControl1.Text = "Sleeve Overlay Settings"
        '
        'XtraScrollableControl1
        '
        Me.XtraScrollableControl1.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl1.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl1.Controls.Add(Me.Label2)
        Me.XtraScrollableControl1.Controls.Add(Me.cmbShellSleeveHemCir)
        Me.XtraScrollableControl1.Controls.Add(Me.Label3)
        Me.XtraScrollableControl1.Controls.Add(Me.cmbShellSleeveLength)
        Me.XtraScrollableControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl1.Location = New System.Drawing.Point(2, 22)
        Me.XtraScrollableControl1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl1.Name = "XtraScrollableControl1"
        Me.XtraScrollableControl1.Size = New System.Drawing.Size(223, 76)
        Me.XtraScrollableControl1.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(6, 19)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(122, 14)
        Me.Label2.TabIndex = 54
        Me.Label2.Text = "Underarm Length:"
        '
        'cmbShellSleeveHemCir
        '
        Me.cmbShellSleeveHemCir.Location = New System.Drawing.Point(140, 43)
        Me.cmbShellSleeveHemCir.Name = "cmbShellSleeveHemCir"
        Me.cmbShellSleeveHemCir.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbShellSleeveHemCir.Properties.Appearance.Options.UseFont = True
        Me.cmbShellSleeveHemCir.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbShellSleeveHemCir.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbShellSleeveHemCir.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbShellSleeveHemCir.Properties.DropDownRows = 15
        Me.cmbShellSleeveHemCir.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbShellSleeveHemCir.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbShellSleeveHemCir.Size = New System.Drawing.Size(73, 22)
        Me.cmbShellSleeveHemCir.TabIndex = 53
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(6, 46)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(133, 14)
        Me.Label3.TabIndex = 55
        Me.Label3.Text = "Hem Circumference:"
        '
        'cmbShellSleeveLength
        '
        Me.cmbShellSleeveLength.Location = New System.Drawing.Point(139, 16)
        Me.cmbShellSleeveLength.Name = "cmbShellSleeveLength"
        Me.cmbShellSleeveLength.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbShellSleeveLength.Properties.Appearance.Options.UseFont = True
        Me.cmbShellSleeveLength.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.cmbShellSleeveLength.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbShellSleeveLength.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbShellSleeveLength.Properties.DropDownRows = 15
        Me.cmbShellSleeveLength.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbShellSleeveLength.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbShellSleeveLength.Size = New System.Drawing.Size(73, 22)
        Me.cmbShellSleeveLength.TabIndex = 52
        '
        'tabNotes
        '
        Me.tabNotes.Controls.Add(Me.GroupControl8)
        Me.tabNotes.ImageOptions.Image = CType(resources.GetObject("tabNotes.ImageOptions.Image"), System.Drawing.Image)
        Me.tabNotes.Name = "tabNotes"
        Me.tabNotes.Size = New System.Drawing.Size(746, 554)
        Me.tabNotes.Text = "Notes"
        '
        'GroupControl8
        '
        Me.GroupControl8.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl8.AppearanceCaption.Options.UseFont = True
        Me.GroupControl8.Controls.Add(Me.rtfNotes)
        Me.GroupControl8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControl8.Location = New System.Drawing.Point(0, 0)
        Me.GroupControl8.Name = "GroupControl8"
        Me.GroupControl8.Size = New System.Drawing.Size(746, 554)
        Me.GroupControl8.TabIndex = 84
        '
        'rtfNotes
        '
        Me.rtfNotes.BackColor = System.Drawing.Color.White
        Me.rtfNotes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtfNotes.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rtfNotes.Location = New System.Drawing.Point(2, 22)
        Me.rtfNotes.Name = "rtfNotes"
        Me.rtfNotes.Size = New System.Drawing.Size(742, 530)
        Me.rtfNotes.TabIndex = 112
        Me.rtfNotes.Text = ""
        '
        'GroupControl5
        '
        Me.GroupControl5.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl5.Appearance.Options.UseBackColor = True
        Me.GroupControl5.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl5.AppearanceCaption.Options.UseFont = True
        Me.GroupControl5.Controls.Add(Me.XtraScrollableControl4)
        Me.GroupControl5.Location = New System.Drawing.Point(10, 20)
        Me.GroupControl5.Name = "GroupControl5"
        Me.GroupControl5.Size = New System.Drawing.Size(249, 79)
        Me.GroupControl5.TabIndex = 24
        Me.GroupControl5.Text = "Chart Options"
        '
        'XtraScrollableControl4
        '
        Me.XtraScrollableControl4.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl4.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl4.Controls.Add(Me.optSetDefaults1)
        Me.XtraScrollableControl4.Controls.Add(Me.optSetDefaults2)
        Me.XtraScrollableControl4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl4.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl4.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl4.Name = "XtraScrollableControl4"
        Me.XtraScrollableControl4.Size = New System.Drawing.Size(245, 54)
        Me.XtraScrollableControl4.TabIndex = 0
        '
        'optSetDefaults1
        '
        Me.optSetDefaults1.EditValue = True
        Me.optSetDefaults1.Location = New System.Drawing.Point(14, 4)
        Me.optSetDefaults1.Name = "optSetDefaults1"
        Me.optSetDefaults1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.optSetDefaults1.Properties.Appearance.Options.UseFont = True
        Me.optSetDefaults1.Properties.Caption = "Save for this chart only"
        Me.optSetDefaults1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optSetDefaults1.Properties.RadioGroupIndex = 1
        Me.optSetDefaults1.Size = New System.Drawing.Size(196, 20)
        Me.optSetDefaults1.TabIndex = 20
        Me.optSetDefaults1.Tag = "1"
        '
        'optSetDefaults2
        '
        Me.optSetDefaults2.Location = New System.Drawing.Point(14, 27)
        Me.optSetDefaults2.Name = "optSetDefaults2"
        Me.optSetDefaults2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.optSetDefaults2.Properties.Appearance.Options.UseFont = True
        Me.optSetDefaults2.Properties.Caption = "Save for all future charts"
        Me.optSetDefaults2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optSetDefaults2.Properties.RadioGroupIndex = 1
        Me.optSetDefaults2.Size = New System.Drawing.Size(195, 20)
        Me.optSetDefaults2.TabIndex = 21
        Me.optSetDefaults2.TabStop = False
        Me.optSetDefaults2.Tag = "2"
        '
        'lblChart
        '
        Me.lblChart.Appearance.BackColor = System.Drawing.Color.White
        Me.lblChart.Appearance.Options.UseBackColor = True
        Me.lblChart.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblChart.AppearanceCaption.Options.UseFont = True
        Me.lblChart.Controls.Add(Me.scrollGarments)
        Me.lblChart.Location = New System.Drawing.Point(292, 20)
        Me.lblChart.Name = "lblChart"
        Me.lblChart.Size = New System.Drawing.Size(319, 79)
        Me.lblChart.TabIndex = 16
        Me.lblChart.Text = "Save defaults for:"
        '
        'scrollGarments
        '
        Me.scrollGarments.Appearance.BackColor = System.Drawing.Color.White
        Me.scrollGarments.Appearance.Options.UseBackColor = True
        Me.scrollGarments.Controls.Add(Me.chkGarment1)
        Me.scrollGarments.Controls.Add(Me.chkGarment4)
        Me.scrollGarments.Controls.Add(Me.chkGarment5)
        Me.scrollGarments.Controls.Add(Me.chkGarment2)
        Me.scrollGarments.Controls.Add(Me.chkGarment3)
        Me.scrollGarments.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scrollGarments.Location = New System.Drawing.Point(2, 23)
        Me.scrollGarments.LookAndFeel.UseDefaultLookAndFeel = False
        Me.scrollGarments.Name = "scrollGarments"
        Me.scrollGarments.Size = New System.Drawing.Size(315, 54)
        Me.scrollGarments.TabIndex = 1
        '
        'chkGarment1
        '
        Me.chkGarment1.Location = New System.Drawing.Point(23, 2)
        Me.chkGarment1.Name = "chkGarment1"
        Me.chkGarment1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.chkGarment1.Properties.Appearance.Options.UseFont = True
        Me.chkGarment1.Properties.Caption = "Fitting"
        Me.chkGarment1.Size = New System.Drawing.Size(75, 20)
        Me.chkGarment1.TabIndex = 58
        Me.chkGarment1.TabStop = False
        Me.chkGarment1.Tag = "1"
        '
        'chkGarment4
        '
        Me.chkGarment4.Location = New System.Drawing.Point(116, 25)
        Me.chkGarment4.Name = "chkGarment4"
        Me.chkGarment4.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.chkGarment4.Properties.Appearance.Options.UseFont = True
        Me.chkGarment4.Properties.Caption = "Jumpsuits"
        Me.chkGarment4.Size = New System.Drawing.Size(90, 20)
        Me.chkGarment4.TabIndex = 26
        Me.chkGarment4.TabStop = False
        Me.chkGarment4.Tag = "4"
        '
        'chkGarment5
        '
        Me.chkGarment5.Location = New System.Drawing.Point(212, 2)
        Me.chkGarment5.Name = "chkGarment5"
        Me.chkGarment5.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.chkGarment5.Properties.Appearance.Options.UseFont = True
        Me.chkGarment5.Properties.Caption = "Pants"
        Me.chkGarment5.Size = New System.Drawing.Size(68, 20)
        Me.chkGarment5.TabIndex = 27
        Me.chkGarment5.TabStop = False
        Me.chkGarment5.Tag = "5"
        '
        'chkGarment2
        '
        Me.chkGarment2.Location = New System.Drawing.Point(23, 25)
        Me.chkGarment2.Name = "chkGarment2"
        Me.chkGarment2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.chkGarment2.Properties.Appearance.Options.UseFont = True
        Me.chkGarment2.Properties.Caption = "Shirts"
        Me.chkGarment2.Size = New System.Drawing.Size(75, 20)
        Me.chkGarment2.TabIndex = 22
        Me.chkGarment2.TabStop = False
        Me.chkGarment2.Tag = "2"
        '
        'chkGarment3
        '
        Me.chkGarment3.Location = New System.Drawing.Point(116, 2)
        Me.chkGarment3.Name = "chkGarment3"
        Me.chkGarment3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.chkGarment3.Properties.Appearance.Options.UseFont = True
        Me.chkGarment3.Properties.Caption = "Jackets"
        Me.chkGarment3.Size = New System.Drawing.Size(90, 20)
        Me.chkGarment3.TabIndex = 23
        Me.chkGarment3.TabStop = False
        Me.chkGarment3.Tag = "3"
        '
        'GroupControl18
        '
        Me.GroupControl18.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl18.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl18.Appearance.Options.UseBackColor = True
        Me.GroupControl18.Appearance.Options.UseFont = True
        Me.GroupControl18.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl18.AppearanceCaption.Options.UseFont = True
        Me.GroupControl18.Controls.Add(Me.webDefault)
        Me.GroupControl18.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControl18.Location = New System.Drawing.Point(0, 0)
        Me.GroupControl18.Name = "GroupControl18"
        Me.GroupControl18.Size = New System.Drawing.Size(558, 655)
        Me.GroupControl18.TabIndex = 17
        '
        'webDefault
        '
        Me.webDefault.Dock = System.Windows.Forms.DockStyle.Fill
        Me.webDefault.IsWebBrowserContextMenuEnabled = False
        Me.webDefault.Location = New System.Drawing.Point(2, 22)
        Me.webDefault.MinimumSize = New System.Drawing.Size(20, 19)
        Me.webDefault.Name = "webDefault"
        Me.webDefault.Size = New System.Drawing.Size(554, 631)
        Me.webDefault.TabIndex = 0
        '
        'tabSummary
        '
        Me.tabSummary.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabSummary.Appearance.Options.UseFont = True
        Me.tabSummary.AppearancePage.Header.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.tabSummary.AppearancePage.Header.Options.UseFont = True
        Me.tabSummary.Location = New System.Drawing.Point(771, 20)
        Me.tabSummary.Name = "tabSummary"
        Me.tabSummary.SelectedTabPage = Me.tabDesc
        Me.tabSummary.Size = New System.Drawing.Size(560, 699)
        Me.tabSummary.TabIndex = 20
        Me.tabSummary.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.tabDesc, Me.tabPreferences})
        Me.tabSummary.Transition.AllowTransition = DevExpress.Utils.DefaultBoolean.[True]
        Me.tabSummary.Transition.TransitionType = SlideFadeTransition3
        '
        'tabDesc
        '
        Me.tabDesc.Controls.Add(Me.webPrint)
        Me.tabDesc.Controls.Add(Me.GroupControl18)
        Me.tabDesc.ImageOptions.Image = CType(resources.GetObject("tabDesc.ImageOptions.Image"), System.Drawing.Image)
        Me.tabDesc.Name = "tabDesc"
        Me.tabDesc.Size = New System.Drawing.Size(558, 655)
        Me.tabDesc.Text = "Setting Description"
        '
        'webPrint
        '
        Me.webPrint.Location = New System.Drawing.Point(921, 57)
        Me.webPrint.MinimumSize = New System.Drawing.Size(20, 19)
        Me.webPrint.Name = "webPrint"
        Me.webPrint.Size = New System.Drawing.Size(73, 45)
        Me.webPrint.TabIndex = 116
        Me.webPrint.Visible = False
        '
        'tabPreferences
        '
        Me.tabPreferences.Controls.Add(Me.rtfDefaults)
        Me.tabPreferences.ImageOptions.Image = CType(resources.GetObject("tabPreferences.ImageOptions.Image"), System.Drawing.Image)
        Me.tabPreferences.Name = "tabPreferences"
        Me.tabPreferences.Size = New System.Drawing.Size(558, 655)
        Me.tabPreferences.Text = "Defaults Summary"
        '
        'rtfDefaults
        '
        Me.rtfDefaults.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtfDefaults.Location = New System.Drawing.Point(0, 0)
        Me.rtfDefaults.MenuManager = Me.barTools
        Me.rtfDefaults.Name = "rtfDefaults"
        Me.rtfDefaults.Options.HorizontalRuler.Visibility = DevExpress.XtraRichEdit.RichEditRulerVisibility.Hidden
        Me.rtfDefaults.Options.HorizontalScrollbar.Visibility = DevExpress.XtraRichEdit.RichEditScrollbarVisibility.Hidden
        Me.rtfDefaults.Options.VerticalRuler.Visibility = DevExpress.XtraRichEdit.RichEditRulerVisibility.Hidden
        Me.rtfDefaults.Size = New System.Drawing.Size(558, 655)
        Me.rtfDefaults.TabIndex = 374
        '
        'PrintingSystem1
        '
        Me.PrintingSystem1.Links.AddRange(New Object() {Me.PrintableComponentLink1})
        '
        'PrintableComponentLink1
        '
        Me.PrintableComponentLink1.PrintingSystemBase = Me.PrintingSystem1
        '
        'XtraScrollableControl16
        '
        Me.XtraScrollableControl16.Controls.Add(Me.tabAll)
        Me.XtraScrollableControl16.Controls.Add(Me.lblChart)
        Me.XtraScrollableControl16.Controls.Add(Me.tabSummary)
        Me.XtraScrollableControl16.Controls.Add(Me.GroupControl5)
        Me.XtraScrollableControl16.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl16.Location = New System.Drawing.Point(0, 49)
        Me.XtraScrollableControl16.Name = "XtraScrollableControl16"
        Me.XtraScrollableControl16.Size = New System.Drawing.Size(1345, 724)
        Me.XtraScrollableControl16.TabIndex = 187
        '
        'frmDefaults
        '
        Me.Appearance.BackColor = System.Drawing.Color.White
        Me.Appearance.Options.UseBackColor = True
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1345, 773)
        Me.ControlBox = False
        Me.Controls.Add(Me.XtraScrollableControl16)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.Font = New System.Drawing.Font("Verdana", 8.0!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.IconOptions.Icon = CType(resources.GetObject("frmDefaults.IconOptions.Icon"), System.Drawing.Icon)
        Me.MinimizeBox = False
        Me.Name = "frmDefaults"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Default Settings"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.tabAll, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabAll.ResumeLayout(False)
        Me.tabGeneral.ResumeLayout(False)
        CType(Me.GroupControl23, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl23.ResumeLayout(False)
        Me.XtraScrollableControl23.ResumeLayout(False)
        Me.XtraScrollableControl23.PerformLayout()
        CType(Me.cmbCollar.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl22, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl22.ResumeLayout(False)
        Me.XtraScrollableControl22.ResumeLayout(False)
        Me.XtraScrollableControl22.PerformLayout()
        CType(Me.cmbSleeveCapHeight.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbSleeveCuffWidth.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbSleeveElbowDepth.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbSleeveElbowCirc.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbSleeveCuffLength.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbSleeveHemWidth.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl20, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl20.ResumeLayout(False)
        Me.XtraScrollableControl20.ResumeLayout(False)
        Me.XtraScrollableControl20.PerformLayout()
        CType(Me.cmbPktBag.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbPktDepth.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbPktOpen.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl42, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl42.ResumeLayout(False)
        Me.XtraScrollableControl41.ResumeLayout(False)
        Me.XtraScrollableControl41.PerformLayout()
        CType(Me.cmbNeckSplit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbNeckPoint.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbNeckWidth.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbBNeckDepth.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbFNeckDepth.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl17, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl17.ResumeLayout(False)
        Me.XtraScrollableControl18.ResumeLayout(False)
        Me.XtraScrollableControl18.PerformLayout()
        CType(Me.cmbHem.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbFacings.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbSeams.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl44, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl44.ResumeLayout(False)
        Me.XtraScrollableControl43.ResumeLayout(False)
        Me.XtraScrollableControl43.PerformLayout()
        CType(Me.chkZeroEase.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbCrotchEase.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbHipEase.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbWaistEase.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbChestEase.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl14, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl14.ResumeLayout(False)
        Me.XtraScrollableControl13.ResumeLayout(False)
        Me.XtraScrollableControl13.PerformLayout()
        CType(Me.seBArmLeftRight.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.seFArmLeftRight.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.seBArmUpDown.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.seFArmUpDown.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.barTools, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl46, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl46.ResumeLayout(False)
        Me.XtraScrollableControl45.ResumeLayout(False)
        Me.XtraScrollableControl45.PerformLayout()
        CType(Me.cmbShoulderPoint.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbSideArmPoint.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbTummyAdj.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbShoulderHeight.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbArmhole.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabDarts.ResumeLayout(False)
        CType(Me.GroupControl25, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl25.ResumeLayout(False)
        Me.XtraScrollableControl25.ResumeLayout(False)
        Me.XtraScrollableControl25.PerformLayout()
        CType(Me.cmbDartWidth.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl13, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl13.ResumeLayout(False)
        Me.XtraScrollableControl51.ResumeLayout(False)
        CType(Me.optBWaistDarts3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optBWaistDarts2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optBWaistDarts1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl15, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl15.ResumeLayout(False)
        Me.XtraScrollableControl52.ResumeLayout(False)
        CType(Me.optFWaistDarts0.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optFWaistDarts3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optFWaistDarts2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optFWaistDarts1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpUBDarts, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpUBDarts.ResumeLayout(False)
        Me.XtraScrollableControl15.ResumeLayout(False)
        CType(Me.optBDarts4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optBDarts3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optBDarts2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optBDarts1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optBDarts0.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl10, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl10.ResumeLayout(False)
        Me.XtraScrollableControl12.ResumeLayout(False)
        CType(Me.optBTorsoDarts2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optBTorsoDarts1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optBTorsoDarts0.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl11, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl11.ResumeLayout(False)
        Me.XtraScrollableControl14.ResumeLayout(False)
        CType(Me.optFTorsoDarts2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optFTorsoDarts1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optFTorsoDarts0.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl7.ResumeLayout(False)
        Me.XtraScrollableControl6.ResumeLayout(False)
        Me.XtraScrollableControl6.PerformLayout()
        CType(Me.cmbBDartPosition.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbFDartPosition.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl37, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl37.ResumeLayout(False)
        Me.XtraScrollableControl36.ResumeLayout(False)
        Me.XtraScrollableControl36.PerformLayout()
        CType(Me.cmbFTorsoDartPosition.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbBTorsoDartPosition.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl36, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl36.ResumeLayout(False)
        Me.XtraScrollableControl35.ResumeLayout(False)
        Me.XtraScrollableControl35.PerformLayout()
        CType(Me.cmbBShoulderDartLen.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbBLDartLength.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbBUDartLength.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbFLDartLength.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbFUDartLength.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabPants.ResumeLayout(False)
        CType(Me.GroupControl24, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl24.ResumeLayout(False)
        Me.XtraScrollableControl24.ResumeLayout(False)
        Me.XtraScrollableControl24.PerformLayout()
        CType(Me.seBPantLeftRight.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.seFPantLeftRight.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.seBPantUpDown.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.seFPantUpDown.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl19, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl19.ResumeLayout(False)
        Me.XtraScrollableControl19.ResumeLayout(False)
        CType(Me.optPantCut4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optPantCut3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optPantCut2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optPantCut1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkSquareCut.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl21, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl21.ResumeLayout(False)
        Me.XtraScrollableControl21.ResumeLayout(False)
        Me.XtraScrollableControl21.PerformLayout()
        CType(Me.cmbCfExtension.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbCbExtension.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbPantFlare.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbWaistband.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbKneeWidth.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbKneeDepth.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpBCrotch, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpBCrotch.ResumeLayout(False)
        Me.XtraScrollableControl10.ResumeLayout(False)
        CType(Me.chkWildCut.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        Me.XtraScrollableControl49.ResumeLayout(False)
        Me.XtraScrollableControl49.PerformLayout()
        CType(Me.cmbPantHemMove.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbHipDepth.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbBCrotchExt.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbFCrotchExt.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbHipShape.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbSsDrop.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbLowWaist.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbCbDrop.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbCfDrop.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbSsMove.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabHemline.ResumeLayout(False)
        CType(Me.GroupControl6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl6.ResumeLayout(False)
        Me.XtraScrollableControl8.ResumeLayout(False)
        CType(Me.optSlvLength4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optSlvLength3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optSlvLength2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optSlvLength1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbSleeveThreeHem.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbSleeveElbowHem.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbSleeveShortHem.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbSleeveWristHem.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbSleeveWrist.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbSleeveThree.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbSleeveElbowLen.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbSleeveShort.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl9, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl9.ResumeLayout(False)
        Me.XtraScrollableControl9.ResumeLayout(False)
        CType(Me.optPantLength5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbPantAnkleHem.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optPantLength4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optPantLength3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbPantAnkle.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optPantLength2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optPantLength1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbPantKneeHem.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbPantBermudaHem.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbPantShortsHem.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbPantCapriHem.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbPantCapri.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbPantKnee.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbPantBermuda.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbPantShorts.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabOverlay.ResumeLayout(False)
        Me.tabOverlay.PerformLayout()
        CType(Me.cmbShoulderLength.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl4.ResumeLayout(False)
        Me.XtraScrollableControl3.ResumeLayout(False)
        Me.XtraScrollableControl3.PerformLayout()
        CType(Me.cmbShellLength.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl3.ResumeLayout(False)
        Me.XtraScrollableControl2.ResumeLayout(False)
        Me.XtraScrollableControl2.PerformLayout()
        CType(Me.cmbShellKneeWidth.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbShellPantHemCir.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbShellKneeDepth.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbShellPantLength.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        Me.XtraScrollableControl1.ResumeLayout(False)
        Me.XtraScrollableControl1.PerformLayout()
        CType(Me.cmbShellSleeveHemCir.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbShellSleeveLength.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabNotes.ResumeLayout(False)
        CType(Me.GroupControl8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl8.ResumeLayout(False)
        CType(Me.GroupControl5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl5.ResumeLayout(False)
        Me.XtraScrollableControl4.ResumeLayout(False)
        CType(Me.optSetDefaults1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optSetDefaults2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblChart, System.ComponentModel.ISupportInitialize).EndInit()
        Me.lblChart.ResumeLayout(False)
        Me.scrollGarments.ResumeLayout(False)
        CType(Me.chkGarment1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkGarment4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkGarment5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkGarment2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkGarment3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl18, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl18.ResumeLayout(False)
        CType(Me.tabSummary, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabSummary.ResumeLayout(False)
        Me.tabDesc.ResumeLayout(False)
        Me.tabPreferences.ResumeLayout(False)
        CType(Me.PrintingSystem1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraScrollableControl16.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
