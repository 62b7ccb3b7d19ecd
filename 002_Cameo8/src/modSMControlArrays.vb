Imports DevExpress.XtraEditors

''' <summary>
''' The style manager's shared control slots: the style, viewer, pattern set-up and pattern info
''' forms point them at their own controls when they load, so the style and pattern records work
''' on whichever of those forms is open. Each loader fills only its own slots.
''' </summary>
Module modSMControlArrays

    Friend tvStyles As TreeView
    Friend tvPatterns As TreeView
    Friend lvwStyles As ListView
    Friend txtStyleNum As FocusedTextBox.FocusedTextBox
    Friend txtStyleName As FocusedTextBox.FocusedTextBox
    Friend txtDescription As FocusedTextBox.FocusedTextBox
    Friend txtDate As FocusedTextBox.FocusedTextBox
    Friend txtNumColors As FocusedTextBox.FocusedTextBox
    Friend cboSeasons As ComboBoxEdit
    Friend cboGarmentType As ComboBoxEdit
    Friend cboSizeRange As ComboBoxEdit
    Friend chkStyleActive As CheckEdit

    ' The twelve milestones of a style schedule (rows 0 to 11)
    Friend txtMilestone(11) As FocusedTextBox.FocusedTextBox
    Friend txtBy(11) As FocusedTextBox.FocusedTextBox
    Friend dtTarget(11) As DateEdit
    Friend dtActual(11) As DateEdit
    Friend chkUse(11) As CheckEdit

    ' Pattern pieces: body side (0 to 2) and the seven dart positions (centre to below waist)
    Friend optBodySide(2) As CheckEdit
    Friend cboDarts(6) As ComboBoxEdit

    Friend Sub LoadStyleArrays()
        tvStyles = frmStyles.tvStyles
        tvPatterns = frmStyles.tvPatterns
        txtStyleNum = frmStyles.txtStyleNum
        txtStyleName = frmStyles.txtStyleName
        txtDescription = frmStyles.txtDescription
        txtDate = frmStyles.txtDate
        cboSeasons = frmStyles.cboSeason
        cboGarmentType = frmStyles.cboGarmentType
        chkStyleActive = frmStyles.chkStyleActive
        cboShowView = frmStyles.cboShowView
        cboShowGarment = frmStyles.cboShowGarment
        cboShowSeason = frmStyles.cboShowSeason
        cboShowBodyType = frmStyles.cboShowBodyType
        ' The style sheet clears the palette's colour count too
        txtNumColors = frmColors.txtNumColors

        With frmStyles
            txtMilestone = { .txtMilestone0, .txtMilestone1, .txtMilestone2, .txtMilestone3, .txtMilestone4, .txtMilestone5,
                             .txtMilestone6, .txtMilestone7, .txtMilestone8, .txtMilestone9, .txtMilestone10, .txtMilestone11}
            txtBy = { .txtBy0, .txtBy1, .txtBy2, .txtBy3, .txtBy4, .txtBy5, .txtBy6, .txtBy7, .txtBy8, .txtBy9, .txtBy10, .txtBy11}
            dtTarget = { .dtTarget0, .dtTarget1, .dtTarget2, .dtTarget3, .dtTarget4, .dtTarget5,
                         .dtTarget6, .dtTarget7, .dtTarget8, .dtTarget9, .dtTarget10, .dtTarget11}
            dtActual = { .dtDone0, .dtDone1, .dtDone2, .dtDone3, .dtDone4, .dtDone5,
                         .dtDone6, .dtDone7, .dtDone8, .dtDone9, .dtDone10, .dtDone11}
            chkUse = { .chkUse0, .chkUse1, .chkUse2, .chkUse3, .chkUse4, .chkUse5, .chkUse6, .chkUse7, .chkUse8, .chkUse9, .chkUse10, .chkUse11}
            ' The style sheet's swatches, colour text, images, document and print link (OpenStyle, ClearStyleSheet, Print)
            modSpecControlArrays.picColors = { .picColor0, .picColor1, .picColor2, .picColor3, .picColor4, .picColor5, .picColor6, .picColor7, .picColor8, .picColor9}
            modSpecControlArrays.txtColors = .txtColors
            modControlArrays.picPhoto(1) = .picPhoto1
            modControlArrays.picPhoto(2) = .picPhoto2
            modControlArrays.rtfEdit = .rtfEdit
            ctrlPrintLink = .PrintableComponentLink1
            ctrlPrintSys = .PrintingSystem1
        End With
    End Sub

    Friend Sub LoadViewerArrays()
        lvwStyles = frmViewer.lvwStyles
    End Sub

    Friend Sub LoadPatternSetupArrays()
        tvStyles = frmPatternSetup.tvStyles
        tvPatterns = frmPatternSetup.tvPatterns
        cboShowView = frmPatternSetup.cboShowView
        cboShowGarment = frmPatternSetup.cboShowGarment
        cboShowSeason = frmPatternSetup.cboShowSeason
        cboShowBodyType = frmPatternSetup.cboShowBodyType
        ' OpenStyle previews the pattern through gActiveCAD
        gActiveCAD = frmPatternSetup.CAD1
    End Sub

    Friend Sub LoadPatternInfoArrays()
        tvPatterns = frmPatternInfo.tvPatterns
        txtStyleNum = frmPatternInfo.txtStyleNum
        txtStyleName = frmPatternInfo.txtStyleName

        With frmPatternInfo
            optBodySide = { .optBodySide0, .optBodySide1, .optBodySide2}
            cboDarts = { .cboDarts0, .cboDarts1, .cboDarts2, .cboDarts3, .cboDarts4, .cboDarts5, .cboDarts6}
        End With
    End Sub

End Module
