' Keeps module-level references to controls on whichever form is being worked on, so shared
' printing, editing, photo, color and combo-box code can work through one set of variables. Each
' Load routine points these variables at one form's controls, and the routine called last decides
' which form they refer to. A form's loader must therefore run before shared code uses these
' variables for that form. Any variable a loader does not assign keeps whatever an earlier loader
' stored there.
Imports DevExpress.XtraEditors

Module modSpecControlArrays

    ''' <summary>
    ''' These single-control references are Nothing until a loader assigns them.
    ''' </summary>
    Friend tvMaterials As TreeView
    Friend tvTrims As TreeView
    Friend txtColors As FocusedTextBox.FocusedTextBox
    Friend cboMaterialGroup As ComboBoxEdit
    Friend cboSpecFabrics As ComboBoxEdit
    Friend cboConstruction As ComboBoxEdit
    Friend cboDirection As ComboBoxEdit
    Friend cboSpreadType As ComboBoxEdit
    Friend cboTrimType As ComboBoxEdit
    Friend cboStyles As ComboBoxEdit
    ' Color Control Arrays
    Friend picColors(10) As PictureBox
    Friend cboColor(10) As ColorEdit
    Friend txtColorCodes(10) As FocusedTextBox.FocusedTextBox
    Friend txtColorNames(10) As FocusedTextBox.FocusedTextBox

    Friend lstTemplates As ListBoxControl
    ''' <summary>
    ''' The single As clause makes all four names ComboBoxEdit.
    ''' </summary>
    Friend cboShowBodyType, cboShowView, cboShowSeason, cboShowGarment As ComboBoxEdit

    ' Load Sewing Spec Sheet Arrays
    Friend Sub LoadSewingSpecSheetArrays()
        ' Points the shared print link, printing system and rich edit control at the sewing spec
        ' sheet form, so printing and editing act on that form.
        ctrlPrintLink = frmSewingSpecSheet.PrintableComponentLink1
        ctrlPrintSys = frmSewingSpecSheet.PrintingSystem1
        rtfEdit = frmSewingSpecSheet.rtfEdit
        ClickedTextBox(0) = frmSewingSpecSheet.txtNotes
        ' Photos Arrays
        picPhoto(1) = frmSewingSpecSheet.picPhoto1
        picPhoto(2) = frmSewingSpecSheet.picPhoto2
        picPhoto(3) = frmSewingSpecSheet.picPhoto3
    End Sub

    ' Load Spec Sheet Arrays
    Friend Sub LoadSpecSheetArrays()
        ctrlPrintLink = frmSpecSheet.PrintableComponentLink1
        ctrlPrintSys = frmSpecSheet.PrintingSystem1
        rtfEdit = frmSpecSheet.rtfEdit
        ClickedTextBox(0) = frmSpecSheet.txtNotes
        ' Photos Arrays
        picPhoto(1) = frmSpecSheet.picPhoto1
        picPhoto(2) = frmSpecSheet.picPhoto2
        picPhoto(3) = frmSpecSheet.picPhoto3
    End Sub

    ' Load Costing Form Arrays
    Friend Sub LoadCostingArrays()
        ' The costing form sets no notes box or photos, so ClickedTextBox(0) and picPhoto keep the
        ' references from the previous loader.
        ctrlPrintLink = frmCosting.PrintableComponentLink1
        ctrlPrintSys = frmCosting.PrintingSystem1
        rtfEdit = frmCosting.rtfEdit
        tvMaterials = frmCosting.tvMaterials
    End Sub

    ' Load Pattern Spec Sheet Arrays
    Friend Sub LoadPatternSpecsArrays()
        ctrlPrintLink = frmPatternSpecSheet.PrintableComponentLink1
        ctrlPrintSys = frmPatternSpecSheet.PrintingSystem1
        rtfEdit = frmPatternSpecSheet.rtfEdit
        ClickedTextBox(0) = frmPatternSpecSheet.txtNotes

        ' Field names and form control names differ here: cboSpecFabrics maps to cboFabric and
        ' cboStyles maps to cboStyleNums.
        cboMaterialGroup = frmPatternSpecSheet.cboMaterialGroup
        cboSpecFabrics = frmPatternSpecSheet.cboFabric
        cboStyles = frmPatternSpecSheet.cboStyleNums
        tvTrims = frmPatternSpecSheet.tvTrims

        picPhoto(1) = frmPatternSpecSheet.picPhoto1
        picPhoto(2) = frmPatternSpecSheet.picPhoto2
        picPhoto(3) = frmPatternSpecSheet.picPhoto3
    End Sub

    ' Load Color Arrays
    Friend Sub LoadColorArrays()

        ' Fills only the frmColors controls and leaves the print and edit references as they were,
        ' so a form loader is still needed before printing.
        cboColor(0) = frmColors.cboColor0
        cboColor(1) = frmColors.cboColor1
        cboColor(2) = frmColors.cboColor2
        cboColor(3) = frmColors.cboColor3
        cboColor(4) = frmColors.cboColor4
        cboColor(5) = frmColors.cboColor5
        cboColor(6) = frmColors.cboColor6
        cboColor(7) = frmColors.cboColor7
        cboColor(8) = frmColors.cboColor8
        cboColor(9) = frmColors.cboColor9

        txtColorCodes(0) = frmColors.txtCode0
        txtColorCodes(1) = frmColors.txtCode1
        txtColorCodes(2) = frmColors.txtCode2
        txtColorCodes(3) = frmColors.txtCode3
        txtColorCodes(4) = frmColors.txtCode4
        txtColorCodes(5) = frmColors.txtCode5
        txtColorCodes(6) = frmColors.txtCode6
        txtColorCodes(7) = frmColors.txtCode7
        txtColorCodes(8) = frmColors.txtCode8
        txtColorCodes(9) = frmColors.txtCode9

        txtColorNames(0) = frmColors.txtName0
        txtColorNames(1) = frmColors.txtName1
        txtColorNames(2) = frmColors.txtName2
        txtColorNames(3) = frmColors.txtName3
        txtColorNames(4) = frmColors.txtName4
        txtColorNames(5) = frmColors.txtName5
        txtColorNames(6) = frmColors.txtName6
        txtColorNames(7) = frmColors.txtName7
        txtColorNames(8) = frmColors.txtName8
        txtColorNames(9) = frmColors.txtName9

    End Sub

    ' Load Materials Arrays
    Friend Sub LoadMaterialsArrays()
        ctrlPrintLink = frmMaterials.PrintableComponentLink1
        ctrlPrintSys = frmMaterials.PrintingSystem1
        rtfEdit = frmMaterials.rtfEdit
        tvMaterials = frmMaterials.tvMaterials
        ' Photos Arrays
        picPhoto(1) = frmMaterials.picPhoto1

        cboMaterialGroup = frmMaterials.cboGroup
        cboConstruction = frmMaterials.cboConstruction
        cboDirection = frmMaterials.cboDirection
        cboSpreadType = frmMaterials.cboSpreadType

        ' Slots 0 to 9 line up by index with the color code and name boxes filled in
        ' LoadColorArrays.
        picColors(0) = frmMaterials.picColor0
        picColors(1) = frmMaterials.picColor1
        picColors(2) = frmMaterials.picColor2
        picColors(3) = frmMaterials.picColor3
        picColors(4) = frmMaterials.picColor4
        picColors(5) = frmMaterials.picColor5
        picColors(6) = frmMaterials.picColor6
        picColors(7) = frmMaterials.picColor7
        picColors(8) = frmMaterials.picColor8
        picColors(9) = frmMaterials.picColor9

        txtColors = frmMaterials.txtColors
    End Sub

    Friend Sub LoadSpecSetupControlArrays()
        cboShowView = frmSpecSetup.cboShowView
        cboShowGarment = frmSpecSetup.cboShowGarment
        cboShowSeason = frmSpecSetup.cboShowSeason
        cboShowBodyType = frmSpecSetup.cboShowBodyType

        ' tvStyles and cboSizeRange are shared fields declared outside this module.
        tvStyles = frmSpecSetup.tvStyles
        lstTemplates = frmSpecSetup.lstTemplates
        cboSizeRange = frmSpecSetup.cboSizeRange

    End Sub

    Friend Sub LoadTemplateSetupControlArrays()
        ' Only the template list is redirected, and it shares the lstTemplates field with
        ' LoadSpecSetupControlArrays. The spec setup combo boxes keep their earlier references.
        lstTemplates = frmSpecTemplateSetup.lstTemplates
    End Sub

End Module
