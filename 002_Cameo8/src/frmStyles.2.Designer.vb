Partial Class frmStyles
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmStyles))
        Me.txtStyleNum.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStyleNum.Location = New System.Drawing.Point(138, 14)
        Me.txtStyleNum.Mandatory = False
        Me.txtStyleNum.MandatoryColor = System.Drawing.Color.Empty
        Me.txtStyleNum.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtStyleNum.Name = "txtStyleNum"
        Me.txtStyleNum.NumericOnly = False
        Me.txtStyleNum.ReplaceApostrophe = True
        Me.txtStyleNum.ReplaceChar = True
        Me.txtStyleNum.ReplacePeriod = False
        Me.txtStyleNum.SelectAllText = False
        Me.txtStyleNum.Size = New System.Drawing.Size(230, 23)
        Me.txtStyleNum.TabIndex = 299
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(12, 68)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(82, 16)
        Me.Label1.TabIndex = 309
        Me.Label1.Text = "Body Type:"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(12, 94)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(114, 16)
        Me.Label14.TabIndex = 310
        Me.Label14.Text = "Garment Type*:"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(12, 41)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(88, 16)
        Me.Label13.TabIndex = 309
        Me.Label13.Text = "Style Name:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(12, 14)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(110, 16)
        Me.Label2.TabIndex = 305
        Me.Label2.Text = "Style Number*:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(12, 149)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(101, 16)
        Me.Label7.TabIndex = 304
        Me.Label7.Text = "Date Created:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(12, 120)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(70, 16)
        Me.Label4.TabIndex = 304
        Me.Label4.Text = "Season*:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(14, 235)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(86, 16)
        Me.Label6.TabIndex = 307
        Me.Label6.Text = "Description:"
        '
        'tabImages
        '
        Me.tabImages.Appearance.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabImages.Appearance.Options.UseFont = True
        Me.tabImages.AppearancePage.Header.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabImages.AppearancePage.Header.Options.UseFont = True
        Me.tabImages.Location = New System.Drawing.Point(426, 17)
        Me.tabImages.Name = "tabImages"
        Me.tabImages.SelectedTabPage = Me.tabSketch
        Me.tabImages.Size = New System.Drawing.Size(352, 563)
        Me.tabImages.TabIndex = 149
        Me.tabImages.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.tabSketch, Me.tabTechDrawing})
        '
        'tabSketch
        '
        Me.tabSketch.Controls.Add(Me.XtraScrollableControl2)
        Me.tabSketch.Name = "tabSketch"
        Me.tabSketch.Size = New System.Drawing.Size(350, 533)
        Me.tabSketch.Text = "Sketch"
        '
        'XtraScrollableControl2
        '
        Me.XtraScrollableControl2.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl2.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl2.Controls.Add(Me.btnClearPic1)
        Me.XtraScrollableControl2.Controls.Add(Me.picPhoto1)
        Me.XtraScrollableControl2.Controls.Add(Me.btnOpenPic1)
        Me.XtraScrollableControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl2.Location = New System.Drawing.Point(0, 0)
        Me.XtraScrollableControl2.Name = "XtraScrollableControl2"
        Me.XtraScrollableControl2.Size = New System.Drawing.Size(350, 533)
        Me.XtraScrollableControl2.TabIndex = 330
        '
        'btnClearPic1
        '
        Me.btnClearPic1.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnClearPic1.Appearance.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClearPic1.Appearance.Options.UseBackColor = True
        Me.btnClearPic1.Appearance.Options.UseFont = True
        Me.btnClearPic1.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.btnClearPic1.ImageOptions.Image = CType(resources.GetObject("btnClearPic1.ImageOptions.Image"), System.Drawing.Image)
        Me.btnClearPic1.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnClearPic1.Location = New System.Drawing.Point(298, 15)
        Me.btnClearPic1.Name = "btnClearPic1"
        Me.btnClearPic1.Size = New System.Drawing.Size(32, 32)
        Me.btnClearPic1.TabIndex = 343
        Me.btnClearPic1.Tag = "1"
        Me.btnClearPic1.Text = Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.btnClearPic1.ToolTip = "Clear Sketch"
        '
        'picPhoto1
        '
        Me.picPhoto1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.picPhoto1.Location = New System.Drawing.Point(18, 65)
        Me.picPhoto1.Name = "picPhoto1"
        Me.picPhoto1.Size = New System.Drawing.Size(312, 443)
        Me.picPhoto1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picPhoto1.TabIndex = 1
        Me.picPhoto1.TabStop = False
        '
        'btnOpenPic1
        '
        Me.btnOpenPic1.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnOpenPic1.Appearance.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOpenPic1.Appearance.Options.UseBackColor = True
        Me.btnOpenPic1.Appearance.Options.UseFont = True
        Me.btnOpenPic1.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.btnOpenPic1.ImageOptions.Image = CType(resources.GetObject("btnOpenPic1.ImageOptions.Image"), System.Drawing.Image)
        Me.btnOpenPic1.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnOpenPic1.Location = New System.Drawing.Point(246, 15)
        Me.btnOpenPic1.Name = "btnOpenPic1"
        Me.btnOpenPic1.Size = New System.Drawing.Size(32, 32)
        Me.btnOpenPic1.TabIndex = 342
        Me.btnOpenPic1.Tag = "1"
        Me.btnOpenPic1.Text = Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.btnOpenPic1.ToolTip = "Open Sketch"
        '
        'tabTechDrawing
        '
        Me.tabTechDrawing.Controls.Add(Me.XtraScrollableControl4)
        Me.tabTechDrawing.Name = "tabTechDrawing"
        Me.tabTechDrawing.Size = New System.Drawing.Size(350, 533)
        Me.tabTechDrawing.Text = "Tech Drawing"
        '
        'XtraScrollableControl4
        '
        Me.XtraScrollableControl4.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl4.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl4.Controls.Add(Me.btnClearPic2)
        Me.XtraScrollableControl4.Controls.Add(Me.picPhoto2)
        Me.XtraScrollableControl4.Controls.Add(Me.btnOpenPic2)
        Me.XtraScrollableControl4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl4.Location = New System.Drawing.Point(0, 0)
        Me.XtraScrollableControl4.Name = "XtraScrollableControl4"
        Me.XtraScrollableControl4.Size = New System.Drawing.Size(350, 533)
        Me.XtraScrollableControl4.TabIndex = 331
        '
        'btnClearPic2
        '
        Me.btnClearPic2.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnClearPic2.Appearance.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClearPic2.Appearance.Options.UseBackColor = True
        Me.btnClearPic2.Appearance.Options.UseFont = True
        Me.btnClearPic2.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.btnClearPic2.ImageOptions.Image = CType(resources.GetObject("btnClearPic2.ImageOptions.Image"), System.Drawing.Image)
        Me.btnClearPic2.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnClearPic2.Location = New System.Drawing.Point(298, 15)
        Me.btnClearPic2.Name = "btnClearPic2"
        Me.btnClearPic2.Size = New System.Drawing.Size(32, 32)
        Me.btnClearPic2.TabIndex = 345
        Me.btnClearPic2.Tag = "2"
        Me.btnClearPic2.Text = Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.btnClearPic2.ToolTip = "Clear Tech Drawing"
        '
        'picPhoto2
        '
        Me.picPhoto2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.picPhoto2.Location = New System.Drawing.Point(18, 65)
        Me.picPhoto2.Name = "picPhoto2"
        Me.picPhoto2.Size = New System.Drawing.Size(312, 443)
        Me.picPhoto2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picPhoto2.TabIndex = 1
        Me.picPhoto2.TabStop = False
        '
        'btnOpenPic2
        '
        Me.btnOpenPic2.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnOpenPic2.Appearance.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOpenPic2.Appearance.Options.UseBackColor = True
        Me.btnOpenPic2.Appearance.Options.UseFont = True
        Me.btnOpenPic2.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.btnOpenPic2.ImageOptions.Image = CType(resources.GetObject("btnOpenPic2.ImageOptions.Image"), System.Drawing.Image)
        Me.btnOpenPic2.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnOpenPic2.Location = New System.Drawing.Point(246, 15)
        Me.btnOpenPic2.Name = "btnOpenPic2"
        Me.btnOpenPic2.Size = New System.Drawing.Size(32, 32)
        Me.btnOpenPic2.TabIndex = 344
        Me.btnOpenPic2.Tag = "2"
        Me.btnOpenPic2.Text = Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.btnOpenPic2.ToolTip = "Open Tech Drawing"
        '
        'lblChart
        '
        Me.lblChart.Appearance.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblChart.Appearance.Options.UseFont = True
        Me.lblChart.Location = New System.Drawing.Point(11, 7)
        Me.lblChart.Name = "lblChart"
        Me.lblChart.Size = New System.Drawing.Size(74, 13)
        Me.lblChart.TabIndex = 2
        Me.lblChart.Text = "Chart Name:"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 361.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 1211.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.GroupControl1, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.GroupControl3, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.XtraScrollableControl6, 1, 1)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 4
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 19.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 188.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 110.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(1296, 878)
        Me.TableLayoutPanel1.TabIndex = 55
        '
        'GroupControl1
        '
        Me.GroupControl1.Appearance.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GroupControl1.Appearance.Options.UseFont = True
        Me.GroupControl1.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl1.AppearanceCaption.Options.UseFont = True
        Me.GroupControl1.Controls.Add(Me.XtraScrollableControl5)
        Me.GroupControl1.Controls.Add(Me.chkExpand)
        Me.GroupControl1.Location = New System.Drawing.Point(3, 210)
        Me.GroupControl1.Name = "GroupControl1"
        Me.TableLayoutPanel1.SetRowSpan(Me.GroupControl1, 2)
        Me.GroupControl1.Size = New System.Drawing.Size(355, 635)
        Me.GroupControl1.TabIndex = 341
        Me.GroupControl1.Text = "Styles"
        '
        'XtraScrollableControl5
        '
        Me.XtraScrollableControl5.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl5.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl5.Controls.Add(Me.tvStyles)
        Me.XtraScrollableControl5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl5.Location = New System.Drawing.Point(2, 25)
        Me.XtraScrollableControl5.Name = "XtraScrollableControl5"
        Me.XtraScrollableControl5.Size = New System.Drawing.Size(351, 608)
        Me.XtraScrollableControl5.TabIndex = 0
        '
        'XtraScrollableControl6
        '
        Me.XtraScrollableControl6.Controls.Add(Me.tabAll)
        Me.XtraScrollableControl6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl6.Location = New System.Drawing.Point(364, 22)
        Me.XtraScrollableControl6.Name = "XtraScrollableControl6"
        Me.TableLayoutPanel1.SetRowSpan(Me.XtraScrollableControl6, 3)
        Me.XtraScrollableControl6.Size = New System.Drawing.Size(1205, 853)
        Me.XtraScrollableControl6.TabIndex = 342
        '
        'tabAll
        '
        Me.tabAll.Appearance.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabAll.Appearance.Options.UseFont = True
        Me.tabAll.AppearancePage.Header.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabAll.AppearancePage.Header.Options.UseFont = True
        Me.tabAll.Location = New System.Drawing.Point(15, 3)
        Me.tabAll.Name = "tabAll"
        Me.tabAll.SelectedTabPage = Me.tabStyle
        Me.tabAll.Size = New System.Drawing.Size(892, 817)
        Me.tabAll.TabIndex = 342
        Me.tabAll.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.tabStyle, Me.tabSchedule, Me.tabPatterns, Me.tabSummary})
        '
        'tabStyle
        '
        Me.tabStyle.AutoScroll = True
        Me.tabStyle.Controls.Add(Me.GroupControl2)
        Me.tabStyle.Controls.Add(Me.tabImages)
        Me.tabStyle.Controls.Add(Me.fraVertical)
        Me.tabStyle.Controls.Add(Me.GroupControl4)
        Me.tabStyle.ImageOptions.Image = CType(resources.GetObject("tabStyle.ImageOptions.Image"), System.Drawing.Image)
        Me.tabStyle.Name = "tabStyle"
        Me.tabStyle.Size = New System.Drawing.Size(890, 773)
        Me.tabStyle.Text = "Style"
        '
        'GroupControl4
        '
        Me.GroupControl4.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl4.AppearanceCaption.Options.UseFont = True
        Me.GroupControl4.CaptionImageOptions.Location = DevExpress.Utils.GroupElementLocation.AfterText
        Me.GroupControl4.ContentImageAlignment = System.Drawing.ContentAlignment.TopCenter
        Me.GroupControl4.Controls.Add(Me.XtraScrollableControl9)
        Me.GroupControl4.Location = New System.Drawing.Point(13, 392)
        Me.GroupControl4.Name = "GroupControl4"
        Me.GroupControl4.Size = New System.Drawing.Size(393, 175)
        Me.GroupControl4.TabIndex = 341
        Me.GroupControl4.Text = "Milestones"
        '
        'XtraScrollableControl9
        '
        Me.XtraScrollableControl9.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl9.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl9.Controls.Add(Me.lblMilestone10)
        Me.XtraScrollableControl9.Controls.Add(Me.lblMilestone0)
        Me.XtraScrollableControl9.Controls.Add(Me.lblMilestone1)
        Me.XtraScrollableControl9.Controls.Add(Me.lblMilestone2)
        Me.XtraScrollableControl9.Controls.Add(Me.lblMilestone6)
        Me.XtraScrollableControl9.Controls.Add(Me.lblMilestone9)
        Me.XtraScrollableControl9.Controls.Add(Me.lblMilestone8)
        Me.XtraScrollableControl9.Controls.Add(Me.lblMilestone5)
        Me.XtraScrollableControl9.Controls.Add(Me.lblMilestone7)
        Me.XtraScrollableControl9.Controls.Add(Me.lblMilestone4)
        Me.XtraScrollableControl9.Controls.Add(Me.lblMilestone3)
        Me.XtraScrollableControl9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl9.Location = New System.Drawing.Point(2, 25)
        Me.XtraScrollableControl9.Name = "XtraScrollableControl9"
        Me.XtraScrollableControl9.Size = New System.Drawing.Size(389, 148)
        Me.XtraScrollableControl9.TabIndex = 329
        '
        'lblMilestone10
        '
        Me.lblMilestone10.AutoSize = True
        Me.lblMilestone10.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMilestone10.ForeColor = System.Drawing.Color.Black
        Me.lblMilestone10.Location = New System.Drawing.Point(193, 73)
        Me.lblMilestone10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMilestone10.Name = "lblMilestone10"
        Me.lblMilestone10.Size = New System.Drawing.Size(167, 16)
        Me.lblMilestone10.TabIndex = 343
        Me.lblMilestone10.Text = "Pattern Specs Done: No"
        '
        'lblMilestone0
        '
        Me.lblMilestone0.AutoSize = True
        Me.lblMilestone0.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMilestone0.ForeColor = System.Drawing.Color.Black
        Me.lblMilestone0.Location = New System.Drawing.Point(12, 14)
        Me.lblMilestone0.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMilestone0.Name = "lblMilestone0"
        Me.lblMilestone0.Size = New System.Drawing.Size(95, 16)
        Me.lblMilestone0.TabIndex = 342
        Me.lblMilestone0.Text = "Schedule: No"
        '
        'lblMilestone1
        '
        Me.lblMilestone1.AutoSize = True
        Me.lblMilestone1.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMilestone1.ForeColor = System.Drawing.Color.Black
        Me.lblMilestone1.Location = New System.Drawing.Point(12, 34)
        Me.lblMilestone1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMilestone1.Name = "lblMilestone1"
        Me.lblMilestone1.Size = New System.Drawing.Size(129, 16)
        Me.lblMilestone1.TabIndex = 342
        Me.lblMilestone1.Text = "Patterns Done: No"
        '
        'lblMilestone2
        '
        Me.lblMilestone2.AutoSize = True
        Me.lblMilestone2.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMilestone2.ForeColor = System.Drawing.Color.Black
        Me.lblMilestone2.Location = New System.Drawing.Point(12, 54)
        Me.lblMilestone2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMilestone2.Name = "lblMilestone2"
        Me.lblMilestone2.Size = New System.Drawing.Size(103, 16)
        Me.lblMilestone2.TabIndex = 340
        Me.lblMilestone2.Text = "Tags Done: No"
        '
        'lblMilestone6
        '
        Me.lblMilestone6.AutoSize = True
        Me.lblMilestone6.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMilestone6.ForeColor = System.Drawing.Color.Black
        Me.lblMilestone6.Location = New System.Drawing.Point(193, 14)
        Me.lblMilestone6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMilestone6.Name = "lblMilestone6"
        Me.lblMilestone6.Size = New System.Drawing.Size(118, 16)
        Me.lblMilestone6.TabIndex = 339
        Me.lblMilestone6.Text = "Layout Done: No"
        '
        'lblMilestone9
        '
        Me.lblMilestone9.AutoSize = True
        Me.lblMilestone9.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMilestone9.ForeColor = System.Drawing.Color.Black
        Me.lblMilestone9.Location = New System.Drawing.Point(192, 93)
        Me.lblMilestone9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMilestone9.Name = "lblMilestone9"
        Me.lblMilestone9.Size = New System.Drawing.Size(122, 16)
        Me.lblMilestone9.TabIndex = 339
        Me.lblMilestone9.Text = "Costing Done: No"
        '
        'lblMilestone8
        '
        Me.lblMilestone8.AutoSize = True
        Me.lblMilestone8.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMilestone8.ForeColor = System.Drawing.Color.Black
        Me.lblMilestone8.Location = New System.Drawing.Point(192, 53)
        Me.lblMilestone8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMilestone8.Name = "lblMilestone8"
        Me.lblMilestone8.Size = New System.Drawing.Size(165, 16)
        Me.lblMilestone8.TabIndex = 339
        Me.lblMilestone8.Text = "Sewing Specs Done: No"
        '
        'lblMilestone5
        '
        Me.lblMilestone5.AutoSize = True
        Me.lblMilestone5.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMilestone5.ForeColor = System.Drawing.Color.Black
        Me.lblMilestone5.Location = New System.Drawing.Point(12, 112)
        Me.lblMilestone5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMilestone5.Name = "lblMilestone5"
        Me.lblMilestone5.Size = New System.Drawing.Size(122, 16)
        Me.lblMilestone5.TabIndex = 339
        Me.lblMilestone5.Text = "Grading Done: No"
        '
        'lblMilestone7
        '
        Me.lblMilestone7.AutoSize = True
        Me.lblMilestone7.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMilestone7.ForeColor = System.Drawing.Color.Black
        Me.lblMilestone7.Location = New System.Drawing.Point(193, 34)
        Me.lblMilestone7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMilestone7.Name = "lblMilestone7"
        Me.lblMilestone7.Size = New System.Drawing.Size(165, 16)
        Me.lblMilestone7.TabIndex = 339
        Me.lblMilestone7.Text = "Specifications Done: No"
        '
        'lblMilestone4
        '
        Me.lblMilestone4.AutoSize = True
        Me.lblMilestone4.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMilestone4.ForeColor = System.Drawing.Color.Black
        Me.lblMilestone4.Location = New System.Drawing.Point(12, 93)
        Me.lblMilestone4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMilestone4.Name = "lblMilestone4"
        Me.lblMilestone4.Size = New System.Drawing.Size(149, 16)
        Me.lblMilestone4.TabIndex = 339
        Me.lblMilestone4.Text = "Made to Fit Done: No"
        '
        'lblMilestone3
        '
        Me.lblMilestone3.AutoSize = True
        Me.lblMilestone3.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMilestone3.ForeColor = System.Drawing.Color.Black
        Me.lblMilestone3.Location = New System.Drawing.Point(12, 74)
        Me.lblMilestone3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMilestone3.Name = "lblMilestone3"
        Me.lblMilestone3.Size = New System.Drawing.Size(107, 16)
        Me.lblMilestone3.TabIndex = 339
        Me.lblMilestone3.Text = "Rules Done: No"
        '
        'tabSchedule
        '
        Me.tabSchedule.Controls.Add(Me.XtraScrollableControl7)
        Me.tabSchedule.ImageOptions.Image = CType(resources.GetObject("tabSchedule.ImageOptions.Image"), System.Drawing.Image)
        Me.tabSchedule.Name = "tabSchedule"
        Me.tabSchedule.Size = New System.Drawing.Size(890, 773)
        Me.tabSchedule.Text = "Schedule"
        '
        'XtraScrollableControl7
        '
        Me.XtraScrollableControl7.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl7.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl7.Controls.Add(Me.GroupControl5)
        Me.XtraScrollableControl7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl7.Location = New System.Drawing.Point(0, 0)
        Me.XtraScrollableControl7.Name = "XtraScrollableControl7"
        Me.XtraScrollableControl7.Size = New System.Drawing.Size(890, 773)
        Me.XtraScrollableControl7.TabIndex = 331
        '
        'GroupControl5
        '
        Me.GroupControl5.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl5.Appearance.Options.UseBackColor = True
        Me.GroupControl5.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl5.AppearanceCaption.Options.UseFont = True
        Me.GroupControl5.Controls.Add(Me.XtraScrollableControl8)
        Me.GroupControl5.Location = New System.Drawing.Point(50, 22)
        Me.GroupControl5.Name = "GroupControl5"
        Me.GroupControl5.Size = New System.Drawing.Size(667, 414)
        Me.GroupControl5.TabIndex = 16
        '
        'XtraScrollableControl8
        '
        Me.XtraScrollableControl8.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl8.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl8.Controls.Add(Me.btnClearSchedule)
        Me.XtraScrollableControl8.Controls.Add(Me.txtMilestone11)
        Me.XtraScrollableControl8.Controls.Add(Me.txtMilestone10)
        Me.XtraScrollableControl8.Controls.Add(Me.txtMilestone9)
        Me.XtraScrollableControl8.Controls.Add(Me.txtMilestone8)
        Me.XtraScrollableControl8.Controls.Add(Me.txtMilestone7)
        Me.XtraScrollableControl8.Controls.Add(Me.txtMilestone6)
        Me.XtraScrollableControl8.Controls.Add(Me.txtMilestone5)
        Me.XtraScrollableControl8.Controls.Add(Me.txtMilestone4)
        Me.XtraScrollableControl8.Controls.Add(Me.txtMilestone3)
        Me.XtraScrollableControl8.Controls.Add(Me.txtMilestone2)
        Me.XtraScrollableControl8.Controls.Add(Me.txtMilestone1)
        Me.XtraScrollableControl8.Controls.Add(Me.txtMilestone0)
        Me.XtraScrollableControl8.Controls.Add(Me.Label25)
        Me.XtraScrollableControl8.Controls.Add(Me.Label24)
        Me.XtraScrollableControl8.Controls.Add(Me.Label5)
        Me.XtraScrollableControl8.Controls.Add(Me.Label23)
        Me.XtraScrollableControl8.Controls.Add(Me.chkUse11)
        Me.XtraScrollableControl8.Controls.Add(Me.chkUse10)
        Me.XtraScrollableControl8.Controls.Add(Me.chkUse9)
        Me.XtraScrollableControl8.Controls.Add(Me.chkUse8)
        Me.XtraScrollableControl8.Controls.Add(Me.chkUse7)
        Me.XtraScrollableControl8.Controls.Add(Me.chkUse6)
        Me.XtraScrollableControl8.Controls.Add(Me.chkUse5)
        Me.XtraScrollableControl8.Controls.Add(Me.chkUse4)
        Me.XtraScrollableControl8.Controls.Add(Me.chkUse3)
        Me.XtraScrollableControl8.Controls.Add(Me.chkUse2)
        Me.XtraScrollableControl8.Controls.Add(Me.chkUse1)
        Me.XtraScrollableControl8.Controls.Add(Me.chkUse0)
        Me.XtraScrollableControl8.Controls.Add(Me.dtDone11)
        Me.XtraScrollableControl8.Controls.Add(Me.dtTarget11)
        Me.XtraScrollableControl8.Controls.Add(Me.dtDone10)
        Me.XtraScrollableControl8.Controls.Add(Me.dtTarget10)
        Me.XtraScrollableControl8.Controls.Add(Me.dtDone9)
        Me.XtraScrollableControl8.Controls.Add(Me.dtTarget9)
        Me.XtraScrollableControl8.Controls.Add(Me.dtDone8)
        Me.XtraScrollableControl8.Controls.Add(Me.dtTarget8)
        Me.XtraScrollableControl8.Controls.Add(Me.dtDone7)
        Me.XtraScrollableControl8.Controls.Add(Me.dtTarget7)
        Me.XtraScrollableControl8.Controls.Add(Me.dtDone6)
        Me.XtraScrollableControl8.Controls.Add(Me.dtTarget6)
        Me.XtraScrollableControl8.Controls.Add(Me.dtDone5)
        Me.XtraScrollableControl8.Controls.Add(Me.dtTarget5)
        Me.XtraScrollableControl8.Controls.Add(Me.dtDone4)
        Me.XtraScrollableControl8.Controls.Add(Me.dtTarget4)
        Me.XtraScrollableControl8.Controls.Add(Me.dtDone3)
        Me.XtraScrollableControl8.Controls.Add(Me.dtTarget3)
        Me.XtraScrollableControl8.Controls.Add(Me.dtDone2)
        Me.XtraScrollableControl8.Controls.Add(Me.dtTarget2)
        Me.XtraScrollableControl8.Controls.Add(Me.dtDone1)
        Me.XtraScrollableControl8.Controls.Add(Me.dtTarget1)
        Me.XtraScrollableControl8.Controls.Add(Me.dtDone0)
        Me.XtraScrollableControl8.Controls.Add(Me.dtTarget0)
        Me.XtraScrollableControl8.Controls.Add(Me.txtBy8)
        Me.XtraScrollableControl8.Controls.Add(Me.txtBy11)
        Me.XtraScrollableControl8.Controls.Add(Me.txtBy7)
        Me.XtraScrollableControl8.Controls.Add(Me.txtBy6)
        Me.XtraScrollableControl8.Controls.Add(Me.txtBy9)
        Me.XtraScrollableControl8.Controls.Add(Me.txtBy10)
        Me.XtraScrollableControl8.Controls.Add(Me.txtBy5)
        Me.XtraScrollableControl8.Controls.Add(Me.txtBy4)
        Me.XtraScrollableControl8.Controls.Add(Me.txtBy3)
        Me.XtraScrollableControl8.Controls.Add(Me.txtBy1)
        Me.XtraScrollableControl8.Controls.Add(Me.txtBy2)
        Me.XtraScrollableControl8.Controls.Add(Me.txtBy0)
        Me.XtraScrollableControl8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl8.Location = New System.Drawing.Point(2, 22)
        Me.XtraScrollableControl8.LookAndFeel.SkinName = "MySkin_Silver"
        Me.XtraScrollableControl8.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl8.Name = "XtraScrollableControl8"
        Me.XtraScrollableControl8.Size = New System.Drawing.Size(663, 390)
        Me.XtraScrollableControl8.TabIndex = 1
        '
        'btnClearSchedule
        '
        Me.btnClearSchedule.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnClearSchedule.Appearance.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClearSchedule.Appearance.Options.UseBackColor = True
        Me.btnClearSchedule.Appearance.Options.UseFont = True
        Me.btnClearSchedule.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.btnClearSchedule.ImageOptions.Image = CType(resources.GetObject("btnClearSchedule.ImageOptions.Image"), System.Drawing.Image)
        Me.btnClearSchedule.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnClearSchedule.Location = New System.Drawing.Point(603, 1)
        Me.btnClearSchedule.Name = "btnClearSchedule"
        Me.btnClearSchedule.Size = New System.Drawing.Size(43, 35)
        Me.btnClearSchedule.TabIndex = 344
        Me.btnClearSchedule.Tag = "2"
        Me.btnClearSchedule.Text = Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.btnClearSchedule.ToolTip = "Clear Photo"
        '
        'txtMilestone11
        '
        Me.txtMilestone11.CharacterOnly = False
        Me.txtMilestone11.Enabled = False
        Me.txtMilestone11.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtMilestone11.EnterKey = False
        Me.txtMilestone11.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMilestone11.Location = New System.Drawing.Point(52, 335)
        Me.txtMilestone11.Mandatory = False
        Me.txtMilestone11.MandatoryColor = System.Drawing.Color.Empty
        Me.txtMilestone11.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtMilestone11.Name = "txtMilestone11"
        Me.txtMilestone11.NumericOnly = False
        Me.txtMilestone11.ReplaceApostrophe = False
        Me.txtMilestone11.ReplaceChar = True
        Me.txtMilestone11.ReplacePeriod = False
        Me.txtMilestone11.SelectAllText = False
        Me.txtMilestone11.Size = New System.Drawing.Size(148, 23)
        Me.txtMilestone11.TabIndex = 383
        Me.txtMilestone11.Tag = "11"
        Me.txtMilestone11.Text = "Ship Date"
        '
        'txtMilestone10
        '
        Me.txtMilestone10.CharacterOnly = False
        Me.txtMilestone10.Enabled = False
        Me.txtMilestone10.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtMilestone10.EnterKey = False
        Me.txtMilestone10.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMilestone10.Location = New System.Drawing.Point(52, 309)
        Me.txtMilestone10.Mandatory = False
        Me.txtMilestone10.MandatoryColor = System.Drawing.Color.Empty
        Me.txtMilestone10.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtMilestone10.Name = "txtMilestone10"
        Me.txtMilestone10.NumericOnly = False
        Me.txtMilestone10.ReplaceApostrophe = False
        Me.txtMilestone10.ReplaceChar = True
        Me.txtMilestone10.ReplacePeriod = False
        Me.txtMilestone10.SelectAllText = False
        Me.txtMilestone10.Size = New System.Drawing.Size(148, 23)
        Me.txtMilestone10.TabIndex = 382
        Me.txtMilestone10.Tag = "10"
        Me.txtMilestone10.Text = "Production"
        '
        'txtMilestone9
        '
        Me.txtMilestone9.CharacterOnly = False
        Me.txtMilestone9.Enabled = False
        Me.txtMilestone9.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtMilestone9.EnterKey = False
        Me.txtMilestone9.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMilestone9.Location = New System.Drawing.Point(52, 282)
        Me.txtMilestone9.Mandatory = False
        Me.txtMilestone9.MandatoryColor = System.Drawing.Color.Empty
        Me.txtMilestone9.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtMilestone9.Name = "txtMilestone9"
        Me.txtMilestone9.NumericOnly = False
        Me.txtMilestone9.ReplaceApostrophe = False
        Me.txtMilestone9.ReplaceChar = True
        Me.txtMilestone9.ReplacePeriod = False
        Me.txtMilestone9.SelectAllText = False
        Me.txtMilestone9.Size = New System.Drawing.Size(148, 23)
        Me.txtMilestone9.TabIndex = 381
        Me.txtMilestone9.Tag = "9"
        Me.txtMilestone9.Text = "Cutting"
        '
        'txtMilestone8
        '
        Me.txtMilestone8.CharacterOnly = False
        Me.txtMilestone8.Enabled = False
        Me.txtMilestone8.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtMilestone8.EnterKey = False
        Me.txtMilestone8.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMilestone8.Location = New System.Drawing.Point(52, 256)
        Me.txtMilestone8.Mandatory = False
        Me.txtMilestone8.MandatoryColor = System.Drawing.Color.Empty
        Me.txtMilestone8.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtMilestone8.Name = "txtMilestone8"
        Me.txtMilestone8.NumericOnly = False
        Me.txtMilestone8.ReplaceApostrophe = False
        Me.txtMilestone8.ReplaceChar = True
        Me.txtMilestone8.ReplacePeriod = False
        Me.txtMilestone8.SelectAllText = False
        Me.txtMilestone8.Size = New System.Drawing.Size(148, 23)
        Me.txtMilestone8.TabIndex = 380
        Me.txtMilestone8.Tag = "8"
        Me.txtMilestone8.Text = "Specifications"
        '
        'txtMilestone7
        '
        Me.txtMilestone7.CharacterOnly = False
        Me.txtMilestone7.Enabled = False
        Me.txtMilestone7.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtMilestone7.EnterKey = False
        Me.txtMilestone7.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMilestone7.Location = New System.Drawing.Point(52, 232)
        Me.txtMilestone7.Mandatory = False
        Me.txtMilestone7.MandatoryColor = System.Drawing.Color.Empty
        Me.txtMilestone7.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtMilestone7.Name = "txtMilestone7"
        Me.txtMilestone7.NumericOnly = False
        Me.txtMilestone7.ReplaceApostrophe = False
        Me.txtMilestone7.ReplaceChar = True
        Me.txtMilestone7.ReplacePeriod = False
        Me.txtMilestone7.SelectAllText = False
        Me.txtMilestone7.Size = New System.Drawing.Size(148, 23)
        Me.txtMilestone7.TabIndex = 379
        Me.txtMilestone7.Tag = "7"
        Me.txtMilestone7.Text = "Production Marker"
        '
        'txtMilestone6
        '
        Me.txtMilestone6.CharacterOnly = False
        Me.txtMilestone6.Enabled = False
        Me.txtMilestone6.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtMilestone6.EnterKey = False
        Me.txtMilestone6.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMilestone6.Location = New System.Drawing.Point(52, 203)
        Me.txtMilestone6.Mandatory = False
        Me.txtMilestone6.MandatoryColor = System.Drawing.Color.Empty
        Me.txtMilestone6.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtMilestone6.Name = "txtMilestone6"
        Me.txtMilestone6.NumericOnly = False
        Me.txtMilestone6.ReplaceApostrophe = False
        Me.txtMilestone6.ReplaceChar = True
        Me.txtMilestone6.ReplacePeriod = False
        Me.txtMilestone6.SelectAllText = False
        Me.txtMilestone6.Size = New System.Drawing.Size(148, 23)
        Me.txtMilestone6.TabIndex = 378
        Me.txtMilestone6.Tag = "6"
        Me.txtMilestone6.Text = "Grading"
        '
        'txtMilestone5
        '
        Me.txtMilestone5.CharacterOnly = False
        Me.txtMilestone5.Enabled = False
        Me.txtMilestone5.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtMilestone5.EnterKey = False
        Me.txtMilestone5.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMilestone5.Location = New System.Drawing.Point(52, 176)
        Me.txtMilestone5.Mandatory = False
        Me.txtMilestone5.MandatoryColor = System.Drawing.Color.Empty
        Me.txtMilestone5.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtMilestone5.Name = "txtMilestone5"
        Me.txtMilestone5.NumericOnly = False
        Me.txtMilestone5.ReplaceApostrophe = False
        Me.txtMilestone5.ReplaceChar = True
        Me.txtMilestone5.ReplacePeriod = False
        Me.txtMilestone5.SelectAllText = False
        Me.txtMilestone5.Size = New System.Drawing.Size(148, 23)
        Me.txtMilestone5.TabIndex = 377
        Me.txtMilestone5.Tag = "5"
        Me.txtMilestone5.Text = "Costing"
        '
        'txtMilestone4
        '
        Me.txtMilestone4.CharacterOnly = False
        Me.txtMilestone4.Enabled = False
        Me.txtMilestone4.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtMilestone4.EnterKey = False
        Me.txtMilestone4.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMilestone4.Location = New System.Drawing.Point(52, 150)
        Me.txtMilestone4.Mandatory = False
        Me.txtMilestone4.MandatoryColor = System.Drawing.Color.Empty
        Me.txtMilestone4.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtMilestone4.Name = "txtMilestone4"
        Me.txtMilestone4.NumericOnly = False
        Me.txtMilestone4.ReplaceApostrophe = False
        Me.txtMilestone4.ReplaceChar = True
        Me.txtMilestone4.ReplacePeriod = False
        Me.txtMilestone4.SelectAllText = False
        Me.txtMilestone4.Size = New System.Drawing.Size(148, 23)
        Me.txtMilestone4.TabIndex = 376
        Me.txtMilestone4.Tag = "4"
        Me.txtMilestone4.Text = "Sample Marker"
        '
        'txtMilestone3
        '
        Me.txtMilestone3.CharacterOnly = False
        Me.txtMilestone3.Enabled = False
        Me.txtMilestone3.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtMilestone3.EnterKey = False
        Me.txtMilestone3.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMilestone3.Location = New System.Drawing.Point(52, 125)
        Me.txtMilestone3.Mandatory = False
        Me.txtMilestone3.MandatoryColor = System.Drawing.Color.Empty
        Me.txtMilestone3.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtMilestone3.Name = "txtMilestone3"
        Me.txtMilestone3.NumericOnly = False
        Me.txtMilestone3.ReplaceApostrophe = False
        Me.txtMilestone3.ReplaceChar = True
        Me.txtMilestone3.ReplacePeriod = False
        Me.txtMilestone3.SelectAllText = False
        Me.txtMilestone3.Size = New System.Drawing.Size(148, 23)
        Me.txtMilestone3.TabIndex = 375
        Me.txtMilestone3.Tag = "3"
        Me.txtMilestone3.Text = "Sample Garment"
        '
        'txtMilestone2
        '
        Me.txtMilestone2.CharacterOnly = False
        Me.txtMilestone2.Enabled = False
        Me.txtMilestone2.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtMilestone2.EnterKey = False
        Me.txtMilestone2.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMilestone2.Location = New System.Drawing.Point(52, 96)
        Me.txtMilestone2.Mandatory = False
        Me.txtMilestone2.MandatoryColor = System.Drawing.Color.Empty
        Me.txtMilestone2.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtMilestone2.Name = "txtMilestone2"
        Me.txtMilestone2.NumericOnly = False
        Me.txtMilestone2.ReplaceApostrophe = False
        Me.txtMilestone2.ReplaceChar = True
        Me.txtMilestone2.ReplacePeriod = False
        Me.txtMilestone2.SelectAllText = False
        Me.txtMilestone2.Size = New System.Drawing.Size(148, 23)
        Me.txtMilestone2.TabIndex = 374
        Me.txtMilestone2.Tag = "2"
        Me.txtMilestone2.Text = "Materials"
        '
        'txtMilestone1
        '
        Me.txtMilestone1.CharacterOnly = False
        Me.txtMilestone1.Enabled = False
        Me.txtMilestone1.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtMilestone1.EnterKey = False
        Me.txtMilestone1.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMilestone1.Location = New System.Drawing.Point(52, 68)
        Me.txtMilestone1.Mandatory = False
        Me.txtMilestone1.MandatoryColor = System.Drawing.Color.Empty
        Me.txtMilestone1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtMilestone1.Name = "txtMilestone1"
        Me.txtMilestone1.NumericOnly = False
        Me.txtMilestone1.ReplaceApostrophe = False
        Me.txtMilestone1.ReplaceChar = True
        Me.txtMilestone1.ReplacePeriod = False
        Me.txtMilestone1.SelectAllText = False
        Me.txtMilestone1.Size = New System.Drawing.Size(148, 23)
        Me.txtMilestone1.TabIndex = 373
        Me.txtMilestone1.Tag = "1"
        Me.txtMilestone1.Text = "Patterns"
        '
        'txtMilestone0
        '
        Me.txtMilestone0.CharacterOnly = False
        Me.txtMilestone0.Enabled = False
        Me.txtMilestone0.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtMilestone0.EnterKey = False
        Me.txtMilestone0.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMilestone0.Location = New System.Drawing.Point(52, 43)
        Me.txtMilestone0.Mandatory = False
        Me.txtMilestone0.MandatoryColor = System.Drawing.Color.Empty
        Me.txtMilestone0.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtMilestone0.Name = "txtMilestone0"
        Me.txtMilestone0.NumericOnly = False
    End Sub


End Class
