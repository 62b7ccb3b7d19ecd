''' <summary>
''' Shared references to controls on individual forms. Each Load sub repoints these globals at one
''' form's controls, so the most recent call decides which form they address. For example, tvStyles
''' is set by three Load subs and lblCmd by three.
''' </summary>
Friend Module modControlArrays
	''' <summary>
	''' Both print fields are set by LoadHelpControlArrays and by LoadMeasurementChartControlArrays,
	''' so printing through them acts on whichever of those forms was loaded last.
	''' </summary>
	Friend ctrlPrintLink As DevExpress.XtraPrinting.PrintableComponentLink
	Friend ctrlPrintSys As DevExpress.XtraPrinting.PrintingSystem

	'Arrays for Tags Measurements Control
	Friend picPhoto(3) As PictureBox
	''' <summary>
	''' Upper bound 10 gives slots 0 to 10; only slot 0 is assigned in this module, to the
	''' measurement form's notes box.
	''' </summary>
	Friend ClickedTextBox(10) As FocusedTextBox.FocusedTextBox
	Friend cboColor(10) As DevExpress.XtraEditors.ColorEdit
	''' <summary>
	''' LoadLabelControlArrays fills slots 0 to 9 in order and leaves slot 10 unassigned.
	''' </summary>
	Friend txtLabel(10) As FocusedTextBox.FocusedTextBox
	Friend cboDarts(6) As DevExpress.XtraEditors.ComboBoxEdit
	Friend chkDarts(6) As DevExpress.XtraEditors.CheckEdit

	''' <summary>
	''' Slots 0 and 1 are written by both LoadChangeTagsControlArrays and LoadTagsControlArrays from
	''' each form's optBodySide0 and optBodySide1.
	''' </summary>
	Friend BodySideBtns(3) As DevExpress.XtraEditors.CheckEdit
	Friend BodyTypeBtns(3) As DevExpress.XtraEditors.CheckEdit
	Friend ChartTypeBtns(3) As DevExpress.XtraEditors.CheckEdit

	Friend cmbLearning As DevExpress.XtraEditors.ComboBoxEdit
	Friend cmbContents As DevExpress.XtraEditors.ComboBoxEdit
	Friend cmbVideos As DevExpress.XtraEditors.ComboBoxEdit

	''' <summary>
	''' All eight tree views are taken from the help form by LoadHelpControlArrays.
	''' </summary>
	Friend tvLearning As TreeView
	Friend tvContents As TreeView
	Friend tvIndex As TreeView
	Friend tvSettings As TreeView
	Friend tvArticles As TreeView
	Friend tvVideos As TreeView
	Friend tvClasses As TreeView
	Friend tvFit As TreeView

    ''' <summary>
    ''' LoadHelpControlArrays binds the help form's browsers to these fields.
    ''' </summary>
    Friend webArticles As WebBrowser
	Friend webDictionary As WebBrowser
	Friend webLearning As WebBrowser
	Friend webClasses As WebBrowser
	Friend webContents As WebBrowser
	Friend webSettings As WebBrowser
	Friend webFit As WebBrowser

	''' <summary>
	''' rtfSummary comes from the measurement form and rtfEdit from the help form.
	''' </summary>
	Friend rtfSummary As DevExpress.XtraRichEdit.RichEditControl
	Friend rtfEdit As DevExpress.XtraRichEdit.RichEditControl
	Friend picLogo As PictureBox
	Friend chkSeatedFigure As DevExpress.XtraEditors.CheckEdit

	Friend webChartSummary As WebBrowser
	''' <summary>
	''' cboShowBodyType, cboShowGarment and cboShowSeason are repointed by LoadTagsSetupArrays,
	''' LoadViewSetupArrays and LoadAlterSetupArrays, each from its own form.
	''' </summary>
	Friend cboShowBodyType As DevExpress.XtraEditors.ComboBoxEdit
	Friend cboShowView As DevExpress.XtraEditors.ComboBoxEdit
	Friend cboShowSeason As DevExpress.XtraEditors.ComboBoxEdit
	Friend cboShowGarment As DevExpress.XtraEditors.ComboBoxEdit
	''' <summary>
	''' cboBaseSize follows whichever of LoadPrintSettingsArrays or LoadAlterSetupArrays ran last.
	''' </summary>
	Friend cboBaseSize As DevExpress.XtraEditors.ComboBoxEdit
	Friend cboClient As DevExpress.XtraEditors.ComboBoxEdit

	'Arrays for Alter Control
	Friend cmbBraSize As DevExpress.XtraEditors.ComboBoxEdit
	Friend cboBBraSize As DevExpress.XtraEditors.ComboBoxEdit

    Friend lblCmd As Label

	Friend lstStyles As DevExpress.XtraEditors.ImageListBoxControl
	''' <summary>
	''' lstCharts is set from frmEditSetup by LoadViewSetupArrays or from frmAlterSetup by
	''' LoadAlterSetupArrays.
	''' </summary>
	Friend lstCharts As DevExpress.XtraEditors.ImageListBoxControl
	Friend cboGarmentType As DevExpress.XtraEditors.ComboBoxEdit
	Friend cboSeasons As DevExpress.XtraEditors.ComboBoxEdit

	Friend txtStyleNum As FocusedTextBox.FocusedTextBox
	Friend txtSizeRange As FocusedTextBox.FocusedTextBox
	Friend txtStyleName As FocusedTextBox.FocusedTextBox
	Friend chkStyleActive As DevExpress.XtraEditors.CheckEdit
	Friend chkShowAllStyles As DevExpress.XtraEditors.CheckEdit
	Friend txtDescription As FocusedTextBox.FocusedTextBox
	Friend txtNumColors As FocusedTextBox.FocusedTextBox

	Friend cmbAge As DevExpress.XtraEditors.ComboBoxEdit
	Friend txtCopyLength As DevExpress.XtraBars.BarEditItem

    Friend sbcboWidth As DevExpress.XtraBars.BarEditItem
	Friend sbcboStyle As DevExpress.XtraBars.BarEditItem
	Friend sbcboType As DevExpress.XtraBars.BarEditItem
	Friend sbColorEdit As DevExpress.XtraBars.BarEditItem

	Friend ricboStyle As DevExpress.XtraEditors.Repository.RepositoryItemComboBox

	Friend tvTables As TreeView
	Friend tvTags As TreeView
	''' <summary>
	''' tvTags comes from frmTags or frmChangeTags, depending on which loader ran last.
	''' </summary>
	Friend tvStyles As TreeView

	''' <summary>
	''' These four buttons and the two status items below are bound only by LoadTagsControlArrays.
	''' </summary>
	Friend btnAttach As DevExpress.XtraBars.BarButtonItem
	Friend btnSave As DevExpress.XtraBars.BarButtonItem
	Friend btnNext As DevExpress.XtraBars.BarButtonItem
	Friend btnSkip As DevExpress.XtraBars.BarButtonItem
	Friend sbPatternName As DevExpress.XtraBars.BarStaticItem
	Friend sbPatternType As DevExpress.XtraBars.BarStaticItem

	'Measurement Chart arrays
	Friend txtMeasure(20) As FocusedTextBox.FocusedTextBox
	''' <summary>
	''' Filled only by LoadAlterControlArrays, at the same subscripts as txtMeasure so matching
	''' slots hold the same measurement.
	''' </summary>
	Friend txtBMeasure(20) As FocusedTextBox.FocusedTextBox
	''' <summary>
	''' Only slots 1 to 3 are assigned; slot 0 is left untouched.
	''' </summary>
	Friend picMeasPhoto(3) As PictureBox

	''' <summary>
	''' Binds the help form's trees, browsers, combos and editor in one pass, plus the print link
	''' and printing system that LoadMeasurementChartControlArrays also claims.
	''' </summary>
	Friend Sub LoadHelpControlArrays()
		tvContents = frmHelp.tvContents
        tvIndex = frmHelp.tvIndex
        tvFit = frmHelp.tvFit
        tvArticles = frmHelp.tvArticles
		tvVideos = frmHelp.tvVideos
		tvLearning = frmHelp.tvLearning
		tvClasses = frmHelp.tvClasses
		tvSettings = frmHelp.tvSettings

        webClasses = frmHelp.webClasses
        webArticles = frmHelp.webArticles
		webFit = frmHelp.webFit
        webLearning = frmHelp.webLearning
		webContents = frmHelp.webContents
		webSettings = frmHelp.webSettings

		cmbLearning = frmHelp.cmbLearning
		cmbContents = frmHelp.cmbContents
		cmbVideos = frmHelp.cmbVideos

		rtfEdit = frmHelp.rtfEdit
		ctrlPrintLink = frmHelp.PrintableComponentLink1
		ctrlPrintSys = frmHelp.PrintingSystem1
	End Sub

	''' <summary>
	''' Sets only cboBaseSize, replacing whatever LoadAlterSetupArrays stored there.
	''' </summary>
	Friend Sub LoadPrintSettingsArrays()
		cboBaseSize = frmPrintSettings.cboBaseSize

    End Sub

	''' <summary>
	''' Besides lblCmd it binds txtCopyLength, which no other loader here sets.
	''' </summary>
	Friend Sub LoadEditControlArrays()
        ' Also set by LoadPrintControlArrays and LoadTagsControlArrays. The later call wins.
        lblCmd = frmEdit.lblCmd
		txtCopyLength = frmEdit.txtCopyLength

	End Sub

	''' <summary>
	''' Only repoints lblCmd, taking it over from the edit or tags form.
	''' </summary>
	Friend Sub LoadPrintControlArrays()
		lblCmd = frmPrint.lblCmd

	End Sub

    ''' <summary>
    ''' Binds the tag setup form's style tree and its three filter combos.
    ''' </summary>
    Friend Sub LoadTagsSetupArrays()
		tvStyles = frmTagsSetup.tvStyles

		cboShowBodyType = frmTagsSetup.cboShowBodyType
		cboShowGarment = frmTagsSetup.cboShowGarment
		cboShowSeason = frmTagsSetup.cboShowSeason
	End Sub

	''' <summary>
	''' Shares tvTags and BodySideBtns slots 0 and 1 with LoadTagsControlArrays, so only one of the
	''' two tag forms can be addressed through them at a time.
	''' </summary>
	Friend Sub LoadChangeTagsControlArrays()
		tvTags = frmChangeTags.tvTags
		BodySideBtns(0) = frmChangeTags.optBodySide0
		BodySideBtns(1) = frmChangeTags.optBodySide1

	End Sub

	''' <summary>
	''' Maps txtLabel0 to txtLabel9 onto the matching subscripts.
	''' </summary>
	Friend Sub LoadLabelControlArrays()
		txtLabel(0) = frmLabels.txtLabel0
		txtLabel(1) = frmLabels.txtLabel1
		txtLabel(2) = frmLabels.txtLabel2
		txtLabel(3) = frmLabels.txtLabel3
		txtLabel(4) = frmLabels.txtLabel4
		txtLabel(5) = frmLabels.txtLabel5
		txtLabel(6) = frmLabels.txtLabel6
		txtLabel(7) = frmLabels.txtLabel7
		txtLabel(8) = frmLabels.txtLabel8
		txtLabel(9) = frmLabels.txtLabel9
	End Sub
	''' <summary>
	''' Besides the tag tree, command label and body-side buttons, it binds the toolbar buttons and
	''' status items that no other loader touches.
	''' </summary>
	Friend Sub LoadTagsControlArrays()
		tvTags = frmTags.tvTags
		lblCmd = frmTags.lblCmd
		BodySideBtns(0) = frmTags.optBodySide0
		BodySideBtns(1) = frmTags.optBodySide1

		btnAttach = frmTags.btnAttach
		btnNext = frmTags.btnNext
		btnSave = frmTags.btnSave
		btnSkip = frmTags.btnSkip
		sbPatternName = frmTags.sbPatternName
		sbPatternType = frmTags.sbPatternType

	End Sub

	''' <summary>
	''' Takes its controls from frmEditSetup; unlike LoadAlterSetupArrays it leaves cboBaseSize and
	''' gActiveCAD unchanged.
	''' </summary>
	Friend Sub LoadViewSetupArrays()
		tvStyles = frmEditSetup.tvStyles
		lstCharts = frmEditSetup.lstCharts
		cboShowSeason = frmEditSetup.cboShowSeason
		cboShowBodyType = frmEditSetup.cboShowBodyType
		cboShowGarment = frmEditSetup.cboShowGarment

	End Sub

	''' <summary>
	''' Also sets gActiveCAD, which LoadAlterControlArrays points at frmAlter's CAD1, so calling one
	''' or the other switches the active CAD between the two forms.
	''' </summary>
	Friend Sub LoadAlterSetupArrays()
		gActiveCAD = frmAlterSetup.CAD1
		tvStyles = frmAlterSetup.tvStyles
		cboBaseSize = frmAlterSetup.cboBaseSize
		lstCharts = frmAlterSetup.lstCharts
		cboShowBodyType = frmAlterSetup.cboShowBodyType
		cboShowGarment = frmAlterSetup.cboShowGarment
		cboShowSeason = frmAlterSetup.cboShowSeason

    End Sub

	''' <summary>
	''' Has an empty body, so calling it changes none of the shared references.
	''' </summary>
	Friend Sub LoadCreateTableArrays()
    End Sub

	''' <summary>
	''' Sets gActiveCAD and the two bra-size combos, then fills both measurement arrays from the
	''' alter form.
	''' </summary>
	Friend Sub LoadAlterControlArrays()
		gActiveCAD = frmAlter.CAD1

		cmbBraSize = frmAlter.cmbBraSize
		cboBBraSize = frmAlter.cmbBBraSize

		' Measurement Arrays
		txtMeasure(mChest) = frmAlter.txtChest
		txtMeasure(mCb) = frmAlter.txtCb
		txtMeasure(mBWidth) = frmAlter.txtBWidth
		txtMeasure(mBSlope) = frmAlter.txtBSlope
		txtMeasure(mNeck) = frmAlter.txtNeck
		txtMeasure(mWaist) = frmAlter.txtWaist
		txtMeasure(mHip) = frmAlter.txtHip
		txtMeasure(mCrotchLength) = frmAlter.txtCrotchLength
		txtMeasure(mShWrist) = frmAlter.txtShWrist
		txtMeasure(mBicep) = frmAlter.txtBicep
		txtMeasure(mHeight) = frmAlter.txtHeight
		txtMeasure(mBustDepth) = frmAlter.txtBustDepth
		txtMeasure(mBustPt) = frmAlter.txtBustPt
		txtMeasure(mBraBust) = frmAlter.txtBraBustCir
		txtMeasure(mBraBustPt) = frmAlter.txtBraBustPt
		txtMeasure(mBustMound) = frmAlter.txtBustMound
		txtMeasure(mBustCurve) = frmAlter.txtBustCurve
		txtMeasure(mBustRadius) = frmAlter.txtBustRadius

		' The txtB boxes go into txtBMeasure at the same subscripts, so within this loader
		' txtMeasure(i) and txtBMeasure(i) refer to the same measurement.
		txtBMeasure(mChest) = frmAlter.txtBChest
		txtBMeasure(mCb) = frmAlter.txtBCb
		txtBMeasure(mBWidth) = frmAlter.txtBBWidth
		txtBMeasure(mBSlope) = frmAlter.txtBBSlope
		txtBMeasure(mNeck) = frmAlter.txtBNeck
		txtBMeasure(mWaist) = frmAlter.txtBWaist
		txtBMeasure(mHip) = frmAlter.txtBHip
		txtBMeasure(mCrotchLength) = frmAlter.txtBCrotchLength
		txtBMeasure(mShWrist) = frmAlter.txtBShWrist
		txtBMeasure(mBicep) = frmAlter.txtBBicep
		txtBMeasure(mHeight) = frmAlter.txtBHeight
		txtBMeasure(mBustDepth) = frmAlter.txtBBustDepth
		txtBMeasure(mBustPt) = frmAlter.txtBBustPt
		txtBMeasure(mBraBust) = frmAlter.txtBBraBustCir
		txtBMeasure(mBraBustPt) = frmAlter.txtBBraBustPt
		txtBMeasure(mBustMound) = frmAlter.txtBBustMound
		txtBMeasure(mBustCurve) = frmAlter.txtBBustCurve
		txtBMeasure(mBustRadius) = frmAlter.txtBBustRadius

    End Sub

	''' <summary>
	''' Rebinds txtMeasure slots 1 to 18 to the measurement form, replacing the alter form's boxes,
	''' but leaves txtBMeasure as it was.
	''' </summary>
	Friend Sub LoadMeasurementChartControlArrays()

		picMeasPhoto(1) = frmMeasure.picPhoto1
		picMeasPhoto(2) = frmMeasure.picPhoto2
		picMeasPhoto(3) = frmMeasure.picPhoto3
		chkSeatedFigure = frmMeasure.chkSeated

		txtMeasure(mChest) = frmMeasure.txtChest
		txtMeasure(mCb) = frmMeasure.txtCb
		txtMeasure(mBWidth) = frmMeasure.txtBWidth
		txtMeasure(mBSlope) = frmMeasure.txtBSlope
		txtMeasure(mNeck) = frmMeasure.txtNeck
		txtMeasure(mWaist) = frmMeasure.txtWaist
		txtMeasure(mHip) = frmMeasure.txtHip
		txtMeasure(mCrotchLength) = frmMeasure.txtCrotchLength
		txtMeasure(mShWrist) = frmMeasure.txtShWrist
		txtMeasure(mBicep) = frmMeasure.txtBicep
		txtMeasure(mHeight) = frmMeasure.txtHeight
		txtMeasure(mBustDepth) = frmMeasure.txtBustDepth
		txtMeasure(mBustPt) = frmMeasure.txtBustPt
		txtMeasure(mBraBust) = frmMeasure.txtBraBustCir
		txtMeasure(mBraBustPt) = frmMeasure.txtBraBustPt
		txtMeasure(mBustMound) = frmMeasure.txtBustMound
		txtMeasure(mBustCurve) = frmMeasure.txtBustCurve
		txtMeasure(mBustRadius) = frmMeasure.txtBustRadius
		cmbBraSize = frmMeasure.cmbBraSize
		cmbAge = frmMeasure.cmbAge
		rtfSummary = frmMeasure.rtfSummary
		ctrlPrintLink = frmMeasure.PrintableComponentLink1
		ctrlPrintSys = frmMeasure.PrintingSystem1

		' The notes box goes into ClickedTextBox rather than txtMeasure, so it has no measurement
		' index.
		ClickedTextBox(0) = frmMeasure.txtNotes
	End Sub

End Module
