Partial Class frmDockerOB
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDockerOB))
        Me.fraCH = New DevExpress.XtraEditors.GroupControl()
        Me.XtraScrollableControl31 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.btnCHApply = New DevExpress.XtraEditors.SimpleButton()
        Me.cboCHStyle = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cboCHColorEdit = New DevExpress.XtraEditors.ColorEdit()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.chkCHType = New DevExpress.XtraEditors.CheckEdit()
        Me.cboCHType = New DevExpress.XtraEditors.ImageComboBoxEdit()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.chkCHWidth = New DevExpress.XtraEditors.CheckEdit()
        Me.chkCHStyle = New DevExpress.XtraEditors.CheckEdit()
        Me.chkCHColor = New DevExpress.XtraEditors.CheckEdit()
        Me.chbtnCHWidth4 = New DevExpress.XtraEditors.CheckButton()
        Me.chbtnCHWidth3 = New DevExpress.XtraEditors.CheckButton()
        Me.chbtnCHWidth2 = New DevExpress.XtraEditors.CheckButton()
        Me.chbtnCHWidth1 = New DevExpress.XtraEditors.CheckButton()
        Me.chbtnCHWidth0 = New DevExpress.XtraEditors.CheckButton()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.LabelControl34 = New DevExpress.XtraEditors.LabelControl()
        Me.fraSF = New DevExpress.XtraEditors.GroupControl()
        Me.XtraScrollableControl18 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.cmdSFReset = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdSFApply = New DevExpress.XtraEditors.SimpleButton()
        Me.cboSFStyle = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cboSFObject = New DevExpress.XtraEditors.ImageComboBoxEdit()
        Me.cboSFType = New DevExpress.XtraEditors.ImageComboBoxEdit()
        Me.chbtnSFWidth4 = New DevExpress.XtraEditors.CheckButton()
        Me.chbtnSFWidth3 = New DevExpress.XtraEditors.CheckButton()
        Me.chbtnSFWidth2 = New DevExpress.XtraEditors.CheckButton()
        Me.chbtnSFWidth1 = New DevExpress.XtraEditors.CheckButton()
        Me.chbtnSFWidth0 = New DevExpress.XtraEditors.CheckButton()
        Me._Label3_3 = New System.Windows.Forms.Label()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.LabelControl22 = New DevExpress.XtraEditors.LabelControl()
        Me.fraPS = New DevExpress.XtraEditors.GroupControl()
        Me.XtraScrollableControl17 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.LabelControl26 = New DevExpress.XtraEditors.LabelControl()
        Me.cboPSColorEdit = New DevExpress.XtraEditors.ColorEdit()
        Me.cmdYPApply = New DevExpress.XtraEditors.SimpleButton()
        Me.optYPScale2 = New DevExpress.XtraEditors.CheckEdit()
        Me.optYPScale1 = New DevExpress.XtraEditors.CheckEdit()
        Me.cmdYPScale = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdYPRotate = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdYPFlip1 = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdYPFlip0 = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdYPAlign = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdYPTilt1 = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdYPTilt0 = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdYPDown1 = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdYPUp1 = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdYPDown0 = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdYPDelete = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdYPUp0 = New DevExpress.XtraEditors.SimpleButton()
        Me.chkYP = New DevExpress.XtraEditors.CheckEdit()
        Me.optYPDirection1 = New DevExpress.XtraEditors.CheckEdit()
        Me.optYPDirection0 = New DevExpress.XtraEditors.CheckEdit()
        Me.cboYP = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.txtYP0 = New FocusedTextBox.FocusedTextBox()
        Me.txtYP1 = New FocusedTextBox.FocusedTextBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.txtYPOffset = New FocusedTextBox.FocusedTextBox()
        Me.txtYPCopies = New FocusedTextBox.FocusedTextBox()
        Me.txtYPDiam = New FocusedTextBox.FocusedTextBox()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me._Label16_4 = New System.Windows.Forms.Label()
        Me._Label16_3 = New System.Windows.Forms.Label()
        Me._Label16_2 = New System.Windows.Forms.Label()
        Me._Label16_5 = New System.Windows.Forms.Label()
        Me.txtYPLength = New FocusedTextBox.FocusedTextBox()
        Me.LabelControl21 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl20 = New DevExpress.XtraEditors.LabelControl()
        Me.fraNT = New DevExpress.XtraEditors.GroupControl()
        Me.XtraScrollableControl2 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.cboNTCopies = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.cboNTColorEdit = New DevExpress.XtraEditors.ColorEdit()
        Me.cmdNTRotate = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdNTApply = New DevExpress.XtraEditors.SimpleButton()
        Me.PictureBox44 = New System.Windows.Forms.PictureBox()
        Me.PictureBox43 = New System.Windows.Forms.PictureBox()
        Me.PictureBox42 = New System.Windows.Forms.PictureBox()
        Me.PictureBox6 = New System.Windows.Forms.PictureBox()
        Me.PictureBox7 = New System.Windows.Forms.PictureBox()
        Me.Label211 = New System.Windows.Forms.Label()
        Me.Label110 = New System.Windows.Forms.Label()
        Me.Label121 = New System.Windows.Forms.Label()
        Me.txtNTDepth = New FocusedTextBox.FocusedTextBox()
        Me.txtNTWidth = New FocusedTextBox.FocusedTextBox()
        Me.txtNTDist = New FocusedTextBox.FocusedTextBox()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.optNT4 = New DevExpress.XtraEditors.CheckEdit()
        Me.optNT3 = New DevExpress.XtraEditors.CheckEdit()
        Me.optNT2 = New DevExpress.XtraEditors.CheckEdit()
        Me.optNT1 = New DevExpress.XtraEditors.CheckEdit()
        Me.optNT0 = New DevExpress.XtraEditors.CheckEdit()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.fraOP = New DevExpress.XtraEditors.GroupControl()
        Me.XtraScrollableControl41 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.btnOPReset = New DevExpress.XtraEditors.SimpleButton()
        Me.btnOPApply = New DevExpress.XtraEditors.SimpleButton()
        Me.cboStyle = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cboType = New DevExpress.XtraEditors.ImageComboBoxEdit()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.cboColorEdit = New DevExpress.XtraEditors.ColorEdit()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.btnWidth4 = New DevExpress.XtraEditors.CheckButton()
        Me.btnWidth3 = New DevExpress.XtraEditors.CheckButton()
        Me.btnWidth2 = New DevExpress.XtraEditors.CheckButton()
        Me.btnWidth1 = New DevExpress.XtraEditors.CheckButton()
        Me.btnWidth0 = New DevExpress.XtraEditors.CheckButton()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.chkOPDefaults = New DevExpress.XtraEditors.CheckEdit()
        Me.LabelControl43 = New DevExpress.XtraEditors.LabelControl()
        Me.fraSY = New DevExpress.XtraEditors.GroupControl()
        Me.XtraScrollableControl19 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.cmdSYApply = New DevExpress.XtraEditors.SimpleButton()
        Me.chkSY = New DevExpress.XtraEditors.CheckEdit()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.txtSY = New FocusedTextBox.FocusedTextBox()
        Me.LabelControl23 = New DevExpress.XtraEditors.LabelControl()
        Me.fraOM = New DevExpress.XtraEditors.GroupControl()
        Me.XtraScrollableControl5 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.chkOM15 = New DevExpress.XtraEditors.CheckEdit()
        Me.cmdOMSelect15 = New DevExpress.XtraEditors.SimpleButton()
        Me.chkOM14 = New DevExpress.XtraEditors.CheckEdit()
        Me.cmdOMSelect14 = New DevExpress.XtraEditors.SimpleButton()
        Me.chkOM0 = New DevExpress.XtraEditors.CheckEdit()
        Me.chkOM1 = New DevExpress.XtraEditors.CheckEdit()
        Me.chkOM2 = New DevExpress.XtraEditors.CheckEdit()
        Me.chkOM3 = New DevExpress.XtraEditors.CheckEdit()
        Me.chkOM4 = New DevExpress.XtraEditors.CheckEdit()
        Me.chkOM5 = New DevExpress.XtraEditors.CheckEdit()
        Me.chkOM6 = New DevExpress.XtraEditors.CheckEdit()
        Me.chkOM7 = New DevExpress.XtraEditors.CheckEdit()
        Me.chkOM8 = New DevExpress.XtraEditors.CheckEdit()
        Me.cmdOMSelect8 = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdOMSelect10 = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdOMSelect9 = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdOMSelect7 = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdOMSelect6 = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdOMSelect5 = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdOMSelect4 = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdOMSelect3 = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdOMSelect2 = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdOMSelect1 = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdOMSelect0 = New DevExpress.XtraEditors.SimpleButton()
        Me.chkOM9 = New DevExpress.XtraEditors.CheckEdit()
        Me.chkOM10 = New DevExpress.XtraEditors.CheckEdit()
        Me.lstSymbolFiles = New System.Windows.Forms.ListBox()
        Me.fraSizeMgr = New DevExpress.XtraEditors.GroupControl()
        Me.XtraScrollableControl12 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.cmdSizeSelect = New DevExpress.XtraEditors.SimpleButton()
        Me.lstSizes = New DevExpress.XtraEditors.ImageListBoxControl()
        Me.cmdSizeHide = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdSizeShow = New DevExpress.XtraEditors.SimpleButton()
        Me.fraNameGroup = New DevExpress.XtraEditors.GroupControl()
        Me.XtraScrollableControl21 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.cboShowBodyType = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.cboSizes = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cboSizeRange = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmdNameGroup = New DevExpress.XtraEditors.SimpleButton()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.txtPatternName = New FocusedTextBox.FocusedTextBox()
        Me.fraSymSelect = New DevExpress.XtraEditors.GroupControl()
        Me.XtraScrollableControl42 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.cmdSymSelect = New DevExpress.XtraEditors.SimpleButton()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtSymSelect = New FocusedTextBox.FocusedTextBox()
        Me.LabelControl44 = New DevExpress.XtraEditors.LabelControl()
        Me.fraRL = New DevExpress.XtraEditors.GroupControl()
        Me.XtraScrollableControl4 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.cmdRLApply = New DevExpress.XtraEditors.SimpleButton()
        Me.optRL5 = New DevExpress.XtraEditors.CheckEdit()
        Me.optRL4 = New DevExpress.XtraEditors.CheckEdit()
        Me.optRL3 = New DevExpress.XtraEditors.CheckEdit()
        Me.optRL2 = New DevExpress.XtraEditors.CheckEdit()
        Me.optRL1 = New DevExpress.XtraEditors.CheckEdit()
        Me.optRL0 = New DevExpress.XtraEditors.CheckEdit()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.fraSE = New DevExpress.XtraEditors.GroupControl()
        Me.XtraScrollableControl40 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.cmdSEApply = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdSE3 = New DevExpress.XtraEditors.CheckButton()
        Me.cmdSE2 = New DevExpress.XtraEditors.CheckButton()
        Me.cmdSE1 = New DevExpress.XtraEditors.CheckButton()
        Me.cmdSE0 = New DevExpress.XtraEditors.CheckButton()
        Me.LabelControl42 = New DevExpress.XtraEditors.LabelControl()
        CType(Me.fraCH, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraCH.SuspendLayout()
        Me.XtraScrollableControl31.SuspendLayout()
        CType(Me.cboCHStyle.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboCHColorEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkCHType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboCHType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkCHWidth.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkCHStyle.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkCHColor.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fraSF, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraSF.SuspendLayout()
        Me.XtraScrollableControl18.SuspendLayout()
        CType(Me.cboSFStyle.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboSFObject.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboSFType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fraPS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraPS.SuspendLayout()
        Me.XtraScrollableControl17.SuspendLayout()
        CType(Me.cboPSColorEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optYPScale2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optYPScale1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkYP.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optYPDirection1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optYPDirection0.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboYP.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fraNT, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraNT.SuspendLayout()
        Me.XtraScrollableControl2.SuspendLayout()
        CType(Me.cboNTCopies.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboNTColorEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox44, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox43, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox42, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optNT4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optNT3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optNT2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optNT1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optNT0.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fraOP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraOP.SuspendLayout()
        Me.XtraScrollableControl41.SuspendLayout()
        CType(Me.cboStyle.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboColorEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkOPDefaults.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fraSY, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraSY.SuspendLayout()
        Me.XtraScrollableControl19.SuspendLayout()
        CType(Me.chkSY.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fraOM, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraOM.SuspendLayout()
        Me.XtraScrollableControl5.SuspendLayout()
        CType(Me.chkOM15.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkOM14.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkOM0.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkOM1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkOM2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkOM3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkOM4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkOM5.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkOM6.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkOM7.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkOM8.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkOM9.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkOM10.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fraSizeMgr, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraSizeMgr.SuspendLayout()
        Me.XtraScrollableControl12.SuspendLayout()
        CType(Me.lstSizes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fraNameGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraNameGroup.SuspendLayout()
        Me.XtraScrollableControl21.SuspendLayout()
        CType(Me.cboShowBodyType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboSizes.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboSizeRange.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fraSymSelect, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraSymSelect.SuspendLayout()
        Me.XtraScrollableControl42.SuspendLayout()
        CType(Me.fraRL, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraRL.SuspendLayout()
        Me.XtraScrollableControl4.SuspendLayout()
        CType(Me.optRL5.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optRL4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optRL3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optRL2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optRL1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optRL0.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fraSE, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraSE.SuspendLayout()
        Me.XtraScrollableControl40.SuspendLayout()
        Me.SuspendLayout()
        '
        'fraCH
        '
        Me.fraCH.Appearance.BackColor = System.Drawing.Color.White
        Me.fraCH.Appearance.Options.UseBackColor = True
        Me.fraCH.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold)
        Me.fraCH.AppearanceCaption.Options.UseFont = True
        Me.fraCH.Controls.Add(Me.XtraScrollableControl31)
        Me.fraCH.Location = New System.Drawing.Point(747, 14)
        Me.fraCH.Name = "fraCH"
        Me.fraCH.Size = New System.Drawing.Size(367, 410)
        Me.fraCH.TabIndex = 175
        Me.fraCH.Text = "Change Object Properties"
        Me.fraCH.Visible = False
        '
        'XtraScrollableControl31
        '
        Me.XtraScrollableControl31.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl31.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl31.Controls.Add(Me.btnCHApply)
        Me.XtraScrollableControl31.Controls.Add(Me.cboCHStyle)
        Me.XtraScrollableControl31.Controls.Add(Me.cboCHColorEdit)
        Me.XtraScrollableControl31.Controls.Add(Me.Label52)
        Me.XtraScrollableControl31.Controls.Add(Me.chkCHType)
        Me.XtraScrollableControl31.Controls.Add(Me.cboCHType)
        Me.XtraScrollableControl31.Controls.Add(Me.Label53)
        Me.XtraScrollableControl31.Controls.Add(Me.chkCHWidth)
        Me.XtraScrollableControl31.Controls.Add(Me.chkCHStyle)
        Me.XtraScrollableControl31.Controls.Add(Me.chkCHColor)
        Me.XtraScrollableControl31.Controls.Add(Me.chbtnCHWidth4)
        Me.XtraScrollableControl31.Controls.Add(Me.chbtnCHWidth3)
        Me.XtraScrollableControl31.Controls.Add(Me.chbtnCHWidth2)
        Me.XtraScrollableControl31.Controls.Add(Me.chbtnCHWidth1)
        Me.XtraScrollableControl31.Controls.Add(Me.chbtnCHWidth0)
        Me.XtraScrollableControl31.Controls.Add(Me.Label54)
        Me.XtraScrollableControl31.Controls.Add(Me.Label61)
        Me.XtraScrollableControl31.Controls.Add(Me.LabelControl34)
        Me.XtraScrollableControl31.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl31.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl31.LookAndFeel.SkinName = "MySkin_Silver"
        Me.XtraScrollableControl31.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl31.Name = "XtraScrollableControl31"
        Me.XtraScrollableControl31.Size = New System.Drawing.Size(363, 385)
        Me.XtraScrollableControl31.TabIndex = 0
        '
        'btnCHApply
        '
        Me.btnCHApply.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnCHApply.Appearance.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCHApply.Appearance.Options.UseBackColor = True
        Me.btnCHApply.Appearance.Options.UseFont = True
        Me.btnCHApply.AppearanceHovered.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnCHApply.AppearanceHovered.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnCHApply.AppearanceHovered.Options.UseFont = True
        Me.btnCHApply.AppearanceHovered.Options.UseForeColor = True
        Me.btnCHApply.AppearancePressed.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnCHApply.AppearancePressed.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnCHApply.AppearancePressed.Options.UseFont = True
        Me.btnCHApply.AppearancePressed.Options.UseForeColor = True
        Me.btnCHApply.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnCHApply.ImageOptions.Image = CType(resources.GetObject("btnCHApply.ImageOptions.Image"), System.Drawing.Image)
        Me.btnCHApply.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnCHApply.Location = New System.Drawing.Point(136, 318)
        Me.btnCHApply.Name = "btnCHApply"
        Me.btnCHApply.Size = New System.Drawing.Size(100, 40)
        Me.btnCHApply.TabIndex = 397
        Me.btnCHApply.Text = "Apply"
        '
        'cboCHStyle
        '
        Me.cboCHStyle.Enabled = False
        Me.cboCHStyle.Location = New System.Drawing.Point(17, 179)
        Me.cboCHStyle.Name = "cboCHStyle"
        Me.cboCHStyle.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCHStyle.Properties.Appearance.Options.UseFont = True
        Me.cboCHStyle.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.cboCHStyle.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cboCHStyle.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboCHStyle.Size = New System.Drawing.Size(187, 22)
        Me.cboCHStyle.TabIndex = 310
        '
        'cboCHColorEdit
        '
        Me.cboCHColorEdit.EditValue = System.Drawing.Color.Empty
        Me.cboCHColorEdit.Enabled = False
        Me.cboCHColorEdit.Location = New System.Drawing.Point(17, 108)
        Me.cboCHColorEdit.Name = "cboCHColorEdit"
        Me.cboCHColorEdit.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCHColorEdit.Properties.Appearance.Options.UseFont = True
        Me.cboCHColorEdit.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.cboCHColorEdit.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cboCHColorEdit.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboCHColorEdit.Properties.ShowSystemColors = False
        Me.cboCHColorEdit.Size = New System.Drawing.Size(186, 22)
        Me.cboCHColorEdit.TabIndex = 291
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label52.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label52.Location = New System.Drawing.Point(17, 75)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(96, 16)
        Me.Label52.TabIndex = 289
        Me.Label52.Text = "Object Color:"
        '
        'chkCHType
        '
        Me.chkCHType.Location = New System.Drawing.Point(223, 40)
        Me.chkCHType.Name = "chkCHType"
        Me.chkCHType.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCHType.Properties.Appearance.Options.UseFont = True
        Me.chkCHType.Properties.Caption = "Change Type"
        Me.chkCHType.Size = New System.Drawing.Size(129, 20)
        Me.chkCHType.TabIndex = 287
        '
        'cboCHType
        '
        Me.cboCHType.Enabled = False
        Me.cboCHType.Location = New System.Drawing.Point(17, 38)
        Me.cboCHType.Name = "cboCHType"
        Me.cboCHType.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCHType.Properties.Appearance.Options.UseFont = True
        Me.cboCHType.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCHType.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cboCHType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboCHType.Properties.DropDownRows = 20
        Me.cboCHType.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.ImageComboBoxItem() {New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Sew Line", CType(0, Object), 1), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Cut Line", CType(1, Object), 0), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Internal Line", CType(2, Object), 2), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Cut Out", CType(3, Object), 3), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Dart Leg", CType(4, Object), 4), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Grainline", CType(5, Object), 5), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Mirror Line", CType(6, Object), 6), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Foldline", CType("10", Object), -1), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Bias Grainline", CType("11", Object), -1), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Grade Ref Line", CType(7, Object), 7), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Stripe Line", CType(8, Object), 8), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Plaid Line", CType(9, Object), 9)})
        Me.cboCHType.Size = New System.Drawing.Size(187, 22)
        Me.cboCHType.TabIndex = 264
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label53.Location = New System.Drawing.Point(17, 12)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(95, 16)
        Me.Label53.TabIndex = 286
        Me.Label53.Text = "Object Type:"
        '
        'chkCHWidth
        '
        Me.chkCHWidth.Location = New System.Drawing.Point(222, 246)
        Me.chkCHWidth.Name = "chkCHWidth"
        Me.chkCHWidth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCHWidth.Properties.Appearance.Options.UseFont = True
        Me.chkCHWidth.Properties.Caption = "Change Width"
        Me.chkCHWidth.Size = New System.Drawing.Size(129, 20)
        Me.chkCHWidth.TabIndex = 284
        '
        'chkCHStyle
        '
        Me.chkCHStyle.Location = New System.Drawing.Point(222, 178)
        Me.chkCHStyle.Name = "chkCHStyle"
        Me.chkCHStyle.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCHStyle.Properties.Appearance.Options.UseFont = True
        Me.chkCHStyle.Properties.Caption = "Change Style"
        Me.chkCHStyle.Size = New System.Drawing.Size(129, 20)
        Me.chkCHStyle.TabIndex = 283
        '
        'chkCHColor
        '
        Me.chkCHColor.Location = New System.Drawing.Point(222, 109)
        Me.chkCHColor.Name = "chkCHColor"
        Me.chkCHColor.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCHColor.Properties.Appearance.Options.UseFont = True
        Me.chkCHColor.Properties.Caption = "Change Color"
        Me.chkCHColor.Size = New System.Drawing.Size(129, 20)
        Me.chkCHColor.TabIndex = 282
        '
        'chbtnCHWidth4
        '
        Me.chbtnCHWidth4.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.chbtnCHWidth4.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chbtnCHWidth4.Appearance.Options.UseBackColor = True
        Me.chbtnCHWidth4.Appearance.Options.UseFont = True
        Me.chbtnCHWidth4.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.chbtnCHWidth4.Enabled = False
        Me.chbtnCHWidth4.GroupIndex = 6
        Me.chbtnCHWidth4.ImageOptions.Image = CType(resources.GetObject("chbtnCHWidth4.ImageOptions.Image"), System.Drawing.Image)
        Me.chbtnCHWidth4.Location = New System.Drawing.Point(176, 247)
        Me.chbtnCHWidth4.Name = "chbtnCHWidth4"
        Me.chbtnCHWidth4.Size = New System.Drawing.Size(32, 32)
        Me.chbtnCHWidth4.TabIndex = 120
        Me.chbtnCHWidth4.TabStop = False
        Me.chbtnCHWidth4.Tag = "4"
        '
        'chbtnCHWidth3
        '
        Me.chbtnCHWidth3.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.chbtnCHWidth3.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chbtnCHWidth3.Appearance.Options.UseBackColor = True
        Me.chbtnCHWidth3.Appearance.Options.UseFont = True
        Me.chbtnCHWidth3.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.chbtnCHWidth3.Enabled = False
        Me.chbtnCHWidth3.GroupIndex = 6
        Me.chbtnCHWidth3.ImageOptions.Image = CType(resources.GetObject("chbtnCHWidth3.ImageOptions.Image"), System.Drawing.Image)
        Me.chbtnCHWidth3.Location = New System.Drawing.Point(138, 247)
        Me.chbtnCHWidth3.Name = "chbtnCHWidth3"
        Me.chbtnCHWidth3.Size = New System.Drawing.Size(32, 32)
        Me.chbtnCHWidth3.TabIndex = 119
        Me.chbtnCHWidth3.TabStop = False
        Me.chbtnCHWidth3.Tag = "3"
        '
        'chbtnCHWidth2
        '
        Me.chbtnCHWidth2.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.chbtnCHWidth2.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chbtnCHWidth2.Appearance.Options.UseBackColor = True
        Me.chbtnCHWidth2.Appearance.Options.UseFont = True
        Me.chbtnCHWidth2.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.chbtnCHWidth2.Enabled = False
        Me.chbtnCHWidth2.GroupIndex = 6
        Me.chbtnCHWidth2.ImageOptions.Image = CType(resources.GetObject("chbtnCHWidth2.ImageOptions.Image"), System.Drawing.Image)
        Me.chbtnCHWidth2.Location = New System.Drawing.Point(99, 247)
        Me.chbtnCHWidth2.Name = "chbtnCHWidth2"
        Me.chbtnCHWidth2.Size = New System.Drawing.Size(32, 32)
        Me.chbtnCHWidth2.TabIndex = 118
        Me.chbtnCHWidth2.TabStop = False
        Me.chbtnCHWidth2.Tag = "2"
        '
        'chbtnCHWidth1
        '
        Me.chbtnCHWidth1.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.chbtnCHWidth1.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chbtnCHWidth1.Appearance.Options.UseBackColor = True
        Me.chbtnCHWidth1.Appearance.Options.UseFont = True
        Me.chbtnCHWidth1.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.chbtnCHWidth1.Enabled = False
        Me.chbtnCHWidth1.GroupIndex = 6
        Me.chbtnCHWidth1.ImageOptions.Image = CType(resources.GetObject("chbtnCHWidth1.ImageOptions.Image"), System.Drawing.Image)
        Me.chbtnCHWidth1.Location = New System.Drawing.Point(61, 247)
        Me.chbtnCHWidth1.Name = "chbtnCHWidth1"
        Me.chbtnCHWidth1.Size = New System.Drawing.Size(32, 32)
        Me.chbtnCHWidth1.TabIndex = 117
        Me.chbtnCHWidth1.TabStop = False
        Me.chbtnCHWidth1.Tag = "1"
        '
        'chbtnCHWidth0
        '
        Me.chbtnCHWidth0.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.chbtnCHWidth0.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chbtnCHWidth0.Appearance.Options.UseBackColor = True
        Me.chbtnCHWidth0.Appearance.Options.UseFont = True
        Me.chbtnCHWidth0.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.chbtnCHWidth0.Enabled = False
        Me.chbtnCHWidth0.GroupIndex = 6
        Me.chbtnCHWidth0.ImageOptions.Image = CType(resources.GetObject("chbtnCHWidth0.ImageOptions.Image"), System.Drawing.Image)
        Me.chbtnCHWidth0.Location = New System.Drawing.Point(22, 247)
        Me.chbtnCHWidth0.Name = "chbtnCHWidth0"
        Me.chbtnCHWidth0.Size = New System.Drawing.Size(32, 32)
        Me.chbtnCHWidth0.TabIndex = 116
        Me.chbtnCHWidth0.TabStop = False
        Me.chbtnCHWidth0.Tag = "0"
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.BackColor = System.Drawing.Color.Transparent
        Me.Label54.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label54.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label54.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label54.Location = New System.Drawing.Point(17, 218)
        Me.Label54.Name = "Label54"
        Me.Label54.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label54.Size = New System.Drawing.Size(101, 16)
        Me.Label54.TabIndex = 271
        Me.Label54.Text = "Object Width:"
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.BackColor = System.Drawing.Color.Transparent
        Me.Label61.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label61.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label61.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label61.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label61.Location = New System.Drawing.Point(17, 149)
        Me.Label61.Name = "Label61"
        Me.Label61.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label61.Size = New System.Drawing.Size(97, 16)
        Me.Label61.TabIndex = 270
        Me.Label61.Text = "Object Style:"
        '
        'LabelControl34
        '
        Me.LabelControl34.Appearance.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelControl34.Appearance.Options.UseBackColor = True
        Me.LabelControl34.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl34.Location = New System.Drawing.Point(38, 299)
        Me.LabelControl34.Name = "LabelControl34"
        Me.LabelControl34.Size = New System.Drawing.Size(275, 2)
        Me.LabelControl34.TabIndex = 269
        '
        'fraSF
        '
        Me.fraSF.Appearance.BackColor = System.Drawing.Color.White
        Me.fraSF.Appearance.Options.UseBackColor = True
        Me.fraSF.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold)
        Me.fraSF.AppearanceCaption.Options.UseFont = True
        Me.fraSF.Controls.Add(Me.XtraScrollableControl18)
        Me.fraSF.Location = New System.Drawing.Point(684, 486)
        Me.fraSF.Name = "fraSF"
        Me.fraSF.Size = New System.Drawing.Size(233, 378)
        Me.fraSF.TabIndex = 230
        Me.fraSF.Text = "Selection Filter"
        Me.fraSF.Visible = False
        '
        'XtraScrollableControl18
        '
        Me.XtraScrollableControl18.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl18.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl18.Controls.Add(Me.cmdSFReset)
        Me.XtraScrollableControl18.Controls.Add(Me.cmdSFApply)
        Me.XtraScrollableControl18.Controls.Add(Me.cboSFStyle)
        Me.XtraScrollableControl18.Controls.Add(Me.cboSFObject)
        Me.XtraScrollableControl18.Controls.Add(Me.cboSFType)
        Me.XtraScrollableControl18.Controls.Add(Me.chbtnSFWidth4)
        Me.XtraScrollableControl18.Controls.Add(Me.chbtnSFWidth3)
        Me.XtraScrollableControl18.Controls.Add(Me.chbtnSFWidth2)
        Me.XtraScrollableControl18.Controls.Add(Me.chbtnSFWidth1)
        Me.XtraScrollableControl18.Controls.Add(Me.chbtnSFWidth0)
        Me.XtraScrollableControl18.Controls.Add(Me._Label3_3)
        Me.XtraScrollableControl18.Controls.Add(Me.Label65)
        Me.XtraScrollableControl18.Controls.Add(Me.Label64)
        Me.XtraScrollableControl18.Controls.Add(Me.Label63)
        Me.XtraScrollableControl18.Controls.Add(Me.LabelControl22)
        Me.XtraScrollableControl18.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl18.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl18.LookAndFeel.SkinName = "MySkin_Silver"
        Me.XtraScrollableControl18.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl18.Name = "XtraScrollableControl18"
        Me.XtraScrollableControl18.Size = New System.Drawing.Size(229, 353)
        Me.XtraScrollableControl18.TabIndex = 0
        '
        'cmdSFReset
        '
        Me.cmdSFReset.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.cmdSFReset.Appearance.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSFReset.Appearance.Options.UseBackColor = True
        Me.cmdSFReset.Appearance.Options.UseFont = True
        Me.cmdSFReset.AppearanceHovered.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.cmdSFReset.AppearanceHovered.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.cmdSFReset.AppearanceHovered.Options.UseFont = True
        Me.cmdSFReset.AppearanceHovered.Options.UseForeColor = True
        Me.cmdSFReset.AppearancePressed.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.cmdSFReset.AppearancePressed.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.cmdSFReset.AppearancePressed.Options.UseFont = True
        Me.cmdSFReset.AppearancePressed.Options.UseForeColor = True
        Me.cmdSFReset.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.cmdSFReset.ImageOptions.Image = CType(resources.GetObject("cmdSFReset.ImageOptions.Image"), System.Drawing.Image)
        Me.cmdSFReset.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.cmdSFReset.Location = New System.Drawing.Point(121, 286)
        Me.cmdSFReset.Name = "cmdSFReset"
        Me.cmdSFReset.Size = New System.Drawing.Size(100, 40)
        Me.cmdSFReset.TabIndex = 397
        Me.cmdSFReset.Text = "Reset"
        '
        'cmdSFApply
        '
        Me.cmdSFApply.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.cmdSFApply.Appearance.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSFApply.Appearance.Options.UseBackColor = True
        Me.cmdSFApply.Appearance.Options.UseFont = True
        Me.cmdSFApply.AppearanceHovered.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.cmdSFApply.AppearanceHovered.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.cmdSFApply.AppearanceHovered.Options.UseFont = True
        Me.cmdSFApply.AppearanceHovered.Options.UseForeColor = True
        Me.cmdSFApply.AppearancePressed.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.cmdSFApply.AppearancePressed.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.cmdSFApply.AppearancePressed.Options.UseFont = True
        Me.cmdSFApply.AppearancePressed.Options.UseForeColor = True
        Me.cmdSFApply.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.cmdSFApply.ImageOptions.Image = CType(resources.GetObject("cmdSFApply.ImageOptions.Image"), System.Drawing.Image)
        Me.cmdSFApply.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.cmdSFApply.Location = New System.Drawing.Point(15, 286)
        Me.cmdSFApply.Name = "cmdSFApply"
        Me.cmdSFApply.Size = New System.Drawing.Size(100, 40)
        Me.cmdSFApply.TabIndex = 396
        Me.cmdSFApply.Text = "Apply"
        '
        'cboSFStyle
        '
        Me.cboSFStyle.Location = New System.Drawing.Point(18, 156)
        Me.cboSFStyle.Name = "cboSFStyle"
        Me.cboSFStyle.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSFStyle.Properties.Appearance.Options.UseFont = True
        Me.cboSFStyle.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSFStyle.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cboSFStyle.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboSFStyle.Properties.DropDownRows = 15
        Me.cboSFStyle.Size = New System.Drawing.Size(185, 22)
        Me.cboSFStyle.TabIndex = 310
        '
        'cboSFObject
        '
        Me.cboSFObject.Location = New System.Drawing.Point(18, 36)
        Me.cboSFObject.Name = "cboSFObject"
        Me.cboSFObject.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSFObject.Properties.Appearance.Options.UseFont = True
        Me.cboSFObject.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSFObject.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cboSFObject.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboSFObject.Properties.DropDownRows = 15
        Me.cboSFObject.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.ImageComboBoxItem() {New DevExpress.XtraEditors.Controls.ImageComboBoxItem("All Objects", CType(8, Object), -1), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Line", CType(0, Object), 2), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Arc", CType(1, Object), 0), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Circle", CType(2, Object), 1), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Curve", CType(4, Object), 4), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Point", CType(5, Object), 5), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Symbol", CType(6, Object), 6), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Text", CType(7, Object), 7)})
        Me.cboSFObject.Size = New System.Drawing.Size(185, 22)
        Me.cboSFObject.TabIndex = 265
        '
        'cboSFType
        '
        Me.cboSFType.Location = New System.Drawing.Point(18, 92)
        Me.cboSFType.Name = "cboSFType"
        Me.cboSFType.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSFType.Properties.Appearance.Options.UseFont = True
        Me.cboSFType.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 11.25!)
        Me.cboSFType.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cboSFType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboSFType.Properties.DropDownRows = 15
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
    End Sub

End Class
