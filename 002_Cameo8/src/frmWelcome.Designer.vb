<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmWelcome
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmWelcome))
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.XtraScrollableControl1 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.btnAbout = New DevExpress.XtraEditors.SimpleButton()
        Me.btnReport = New DevExpress.XtraEditors.SimpleButton()
        Me.picIcon = New System.Windows.Forms.PictureBox()
        Me.btnExit = New DevExpress.XtraEditors.SimpleButton()
        Me.btnHelp = New DevExpress.XtraEditors.SimpleButton()
        Me.btnFolder = New DevExpress.XtraEditors.SimpleButton()
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl()
        Me.XtraScrollableControl2 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.lblReleaseMode = New DevExpress.XtraEditors.LabelControl()
        Me.btnActivation = New DevExpress.XtraEditors.SimpleButton()
        Me.btnMeasurements = New DevExpress.XtraEditors.SimpleButton()
        Me.btnClients = New DevExpress.XtraEditors.SimpleButton()
        Me.btnSettings = New DevExpress.XtraEditors.SimpleButton()
        Me.PanelControl3 = New DevExpress.XtraEditors.PanelControl()
        Me.XtraScrollableControl3 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.LabelControl20 = New DevExpress.XtraEditors.LabelControl()
        Me.btnLineForLine = New DevExpress.XtraEditors.SimpleButton()
        Me.btnSpecSheets = New DevExpress.XtraEditors.SimpleButton()
        Me.btnMaterialSheets = New DevExpress.XtraEditors.SimpleButton()
        Me.btnPatternSheets = New DevExpress.XtraEditors.SimpleButton()
        Me.btnStyleSheets = New DevExpress.XtraEditors.SimpleButton()
        Me.PanelControl4 = New DevExpress.XtraEditors.PanelControl()
        Me.XtraScrollableControl4 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.LabelControl21 = New DevExpress.XtraEditors.LabelControl()
        Me.btnFitGarments = New DevExpress.XtraEditors.SimpleButton()
        Me.btnBLB = New DevExpress.XtraEditors.SimpleButton()
        Me.btnVELSANIA = New DevExpress.XtraEditors.SimpleButton()
        Me.btnVELROVEX = New DevExpress.XtraEditors.SimpleButton()
        Me.btnFENTEVEX = New DevExpress.XtraEditors.SimpleButton()
        Me.btnCYVERA = New DevExpress.XtraEditors.SimpleButton()
        Me.panelMain = New System.Windows.Forms.Panel()
        Me.PanelControl6 = New DevExpress.XtraEditors.PanelControl()
        Me.XtraScrollableControl7 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.LabelControl19 = New DevExpress.XtraEditors.LabelControl()
        Me.btnPDS = New DevExpress.XtraEditors.SimpleButton()
        Me.btnGRD = New DevExpress.XtraEditors.SimpleButton()
        Me.btnMLY = New DevExpress.XtraEditors.SimpleButton()
        Me.btnMTF = New DevExpress.XtraEditors.SimpleButton()
        Me.XtraScrollableControl6 = New DevExpress.XtraEditors.XtraScrollableControl()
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
        CType(Me.PanelControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl4.SuspendLayout()
        Me.XtraScrollableControl4.SuspendLayout()
        Me.panelMain.SuspendLayout()
        CType(Me.PanelControl6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl6.SuspendLayout()
        Me.XtraScrollableControl7.SuspendLayout()
        Me.XtraScrollableControl6.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelControl1
        '
        Me.PanelControl1.Appearance.BackColor = System.Drawing.Color.White
        Me.PanelControl1.Appearance.Options.UseBackColor = True
        Me.PanelControl1.Controls.Add(Me.XtraScrollableControl1)
        Me.PanelControl1.Location = New System.Drawing.Point(38, 11)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(1073, 102)
        Me.PanelControl1.TabIndex = 0
        '
        'XtraScrollableControl1
        '
        Me.XtraScrollableControl1.Controls.Add(Me.btnAbout)
        Me.XtraScrollableControl1.Controls.Add(Me.btnReport)
        Me.XtraScrollableControl1.Controls.Add(Me.picIcon)
        Me.XtraScrollableControl1.Controls.Add(Me.btnExit)
        Me.XtraScrollableControl1.Controls.Add(Me.btnHelp)
        Me.XtraScrollableControl1.Controls.Add(Me.btnFolder)
        Me.XtraScrollableControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl1.Location = New System.Drawing.Point(2, 2)
        Me.XtraScrollableControl1.Name = "XtraScrollableControl1"
        Me.XtraScrollableControl1.Size = New System.Drawing.Size(1069, 98)
        Me.XtraScrollableControl1.TabIndex = 0
        '
        'btnAbout
        '
        Me.btnAbout.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnAbout.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAbout.Appearance.ForeColor = System.Drawing.Color.DimGray
        Me.btnAbout.Appearance.Options.UseBackColor = True
        Me.btnAbout.Appearance.Options.UseFont = True
        Me.btnAbout.Appearance.Options.UseForeColor = True
        Me.btnAbout.Appearance.Options.UseTextOptions = True
        Me.btnAbout.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.btnAbout.AppearanceHovered.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAbout.AppearanceHovered.ForeColor = System.Drawing.Color.DimGray
        Me.btnAbout.AppearanceHovered.Options.UseFont = True
        Me.btnAbout.AppearanceHovered.Options.UseForeColor = True
        Me.btnAbout.AppearancePressed.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAbout.AppearancePressed.ForeColor = System.Drawing.Color.DimGray
        Me.btnAbout.AppearancePressed.Options.UseFont = True
        Me.btnAbout.AppearancePressed.Options.UseForeColor = True
        Me.btnAbout.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnAbout.ImageOptions.Image = CType(resources.GetObject("btnAbout.ImageOptions.Image"), System.Drawing.Image)
        Me.btnAbout.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.btnAbout.Location = New System.Drawing.Point(608, 12)
        Me.btnAbout.Name = "btnAbout"
        Me.btnAbout.Size = New System.Drawing.Size(78, 78)
        Me.btnAbout.TabIndex = 161
        Me.btnAbout.Text = "About"
        '
        'btnReport
        '
        Me.btnReport.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnReport.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnReport.Appearance.ForeColor = System.Drawing.Color.DimGray
        Me.btnReport.Appearance.Options.UseBackColor = True
        Me.btnReport.Appearance.Options.UseFont = True
        Me.btnReport.Appearance.Options.UseForeColor = True
        Me.btnReport.Appearance.Options.UseTextOptions = True
        Me.btnReport.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.btnReport.AppearanceHovered.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnReport.AppearanceHovered.ForeColor = System.Drawing.Color.DimGray
        Me.btnReport.AppearanceHovered.Options.UseFont = True
        Me.btnReport.AppearanceHovered.Options.UseForeColor = True
        Me.btnReport.AppearancePressed.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnReport.AppearancePressed.ForeColor = System.Drawing.Color.DimGray
        Me.btnReport.AppearancePressed.Options.UseFont = True
        Me.btnReport.AppearancePressed.Options.UseForeColor = True
        Me.btnReport.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnReport.ImageOptions.Image = CType(resources.GetObject("btnReport.ImageOptions.Image"), System.Drawing.Image)
        Me.btnReport.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.btnReport.Location = New System.Drawing.Point(692, 12)
        Me.btnReport.Name = "btnReport"
        Me.btnReport.Size = New System.Drawing.Size(78, 78)
        Me.btnReport.TabIndex = 160
        Me.btnReport.Text = "Reports"
        '
        'picIcon
        '
        Me.picIcon.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.picIcon.Image = CType(resources.GetObject("picIcon.Image"), System.Drawing.Image)
        Me.picIcon.Location = New System.Drawing.Point(16, 17)
        Me.picIcon.Name = "picIcon"
        Me.picIcon.Size = New System.Drawing.Size(326, 76)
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
        Me.btnExit.Location = New System.Drawing.Point(944, 12)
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
        Me.btnHelp.Location = New System.Drawing.Point(860, 13)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Size = New System.Drawing.Size(78, 78)
        Me.btnHelp.TabIndex = 154
        Me.btnHelp.Text = "Help"
        '
        'btnFolder
        '
        Me.btnFolder.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnFolder.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFolder.Appearance.ForeColor = System.Drawing.Color.DimGray
        Me.btnFolder.Appearance.Options.UseBackColor = True
        Me.btnFolder.Appearance.Options.UseFont = True
        Me.btnFolder.Appearance.Options.UseForeColor = True
        Me.btnFolder.Appearance.Options.UseTextOptions = True
        Me.btnFolder.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.btnFolder.AppearanceHovered.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFolder.AppearanceHovered.ForeColor = System.Drawing.Color.DimGray
        Me.btnFolder.AppearanceHovered.Options.UseFont = True
        Me.btnFolder.AppearanceHovered.Options.UseForeColor = True
        Me.btnFolder.AppearancePressed.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFolder.AppearancePressed.ForeColor = System.Drawing.Color.DimGray
        Me.btnFolder.AppearancePressed.Options.UseFont = True
        Me.btnFolder.AppearancePressed.Options.UseForeColor = True
        Me.btnFolder.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnFolder.ImageOptions.Image = CType(resources.GetObject("btnFolder.ImageOptions.Image"), System.Drawing.Image)
        Me.btnFolder.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.btnFolder.Location = New System.Drawing.Point(776, 13)
        Me.btnFolder.Name = "btnFolder"
        Me.btnFolder.Size = New System.Drawing.Size(78, 78)
        Me.btnFolder.TabIndex = 157
        Me.btnFolder.Text = "Folder"
        '
        'PanelControl2
        '
        Me.PanelControl2.Controls.Add(Me.XtraScrollableControl2)
        Me.PanelControl2.Location = New System.Drawing.Point(40, 118)
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(190, 748)
        Me.PanelControl2.TabIndex = 1
        '
        'XtraScrollableControl2
        '
        Me.XtraScrollableControl2.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl2.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl2.Controls.Add(Me.lblReleaseMode)
        Me.XtraScrollableControl2.Controls.Add(Me.btnActivation)
        Me.XtraScrollableControl2.Controls.Add(Me.btnMeasurements)
        Me.XtraScrollableControl2.Controls.Add(Me.btnClients)
        Me.XtraScrollableControl2.Controls.Add(Me.btnSettings)
        Me.XtraScrollableControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl2.Location = New System.Drawing.Point(2, 2)
        Me.XtraScrollableControl2.Name = "XtraScrollableControl2"
        Me.XtraScrollableControl2.Size = New System.Drawing.Size(186, 744)
        Me.XtraScrollableControl2.TabIndex = 0
        '
        'lblReleaseMode
        '
        Me.lblReleaseMode.Appearance.Font = New System.Drawing.Font("Lucida Sans", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReleaseMode.Appearance.ForeColor = System.Drawing.Color.Black
        Me.lblReleaseMode.Appearance.Options.UseFont = True
        Me.lblReleaseMode.Appearance.Options.UseForeColor = True
        Me.lblReleaseMode.Location = New System.Drawing.Point(14, 12)
        Me.lblReleaseMode.Name = "lblReleaseMode"
        Me.lblReleaseMode.Size = New System.Drawing.Size(80, 22)
        Me.lblReleaseMode.TabIndex = 176
        Me.lblReleaseMode.Text = "Utilities"
        '
        'btnActivation
        '
        Me.btnActivation.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnActivation.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.btnActivation.Appearance.Options.UseBackColor = True
        Me.btnActivation.Appearance.Options.UseFont = True
        Me.btnActivation.Appearance.Options.UseTextOptions = True
        Me.btnActivation.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.btnActivation.AppearanceHovered.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.btnActivation.AppearanceHovered.Options.UseFont = True
        Me.btnActivation.AppearanceHovered.Options.UseForeColor = True
        Me.btnActivation.AppearancePressed.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.btnActivation.AppearancePressed.Options.UseFont = True
        Me.btnActivation.AppearancePressed.Options.UseForeColor = True
        Me.btnActivation.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnActivation.ImageOptions.Image = CType(resources.GetObject("btnActivation.ImageOptions.Image"), System.Drawing.Image)
        Me.btnActivation.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.btnActivation.Location = New System.Drawing.Point(36, 540)
        Me.btnActivation.Name = "btnActivation"
        Me.btnActivation.Size = New System.Drawing.Size(136, 130)
        Me.btnActivation.TabIndex = 178
        Me.btnActivation.Tag = "1"
        Me.btnActivation.Text = "Activation"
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
        Me.btnMeasurements.Location = New System.Drawing.Point(31, 60)
        Me.btnMeasurements.Name = "btnMeasurements"
        Me.btnMeasurements.Size = New System.Drawing.Size(136, 130)
        Me.btnMeasurements.TabIndex = 166
        Me.btnMeasurements.Text = "Measurements"
        '
        'btnClients
        '
        Me.btnClients.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnClients.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.btnClients.Appearance.Options.UseBackColor = True
        Me.btnClients.Appearance.Options.UseFont = True
        Me.btnClients.Appearance.Options.UseTextOptions = True
        Me.btnClients.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.btnClients.AppearanceHovered.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.btnClients.AppearanceHovered.Options.UseFont = True
        Me.btnClients.AppearanceHovered.Options.UseForeColor = True
        Me.btnClients.AppearancePressed.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.btnClients.AppearancePressed.Options.UseFont = True
        Me.btnClients.AppearancePressed.Options.UseForeColor = True
        Me.btnClients.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnClients.ImageOptions.Image = CType(resources.GetObject("btnClients.ImageOptions.Image"), System.Drawing.Image)
        Me.btnClients.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.btnClients.Location = New System.Drawing.Point(36, 208)
        Me.btnClients.Name = "btnClients"
        Me.btnClients.Size = New System.Drawing.Size(136, 130)
        Me.btnClients.TabIndex = 171
        Me.btnClients.Text = "Clients"
        '
        'btnSettings
        '
        Me.btnSettings.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnSettings.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.btnSettings.Appearance.Options.UseBackColor = True
        Me.btnSettings.Appearance.Options.UseFont = True
        Me.btnSettings.Appearance.Options.UseTextOptions = True
        Me.btnSettings.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.btnSettings.AppearanceHovered.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.btnSettings.AppearanceHovered.Options.UseFont = True
        Me.btnSettings.AppearanceHovered.Options.UseForeColor = True
        Me.btnSettings.AppearancePressed.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.btnSettings.AppearancePressed.Options.UseFont = True
        Me.btnSettings.AppearancePressed.Options.UseForeColor = True
        Me.btnSettings.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnSettings.ImageOptions.Image = CType(resources.GetObject("btnSettings.ImageOptions.Image"), System.Drawing.Image)
        Me.btnSettings.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.btnSettings.Location = New System.Drawing.Point(31, 382)
        Me.btnSettings.Name = "btnSettings"
        Me.btnSettings.Size = New System.Drawing.Size(136, 130)
        Me.btnSettings.TabIndex = 167
        Me.btnSettings.Tag = "1"
        Me.btnSettings.Text = "Settings"
        '
        'PanelControl3
        '
        Me.PanelControl3.Controls.Add(Me.XtraScrollableControl3)
        Me.PanelControl3.Location = New System.Drawing.Point(238, 315)
        Me.PanelControl3.Name = "PanelControl3"
        Me.PanelControl3.Size = New System.Drawing.Size(873, 189)
        Me.PanelControl3.TabIndex = 2
        '
        'XtraScrollableControl3
        '
        Me.XtraScrollableControl3.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl3.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.XtraScrollableControl3.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl3.Appearance.Options.UseFont = True
        Me.XtraScrollableControl3.Controls.Add(Me.LabelControl20)
        Me.XtraScrollableControl3.Controls.Add(Me.btnLineForLine)
        Me.XtraScrollableControl3.Controls.Add(Me.btnSpecSheets)
        Me.XtraScrollableControl3.Controls.Add(Me.btnMaterialSheets)
        Me.XtraScrollableControl3.Controls.Add(Me.btnPatternSheets)
        Me.XtraScrollableControl3.Controls.Add(Me.btnStyleSheets)
        Me.XtraScrollableControl3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl3.Location = New System.Drawing.Point(2, 2)
        Me.XtraScrollableControl3.Name = "XtraScrollableControl3"
        Me.XtraScrollableControl3.Size = New System.Drawing.Size(869, 185)
        Me.XtraScrollableControl3.TabIndex = 0
        '
        'LabelControl20
        '
        Me.LabelControl20.Appearance.Font = New System.Drawing.Font("Lucida Sans", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl20.Appearance.ForeColor = System.Drawing.Color.Black
        Me.LabelControl20.Appearance.Options.UseFont = True
        Me.LabelControl20.Appearance.Options.UseForeColor = True
        Me.LabelControl20.Location = New System.Drawing.Point(16, 11)
        Me.LabelControl20.Name = "LabelControl20"
        Me.LabelControl20.Size = New System.Drawing.Size(143, 22)
        Me.LabelControl20.TabIndex = 176
        Me.LabelControl20.Text = "Style Manager"
        '
        'btnLineForLine
        '
        Me.btnLineForLine.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnLineForLine.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.btnLineForLine.Appearance.Options.UseBackColor = True
        Me.btnLineForLine.Appearance.Options.UseFont = True
        Me.btnLineForLine.Appearance.Options.UseTextOptions = True
        Me.btnLineForLine.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.btnLineForLine.AppearanceHovered.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.btnLineForLine.AppearanceHovered.Options.UseFont = True
        Me.btnLineForLine.AppearanceHovered.Options.UseForeColor = True
        Me.btnLineForLine.AppearancePressed.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.btnLineForLine.AppearancePressed.Options.UseFont = True
        Me.btnLineForLine.AppearancePressed.Options.UseForeColor = True
        Me.btnLineForLine.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnLineForLine.ImageOptions.Image = CType(resources.GetObject("btnLineForLine.ImageOptions.Image"), System.Drawing.Image)
        Me.btnLineForLine.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.btnLineForLine.Location = New System.Drawing.Point(700, 46)
        Me.btnLineForLine.Name = "btnLineForLine"
        Me.btnLineForLine.Size = New System.Drawing.Size(136, 130)
        Me.btnLineForLine.TabIndex = 168
        Me.btnLineForLine.Tag = "5"
        Me.btnLineForLine.Text = "Line for Line"
        '
        'btnSpecSheets
        '
        Me.btnSpecSheets.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnSpecSheets.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.btnSpecSheets.Appearance.Options.UseBackColor = True
        Me.btnSpecSheets.Appearance.Options.UseFont = True
        Me.btnSpecSheets.Appearance.Options.UseTextOptions = True
        Me.btnSpecSheets.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.btnSpecSheets.AppearanceHovered.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.btnSpecSheets.AppearanceHovered.Options.UseFont = True
        Me.btnSpecSheets.AppearanceHovered.Options.UseForeColor = True
        Me.btnSpecSheets.AppearancePressed.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.btnSpecSheets.AppearancePressed.Options.UseFont = True
        Me.btnSpecSheets.AppearancePressed.Options.UseForeColor = True
        Me.btnSpecSheets.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnSpecSheets.ImageOptions.Image = CType(resources.GetObject("btnSpecSheets.ImageOptions.Image"), System.Drawing.Image)
        Me.btnSpecSheets.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.btnSpecSheets.Location = New System.Drawing.Point(532, 46)
        Me.btnSpecSheets.Name = "btnSpecSheets"
        Me.btnSpecSheets.Size = New System.Drawing.Size(136, 130)
        Me.btnSpecSheets.TabIndex = 168
        Me.btnSpecSheets.Tag = "5"
        Me.btnSpecSheets.Text = "Spec Sheets"
        '
        'btnMaterialSheets
        '
        Me.btnMaterialSheets.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnMaterialSheets.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.btnMaterialSheets.Appearance.Options.UseBackColor = True
        Me.btnMaterialSheets.Appearance.Options.UseFont = True
        Me.btnMaterialSheets.Appearance.Options.UseTextOptions = True
        Me.btnMaterialSheets.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.btnMaterialSheets.AppearanceHovered.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.btnMaterialSheets.AppearanceHovered.Options.UseFont = True
        Me.btnMaterialSheets.AppearanceHovered.Options.UseForeColor = True
        Me.btnMaterialSheets.AppearancePressed.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.btnMaterialSheets.AppearancePressed.Options.UseFont = True
        Me.btnMaterialSheets.AppearancePressed.Options.UseForeColor = True
        Me.btnMaterialSheets.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnMaterialSheets.ImageOptions.Image = CType(resources.GetObject("btnMaterialSheets.ImageOptions.Image"), System.Drawing.Image)
        Me.btnMaterialSheets.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.btnMaterialSheets.Location = New System.Drawing.Point(357, 46)
        Me.btnMaterialSheets.Name = "btnMaterialSheets"
        Me.btnMaterialSheets.Size = New System.Drawing.Size(150, 130)
        Me.btnMaterialSheets.TabIndex = 167
        Me.btnMaterialSheets.Tag = "4"
        Me.btnMaterialSheets.Text = "Materials Sheets"
        '
        'btnPatternSheets
        '
        Me.btnPatternSheets.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnPatternSheets.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.btnPatternSheets.Appearance.Options.UseBackColor = True
        Me.btnPatternSheets.Appearance.Options.UseFont = True
        Me.btnPatternSheets.Appearance.Options.UseTextOptions = True
        Me.btnPatternSheets.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.btnPatternSheets.AppearanceHovered.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.btnPatternSheets.AppearanceHovered.Options.UseFont = True
        Me.btnPatternSheets.AppearanceHovered.Options.UseForeColor = True
        Me.btnPatternSheets.AppearancePressed.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.btnPatternSheets.AppearancePressed.Options.UseFont = True
        Me.btnPatternSheets.AppearancePressed.Options.UseForeColor = True
        Me.btnPatternSheets.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnPatternSheets.ImageOptions.Image = CType(resources.GetObject("btnPatternSheets.ImageOptions.Image"), System.Drawing.Image)
        Me.btnPatternSheets.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.btnPatternSheets.Location = New System.Drawing.Point(191, 46)
        Me.btnPatternSheets.Name = "btnPatternSheets"
        Me.btnPatternSheets.Size = New System.Drawing.Size(136, 130)
        Me.btnPatternSheets.TabIndex = 166
        Me.btnPatternSheets.Tag = "3"
        Me.btnPatternSheets.Text = "Pattern Sheets"
        '
        'btnStyleSheets
        '
        Me.btnStyleSheets.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnStyleSheets.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.btnStyleSheets.Appearance.Options.UseBackColor = True
        Me.btnStyleSheets.Appearance.Options.UseFont = True
        Me.btnStyleSheets.Appearance.Options.UseTextOptions = True
        Me.btnStyleSheets.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.btnStyleSheets.AppearanceHovered.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.btnStyleSheets.AppearanceHovered.Options.UseFont = True
        Me.btnStyleSheets.AppearanceHovered.Options.UseForeColor = True
        Me.btnStyleSheets.AppearancePressed.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.btnStyleSheets.AppearancePressed.Options.UseFont = True
        Me.btnStyleSheets.AppearancePressed.Options.UseForeColor = True
        Me.btnStyleSheets.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnStyleSheets.ImageOptions.Image = CType(resources.GetObject("btnStyleSheets.ImageOptions.Image"), System.Drawing.Image)
        Me.btnStyleSheets.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.btnStyleSheets.Location = New System.Drawing.Point(30, 46)
        Me.btnStyleSheets.Name = "btnStyleSheets"
        Me.btnStyleSheets.Size = New System.Drawing.Size(136, 130)
        Me.btnStyleSheets.TabIndex = 165
        Me.btnStyleSheets.Tag = "2"
        Me.btnStyleSheets.Text = "Style Sheets"
        '
        'PanelControl4
        '
        Me.PanelControl4.Controls.Add(Me.XtraScrollableControl4)
        Me.PanelControl4.Location = New System.Drawing.Point(238, 512)
        Me.PanelControl4.Name = "PanelControl4"
        Me.PanelControl4.Size = New System.Drawing.Size(873, 354)
        Me.PanelControl4.TabIndex = 3
        '
        'XtraScrollableControl4
        '
        Me.XtraScrollableControl4.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl4.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.XtraScrollableControl4.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl4.Appearance.Options.UseFont = True
        Me.XtraScrollableControl4.Controls.Add(Me.LabelControl21)
        Me.XtraScrollableControl4.Controls.Add(Me.btnFitGarments)
        Me.XtraScrollableControl4.Controls.Add(Me.btnBLB)
        Me.XtraScrollableControl4.Controls.Add(Me.btnVELSANIA)
        Me.XtraScrollableControl4.Controls.Add(Me.btnVELROVEX)
        Me.XtraScrollableControl4.Controls.Add(Me.btnFENTEVEX)
        Me.XtraScrollableControl4.Controls.Add(Me.btnCYVERA)
        Me.XtraScrollableControl4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl4.Location = New System.Drawing.Point(2, 2)
        Me.XtraScrollableControl4.Name = "XtraScrollableControl4"
        Me.XtraScrollableControl4.Size = New System.Drawing.Size(869, 350)
        Me.XtraScrollableControl4.TabIndex = 0
        '
        'LabelControl21
        '
        Me.LabelControl21.Appearance.Font = New System.Drawing.Font("Lucida Sans", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl21.Appearance.ForeColor = System.Drawing.Color.Black
        Me.LabelControl21.Appearance.Options.UseFont = True
        Me.LabelControl21.Appearance.Options.UseForeColor = True
        Me.LabelControl21.Location = New System.Drawing.Point(16, 17)
        Me.LabelControl21.Name = "LabelControl21"
        Me.LabelControl21.Size = New System.Drawing.Size(168, 22)
        Me.LabelControl21.TabIndex = 176
        Me.LabelControl21.Text = "Pattern Libraries"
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
        Me.btnFitGarments.Location = New System.Drawing.Point(73, 63)
        Me.btnFitGarments.Name = "btnFitGarments"
        Me.btnFitGarments.Size = New System.Drawing.Size(190, 130)
        Me.btnFitGarments.TabIndex = 167
        Me.btnFitGarments.Tag = "1"
        Me.btnFitGarments.Text = "Fit Garments"
        '
        'btnBLB
        '
        Me.btnBLB.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnBLB.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.btnBLB.Appearance.Options.UseBackColor = True
        Me.btnBLB.Appearance.Options.UseFont = True
        Me.btnBLB.Appearance.Options.UseTextOptions = True
        Me.btnBLB.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.btnBLB.AppearanceHovered.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.btnBLB.AppearanceHovered.Options.UseFont = True
        Me.btnBLB.AppearanceHovered.Options.UseForeColor = True
        Me.btnBLB.AppearancePressed.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.btnBLB.AppearancePressed.Options.UseFont = True
        Me.btnBLB.AppearancePressed.Options.UseForeColor = True
        Me.btnBLB.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnBLB.ImageOptions.Image = CType(resources.GetObject("btnBLB.ImageOptions.Image"), System.Drawing.Image)
        Me.btnBLB.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.btnBLB.Location = New System.Drawing.Point(332, 203)
        Me.btnBLB.Name = "btnBLB"
        Me.btnBLB.Size = New System.Drawing.Size(190, 130)
        Me.btnBLB.TabIndex = 175
        Me.btnBLB.Text = "Women's Body Wear"
        '
        'btnVELSANIA
        '
        Me.btnVELSANIA.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnVELSANIA.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.btnVELSANIA.Appearance.Options.UseBackColor = True
        Me.btnVELSANIA.Appearance.Options.UseFont = True
        Me.btnVELSANIA.Appearance.Options.UseTextOptions = True
        Me.btnVELSANIA.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.btnVELSANIA.AppearanceHovered.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.btnVELSANIA.AppearanceHovered.Options.UseFont = True
        Me.btnVELSANIA.AppearanceHovered.Options.UseForeColor = True
        Me.btnVELSANIA.AppearancePressed.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.btnVELSANIA.AppearancePressed.Options.UseFont = True
        Me.btnVELSANIA.AppearancePressed.Options.UseForeColor = True
        Me.btnVELSANIA.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnVELSANIA.ImageOptions.Image = CType(resources.GetObject("btnVELSANIA.ImageOptions.Image"), System.Drawing.Image)
        Me.btnVELSANIA.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.btnVELSANIA.Location = New System.Drawing.Point(73, 203)
        Me.btnVELSANIA.Name = "btnVELSANIA"
        Me.btnVELSANIA.Size = New System.Drawing.Size(190, 130)
        Me.btnVELSANIA.TabIndex = 176
        Me.btnVELSANIA.Text = "Children's Wear"
        '
        'btnVELROVEX
        '
        Me.btnVELROVEX.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnVELROVEX.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.btnVELROVEX.Appearance.Options.UseBackColor = True
        Me.btnVELROVEX.Appearance.Options.UseFont = True
        Me.btnVELROVEX.Appearance.Options.UseTextOptions = True
        Me.btnVELROVEX.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.btnVELROVEX.AppearanceHovered.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.btnVELROVEX.AppearanceHovered.Options.UseFont = True
        Me.btnVELROVEX.AppearanceHovered.Options.UseForeColor = True
        Me.btnVELROVEX.AppearancePressed.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.btnVELROVEX.AppearancePressed.Options.UseFont = True
        Me.btnVELROVEX.AppearancePressed.Options.UseForeColor = True
        Me.btnVELROVEX.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnVELROVEX.ImageOptions.Image = CType(resources.GetObject("btnVELROVEX.ImageOptions.Image"), System.Drawing.Image)
        Me.btnVELROVEX.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.btnVELROVEX.Location = New System.Drawing.Point(332, 63)
        Me.btnVELROVEX.Name = "btnVELROVEX"
        Me.btnVELROVEX.Size = New System.Drawing.Size(190, 130)
        Me.btnVELROVEX.TabIndex = 174
        Me.btnVELROVEX.Text = "Women's Day Wear"
        '
        'btnFENTEVEX
        '
        Me.btnFENTEVEX.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnFENTEVEX.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.btnFENTEVEX.Appearance.Options.UseBackColor = True
        Me.btnFENTEVEX.Appearance.Options.UseFont = True
        Me.btnFENTEVEX.Appearance.Options.UseTextOptions = True
        Me.btnFENTEVEX.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.btnFENTEVEX.AppearanceHovered.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.btnFENTEVEX.AppearanceHovered.Options.UseFont = True
        Me.btnFENTEVEX.AppearanceHovered.Options.UseForeColor = True
        Me.btnFENTEVEX.AppearancePressed.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.btnFENTEVEX.AppearancePressed.Options.UseFont = True
        Me.btnFENTEVEX.AppearancePressed.Options.UseForeColor = True
        Me.btnFENTEVEX.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnFENTEVEX.ImageOptions.Image = CType(resources.GetObject("btnFENTEVEX.ImageOptions.Image"), System.Drawing.Image)
        Me.btnFENTEVEX.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.btnFENTEVEX.Location = New System.Drawing.Point(618, 203)
        Me.btnFENTEVEX.Name = "btnFENTEVEX"
        Me.btnFENTEVEX.Size = New System.Drawing.Size(190, 130)
        Me.btnFENTEVEX.TabIndex = 173
        Me.btnFENTEVEX.Text = "Women's Knit Wear"
        '
        'btnCYVERA
        '
        Me.btnCYVERA.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnCYVERA.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.btnCYVERA.Appearance.Options.UseBackColor = True
        Me.btnCYVERA.Appearance.Options.UseFont = True
        Me.btnCYVERA.Appearance.Options.UseTextOptions = True
        Me.btnCYVERA.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.btnCYVERA.AppearanceHovered.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.btnCYVERA.AppearanceHovered.Options.UseFont = True
        Me.btnCYVERA.AppearanceHovered.Options.UseForeColor = True
        Me.btnCYVERA.AppearancePressed.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.btnCYVERA.AppearancePressed.Options.UseFont = True
        Me.btnCYVERA.AppearancePressed.Options.UseForeColor = True
        Me.btnCYVERA.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnCYVERA.ImageOptions.Image = CType(resources.GetObject("btnCYVERA.ImageOptions.Image"), System.Drawing.Image)
        Me.btnCYVERA.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.btnCYVERA.Location = New System.Drawing.Point(618, 63)
        Me.btnCYVERA.Name = "btnCYVERA"
        Me.btnCYVERA.Size = New System.Drawing.Size(190, 130)
        Me.btnCYVERA.TabIndex = 172
        Me.btnCYVERA.Text = "Men's Wear"
        '
        'panelMain
        '
        Me.panelMain.AutoScroll = True
        Me.panelMain.Controls.Add(Me.PanelControl6)
        Me.panelMain.Controls.Add(Me.PanelControl1)
        Me.panelMain.Controls.Add(Me.PanelControl2)
        Me.panelMain.Controls.Add(Me.PanelControl4)
        Me.panelMain.Controls.Add(Me.PanelControl3)
        Me.panelMain.Location = New System.Drawing.Point(0, 0)
        Me.panelMain.Name = "panelMain"
        Me.panelMain.Size = New System.Drawing.Size(1133, 869)
        Me.panelMain.TabIndex = 5
        '
        'PanelControl6
        '
        Me.PanelControl6.Controls.Add(Me.XtraScrollableControl7)
        Me.PanelControl6.Location = New System.Drawing.Point(236, 118)
        Me.PanelControl6.Name = "PanelControl6"
        Me.PanelControl6.Size = New System.Drawing.Size(873, 191)
        Me.PanelControl6.TabIndex = 6
        '
        'XtraScrollableControl7
        '
        Me.XtraScrollableControl7.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl7.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.XtraScrollableControl7.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl7.Appearance.Options.UseFont = True
        Me.XtraScrollableControl7.Controls.Add(Me.LabelControl19)
        Me.XtraScrollableControl7.Controls.Add(Me.btnPDS)
        Me.XtraScrollableControl7.Controls.Add(Me.btnGRD)
        Me.XtraScrollableControl7.Controls.Add(Me.btnMLY)
        Me.XtraScrollableControl7.Controls.Add(Me.btnMTF)
        Me.XtraScrollableControl7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl7.Location = New System.Drawing.Point(2, 2)
        Me.XtraScrollableControl7.Name = "XtraScrollableControl7"
        Me.XtraScrollableControl7.Size = New System.Drawing.Size(869, 187)
        Me.XtraScrollableControl7.TabIndex = 0
        '
        'LabelControl19
        '
        Me.LabelControl19.Appearance.Font = New System.Drawing.Font("Lucida Sans", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl19.Appearance.ForeColor = System.Drawing.Color.Black
        Me.LabelControl19.Appearance.Options.UseFont = True
        Me.LabelControl19.Appearance.Options.UseForeColor = True
        Me.LabelControl19.Location = New System.Drawing.Point(18, 12)
        Me.LabelControl19.Name = "LabelControl19"
        Me.LabelControl19.Size = New System.Drawing.Size(168, 22)
        Me.LabelControl19.TabIndex = 176
        Me.LabelControl19.Text = "Pattern Manager"
        '
        'btnPDS
        '
        Me.btnPDS.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnPDS.Appearance.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPDS.Appearance.Options.UseBackColor = True
        Me.btnPDS.Appearance.Options.UseFont = True
        Me.btnPDS.Appearance.Options.UseTextOptions = True
        Me.btnPDS.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.btnPDS.AppearanceHovered.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.btnPDS.AppearanceHovered.Options.UseFont = True
        Me.btnPDS.AppearanceHovered.Options.UseForeColor = True
        Me.btnPDS.AppearancePressed.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.btnPDS.AppearancePressed.Options.UseFont = True
        Me.btnPDS.AppearancePressed.Options.UseForeColor = True
        Me.btnPDS.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnPDS.ImageOptions.Image = CType(resources.GetObject("btnPDS.ImageOptions.Image"), System.Drawing.Image)
        Me.btnPDS.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.btnPDS.Location = New System.Drawing.Point(92, 46)
        Me.btnPDS.Name = "btnPDS"
        Me.btnPDS.Size = New System.Drawing.Size(136, 130)
        Me.btnPDS.TabIndex = 169
        Me.btnPDS.Tag = "6"
        Me.btnPDS.Text = "Pattern Design"
        '
        'btnGRD
        '
        Me.btnGRD.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnGRD.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.btnGRD.Appearance.Options.UseBackColor = True
        Me.btnGRD.Appearance.Options.UseFont = True
        Me.btnGRD.Appearance.Options.UseTextOptions = True
        Me.btnGRD.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.btnGRD.AppearanceHovered.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.btnGRD.AppearanceHovered.Options.UseFont = True
        Me.btnGRD.AppearanceHovered.Options.UseForeColor = True
        Me.btnGRD.AppearancePressed.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.btnGRD.AppearancePressed.Options.UseFont = True
        Me.btnGRD.AppearancePressed.Options.UseForeColor = True
        Me.btnGRD.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnGRD.ImageOptions.Image = CType(resources.GetObject("btnGRD.ImageOptions.Image"), System.Drawing.Image)
        Me.btnGRD.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.btnGRD.Location = New System.Drawing.Point(273, 46)
        Me.btnGRD.Name = "btnGRD"
        Me.btnGRD.Size = New System.Drawing.Size(136, 130)
        Me.btnGRD.TabIndex = 170
        Me.btnGRD.Tag = "7"
        Me.btnGRD.Text = "Grading"
        '
        'btnMLY
        '
        Me.btnMLY.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnMLY.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.btnMLY.Appearance.Options.UseBackColor = True
        Me.btnMLY.Appearance.Options.UseFont = True
        Me.btnMLY.Appearance.Options.UseTextOptions = True
        Me.btnMLY.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.btnMLY.AppearanceHovered.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.btnMLY.AppearanceHovered.Options.UseFont = True
        Me.btnMLY.AppearanceHovered.Options.UseForeColor = True
        Me.btnMLY.AppearancePressed.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.btnMLY.AppearancePressed.Options.UseFont = True
        Me.btnMLY.AppearancePressed.Options.UseForeColor = True
        Me.btnMLY.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnMLY.ImageOptions.Image = CType(resources.GetObject("btnMLY.ImageOptions.Image"), System.Drawing.Image)
        Me.btnMLY.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.btnMLY.Location = New System.Drawing.Point(652, 46)
        Me.btnMLY.Name = "btnMLY"
        Me.btnMLY.Size = New System.Drawing.Size(136, 130)
        Me.btnMLY.TabIndex = 171
        Me.btnMLY.Tag = "9"
        Me.btnMLY.Text = "Marker Layout"
        '
        'btnMTF
        '
        Me.btnMTF.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnMTF.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.btnMTF.Appearance.Options.UseBackColor = True
        Me.btnMTF.Appearance.Options.UseFont = True
        Me.btnMTF.Appearance.Options.UseTextOptions = True
        Me.btnMTF.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.btnMTF.AppearanceHovered.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.btnMTF.AppearanceHovered.Options.UseFont = True
        Me.btnMTF.AppearanceHovered.Options.UseForeColor = True
        Me.btnMTF.AppearancePressed.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.btnMTF.AppearancePressed.Options.UseFont = True
        Me.btnMTF.AppearancePressed.Options.UseForeColor = True
        Me.btnMTF.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnMTF.ImageOptions.Image = CType(resources.GetObject("btnMTF.ImageOptions.Image"), System.Drawing.Image)
        Me.btnMTF.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.btnMTF.Location = New System.Drawing.Point(458, 46)
        Me.btnMTF.Name = "btnMTF"
        Me.btnMTF.Size = New System.Drawing.Size(136, 130)
        Me.btnMTF.TabIndex = 172
        Me.btnMTF.Tag = "8"
        Me.btnMTF.Text = "Made to Fit"
        '
        'XtraScrollableControl6
        '
        Me.XtraScrollableControl6.Controls.Add(Me.panelMain)
        Me.XtraScrollableControl6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl6.Location = New System.Drawing.Point(0, 0)
        Me.XtraScrollableControl6.Name = "XtraScrollableControl6"
        Me.XtraScrollableControl6.Size = New System.Drawing.Size(1138, 881)
        Me.XtraScrollableControl6.TabIndex = 5
        '
        'frmWelcome
        '
        Me.Appearance.BackColor = System.Drawing.Color.LightGray
        Me.Appearance.Options.UseBackColor = True
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1138, 881)
        Me.ControlBox = False
        Me.Controls.Add(Me.XtraScrollableControl6)
        Me.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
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
        Me.XtraScrollableControl2.PerformLayout()
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl3.ResumeLayout(False)
        Me.XtraScrollableControl3.ResumeLayout(False)
        Me.XtraScrollableControl3.PerformLayout()
        CType(Me.PanelControl4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl4.ResumeLayout(False)
        Me.XtraScrollableControl4.ResumeLayout(False)
        Me.XtraScrollableControl4.PerformLayout()
        Me.panelMain.ResumeLayout(False)
        CType(Me.PanelControl6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl6.ResumeLayout(False)
        Me.XtraScrollableControl7.ResumeLayout(False)
        Me.XtraScrollableControl7.PerformLayout()
        Me.XtraScrollableControl6.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents XtraScrollableControl1 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents picIcon As System.Windows.Forms.PictureBox
    Friend WithEvents btnExit As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnHelp As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnFolder As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents PanelControl2 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents XtraScrollableControl2 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents PanelControl3 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents XtraScrollableControl3 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents btnFitGarments As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnMeasurements As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnMTF As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnMLY As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnGRD As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnPDS As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnSpecSheets As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnMaterialSheets As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnPatternSheets As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnStyleSheets As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents PanelControl4 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents XtraScrollableControl4 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents btnBLB As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnVELROVEX As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnFENTEVEX As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnCYVERA As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnClients As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnVELSANIA As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnSettings As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents panelMain As System.Windows.Forms.Panel
    Friend WithEvents btnActivation As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents XtraScrollableControl6 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents PanelControl6 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents XtraScrollableControl7 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents btnReport As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl20 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl21 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl19 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnLineForLine As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnAbout As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents lblReleaseMode As DevExpress.XtraEditors.LabelControl
End Class
