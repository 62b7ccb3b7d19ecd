Partial Class frmStyles
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmStyles))
        Me.tabPatterns.ImageOptions.Image = CType(resources.GetObject("tabPatterns.ImageOptions.Image"), System.Drawing.Image)
        Me.tabPatterns.Name = "tabPatterns"
        Me.tabPatterns.Size = New System.Drawing.Size(890, 773)
        Me.tabPatterns.Text = "Patterns"
        '
        'XtraScrollableControl10
        '
        Me.XtraScrollableControl10.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl10.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl10.Controls.Add(Me.TableLayoutPanel2)
        Me.XtraScrollableControl10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl10.Location = New System.Drawing.Point(0, 0)
        Me.XtraScrollableControl10.Name = "XtraScrollableControl10"
        Me.XtraScrollableControl10.Size = New System.Drawing.Size(890, 773)
        Me.XtraScrollableControl10.TabIndex = 332
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 2
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 336.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.XtraScrollableControl11, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.GroupControl9, 1, 0)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 1
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(890, 773)
        Me.TableLayoutPanel2.TabIndex = 324
        '
        'XtraScrollableControl11
        '
        Me.XtraScrollableControl11.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl11.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl11.Controls.Add(Me.CAD1)
        Me.XtraScrollableControl11.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl11.Location = New System.Drawing.Point(3, 3)
        Me.XtraScrollableControl11.LookAndFeel.SkinName = "MySkin_Silver"
        Me.XtraScrollableControl11.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl11.Name = "XtraScrollableControl11"
        Me.XtraScrollableControl11.Size = New System.Drawing.Size(548, 767)
        Me.XtraScrollableControl11.TabIndex = 324
        '
        'CAD1
        '
        Me.CAD1.BackColor = System.Drawing.Color.White
        Me.CAD1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CAD1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CAD1.Location = New System.Drawing.Point(0, 0)
        Me.CAD1.Margin = New System.Windows.Forms.Padding(4)
        Me.CAD1.Name = "CAD1"
        Me.CAD1.Size = New System.Drawing.Size(548, 767)
        Me.CAD1.TabIndex = 96
        '
        'GroupControl9
        '
        Me.GroupControl9.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl9.Appearance.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GroupControl9.Appearance.Options.UseBackColor = True
        Me.GroupControl9.Appearance.Options.UseFont = True
        Me.GroupControl9.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl9.AppearanceCaption.Options.UseFont = True
        Me.GroupControl9.Controls.Add(Me.tvPatterns)
        Me.GroupControl9.Controls.Add(Me.chkShowDetails)
        Me.GroupControl9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControl9.Location = New System.Drawing.Point(557, 3)
        Me.GroupControl9.Name = "GroupControl9"
        Me.GroupControl9.Size = New System.Drawing.Size(330, 767)
        Me.GroupControl9.TabIndex = 323
        Me.GroupControl9.Text = "Pattern Details"
        '
        'tvPatterns
        '
        Me.tvPatterns.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tvPatterns.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tvPatterns.ImageIndex = 0
        Me.tvPatterns.ImageList = Me.imgPatterns
        Me.tvPatterns.Location = New System.Drawing.Point(2, 25)
        Me.tvPatterns.Name = "tvPatterns"
        Me.tvPatterns.SelectedImageIndex = 0
        Me.tvPatterns.Size = New System.Drawing.Size(326, 740)
        Me.tvPatterns.TabIndex = 328
        '
        'imgPatterns
        '
        Me.imgPatterns.ImageStream = CType(resources.GetObject("imgPatterns.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgPatterns.TransparentColor = System.Drawing.Color.Transparent
        Me.imgPatterns.Images.SetKeyName(0, "B0.png")
        Me.imgPatterns.Images.SetKeyName(1, "B1.png")
        Me.imgPatterns.Images.SetKeyName(2, "B2.png")
        Me.imgPatterns.Images.SetKeyName(3, "B3.png")
        Me.imgPatterns.Images.SetKeyName(4, "B4.png")
        Me.imgPatterns.Images.SetKeyName(5, "B5.png")
        Me.imgPatterns.Images.SetKeyName(6, "B6.png")
        Me.imgPatterns.Images.SetKeyName(7, "B7.png")
        Me.imgPatterns.Images.SetKeyName(8, "B8.png")
        Me.imgPatterns.Images.SetKeyName(9, "B9.png")
        Me.imgPatterns.Images.SetKeyName(10, "B10.png")
        Me.imgPatterns.Images.SetKeyName(11, "B11.png")
        '
        'chkShowDetails
        '
        Me.chkShowDetails.EditValue = True
        Me.chkShowDetails.Location = New System.Drawing.Point(186, 2)
        Me.chkShowDetails.Name = "chkShowDetails"
        Me.chkShowDetails.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkShowDetails.Properties.Appearance.Options.UseFont = True
        Me.chkShowDetails.Properties.Caption = "Show Details"
        Me.chkShowDetails.Size = New System.Drawing.Size(102, 20)
        Me.chkShowDetails.TabIndex = 292
        Me.chkShowDetails.TabStop = False
        Me.chkShowDetails.Tag = "6"
        '
        'tabSummary
        '
        Me.tabSummary.Controls.Add(Me.rtfEdit)
        Me.tabSummary.ImageOptions.Image = CType(resources.GetObject("tabSummary.ImageOptions.Image"), System.Drawing.Image)
        Me.tabSummary.Name = "tabSummary"
        Me.tabSummary.Size = New System.Drawing.Size(890, 773)
        Me.tabSummary.Text = "Summary"
        '
        'rtfEdit
        '
        Me.rtfEdit.Location = New System.Drawing.Point(10, 10)
        Me.rtfEdit.MenuManager = Me.barTools
        Me.rtfEdit.Name = "rtfEdit"
        Me.rtfEdit.Options.HorizontalRuler.Visibility = DevExpress.XtraRichEdit.RichEditRulerVisibility.Hidden
        Me.rtfEdit.Options.VerticalRuler.Visibility = DevExpress.XtraRichEdit.RichEditRulerVisibility.Hidden
        Me.rtfEdit.Size = New System.Drawing.Size(875, 715)
        Me.rtfEdit.TabIndex = 373
        '
        'barTools
        '
        Me.barTools.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.Bar1})
        Me.barTools.Categories.AddRange(New DevExpress.XtraBars.BarManagerCategory() {New DevExpress.XtraBars.BarManagerCategory("Tools", New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce"))})
        Me.barTools.DockControls.Add(Me.BarDockControl1)
        Me.barTools.DockControls.Add(Me.BarDockControl2)
        Me.barTools.DockControls.Add(Me.BarDockControl3)
        Me.barTools.DockControls.Add(Me.BarDockControl4)
        Me.barTools.Form = Me
        Me.barTools.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.btnReport, Me.btnDone, Me.btnHome, Me.btnOpen, Me.btnSave, Me.btnDelete, Me.btnNew, Me.btnPrint, Me.btnHelp, Me.lblScreen, Me.btnOverview})
        Me.barTools.MaxItemId = 22
        Me.barTools.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemCalcEdit1})
        '
        'Bar1
        '
        Me.Bar1.BarName = "barTools"
        Me.Bar1.DockCol = 0
        Me.Bar1.DockRow = 0
        Me.Bar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.lblScreen, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnNew, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnOpen, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnSave, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnDelete, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnPrint, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnReport, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnOverview, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnHelp, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnDone, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph)})
        Me.Bar1.OptionsBar.AllowQuickCustomization = False
        Me.Bar1.OptionsBar.DisableClose = True
        Me.Bar1.OptionsBar.DisableCustomization = True
        Me.Bar1.OptionsBar.DrawDragBorder = False
        Me.Bar1.OptionsBar.UseWholeRow = True
        Me.Bar1.Text = "Tools"
        '
        'lblScreen
        '
        Me.lblScreen.Caption = "Style Sheets"
        Me.lblScreen.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.lblScreen.Id = 16
        Me.lblScreen.ImageOptions.Image = CType(resources.GetObject("lblScreen.ImageOptions.Image"), System.Drawing.Image)
        Me.lblScreen.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblScreen.ItemAppearance.Normal.Options.UseFont = True
        Me.lblScreen.Name = "lblScreen"
        Me.lblScreen.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'btnNew
        '
        Me.btnNew.Caption = "New"
        Me.btnNew.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.btnNew.Id = 10
        Me.btnNew.ImageOptions.Image = CType(resources.GetObject("btnNew.ImageOptions.Image"), System.Drawing.Image)
        Me.btnNew.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnNew.ItemAppearance.Normal.Options.UseFont = True
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Tag = ""
        '
        'btnOpen
        '
        Me.btnOpen.Caption = "Open"
        Me.btnOpen.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.btnOpen.Id = 7
        Me.btnOpen.ImageOptions.Image = CType(resources.GetObject("btnOpen.ImageOptions.Image"), System.Drawing.Image)
        Me.btnOpen.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOpen.ItemAppearance.Normal.Options.UseFont = True
        Me.btnOpen.Name = "btnOpen"
        Me.btnOpen.Tag = ""
        '
        'btnSave
        '
        Me.btnSave.Caption = "Save"
        Me.btnSave.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.btnSave.Id = 8
        Me.btnSave.ImageOptions.Image = CType(resources.GetObject("btnSave.ImageOptions.Image"), System.Drawing.Image)
        Me.btnSave.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnSave.ItemAppearance.Normal.Options.UseFont = True
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Tag = ""
        '
        'btnDelete
        '
        Me.btnDelete.Caption = "Delete"
        Me.btnDelete.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.btnDelete.Id = 9
        Me.btnDelete.ImageOptions.Image = CType(resources.GetObject("btnDelete.ImageOptions.Image"), System.Drawing.Image)
        Me.btnDelete.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnDelete.ItemAppearance.Normal.Options.UseFont = True
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Tag = ""
        '
        'btnPrint
        '
        Me.btnPrint.Caption = "Print"
        Me.btnPrint.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.btnPrint.Id = 12
        Me.btnPrint.ImageOptions.Image = CType(resources.GetObject("btnPrint.ImageOptions.Image"), System.Drawing.Image)
        Me.btnPrint.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnPrint.ItemAppearance.Normal.Options.UseFont = True
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Tag = ""
        '
        'btnReport
        '
        Me.btnReport.Caption = "Report"
        Me.btnReport.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.btnReport.Id = 0
        Me.btnReport.ImageOptions.Image = CType(resources.GetObject("btnReport.ImageOptions.Image"), System.Drawing.Image)
        Me.btnReport.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnReport.ItemAppearance.Normal.Options.UseFont = True
        Me.btnReport.Name = "btnReport"
        Me.btnReport.Tag = ""
        '
        'btnOverview
        '
        Me.btnOverview.Caption = "Overview"
        Me.btnOverview.Id = 21
        Me.btnOverview.ImageOptions.Image = CType(resources.GetObject("btnOverview.ImageOptions.Image"), System.Drawing.Image)
        Me.btnOverview.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOverview.ItemAppearance.Normal.Options.UseFont = True
        Me.btnOverview.Name = "btnOverview"
        '
        'btnHelp
        '
        Me.btnHelp.Caption = "Help"
        Me.btnHelp.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.btnHelp.Id = 13
        Me.btnHelp.ImageOptions.Image = CType(resources.GetObject("btnHelp.ImageOptions.Image"), System.Drawing.Image)
        Me.btnHelp.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnHelp.ItemAppearance.Normal.Options.UseFont = True
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Tag = ""
        '
        'btnDone
        '
        Me.btnDone.Caption = "Done"
        Me.btnDone.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.btnDone.Id = 2
        Me.btnDone.ImageOptions.Image = CType(resources.GetObject("btnDone.ImageOptions.Image"), System.Drawing.Image)
        Me.btnDone.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnDone.ItemAppearance.Normal.Options.UseFont = True
        Me.btnDone.Name = "btnDone"
        Me.btnDone.Tag = ""
        '
        'BarDockControl1
        '
        Me.BarDockControl1.CausesValidation = False
        Me.BarDockControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.BarDockControl1.Location = New System.Drawing.Point(0, 0)
        Me.BarDockControl1.Manager = Me.barTools
        Me.BarDockControl1.Size = New System.Drawing.Size(1296, 49)
        '
        'BarDockControl2
        '
        Me.BarDockControl2.CausesValidation = False
        Me.BarDockControl2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BarDockControl2.Location = New System.Drawing.Point(0, 927)
        Me.BarDockControl2.Manager = Me.barTools
        Me.BarDockControl2.Size = New System.Drawing.Size(1296, 0)
        '
        'BarDockControl3
        '
        Me.BarDockControl3.CausesValidation = False
        Me.BarDockControl3.Dock = System.Windows.Forms.DockStyle.Left
        Me.BarDockControl3.Location = New System.Drawing.Point(0, 49)
        Me.BarDockControl3.Manager = Me.barTools
        Me.BarDockControl3.Size = New System.Drawing.Size(0, 878)
        '
        'BarDockControl4
        '
        Me.BarDockControl4.CausesValidation = False
        Me.BarDockControl4.Dock = System.Windows.Forms.DockStyle.Right
        Me.BarDockControl4.Location = New System.Drawing.Point(1296, 49)
        Me.BarDockControl4.Manager = Me.barTools
        Me.BarDockControl4.Size = New System.Drawing.Size(0, 878)
        '
        'btnHome
        '
        Me.btnHome.Caption = "Home"
        Me.btnHome.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.btnHome.Id = 6
        Me.btnHome.ImageOptions.Image = CType(resources.GetObject("btnHome.ImageOptions.Image"), System.Drawing.Image)
        Me.btnHome.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnHome.ItemAppearance.Normal.Options.UseFont = True
        Me.btnHome.Name = "btnHome"
        Me.btnHome.Tag = ""
        '
        'RepositoryItemCalcEdit1
        '
        Me.RepositoryItemCalcEdit1.AutoHeight = False
        Me.RepositoryItemCalcEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit1.Name = "RepositoryItemCalcEdit1"
        '
        'SimpleButton4
        '
        Me.SimpleButton4.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.SimpleButton4.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SimpleButton4.Appearance.Options.UseBackColor = True
        Me.SimpleButton4.Appearance.Options.UseFont = True
        Me.SimpleButton4.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.SimpleButton4.ImageOptions.Image = CType(resources.GetObject("SimpleButton4.ImageOptions.Image"), System.Drawing.Image)
        Me.SimpleButton4.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.SimpleButton4.Location = New System.Drawing.Point(188, 3)
        Me.SimpleButton4.Name = "SimpleButton4"
        Me.SimpleButton4.Size = New System.Drawing.Size(56, 48)
        Me.SimpleButton4.TabIndex = 368
        Me.SimpleButton4.Text = "New"
        '
        'PrintingSystem1
        '
        Me.PrintingSystem1.Links.AddRange(New Object() {Me.PrintableComponentLink1})
        '
        'PrintableComponentLink1
        '
        Me.PrintableComponentLink1.Component = Me.rtfEdit
        Me.PrintableComponentLink1.PrintingSystemBase = Me.PrintingSystem1
        '
        'XtraScrollableControl13
        '
        Me.XtraScrollableControl13.Controls.Add(Me.TableLayoutPanel1)
        Me.XtraScrollableControl13.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl13.Location = New System.Drawing.Point(0, 49)
        Me.XtraScrollableControl13.Name = "XtraScrollableControl13"
        Me.XtraScrollableControl13.Size = New System.Drawing.Size(1296, 878)
        Me.XtraScrollableControl13.TabIndex = 60
        '
        'frmStyles
        '
        Me.Appearance.BackColor = System.Drawing.Color.White
        Me.Appearance.Options.UseBackColor = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1296, 927)
        Me.ControlBox = False
        Me.Controls.Add(Me.XtraScrollableControl13)
        Me.Controls.Add(Me.BarDockControl3)
        Me.Controls.Add(Me.BarDockControl4)
        Me.Controls.Add(Me.BarDockControl2)
        Me.Controls.Add(Me.BarDockControl1)
        Me.MinimizeBox = False
        Me.Name = "frmStyles"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Create/Edit Style"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl3.ResumeLayout(False)
        Me.XtraScrollableControl1.ResumeLayout(False)
        Me.XtraScrollableControl1.PerformLayout()
        CType(Me.cboShowView.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboShowBodyType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboShowSeason.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboShowGarment.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkExpand.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkStyleActive.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fraVertical, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraVertical.ResumeLayout(False)
        Me.XtraScrollableControl12.ResumeLayout(False)
        CType(Me.picColor9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picColor4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picColor7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picColor2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picColor8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picColor3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picColor6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picColor5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picColor1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picColor0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        Me.XtraScrollableControl3.ResumeLayout(False)
        Me.XtraScrollableControl3.PerformLayout()
        CType(Me.cboGarmentType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboBodyType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboSeason.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabImages, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabImages.ResumeLayout(False)
        Me.tabSketch.ResumeLayout(False)
        Me.XtraScrollableControl2.ResumeLayout(False)
        CType(Me.picPhoto1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabTechDrawing.ResumeLayout(False)
        Me.XtraScrollableControl4.ResumeLayout(False)
        CType(Me.picPhoto2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel1.ResumeLayout(False)
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        Me.XtraScrollableControl5.ResumeLayout(False)
        Me.XtraScrollableControl6.ResumeLayout(False)
        CType(Me.tabAll, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabAll.ResumeLayout(False)
        Me.tabStyle.ResumeLayout(False)
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl4.ResumeLayout(False)
        Me.XtraScrollableControl9.ResumeLayout(False)
        Me.XtraScrollableControl9.PerformLayout()
        Me.tabSchedule.ResumeLayout(False)
        Me.XtraScrollableControl7.ResumeLayout(False)
        CType(Me.GroupControl5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl5.ResumeLayout(False)
        Me.XtraScrollableControl8.ResumeLayout(False)
        Me.XtraScrollableControl8.PerformLayout()
        CType(Me.chkUse11.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkUse10.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkUse9.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkUse8.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkUse7.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkUse6.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkUse5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkUse4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkUse3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkUse2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkUse1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkUse0.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtDone11.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtDone11.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtTarget11.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtTarget11.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtDone10.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtDone10.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtTarget10.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtTarget10.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtDone9.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtDone9.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtTarget9.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtTarget9.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtDone8.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtDone8.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtTarget8.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtTarget8.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtDone7.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtDone7.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtTarget7.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtTarget7.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtDone6.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtDone6.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtTarget6.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtTarget6.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtDone5.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtDone5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtTarget5.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtTarget5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtDone4.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtDone4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtTarget4.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtTarget4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtDone3.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtDone3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtTarget3.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtTarget3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtDone2.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtDone2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtTarget2.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtTarget2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtDone1.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtDone1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtTarget1.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtTarget1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtDone0.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtDone0.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtTarget0.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtTarget0.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabPatterns.ResumeLayout(False)
        Me.XtraScrollableControl10.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.XtraScrollableControl11.ResumeLayout(False)
        CType(Me.GroupControl9, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl9.ResumeLayout(False)
        CType(Me.chkShowDetails.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabSummary.ResumeLayout(False)
        CType(Me.barTools, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PrintingSystem1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraScrollableControl13.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
