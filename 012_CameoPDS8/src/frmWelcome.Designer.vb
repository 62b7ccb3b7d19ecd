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
        Me.lblReleaseMode = New DevExpress.XtraEditors.LabelControl()
        Me.picIcon = New System.Windows.Forms.PictureBox()
        Me.btnExit = New DevExpress.XtraEditors.SimpleButton()
        Me.btnHelp = New DevExpress.XtraEditors.SimpleButton()
        Me.btnOpen = New DevExpress.XtraEditors.SimpleButton()
        Me.PanelControl3 = New DevExpress.XtraEditors.PanelControl()
        Me.XtraScrollableControl3 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.btnSettings = New DevExpress.XtraEditors.SimpleButton()
        Me.btnLearning = New DevExpress.XtraEditors.SimpleButton()
        Me.btnRecent = New DevExpress.XtraEditors.SimpleButton()
        Me.btnCreate = New DevExpress.XtraEditors.SimpleButton()
        Me.panelMain = New System.Windows.Forms.Panel()
        Me.XtraScrollableControl6 = New DevExpress.XtraEditors.XtraScrollableControl()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        Me.XtraScrollableControl1.SuspendLayout()
        CType(Me.picIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl3.SuspendLayout()
        Me.XtraScrollableControl3.SuspendLayout()
        Me.panelMain.SuspendLayout()
        Me.XtraScrollableControl6.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelControl1
        '
        Me.PanelControl1.Appearance.BackColor = System.Drawing.Color.White
        Me.PanelControl1.Appearance.Options.UseBackColor = True
        Me.PanelControl1.Controls.Add(Me.XtraScrollableControl1)
        Me.PanelControl1.Location = New System.Drawing.Point(3, 3)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(848, 123)
        Me.PanelControl1.TabIndex = 0
        '
        'XtraScrollableControl1
        '
        Me.XtraScrollableControl1.Controls.Add(Me.lblReleaseMode)
        Me.XtraScrollableControl1.Controls.Add(Me.picIcon)
        Me.XtraScrollableControl1.Controls.Add(Me.btnExit)
        Me.XtraScrollableControl1.Controls.Add(Me.btnHelp)
        Me.XtraScrollableControl1.Controls.Add(Me.btnOpen)
        Me.XtraScrollableControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl1.Location = New System.Drawing.Point(2, 2)
        Me.XtraScrollableControl1.Name = "XtraScrollableControl1"
        Me.XtraScrollableControl1.Size = New System.Drawing.Size(844, 119)
        Me.XtraScrollableControl1.TabIndex = 0
        '
        'lblReleaseMode
        '
        Me.lblReleaseMode.Appearance.Font = New System.Drawing.Font("Lucida Sans", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReleaseMode.Appearance.ForeColor = System.Drawing.Color.DimGray
        Me.lblReleaseMode.Appearance.Options.UseFont = True
        Me.lblReleaseMode.Appearance.Options.UseForeColor = True
        Me.lblReleaseMode.Appearance.Options.UseTextOptions = True
        Me.lblReleaseMode.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.lblReleaseMode.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblReleaseMode.Location = New System.Drawing.Point(0, 9)
        Me.lblReleaseMode.Name = "lblReleaseMode"
        Me.lblReleaseMode.Size = New System.Drawing.Size(48, 98)
        Me.lblReleaseMode.TabIndex = 176
        '
        'picIcon
        '
        Me.picIcon.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.picIcon.Image = CType(resources.GetObject("picIcon.Image"), System.Drawing.Image)
        Me.picIcon.Location = New System.Drawing.Point(54, 24)
        Me.picIcon.Name = "picIcon"
        Me.picIcon.Size = New System.Drawing.Size(393, 83)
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
        Me.btnExit.Location = New System.Drawing.Point(694, 24)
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
        Me.btnHelp.Location = New System.Drawing.Point(610, 25)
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
        Me.btnOpen.Location = New System.Drawing.Point(526, 25)
        Me.btnOpen.Name = "btnOpen"
        Me.btnOpen.Size = New System.Drawing.Size(78, 78)
        Me.btnOpen.TabIndex = 157
        Me.btnOpen.Text = "Folder"
        '
        'PanelControl3
        '
        Me.PanelControl3.Controls.Add(Me.XtraScrollableControl3)
        Me.PanelControl3.Location = New System.Drawing.Point(5, 139)
        Me.PanelControl3.Name = "PanelControl3"
        Me.PanelControl3.Size = New System.Drawing.Size(844, 291)
        Me.PanelControl3.TabIndex = 2
        '
        'XtraScrollableControl3
        '
        Me.XtraScrollableControl3.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl3.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl3.Controls.Add(Me.btnSettings)
        Me.XtraScrollableControl3.Controls.Add(Me.btnLearning)
        Me.XtraScrollableControl3.Controls.Add(Me.btnRecent)
        Me.XtraScrollableControl3.Controls.Add(Me.btnCreate)
        Me.XtraScrollableControl3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl3.Location = New System.Drawing.Point(2, 2)
        Me.XtraScrollableControl3.Name = "XtraScrollableControl3"
        Me.XtraScrollableControl3.Size = New System.Drawing.Size(840, 287)
        Me.XtraScrollableControl3.TabIndex = 0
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
        Me.btnSettings.Location = New System.Drawing.Point(423, 78)
        Me.btnSettings.Name = "btnSettings"
        Me.btnSettings.Size = New System.Drawing.Size(136, 130)
        Me.btnSettings.TabIndex = 178
        Me.btnSettings.Tag = "4"
        Me.btnSettings.Text = "Settings"
        '
        'btnLearning
        '
        Me.btnLearning.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnLearning.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.btnLearning.Appearance.Options.UseBackColor = True
        Me.btnLearning.Appearance.Options.UseFont = True
        Me.btnLearning.Appearance.Options.UseTextOptions = True
        Me.btnLearning.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.btnLearning.AppearanceHovered.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.btnLearning.AppearanceHovered.Options.UseFont = True
        Me.btnLearning.AppearanceHovered.Options.UseForeColor = True
        Me.btnLearning.AppearancePressed.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.btnLearning.AppearancePressed.Options.UseFont = True
        Me.btnLearning.AppearancePressed.Options.UseForeColor = True
        Me.btnLearning.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnLearning.ImageOptions.Image = CType(resources.GetObject("btnLearning.ImageOptions.Image"), System.Drawing.Image)
        Me.btnLearning.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.btnLearning.Location = New System.Drawing.Point(599, 78)
        Me.btnLearning.Name = "btnLearning"
        Me.btnLearning.Size = New System.Drawing.Size(136, 130)
        Me.btnLearning.TabIndex = 176
        Me.btnLearning.Tag = "2"
        Me.btnLearning.Text = "Learning PDS"
        '
        'btnRecent
        '
        Me.btnRecent.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnRecent.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.btnRecent.Appearance.Options.UseBackColor = True
        Me.btnRecent.Appearance.Options.UseFont = True
        Me.btnRecent.Appearance.Options.UseTextOptions = True
        Me.btnRecent.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.btnRecent.AppearanceHovered.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.btnRecent.AppearanceHovered.Options.UseFont = True
        Me.btnRecent.AppearanceHovered.Options.UseForeColor = True
        Me.btnRecent.AppearancePressed.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.btnRecent.AppearancePressed.Options.UseFont = True
        Me.btnRecent.AppearancePressed.Options.UseForeColor = True
        Me.btnRecent.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnRecent.ImageOptions.Image = CType(resources.GetObject("btnRecent.ImageOptions.Image"), System.Drawing.Image)
        Me.btnRecent.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.btnRecent.Location = New System.Drawing.Point(250, 78)
        Me.btnRecent.Name = "btnRecent"
        Me.btnRecent.Size = New System.Drawing.Size(136, 130)
        Me.btnRecent.TabIndex = 169
        Me.btnRecent.Tag = "3"
        Me.btnRecent.Text = "Recent Files"
        '
        'btnCreate
        '
        Me.btnCreate.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnCreate.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.btnCreate.Appearance.Options.UseBackColor = True
        Me.btnCreate.Appearance.Options.UseFont = True
        Me.btnCreate.Appearance.Options.UseTextOptions = True
        Me.btnCreate.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.btnCreate.AppearanceHovered.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.btnCreate.AppearanceHovered.Options.UseFont = True
        Me.btnCreate.AppearanceHovered.Options.UseForeColor = True
        Me.btnCreate.AppearancePressed.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.btnCreate.AppearancePressed.Options.UseFont = True
        Me.btnCreate.AppearancePressed.Options.UseForeColor = True
        Me.btnCreate.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnCreate.ImageOptions.Image = CType(resources.GetObject("btnCreate.ImageOptions.Image"), System.Drawing.Image)
        Me.btnCreate.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.btnCreate.Location = New System.Drawing.Point(72, 78)
        Me.btnCreate.Name = "btnCreate"
        Me.btnCreate.Size = New System.Drawing.Size(136, 130)
        Me.btnCreate.TabIndex = 167
        Me.btnCreate.Tag = "1"
        Me.btnCreate.Text = "Design and Edit"
        '
        'panelMain
        '
        Me.panelMain.AutoScroll = True
        Me.panelMain.Controls.Add(Me.PanelControl1)
        Me.panelMain.Controls.Add(Me.PanelControl3)
        Me.panelMain.Location = New System.Drawing.Point(3, 3)
        Me.panelMain.Name = "panelMain"
        Me.panelMain.Size = New System.Drawing.Size(859, 456)
        Me.panelMain.TabIndex = 5
        '
        'XtraScrollableControl6
        '
        Me.XtraScrollableControl6.Controls.Add(Me.panelMain)
        Me.XtraScrollableControl6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl6.Location = New System.Drawing.Point(0, 0)
        Me.XtraScrollableControl6.Name = "XtraScrollableControl6"
        Me.XtraScrollableControl6.Size = New System.Drawing.Size(884, 491)
        Me.XtraScrollableControl6.TabIndex = 5
        '
        'frmWelcome
        '
        Me.Appearance.BackColor = System.Drawing.Color.LightGray
        Me.Appearance.Options.UseBackColor = True
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(884, 491)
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
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl3.ResumeLayout(False)
        Me.XtraScrollableControl3.ResumeLayout(False)
        Me.panelMain.ResumeLayout(False)
        Me.XtraScrollableControl6.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents XtraScrollableControl1 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents picIcon As PictureBox
    Friend WithEvents btnExit As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnHelp As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnOpen As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents PanelControl3 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents XtraScrollableControl3 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents btnRecent As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnCreate As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents panelMain As Panel
    Friend WithEvents XtraScrollableControl6 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents btnLearning As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnSettings As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents lblReleaseMode As DevExpress.XtraEditors.LabelControl
End Class
