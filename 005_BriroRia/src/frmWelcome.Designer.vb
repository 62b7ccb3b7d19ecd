<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmWelcome
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmWelcome))
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.XtraScrollableControl1 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.picIcon = New System.Windows.Forms.PictureBox()
        Me.btnExit = New DevExpress.XtraEditors.SimpleButton()
        Me.btnHelp = New DevExpress.XtraEditors.SimpleButton()
        Me.btnOpen = New DevExpress.XtraEditors.SimpleButton()
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl()
        Me.XtraScrollableControl2 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.btnFitGarments = New DevExpress.XtraEditors.SimpleButton()
        Me.btnMeasurements = New DevExpress.XtraEditors.SimpleButton()
        Me.PanelControl3 = New DevExpress.XtraEditors.PanelControl()
        Me.XtraScrollableControl3 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.btnToddlers = New DevExpress.XtraEditors.SimpleButton()
        Me.btnSwimwear = New DevExpress.XtraEditors.SimpleButton()
        Me.btnAccessories = New DevExpress.XtraEditors.SimpleButton()
        Me.btnInfants = New DevExpress.XtraEditors.SimpleButton()
        Me.btnSkirts = New DevExpress.XtraEditors.SimpleButton()
        Me.btnPants = New DevExpress.XtraEditors.SimpleButton()
        Me.btnJumpsuits = New DevExpress.XtraEditors.SimpleButton()
        Me.btnJackets = New DevExpress.XtraEditors.SimpleButton()
        Me.btnDresses = New DevExpress.XtraEditors.SimpleButton()
        Me.btnBlouses = New DevExpress.XtraEditors.SimpleButton()
        Me.btnStyleCatalog = New DevExpress.XtraEditors.SimpleButton()
        Me.PanelControl5 = New DevExpress.XtraEditors.PanelControl()
        Me.XtraScrollableControl5 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.panelMain = New System.Windows.Forms.Panel()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        Me.XtraScrollableControl1.SuspendLayout()
        CType(Me.picIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl2.SuspendLayout()
        Me.XtraScrollableControl2.SuspendLayout()
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl3.SuspendLayout()
        Me.XtraScrollableControl3.SuspendLayout()
        CType(Me.PanelControl5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl5.SuspendLayout()
        Me.XtraScrollableControl5.SuspendLayout()
        Me.panelMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelControl1
        '
        Me.PanelControl1.Appearance.BackColor = System.Drawing.Color.White
        Me.PanelControl1.Appearance.Options.UseBackColor = True
        Me.PanelControl1.Controls.Add(Me.XtraScrollableControl1)
        Me.PanelControl1.Location = New System.Drawing.Point(3, 3)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(1124, 123)
        Me.PanelControl1.TabIndex = 0
        '
        'XtraScrollableControl1
        '
        Me.XtraScrollableControl1.Controls.Add(Me.picIcon)
        Me.XtraScrollableControl1.Controls.Add(Me.btnExit)
        Me.XtraScrollableControl1.Controls.Add(Me.btnHelp)
        Me.XtraScrollableControl1.Controls.Add(Me.btnOpen)
        Me.XtraScrollableControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl1.Location = New System.Drawing.Point(2, 2)
        Me.XtraScrollableControl1.Name = "XtraScrollableControl1"
        Me.XtraScrollableControl1.Size = New System.Drawing.Size(1120, 119)
        Me.XtraScrollableControl1.TabIndex = 0
        '
        'picIcon
        '
        Me.picIcon.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.picIcon.Image = CType(resources.GetObject("picIcon.Image"), System.Drawing.Image)
        Me.picIcon.Location = New System.Drawing.Point(34, 24)
        Me.picIcon.Name = "picIcon"
        Me.picIcon.Size = New System.Drawing.Size(305, 79)
        Me.picIcon.TabIndex = 156
        Me.picIcon.TabStop = False
        '
        'btnExit
        '
        Me.btnExit.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnExit.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExit.Appearance.ForeColor = System.Drawing.Color.DimGray
        Me.btnExit.Appearance.Options.UseBackColor = True
        Me.btnExit.Appearance.Options.UseFont = True
        Me.btnExit.Appearance.Options.UseForeColor = True
        Me.btnExit.Appearance.Options.UseTextOptions = True
        Me.btnExit.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.btnExit.AppearanceHovered.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExit.AppearanceHovered.ForeColor = System.Drawing.Color.DimGray
        Me.btnExit.AppearanceHovered.Options.UseFont = True
        Me.btnExit.AppearanceHovered.Options.UseForeColor = True
        Me.btnExit.AppearancePressed.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExit.AppearancePressed.ForeColor = System.Drawing.Color.DimGray
        Me.btnExit.AppearancePressed.Options.UseFont = True
        Me.btnExit.AppearancePressed.Options.UseForeColor = True
        Me.btnExit.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnExit.ImageOptions.Image = CType(resources.GetObject("btnExit.ImageOptions.Image"), System.Drawing.Image)
        Me.btnExit.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.btnExit.Location = New System.Drawing.Point(908, 25)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(78, 78)
        Me.btnExit.TabIndex = 159
        Me.btnExit.Text = "Exit"
        '
        'btnHelp
        '
        Me.btnHelp.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnHelp.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnHelp.Appearance.ForeColor = System.Drawing.Color.DimGray
        Me.btnHelp.Appearance.Options.UseBackColor = True
        Me.btnHelp.Appearance.Options.UseFont = True
        Me.btnHelp.Appearance.Options.UseForeColor = True
        Me.btnHelp.Appearance.Options.UseTextOptions = True
        Me.btnHelp.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.btnHelp.AppearanceHovered.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnHelp.AppearanceHovered.ForeColor = System.Drawing.Color.DimGray
        Me.btnHelp.AppearanceHovered.Options.UseFont = True
        Me.btnHelp.AppearanceHovered.Options.UseForeColor = True
        Me.btnHelp.AppearancePressed.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnHelp.AppearancePressed.ForeColor = System.Drawing.Color.DimGray
        Me.btnHelp.AppearancePressed.Options.UseFont = True
        Me.btnHelp.AppearancePressed.Options.UseForeColor = True
        Me.btnHelp.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnHelp.ImageOptions.Image = CType(resources.GetObject("btnHelp.ImageOptions.Image"), System.Drawing.Image)
        Me.btnHelp.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.btnHelp.Location = New System.Drawing.Point(824, 26)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Size = New System.Drawing.Size(78, 78)
        Me.btnHelp.TabIndex = 154
        Me.btnHelp.Text = "Help"
        '
        'btnOpen
        '
        Me.btnOpen.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnOpen.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOpen.Appearance.ForeColor = System.Drawing.Color.DimGray
        Me.btnOpen.Appearance.Options.UseBackColor = True
        Me.btnOpen.Appearance.Options.UseFont = True
        Me.btnOpen.Appearance.Options.UseForeColor = True
        Me.btnOpen.Appearance.Options.UseTextOptions = True
        Me.btnOpen.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.btnOpen.AppearanceHovered.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOpen.AppearanceHovered.ForeColor = System.Drawing.Color.DimGray
        Me.btnOpen.AppearanceHovered.Options.UseFont = True
        Me.btnOpen.AppearanceHovered.Options.UseForeColor = True
        Me.btnOpen.AppearancePressed.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOpen.AppearancePressed.ForeColor = System.Drawing.Color.DimGray
        Me.btnOpen.AppearancePressed.Options.UseFont = True
        Me.btnOpen.AppearancePressed.Options.UseForeColor = True
        Me.btnOpen.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnOpen.ImageOptions.Image = CType(resources.GetObject("btnOpen.ImageOptions.Image"), System.Drawing.Image)
        Me.btnOpen.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.btnOpen.Location = New System.Drawing.Point(740, 26)
        Me.btnOpen.Name = "btnOpen"
        Me.btnOpen.Size = New System.Drawing.Size(78, 78)
        Me.btnOpen.TabIndex = 157
        Me.btnOpen.Text = "Folder"
        '
        'PanelControl2
        '
        Me.PanelControl2.Controls.Add(Me.XtraScrollableControl2)
        Me.PanelControl2.Location = New System.Drawing.Point(3, 132)
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(180, 334)
        Me.PanelControl2.TabIndex = 1
        '
        'XtraScrollableControl2
        '
        Me.XtraScrollableControl2.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl2.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl2.Controls.Add(Me.btnFitGarments)
        Me.XtraScrollableControl2.Controls.Add(Me.btnMeasurements)
        Me.XtraScrollableControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl2.Location = New System.Drawing.Point(2, 2)
        Me.XtraScrollableControl2.Name = "XtraScrollableControl2"
        Me.XtraScrollableControl2.Size = New System.Drawing.Size(176, 330)
        Me.XtraScrollableControl2.TabIndex = 0
        '
        'btnFitGarments
        '
        Me.btnFitGarments.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnFitGarments.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.btnFitGarments.Appearance.Options.UseBackColor = True
        Me.btnFitGarments.Appearance.Options.UseFont = True
        Me.btnFitGarments.Appearance.Options.UseTextOptions = True
        Me.btnFitGarments.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.btnFitGarments.AppearanceHovered.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.btnFitGarments.AppearanceHovered.Options.UseFont = True
        Me.btnFitGarments.AppearanceHovered.Options.UseForeColor = True
        Me.btnFitGarments.AppearancePressed.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.btnFitGarments.AppearancePressed.Options.UseFont = True
        Me.btnFitGarments.AppearancePressed.Options.UseForeColor = True
        Me.btnFitGarments.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnFitGarments.ImageOptions.Image = CType(resources.GetObject("btnFitGarments.ImageOptions.Image"), System.Drawing.Image)
        Me.btnFitGarments.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.btnFitGarments.Location = New System.Drawing.Point(24, 181)
        Me.btnFitGarments.Name = "btnFitGarments"
        Me.btnFitGarments.Size = New System.Drawing.Size(136, 130)
        Me.btnFitGarments.TabIndex = 176
        Me.btnFitGarments.Tag = "1"
        Me.btnFitGarments.Text = "Fit Garments"
        '
        'btnMeasurements
        '
        Me.btnMeasurements.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnMeasurements.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.btnMeasurements.Appearance.Options.UseBackColor = True
        Me.btnMeasurements.Appearance.Options.UseFont = True
        Me.btnMeasurements.Appearance.Options.UseTextOptions = True
        Me.btnMeasurements.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.btnMeasurements.AppearanceHovered.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.btnMeasurements.AppearanceHovered.Options.UseFont = True
        Me.btnMeasurements.AppearanceHovered.Options.UseForeColor = True
        Me.btnMeasurements.AppearancePressed.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.btnMeasurements.AppearancePressed.Options.UseFont = True
        Me.btnMeasurements.AppearancePressed.Options.UseForeColor = True
        Me.btnMeasurements.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnMeasurements.ImageOptions.Image = CType(resources.GetObject("btnMeasurements.ImageOptions.Image"), System.Drawing.Image)
        Me.btnMeasurements.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.btnMeasurements.Location = New System.Drawing.Point(23, 15)
        Me.btnMeasurements.Name = "btnMeasurements"
        Me.btnMeasurements.Size = New System.Drawing.Size(136, 130)
        Me.btnMeasurements.TabIndex = 166
        Me.btnMeasurements.Text = "Measurements"
        '
        'PanelControl3
        '
        Me.PanelControl3.Controls.Add(Me.XtraScrollableControl3)
        Me.PanelControl3.Location = New System.Drawing.Point(188, 132)
        Me.PanelControl3.Name = "PanelControl3"
        Me.PanelControl3.Size = New System.Drawing.Size(756, 334)
        Me.PanelControl3.TabIndex = 2
        '
        'XtraScrollableControl3
        '
        Me.XtraScrollableControl3.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl3.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl3.Controls.Add(Me.btnToddlers)
        Me.XtraScrollableControl3.Controls.Add(Me.btnSwimwear)
        Me.XtraScrollableControl3.Controls.Add(Me.btnAccessories)
        Me.XtraScrollableControl3.Controls.Add(Me.btnInfants)
        Me.XtraScrollableControl3.Controls.Add(Me.btnSkirts)
        Me.XtraScrollableControl3.Controls.Add(Me.btnPants)
        Me.XtraScrollableControl3.Controls.Add(Me.btnJumpsuits)
        Me.XtraScrollableControl3.Controls.Add(Me.btnJackets)
        Me.XtraScrollableControl3.Controls.Add(Me.btnDresses)
        Me.XtraScrollableControl3.Controls.Add(Me.btnBlouses)
        Me.XtraScrollableControl3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl3.Location = New System.Drawing.Point(2, 2)
        Me.XtraScrollableControl3.Name = "XtraScrollableControl3"
        Me.XtraScrollableControl3.Size = New System.Drawing.Size(752, 330)
        Me.XtraScrollableControl3.TabIndex = 0
        '
        'btnToddlers
        '
        Me.btnToddlers.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnToddlers.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.btnToddlers.Appearance.Options.UseBackColor = True
        Me.btnToddlers.Appearance.Options.UseFont = True
        Me.btnToddlers.Appearance.Options.UseTextOptions = True
        Me.btnToddlers.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.btnToddlers.AppearanceHovered.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.btnToddlers.AppearanceHovered.Options.UseFont = True
        Me.btnToddlers.AppearanceHovered.Options.UseForeColor = True
        Me.btnToddlers.AppearancePressed.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.btnToddlers.AppearancePressed.Options.UseFont = True
        Me.btnToddlers.AppearancePressed.Options.UseForeColor = True
        Me.btnToddlers.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnToddlers.ImageOptions.Image = CType(resources.GetObject("btnToddlers.ImageOptions.Image"), System.Drawing.Image)
        Me.btnToddlers.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.btnToddlers.Location = New System.Drawing.Point(302, 181)
        Me.btnToddlers.Name = "btnToddlers"
        Me.btnToddlers.Size = New System.Drawing.Size(136, 130)
        Me.btnToddlers.TabIndex = 181
        Me.btnToddlers.Tag = "14"
        Me.btnToddlers.Text = "Toddlers"
        '
        'btnSwimwear
        '
        Me.btnSwimwear.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnSwimwear.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.btnSwimwear.Appearance.Options.UseBackColor = True
        Me.btnSwimwear.Appearance.Options.UseFont = True
        Me.btnSwimwear.Appearance.Options.UseTextOptions = True
        Me.btnSwimwear.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.btnSwimwear.AppearanceHovered.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.btnSwimwear.AppearanceHovered.Options.UseFont = True
        Me.btnSwimwear.AppearanceHovered.Options.UseForeColor = True
        Me.btnSwimwear.AppearancePressed.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.btnSwimwear.AppearancePressed.Options.UseFont = True
        Me.btnSwimwear.AppearancePressed.Options.UseForeColor = True
        Me.btnSwimwear.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnSwimwear.ImageOptions.Image = CType(resources.GetObject("btnSwimwear.ImageOptions.Image"), System.Drawing.Image)
        Me.btnSwimwear.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.btnSwimwear.Location = New System.Drawing.Point(160, 181)
        Me.btnSwimwear.Name = "btnSwimwear"
        Me.btnSwimwear.Size = New System.Drawing.Size(136, 130)
        Me.btnSwimwear.TabIndex = 182
        Me.btnSwimwear.Tag = "12"
        Me.btnSwimwear.Text = "Swimwear"
        '
        'btnAccessories
        '
        Me.btnAccessories.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnAccessories.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.btnAccessories.Appearance.Options.UseBackColor = True
        Me.btnAccessories.Appearance.Options.UseFont = True
        Me.btnAccessories.Appearance.Options.UseTextOptions = True
        Me.btnAccessories.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.btnAccessories.AppearanceHovered.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.btnAccessories.AppearanceHovered.Options.UseFont = True
        Me.btnAccessories.AppearanceHovered.Options.UseForeColor = True
        Me.btnAccessories.AppearancePressed.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.btnAccessories.AppearancePressed.Options.UseFont = True
        Me.btnAccessories.AppearancePressed.Options.UseForeColor = True
        Me.btnAccessories.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnAccessories.ImageOptions.Image = CType(resources.GetObject("btnAccessories.ImageOptions.Image"), System.Drawing.Image)
        Me.btnAccessories.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.btnAccessories.Location = New System.Drawing.Point(586, 181)
        Me.btnAccessories.Name = "btnAccessories"
        Me.btnAccessories.Size = New System.Drawing.Size(136, 130)
        Me.btnAccessories.TabIndex = 184
        Me.btnAccessories.Tag = "9"
        Me.btnAccessories.Text = "Accessories"
        '
        'btnInfants
        '
        Me.btnInfants.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnInfants.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.btnInfants.Appearance.Options.UseBackColor = True
        Me.btnInfants.Appearance.Options.UseFont = True
        Me.btnInfants.Appearance.Options.UseTextOptions = True
        Me.btnInfants.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.btnInfants.AppearanceHovered.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.btnInfants.AppearanceHovered.Options.UseFont = True
        Me.btnInfants.AppearanceHovered.Options.UseForeColor = True
        Me.btnInfants.AppearancePressed.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.btnInfants.AppearancePressed.Options.UseFont = True
        Me.btnInfants.AppearancePressed.Options.UseForeColor = True
        Me.btnInfants.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnInfants.ImageOptions.Image = CType(resources.GetObject("btnInfants.ImageOptions.Image"), System.Drawing.Image)
        Me.btnInfants.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.btnInfants.Location = New System.Drawing.Point(444, 181)
        Me.btnInfants.Name = "btnInfants"
        Me.btnInfants.Size = New System.Drawing.Size(136, 130)
        Me.btnInfants.TabIndex = 183
        Me.btnInfants.Tag = "13"
        Me.btnInfants.Text = "Infants"
        '
        'btnSkirts
        '
        Me.btnSkirts.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnSkirts.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.btnSkirts.Appearance.Options.UseBackColor = True
        Me.btnSkirts.Appearance.Options.UseFont = True
        Me.btnSkirts.Appearance.Options.UseTextOptions = True
        Me.btnSkirts.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.btnSkirts.AppearanceHovered.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.btnSkirts.AppearanceHovered.Options.UseFont = True
        Me.btnSkirts.AppearanceHovered.Options.UseForeColor = True
        Me.btnSkirts.AppearancePressed.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.btnSkirts.AppearancePressed.Options.UseFont = True
        Me.btnSkirts.AppearancePressed.Options.UseForeColor = True
        Me.btnSkirts.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnSkirts.ImageOptions.Image = CType(resources.GetObject("btnSkirts.ImageOptions.Image"), System.Drawing.Image)
        Me.btnSkirts.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.btnSkirts.Location = New System.Drawing.Point(18, 181)
        Me.btnSkirts.Name = "btnSkirts"
        Me.btnSkirts.Size = New System.Drawing.Size(136, 130)
        Me.btnSkirts.TabIndex = 185
        Me.btnSkirts.Tag = "8"
        Me.btnSkirts.Text = "Skirts"
        '
        'btnPants
        '
        Me.btnPants.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnPants.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.btnPants.Appearance.Options.UseBackColor = True
        Me.btnPants.Appearance.Options.UseFont = True
        Me.btnPants.Appearance.Options.UseTextOptions = True
        Me.btnPants.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.btnPants.AppearanceHovered.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.btnPants.AppearanceHovered.Options.UseFont = True
        Me.btnPants.AppearanceHovered.Options.UseForeColor = True
        Me.btnPants.AppearancePressed.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.btnPants.AppearancePressed.Options.UseFont = True
        Me.btnPants.AppearancePressed.Options.UseForeColor = True
        Me.btnPants.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnPants.ImageOptions.Image = CType(resources.GetObject("btnPants.ImageOptions.Image"), System.Drawing.Image)
        Me.btnPants.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.btnPants.Location = New System.Drawing.Point(586, 21)
        Me.btnPants.Name = "btnPants"
        Me.btnPants.Size = New System.Drawing.Size(136, 130)
        Me.btnPants.TabIndex = 180
        Me.btnPants.Tag = "6"
        Me.btnPants.Text = "Pants"
        '
        'btnJumpsuits
        '
        Me.btnJumpsuits.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnJumpsuits.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.btnJumpsuits.Appearance.Options.UseBackColor = True
        Me.btnJumpsuits.Appearance.Options.UseFont = True
        Me.btnJumpsuits.Appearance.Options.UseTextOptions = True
        Me.btnJumpsuits.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.btnJumpsuits.AppearanceHovered.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.btnJumpsuits.AppearanceHovered.Options.UseFont = True
        Me.btnJumpsuits.AppearanceHovered.Options.UseForeColor = True
        Me.btnJumpsuits.AppearancePressed.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.btnJumpsuits.AppearancePressed.Options.UseFont = True
        Me.btnJumpsuits.AppearancePressed.Options.UseForeColor = True
        Me.btnJumpsuits.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnJumpsuits.ImageOptions.Image = CType(resources.GetObject("btnJumpsuits.ImageOptions.Image"), System.Drawing.Image)
        Me.btnJumpsuits.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.btnJumpsuits.Location = New System.Drawing.Point(444, 21)
        Me.btnJumpsuits.Name = "btnJumpsuits"
        Me.btnJumpsuits.Size = New System.Drawing.Size(136, 130)
        Me.btnJumpsuits.TabIndex = 179
        Me.btnJumpsuits.Tag = "5"
        Me.btnJumpsuits.Text = "Jumpsuits"
        '
        'btnJackets
        '
        Me.btnJackets.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnJackets.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.btnJackets.Appearance.Options.UseBackColor = True
        Me.btnJackets.Appearance.Options.UseFont = True
        Me.btnJackets.Appearance.Options.UseTextOptions = True
        Me.btnJackets.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.btnJackets.AppearanceHovered.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.btnJackets.AppearanceHovered.Options.UseFont = True
        Me.btnJackets.AppearanceHovered.Options.UseForeColor = True
        Me.btnJackets.AppearancePressed.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.btnJackets.AppearancePressed.Options.UseFont = True
        Me.btnJackets.AppearancePressed.Options.UseForeColor = True
        Me.btnJackets.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnJackets.ImageOptions.Image = CType(resources.GetObject("btnJackets.ImageOptions.Image"), System.Drawing.Image)
        Me.btnJackets.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.btnJackets.Location = New System.Drawing.Point(302, 21)
        Me.btnJackets.Name = "btnJackets"
        Me.btnJackets.Size = New System.Drawing.Size(136, 130)
        Me.btnJackets.TabIndex = 178
        Me.btnJackets.Tag = "4"
        Me.btnJackets.Text = "Jackets"
        '
        'btnDresses
        '
        Me.btnDresses.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnDresses.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.btnDresses.Appearance.Options.UseBackColor = True
        Me.btnDresses.Appearance.Options.UseFont = True
        Me.btnDresses.Appearance.Options.UseTextOptions = True
        Me.btnDresses.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.btnDresses.AppearanceHovered.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.btnDresses.AppearanceHovered.Options.UseFont = True
        Me.btnDresses.AppearanceHovered.Options.UseForeColor = True
        Me.btnDresses.AppearancePressed.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.btnDresses.AppearancePressed.Options.UseFont = True
        Me.btnDresses.AppearancePressed.Options.UseForeColor = True
        Me.btnDresses.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnDresses.ImageOptions.Image = CType(resources.GetObject("btnDresses.ImageOptions.Image"), System.Drawing.Image)
        Me.btnDresses.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.btnDresses.Location = New System.Drawing.Point(160, 21)
        Me.btnDresses.Name = "btnDresses"
        Me.btnDresses.Size = New System.Drawing.Size(136, 130)
        Me.btnDresses.TabIndex = 177
        Me.btnDresses.Tag = "3"
        Me.btnDresses.Text = "Dresses"
        '
        'btnBlouses
        '
        Me.btnBlouses.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnBlouses.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.btnBlouses.Appearance.Options.UseBackColor = True
        Me.btnBlouses.Appearance.Options.UseFont = True
        Me.btnBlouses.Appearance.Options.UseTextOptions = True
        Me.btnBlouses.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.btnBlouses.AppearanceHovered.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.btnBlouses.AppearanceHovered.Options.UseFont = True
        Me.btnBlouses.AppearanceHovered.Options.UseForeColor = True
        Me.btnBlouses.AppearancePressed.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.btnBlouses.AppearancePressed.Options.UseFont = True
        Me.btnBlouses.AppearancePressed.Options.UseForeColor = True
        Me.btnBlouses.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnBlouses.ImageOptions.Image = CType(resources.GetObject("btnBlouses.ImageOptions.Image"), System.Drawing.Image)
        Me.btnBlouses.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.btnBlouses.Location = New System.Drawing.Point(18, 21)
        Me.btnBlouses.Name = "btnBlouses"
        Me.btnBlouses.Size = New System.Drawing.Size(136, 130)
        Me.btnBlouses.TabIndex = 176
        Me.btnBlouses.Tag = "2"
        Me.btnBlouses.Text = "Tops"
        '
        'btnStyleCatalog
        '
        Me.btnStyleCatalog.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnStyleCatalog.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.btnStyleCatalog.Appearance.Options.UseBackColor = True
        Me.btnStyleCatalog.Appearance.Options.UseFont = True
        Me.btnStyleCatalog.Appearance.Options.UseTextOptions = True
        Me.btnStyleCatalog.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.btnStyleCatalog.AppearanceHovered.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.btnStyleCatalog.AppearanceHovered.Options.UseFont = True
        Me.btnStyleCatalog.AppearanceHovered.Options.UseForeColor = True
        Me.btnStyleCatalog.AppearancePressed.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.btnStyleCatalog.AppearancePressed.Options.UseFont = True
        Me.btnStyleCatalog.AppearancePressed.Options.UseForeColor = True
        Me.btnStyleCatalog.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnStyleCatalog.ImageOptions.Image = CType(resources.GetObject("btnStyleCatalog.ImageOptions.Image"), System.Drawing.Image)
        Me.btnStyleCatalog.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.btnStyleCatalog.Location = New System.Drawing.Point(17, 15)
        Me.btnStyleCatalog.Name = "btnStyleCatalog"
        Me.btnStyleCatalog.Size = New System.Drawing.Size(136, 130)
        Me.btnStyleCatalog.TabIndex = 173
        Me.btnStyleCatalog.Text = "Style catalog"
        '
        'PanelControl5
        '
        Me.PanelControl5.Controls.Add(Me.XtraScrollableControl5)
        Me.PanelControl5.Location = New System.Drawing.Point(950, 132)
        Me.PanelControl5.Name = "PanelControl5"
        Me.PanelControl5.Size = New System.Drawing.Size(179, 334)
        Me.PanelControl5.TabIndex = 4
        '
        'XtraScrollableControl5
        '
        Me.XtraScrollableControl5.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl5.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl5.Controls.Add(Me.btnStyleCatalog)
        Me.XtraScrollableControl5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl5.Location = New System.Drawing.Point(2, 2)
        Me.XtraScrollableControl5.Name = "XtraScrollableControl5"
        Me.XtraScrollableControl5.Size = New System.Drawing.Size(175, 330)
        Me.XtraScrollableControl5.TabIndex = 0
        '
        'panelMain
        '
        Me.panelMain.AutoScroll = True
        Me.panelMain.Controls.Add(Me.PanelControl1)
        Me.panelMain.Controls.Add(Me.PanelControl5)
        Me.panelMain.Controls.Add(Me.PanelControl2)
        Me.panelMain.Controls.Add(Me.PanelControl3)
        Me.panelMain.Location = New System.Drawing.Point(12, 12)
        Me.panelMain.Name = "panelMain"
        Me.panelMain.Size = New System.Drawing.Size(1145, 483)
        Me.panelMain.TabIndex = 5
        '
        'frmWelcome
        '
        Me.Appearance.BackColor = System.Drawing.Color.LightGray
        Me.Appearance.Options.UseBackColor = True
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1175, 510)
        Me.ControlBox = False
        Me.Controls.Add(Me.panelMain)
        Me.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IconOptions.ShowIcon = False
        Me.MinimizeBox = False
        Me.Name = "frmWelcome"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Home Screen"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        Me.XtraScrollableControl1.ResumeLayout(False)
        CType(Me.picIcon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl2.ResumeLayout(False)
        Me.XtraScrollableControl2.ResumeLayout(False)
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl3.ResumeLayout(False)
        Me.XtraScrollableControl3.ResumeLayout(False)
        CType(Me.PanelControl5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl5.ResumeLayout(False)
        Me.XtraScrollableControl5.ResumeLayout(False)
        Me.panelMain.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents XtraScrollableControl1 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents picIcon As System.Windows.Forms.PictureBox
    Friend WithEvents btnExit As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnHelp As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnOpen As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents PanelControl2 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents XtraScrollableControl2 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents PanelControl3 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents XtraScrollableControl3 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents btnMeasurements As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnStyleCatalog As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents PanelControl5 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents XtraScrollableControl5 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents panelMain As System.Windows.Forms.Panel
    Friend WithEvents btnFitGarments As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnToddlers As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnSwimwear As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnAccessories As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnInfants As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnSkirts As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnPants As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnJumpsuits As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnJackets As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnDresses As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnBlouses As DevExpress.XtraEditors.SimpleButton

End Class
