' Builds and edits the symbols of the drawing held in gActiveCAD, driven from the frmDockerOB
' docker. LoadSymbols fills the cboYP picker with fixed labels and with names read from symbol
' files on disk. DrawSymbols reads the docker's text boxes and direction options, divides the
' distances by udtGlobal.dUnits and hands them to a drawing routine keyed on the picker text. Each
' drawing routine starts at gdpP0, so that point must be set before it runs, and makes new lines
' or circles, selects them and saves them as a new symbol definition under a numbered name. The
' remaining routines walk the current selection and change each symbol's scale, angle, fill or
' mirror image; all of them report problems through the shared sMsg and CustomBox, or through
' GeneralError.
Imports CADEngineCameo.NET
Imports BelneVo.modGlobals
Imports BelneVo.modUtilities
Imports BelneVo.modStructures
Imports BelneVo.modErrorCodes
Imports BelneVo.modCalculations
Imports BelneVo.modFunctionCalls
Imports DevExpress.XtraEditors
Imports CCW.CADShared
Imports BelneVo.modDockerEvents
Imports BelneVo.frmEdit
Imports DevExpress.DXperience.Demos
Imports System.Windows.Forms
Imports DevExpress.XtraRichEdit.Commands

Module modSymbolTools
    ''' <summary>
    ''' Shared message buffer; each guard in the module overwrites it just before handing it to
    ''' CustomBox, so it never carries text from one call to the next.
    ''' </summary>
    Dim sMsg As String = ""

    Friend Sub LoadSymbols()

        'load the yp cell with symbols
        frmDockerOB.cboYP.Properties.Items.Clear()

        'add constant symbols to the ypcell
        frmDockerOB.cboYP.Properties.Items.Add("Vertical Buttonhole")
        ' These fixed labels, including the one above, must match the Case labels in DrawSymbols
        ' character for character, because DrawSymbols dispatches on cboYP.Text; a label that
        ' matches no Case is treated as a library symbol name.
        frmDockerOB.cboYP.Properties.Items.Add("Horizontal Buttonhole")
        frmDockerOB.cboYP.Properties.Items.Add("Circle")
        frmDockerOB.cboYP.Properties.Items.Add("Drill Hole")
        frmDockerOB.cboYP.Properties.Items.Add("One-way Grain")
        frmDockerOB.cboYP.Properties.Items.Add("Two-way Grain")
        frmDockerOB.cboYP.Properties.Items.Add("Place on Fold")

        ' getSymbolFiles must run first: the loop below reads its names only from lstSymbolFiles,
        ' which that routine fills.
        getSymbolFiles()
        Dim iEnd As Integer = frmDockerOB.lstSymbolFiles.Items.Count
        Dim iStep As Integer
        ' With no symbol files the picker ends up holding only the fixed labels above.
        If iEnd > 0 Then
            Dim sMark(iEnd) As String

            For iStep = 0 To iEnd - 1
                ' Each name is read by moving the list's selection to it, so the last file ends up
                ' selected in lstSymbolFiles once the loop is done.
                frmDockerOB.lstSymbolFiles.SelectedIndex = iStep
                Dim sMyString As String = frmDockerOB.lstSymbolFiles.SelectedItem.ToString
                ' The name is cut at its last ".": "Arrow.gsy" gives "Arrow", and
                ' "Left.Arrow.gsy" gives "Left.Arrow".
                Dim iExt As Integer = InStrRev(sMyString, ".")
                Dim iLen As Integer = iExt - 1
                sMyString = Mid(sMyString, 1, iLen)

                ' Trim drops spaces around the stripped name, and this text is what DrawSymbols
                ' later passes to SymbolPlace as the symbol name.
                frmDockerOB.cboYP.Properties.Items.Add(Trim(sMyString))
            Next
        End If
    End Sub

    ''' <summary>
    ''' Lists the names of the symbol files in the Patterns\Symbols folder under gsSystemPath into
    ''' lstSymbolFiles, which LoadSymbols then turns into picker entries.
    ''' </summary>
    Friend Sub getSymbolFiles()

        'this proc was modified to read generic symbol files only.
        'it will look for any files with gsy ending.

        Dim sSymbolsFolder As String = gsSystemPath & "\Patterns\Symbols"
        Dim sFileScan As String = ""
        Dim saFiles() As String
        Dim iStep As Integer

        Try

            ' When the folder is missing, the list is not cleared and keeps whatever it held from
            ' an earlier call.
            If System.IO.Directory.Exists(sSymbolsFolder) Then
                ' GetFiles returns full paths in no guaranteed order; FileInfo.Name below keeps
                ' only the file name with its extension.
                saFiles = System.IO.Directory.GetFiles(sSymbolsFolder)

                'clear the listbox
                frmDockerOB.lstSymbolFiles.Items.Clear()

                'load the cbo with the symbols found
                For Each sFileScan In saFiles
                    Dim fFileParts As New System.IO.FileInfo(sFileScan)
                    Dim sFName = fFileParts.Name
                    ' Files whose extension IsFileExtensionValid rejects are skipped and never
                    ' appear in the picker.
                    If IsFileExtensionValid(fFileParts.Name) Then
                        'place just the file name in the db
                        frmDockerOB.lstSymbolFiles.Items.Add(sFName)
                        sFileScan = Nothing
                    End If


                Next
            End If
        Catch ex As Exception
            ' Any IO failure, such as a folder that cannot be read, ends the scan here and goes to
            ' GeneralError with this routine's name.
            Dim sProc As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProc, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Reads the docker fields for the symbol chosen in cboYP, checks the ones that symbol needs,
    ''' converts distances and calls the matching drawing routine, or places a library symbol
    ''' itself.
    ''' </summary>
    Friend Sub DrawSymbols()

        ' A field left blank keeps these zero defaults; with txtYPCopies blank iSymCopies stays 0,
        ' so the copy loops for circles, buttonholes and library symbols then draw nothing.
        Dim iSymbolPicker As Integer = 0
        Dim iSymDirection As Integer = 0
        Dim dSymLength As Double = 0
        Dim dSymDiameter As Double = 0
        Dim iSymCopies As Integer = 0
        Dim dSymOffset As Double = 0
        Dim sSymbolPicked As String = ""

        Try

            ' Matching is on the exact picker text; any text that is not one of the fixed labels
            ' falls to Case Else and is used as a library symbol name.
            Select Case frmDockerOB.cboYP.Text
                Case "One-way Grain"
                    iSymbolPicker = 1

                    ' Grainlines need a length; the routine stops here with a message and draws
                    ' nothing.
                    If frmDockerOB.txtYPLength.Text = "" Then
                        sMsg = "Please enter length."
                        CustomBox(sMsg, 1)
                        Exit Sub
                    Else
                        If frmDockerOB.txtYPLength.Text <> "" Then
                            ' Every distance typed in is divided by udtGlobal.dUnits, so with
                            ' dUnits 2 an entry of 10 gives 5. Text that CDbl cannot read throws,
                            ' and the Catch below reports it.
                            dSymLength = CDbl(frmDockerOB.txtYPLength.Text) / udtGlobal.dUnits
                        End If
                    End If
                    ' When neither direction option is checked iSymDirection keeps its default 0.
                    If frmDockerOB.optYPDirection0.Checked Then
                        iSymDirection = 0
                    ElseIf frmDockerOB.optYPDirection1.Checked Then
                        iSymDirection = 1
                    End If
                    sSymbolPicked = "One-way Grain"
                    ' iSymbolPicker 1 tells DrawGrainline to draw arrow barbs at the start of the
                    ' line only.
                    DrawGrainline(sSymbolPicked, iSymbolPicker, dSymLength, iSymDirection)
                Case "Two-way Grain"
                    iSymbolPicker = 2

                    If frmDockerOB.txtYPLength.Text = "" Then
                        sMsg = "Please enter length."
                        CustomBox(sMsg, 1)
                        Exit Sub
                    Else
                        If frmDockerOB.txtYPLength.Text <> "" Then
                            dSymLength = CDbl(frmDockerOB.txtYPLength.Text) / udtGlobal.dUnits
                        End If
                    End If
                    If frmDockerOB.optYPDirection0.Checked Then
                        iSymDirection = 0
                    ElseIf frmDockerOB.optYPDirection1.Checked Then
                        iSymDirection = 1
                    End If
                    sSymbolPicked = "Two-way Grain"
                    ' iSymbolPicker 2 makes DrawGrainline add barbs at the far end too.
                    DrawGrainline(sSymbolPicked, iSymbolPicker, dSymLength, iSymDirection)
                Case "Vertical Buttonhole"

                    If frmDockerOB.txtYPLength.Text = "" Then
                        sMsg = "Please enter length."
                        CustomBox(sMsg, 1)
                        Exit Sub
                    End If
                    ' An offset is needed only when more than one copy is asked for; copies of 0
                    ' or 1, or a blank copies box, pass with the offset left at 0.
                    If frmDockerOB.txtYPCopies.Text <> "" AndAlso CInt(frmDockerOB.txtYPCopies.Text) > 1 AndAlso frmDockerOB.txtYPOffset.Text = "" Then
                        sMsg = "Please enter an offset distance."
                        CustomBox(sMsg, 1)
                        Exit Sub
                    Else
                        If frmDockerOB.txtYPLength.Text <> "" Then
                            dSymLength = CDbl(frmDockerOB.txtYPLength.Text) / udtGlobal.dUnits
                        End If
                        If frmDockerOB.txtYPCopies.Text <> "" Then
                            iSymCopies = CInt(frmDockerOB.txtYPCopies.Text)
                        End If
                        If frmDockerOB.txtYPOffset.Text <> "" Then
                            dSymOffset = CDbl(frmDockerOB.txtYPOffset.Text) / udtGlobal.dUnits
                        End If

                    End If
                    If frmDockerOB.optYPDirection0.Checked Then
                        iSymDirection = 0
                    ElseIf frmDockerOB.optYPDirection1.Checked Then
                        iSymDirection = 1
                    End If

                    ' DrawButtonhole reads cboYP.Text itself to choose vertical or horizontal, so
                    ' the picker must still hold this label when it runs.
                    DrawButtonhole(dSymLength, dSymOffset, iSymCopies, iSymDirection)
                Case "Horizontal Buttonhole"

                    If frmDockerOB.txtYPLength.Text = "" Then
                        sMsg = "Please enter length."
                        CustomBox(sMsg, 1)
                        Exit Sub
                    End If
                    If frmDockerOB.txtYPCopies.Text <> "" AndAlso CInt(frmDockerOB.txtYPCopies.Text) > 1 AndAlso frmDockerOB.txtYPOffset.Text = "" Then
                        sMsg = "Please enter an offset distance."
                        CustomBox(sMsg, 1)
                        Exit Sub
                    Else
                        If frmDockerOB.txtYPLength.Text <> "" Then
                            dSymLength = CDbl(frmDockerOB.txtYPLength.Text) / udtGlobal.dUnits
                        End If
                        If frmDockerOB.txtYPLength.Text <> "" Then
                            dSymLength = CDbl(frmDockerOB.txtYPLength.Text) / udtGlobal.dUnits
                        End If
                        If frmDockerOB.txtYPCopies.Text <> "" Then
                            iSymCopies = CInt(frmDockerOB.txtYPCopies.Text)
                        End If
                        If frmDockerOB.txtYPOffset.Text <> "" Then
                            dSymOffset = CDbl(frmDockerOB.txtYPOffset.Text) / udtGlobal.dUnits
                        End If
                    End If
                    If frmDockerOB.optYPDirection0.Checked Then
                        iSymDirection = 0
                    ElseIf frmDockerOB.optYPDirection1.Checked Then
                        iSymDirection = 1
                    End If

                    DrawButtonhole(dSymLength, dSymOffset, iSymCopies, iSymDirection)

                ' Circles skip the length check; a blank diameter box leaves dSymDiameter 0.
                Case "Circle"
                    If frmDockerOB.txtYPCopies.Text <> "" AndAlso CInt(frmDockerOB.txtYPCopies.Text) > 1 AndAlso frmDockerOB.txtYPOffset.Text = "" Then
                        sMsg = "Please enter an offset distance."
                        CustomBox(sMsg, 1)
                        Exit Sub
                    Else
                        If frmDockerOB.txtYPDiam.Text <> "" Then
                            dSymDiameter = CDbl(frmDockerOB.txtYPDiam.Text) / udtGlobal.dUnits
                        End If
                        If frmDockerOB.txtYPLength.Text <> "" Then
                            dSymLength = CDbl(frmDockerOB.txtYPLength.Text) / udtGlobal.dUnits
                        End If
                        If frmDockerOB.txtYPCopies.Text <> "" Then
                            iSymCopies = CInt(frmDockerOB.txtYPCopies.Text)
                        End If
                        If frmDockerOB.txtYPOffset.Text <> "" Then
                            dSymOffset = CDbl(frmDockerOB.txtYPOffset.Text) / udtGlobal.dUnits
                        End If
                    End If
                    If frmDockerOB.optYPDirection0.Checked Then
                        iSymDirection = 0
                    ElseIf frmDockerOB.optYPDirection1.Checked Then
                        iSymDirection = 1
                    End If

                    sSymbolPicked = "Circle"
                    DrawCircleSymbols(sSymbolPicked, dSymDiameter, dSymOffset, iSymCopies, iSymDirection)
                ' The name passed on is "Drill Holes", which makes DrawCircleSymbols use the
                ' drill-hole layer and number the new definitions as Drill Holes.
                Case "Drill Holes", "Drill Hole"

                    If frmDockerOB.txtYPCopies.Text <> "" AndAlso CInt(frmDockerOB.txtYPCopies.Text) > 1 AndAlso frmDockerOB.txtYPOffset.Text = "" Then
                        sMsg = "Please enter an offset distance."
                        CustomBox(sMsg, 1)
                        Exit Sub
                    Else
                        If frmDockerOB.txtYPDiam.Text <> "" Then
                            dSymDiameter = CDbl(frmDockerOB.txtYPDiam.Text) / udtGlobal.dUnits
                        End If
                        If frmDockerOB.txtYPLength.Text <> "" Then
                            dSymLength = CDbl(frmDockerOB.txtYPLength.Text) / udtGlobal.dUnits
                        End If
                    End If
                    If frmDockerOB.optYPDirection0.Checked Then
                        iSymDirection = 0
                    ElseIf frmDockerOB.optYPDirection1.Checked Then
                        iSymDirection = 1
                    End If
                    If frmDockerOB.txtYPCopies.Text <> "" Then
                        iSymCopies = CInt(frmDockerOB.txtYPCopies.Text)
                    End If
                    If frmDockerOB.txtYPOffset.Text <> "" Then
                        dSymOffset = CDbl(frmDockerOB.txtYPOffset.Text) / udtGlobal.dUnits
                    End If

                    sSymbolPicked = "Drill Holes"
                    DrawCircleSymbols(sSymbolPicked, dSymDiameter, dSymOffset, iSymCopies, iSymDirection)
                Case "Place on Fold"

                    If frmDockerOB.txtYPLength.Text = "" Then
                        sMsg = "Please enter length."
                        CustomBox(sMsg, 1)
                        Exit Sub
                    Else
                        If frmDockerOB.txtYPLength.Text <> "" Then
                            dSymLength = CDbl(frmDockerOB.txtYPLength.Text) / udtGlobal.dUnits
                        End If
                    End If
                    If frmDockerOB.optYPDirection0.Checked Then
                        iSymDirection = 0
                    ElseIf frmDockerOB.optYPDirection1.Checked Then
                        iSymDirection = 1
                    End If
                    ' Only the length and direction are used; copies and offset play no part for
                    ' this symbol.
                    DrawPlaceOnFold(dSymLength, iSymDirection)
                ' Any other picker entry came from a symbol file name, and the symbol is placed by
                ' that name instead of being drawn from parts.
                Case Else
                    Dim sSymbols As Point2d

                    sSymbolPicked = frmDockerOB.cboYP.Text

                    If frmDockerOB.txtYPCopies.Text <> "" Then
                        iSymCopies = CInt(frmDockerOB.txtYPCopies.Text)
                    End If
                    If frmDockerOB.txtYPOffset.Text <> "" Then
                        dSymOffset = CDbl(frmDockerOB.txtYPOffset.Text) / udtGlobal.dUnits
                    End If

                    If frmDockerOB.txtYPLength.Text <> "" Then
                        dSymLength = CDbl(frmDockerOB.txtYPLength.Text) / udtGlobal.dUnits
                    End If
                    If frmDockerOB.optYPDirection0.Checked Then
                        iSymDirection = 0
                    ElseIf frmDockerOB.optYPDirection1.Checked Then
                        iSymDirection = 1
                    End If


                    ' The first copy goes at gdpP0; each later copy moves by dSymOffset.
                    sSymbols.X = gdpP0.X
                    sSymbols.Y = gdpP0.Y

                    Dim i As Integer
                    For i = 0 To iSymCopies - 1

                        gActiveCAD.SymbolPlace(sSymbolPicked, sSymbols.X, sSymbols.Y)
                        ' Direction 0 steps copies downward and 1 steps them right: from (0,0)
                        ' with offset 2 and three copies they land at (0,0), (0,-2), (0,-4) or at
                        ' (0,0), (2,0), (4,0).
                        Select Case iSymDirection
                            Case 0
                                sSymbols.Y -= dSymOffset
                            Case 1
                                sSymbols.X += dSymOffset
                        End Select
                    Next
            End Select
        Catch ex As Exception
            ' A bad number in any field, or a failure from the drawing calls, ends here.
            Dim sProc As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sProc, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Draws iSymCopies circles of diameter dSymDiameter from gdpP0, stepping by dSymOffset, and
    ''' saves each one as its own symbol definition named after sSymbolPicked.
    ''' </summary>
    Friend Sub DrawCircleSymbols(ByRef sSymbolPicked As String, ByRef dSymDiameter As Double, ByRef dSymOffset As Double, ByRef iSymCopies As Integer, ByRef iSymDirection As Integer)

        Dim EHandle As Long = -1
        Dim sSymbol As String
        Dim iResult As Integer
        Dim bResult As Boolean
        Dim lNumberOfDefinitions As Long
        Dim iFound As Integer
        Dim iCount As Integer = 0


        Try

            Dim SPickPoint As Point2d
            SPickPoint.X = gdpP0.X
            SPickPoint.Y = gdpP0.Y
            Dim SCircleCenter As Point2d
            SCircleCenter.X = gdpP0.X
            SCircleCenter.Y = gdpP0.Y
            Dim i As Integer
            Dim j As Integer

            ' Plain circles go to the symbols layer and drill holes to the drill-hole layer, both
            ' in black; any other name leaves the current layer and colour unchanged.
            Select Case sSymbolPicked
                Case "Circles", "Circle"
                    gActiveCAD.SetLayer(-1, CCADLayer.eLayerSymbols)
                    gActiveCAD.SetColor(-1, Color.Black)
                Case "Drill Holes"
                    gActiveCAD.SetLayer(-1, CCADLayer.eLayerDrillHole)
                    gActiveCAD.SetColor(-1, Color.Black)
            End Select

            For i = 0 To iSymCopies - 1
                Select Case iSymDirection
                    Case 0
                        ' AddCircleBP gets a point on the circle and its centre, so the radius is
                        ' dSymDiameter / 2. With gdpP0 (0,0) and diameter 1, direction 0 puts the
                        ' centre at (0.5,0) with the circle touching the start point, and later
                        ' copies step down by dSymOffset.
                        SCircleCenter.X = gdpP0.X + dSymDiameter / 2
                        AddCircleBP(SPickPoint, SCircleCenter)
                        SPickPoint.Y -= dSymOffset
                        SCircleCenter.Y -= dSymOffset
                    Case 1
                        ' Direction 1 puts the centre half a diameter above the start point, and
                        ' later copies step right.
                        SCircleCenter.Y = gdpP0.Y + dSymDiameter / 2
                        AddCircleBP(SPickPoint, SCircleCenter)
                        SPickPoint.X = SPickPoint.X + dSymOffset
                        SCircleCenter.X += dSymOffset
                End Select

                'Select the last entity in the database
                gActiveCAD.Last(EHandle)
                ' The circle just added is the last entity, and it is made current and selected so
                ' the new definition takes it in.
                gActiveCAD.SetCurrentEntity(EHandle)
                bResult = gActiveCAD.SetSelected(EHandle, True)

                'Get the first symbol definition of the document
                lNumberOfDefinitions = gActiveCAD.GetSymbolDefinitionCount()
                sSymbol = gActiveCAD.GetFirstSymbolDefName()

                ' Counts definitions whose names contain sSymbolPicked, case-insensitively, and
                ' appends the count: with Circle0 and Circle1 present the new one is Circle2.
                ' iCount is not reset between copies, so a later copy adds its new count to the
                ' running total.
                For j = 0 To lNumberOfDefinitions - 1
                    iFound = InStr(1, sSymbol, sSymbolPicked, CompareMethod.Text)
                    If iFound > 0 Then
                        iCount += 1
                    End If
                    sSymbol = gActiveCAD.GetNextSymbolDefName()
                Next

                sSymbol = sSymbolPicked & CStr(iCount)
                ' The selected circle becomes the definition named above, and SetDoNotExplodeDef
                ' marks that definition not to be exploded.
                bResult = gActiveCAD.SymbolCreateAutoRefPoint(sSymbol)
                gActiveCAD.SetDoNotExplodeDef(sSymbol, True)

                ' Clearing the selection here keeps this circle out of the next copy's definition.
                bResult = gActiveCAD.DeSelectAll()
                gActiveCAD.RedrawTool()
            Next i


        Catch ex As Exception
            Dim sProc As String

            sProc = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProc, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Turns an existing entity into a drill hole: drill-hole layer and colour, selected and
    ''' current, and tagged with XData type 10.
    ''' </summary>
    Friend Sub ChangeDrillHoles(ByRef EHandle As Long)

        'a circle has just been added by way of ClassClickCheck and it needs
        'to be changed to drill color, layer and named with an X data
        Dim iType As Integer = 0

        'SET NEW COLOR
        gActiveCAD.SetLayer(EHandle, CCADLayer.eLayerDrillHole)
        ' colDrillHole is used here, while drill holes drawn through DrawCircleSymbols are set to
        ' black and get no XData.
        gActiveCAD.SetColor(EHandle, colDrillHole)
        gActiveCAD.SetCurrentEntity(EHandle)
        gActiveCAD.SetSelected(EHandle, True)

        'ASSIGN XDATA TYPES:
        '10	        DRILL HOLE

        iType = 10
        gActiveCAD.SetXData(EHandle, CCADXDataID.eCCADXDataYahtType, iType)


    End Sub

    ''' <summary>
    ''' Draws iSymCopies buttonholes, each a centre line of length dSymLength with a short cross
    ''' tick at each end, and saves each as a symbol definition.
    ''' </summary>
    Friend Sub DrawButtonhole(ByRef dSymLength As Double, ByRef dSymOffset As Double, ByRef iSymCopies As Integer, ByRef iSymDirection As Integer)

        Dim EHandle As Long = -1
        Dim sSymbol As String
        Dim iResult As Integer
        Dim bResult As Boolean
        Dim lNumberOfDefinitions As Long
        Dim iFound As Integer
        Dim iCount As Integer = 0


        Try

            ' Layer and colour are set with handle -1 before drawing, so every line drawn here
            ' lands on the symbols layer in black.
            gActiveCAD.SetLayer(-1, CCADLayer.eLayerSymbols)
            gActiveCAD.SetColor(-1, Color.Black)

            Dim SPickPoint As Point2d

            Dim SDrawTo As Point2d

            ' The shape comes from the picker text, not from a parameter, so callers must leave
            ' cboYP.Text set to one of these labels.
            Select Case frmDockerOB.cboYP.Text
                Case "Vertical Buttonhole"

                    'radius: .125   x up/down - y left/right
                    SPickPoint.X = gdpP0.X
                    SPickPoint.Y = gdpP0.Y
                    SDrawTo.X = gdpP0.X
                    ' A vertical buttonhole runs down from gdpP0 by dSymLength.
                    SDrawTo.Y = gdpP0.Y - dSymLength

                Case "Horizontal Buttonhole"

                    'radius: .125   y up/down - x left/right
                    SPickPoint.X = gdpP0.X
                    SPickPoint.Y = gdpP0.Y
                    ' A horizontal buttonhole runs left from gdpP0 by dSymLength.
                    SDrawTo.X = gdpP0.X - dSymLength
                    SDrawTo.Y = gdpP0.Y

            End Select

            Dim i As Integer
            Dim j As Integer
            For i = 0 To iSymCopies - 1
                Select Case iSymDirection
                    Case 0
                        AddLineBP(SPickPoint, SDrawTo)
                        gActiveCAD.Last(EHandle)
                        gActiveCAD.SetCurrentEntity(EHandle)
                        bResult = gActiveCAD.SetSelected(EHandle, True)

                        'ASSIGN XDATA TYPES:
                        '11	        BUTTONHOLE CENTER
                        iResult = 11
                        ' Only the centre line gets XData type 11; the end ticks added below are
                        ' untagged.
                        bResult = gActiveCAD.SetXData(EHandle, CCADXDataID.eCCADXDataYahtType, iResult)

                        Select Case frmDockerOB.cboYP.Text
                            Case "Vertical Buttonhole"

                                Dim SCircleStart As Point2d
                                Dim SCircleEnd As Point2d

                                ' Each tick is 0.25 long, 0.125 each side of the slot end, across
                                ' the slot's own line.
                                SCircleStart.X = SPickPoint.X - 0.125
                                SCircleStart.Y = SPickPoint.Y
                                SCircleEnd.X = SPickPoint.X + 0.125
                                SCircleEnd.Y = SPickPoint.Y

                                AddLineBP(SCircleStart, SCircleEnd)
                                gActiveCAD.Last(EHandle)
                                gActiveCAD.SetCurrentEntity(EHandle)
                                bResult = gActiveCAD.SetSelected(EHandle, True)

                                SCircleStart.X = SDrawTo.X - 0.125
                                SCircleStart.Y = SDrawTo.Y
                                SCircleEnd.X = SDrawTo.X + 0.125
                                SCircleEnd.Y = SDrawTo.Y

                                AddLineBP(SCircleStart, SCircleEnd)
                                gActiveCAD.Last(EHandle)
                                gActiveCAD.SetCurrentEntity(EHandle)
                                bResult = gActiveCAD.SetSelected(EHandle, True)

                                ' Vertical slots stacked downward leave a gap of dSymOffset: from
                                ' (0,0) with length 1 and offset 0.5, slot one runs from 0 to -1
                                ' and slot two from -1.5 to -2.5.
                                SPickPoint.Y = SDrawTo.Y - dSymOffset
                                SDrawTo.Y -= dSymLength + dSymOffset
                            Case "Horizontal Buttonhole"

                                Dim SCircleStart As Point2d
                                Dim SCircleEnd As Point2d

                                SCircleStart.X = SPickPoint.X
                                SCircleStart.Y = SPickPoint.Y - 0.125
                                SCircleEnd.X = SPickPoint.X
                                SCircleEnd.Y = SPickPoint.Y + 0.125

                                AddLineBP(SCircleStart, SCircleEnd)
                                gActiveCAD.Last(EHandle)
                                gActiveCAD.SetCurrentEntity(EHandle)
                                bResult = gActiveCAD.SetSelected(EHandle, True)

                                SCircleStart.X = SDrawTo.X
                                SCircleStart.Y = SDrawTo.Y - 0.125
                                SCircleEnd.X = SDrawTo.X
                                SCircleEnd.Y = SDrawTo.Y + 0.125

                                AddLineBP(SCircleStart, SCircleEnd)
                                gActiveCAD.Last(EHandle)
                                gActiveCAD.SetCurrentEntity(EHandle)
                                bResult = gActiveCAD.SetSelected(EHandle, True)

                                SPickPoint.Y = SDrawTo.Y - dSymOffset
                                ' Horizontal slots in direction 0 shift down by dSymOffset with
                                ' their X ends unchanged.
                                SDrawTo.Y -= dSymOffset
                        End Select

                        gActiveCAD.RedrawTool()
                    Case 1

                        AddLineBP(SPickPoint, SDrawTo)
                        gActiveCAD.Last(EHandle)
                        gActiveCAD.SetCurrentEntity(EHandle)
                        bResult = gActiveCAD.SetSelected(EHandle, True)

                        'ASSIGN XDATA TYPES:
                        '11	        BUTTONHOLE CENTER
                        iResult = 11
                        bResult = gActiveCAD.SetXData(EHandle, CCADXDataID.eCCADXDataYahtType, iResult)

                        Select Case frmDockerOB.cboYP.Text
                            Case "Vertical Buttonhole"

                                Dim SCircleStart As Point2d
                                Dim SCircleEnd As Point2d

                                SCircleStart.X = SPickPoint.X - 0.125
                                SCircleStart.Y = SPickPoint.Y
                                SCircleEnd.X = SPickPoint.X + 0.125
                                SCircleEnd.Y = SPickPoint.Y

                                AddLineBP(SCircleStart, SCircleEnd)
                                gActiveCAD.Last(EHandle)
                                gActiveCAD.SetCurrentEntity(EHandle)
                                bResult = gActiveCAD.SetSelected(EHandle, True)

                                SCircleStart.X = SDrawTo.X - 0.125
                                SCircleStart.Y = SDrawTo.Y
                                SCircleEnd.X = SDrawTo.X + 0.125
                                SCircleEnd.Y = SDrawTo.Y

                                AddLineBP(SCircleStart, SCircleEnd)
                                gActiveCAD.Last(EHandle)
                                gActiveCAD.SetCurrentEntity(EHandle)
                                bResult = gActiveCAD.SetSelected(EHandle, True)

                                ' Vertical slots in direction 1 shift right by dSymOffset at the
                                ' same height.
                                SPickPoint.X = SDrawTo.X + dSymOffset
                                SDrawTo.X += dSymOffset
                            Case "Horizontal Buttonhole"
                                Dim SCircleStart As Point2d
                                Dim SCircleEnd As Point2d

                                SCircleStart.X = SPickPoint.X
                                SCircleStart.Y = SPickPoint.Y - 0.125
                                SCircleEnd.X = SPickPoint.X
                                SCircleEnd.Y = SPickPoint.Y + 0.125

                                AddLineBP(SCircleStart, SCircleEnd)
                                gActiveCAD.Last(EHandle)
                                gActiveCAD.SetCurrentEntity(EHandle)
                                bResult = gActiveCAD.SetSelected(EHandle, True)

                                SCircleStart.X = SDrawTo.X
                                SCircleStart.Y = SDrawTo.Y - 0.125
                                SCircleEnd.X = SDrawTo.X
                                SCircleEnd.Y = SDrawTo.Y + 0.125

                                AddLineBP(SCircleStart, SCircleEnd)
                                gActiveCAD.Last(EHandle)
                                gActiveCAD.SetCurrentEntity(EHandle)
                                bResult = gActiveCAD.SetSelected(EHandle, True)

                                ' Horizontal slots in direction 1 run in a row: from (0,0) with
                                ' length 1 and offset 0.5, slot one spans -1..0, slot two
                                ' 0.5..1.5, slot three 2..3, so each gap equals the offset.
                                SDrawTo.X = SPickPoint.X + dSymOffset
                                SPickPoint.X = SDrawTo.X + dSymLength
                        End Select

                End Select

                'Get the first symbol definition of the document
                lNumberOfDefinitions = gActiveCAD.GetSymbolDefinitionCount()
                sSymbol = gActiveCAD.GetFirstSymbolDefName()

                For j = 0 To lNumberOfDefinitions - 1
                    ' Vertical and horizontal definitions both contain "Buttonhole", so they share
                    ' one count: with VButtonhole0 present a new horizontal one becomes
                    ' HButtonhole1.
                    iFound = InStr(1, sSymbol, "Buttonhole", CompareMethod.Text)
                    If iFound > 0 Then
                        iCount += 1
                    End If
                    sSymbol = gActiveCAD.GetNextSymbolDefName()
                Next
                Select Case frmDockerOB.cboYP.Text
                    Case "Vertical Buttonhole"
                        sSymbol = "VButtonhole" & CStr(iCount)
                    Case "Horizontal Buttonhole"
                        sSymbol = "HButtonhole" & CStr(iCount)
                End Select

                bResult = gActiveCAD.SymbolCreateAutoRefPoint(sSymbol)
                gActiveCAD.SetDoNotExplodeDef(sSymbol, True)

                bResult = gActiveCAD.DeSelectAll()
                gActiveCAD.RedrawTool()
            Next

            ' A last DeSelectAll leaves nothing selected even when the loop ran no copies.
            bResult = gActiveCAD.DeSelectAll()
        Catch ex As Exception
            Dim sProc As String

            sProc = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProc, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Draws a fold symbol: a line of length dSymLength from gdpP0 with a 0.25 leg at each end, all
    ''' saved as one numbered symbol definition.
    ''' </summary>
    Friend Sub DrawPlaceOnFold(ByRef dSymLength As Double, ByRef iSymDirection As Integer)

        Dim EHandle As Long = -1
        Dim sSymbol As String
        Dim iResult As Integer
        Dim bResult As Boolean
        Dim lNumberOfDefinitions As Integer
        Dim iFound As Integer
        Dim iCount As Integer = 0
        Dim i As Integer


        Try

            gActiveCAD.SetLayer(-1, CCADLayer.eLayerSymbols)
            gActiveCAD.SetColor(-1, colSymbols)

            Dim SEndPoint As Point2d
            Dim SMagic As Point2d

            ' Direction 0 runs the line down from gdpP0 and 1 runs it right; any other value
            ' leaves SEndPoint at its default.
            Select Case iSymDirection
                Case 0
                    SEndPoint.X = gdpP0.X
                    SEndPoint.Y = gdpP0.Y - dSymLength
                Case 1
                    SEndPoint.X = gdpP0.X + dSymLength
                    SEndPoint.Y = gdpP0.Y
            End Select

            'center line
            AddLineBP(gdpP0, SEndPoint)
            'Select the last entity in the database
            gActiveCAD.Last(EHandle)
            gActiveCAD.SetCurrentEntity(EHandle)
            bResult = gActiveCAD.SetSelected(EHandle, True)

            'ASSIGN XDATA TYPES:
            '12	        PLACE ON FOLD SYMBOL
            iResult = 12
            ' Only the main line is tagged with type 12; the two legs drawn next carry no XData.
            bResult = gActiveCAD.SetXData(EHandle, CCADXDataID.eCCADXDataYahtType, iResult)

            Select Case iSymDirection
                Case 0
                    ' Both legs point the same way, right of a downward line or below a rightward
                    ' one: from (0,0) with length 3 in direction 0 the legs end at (0.25,0) and
                    ' (0.25,-3).
                    SMagic.X = gdpP0.X + 0.25
                    SMagic.Y = gdpP0.Y
                Case 1
                    SMagic.X = gdpP0.X
                    SMagic.Y = gdpP0.Y - 0.25

            End Select

            AddLineBP(gdpP0, SMagic)
            'Select the last entity in the database
            gActiveCAD.Last(EHandle)
            gActiveCAD.SetCurrentEntity(EHandle)
            bResult = gActiveCAD.SetSelected(EHandle, True)

            Select Case iSymDirection
                Case 0
                    SMagic.X = SEndPoint.X + 0.25
                    SMagic.Y = SEndPoint.Y
                Case 1
                    SMagic.X = SEndPoint.X
                    SMagic.Y = SEndPoint.Y - 0.25

            End Select

            AddLineBP(SMagic, SEndPoint)
            'Select the last entity in the database
            gActiveCAD.Last(EHandle)
            gActiveCAD.SetCurrentEntity(EHandle)
            bResult = gActiveCAD.SetSelected(EHandle, True)

            'Get the first symbol definition of the document
            lNumberOfDefinitions = gActiveCAD.GetSymbolDefinitionCount()
            sSymbol = gActiveCAD.GetFirstSymbolDefName()

            ' Every definition with "Place on Fold" in its name is counted, so the first is named
            ' "Place on Fold0", the next "Place on Fold1".
            For i = 0 To lNumberOfDefinitions - 1
                iFound = InStr(1, sSymbol, "Place on Fold", CompareMethod.Text)
                If iFound > 0 Then
                    iCount += 1
                End If
                sSymbol = gActiveCAD.GetNextSymbolDefName()
            Next

            sSymbol = "Place on Fold" & CStr(iCount)

            bResult = gActiveCAD.SymbolCreateAutoRefPoint(sSymbol)
            gActiveCAD.SetDoNotExplodeDef(sSymbol, True)

            bResult = gActiveCAD.DeSelectAll()
            gActiveCAD.RedrawTool()


        Catch ex As Exception
            Dim sProc As String

            sProc = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProc, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Draws a grainline of length dSymLength from gdpP0 with arrow barbs at the start, and at the
    ''' end as well when iGrainType is 2, then saves it as a numbered symbol definition.
    ''' </summary>
    Friend Sub DrawGrainline(ByRef sSymbolPicked As String, ByRef iGrainType As Integer, ByRef dSymLength As Double, ByRef iSymDirection As Integer)

        Dim EHandle As Long = -1
        Dim sSymbol As String
        Dim iResult As Integer
        Dim bResult As Boolean
        Dim lNumberOfDefinitions As Integer
        Dim iFound As Integer
        Dim iCount As Integer = 0
        Dim i As Integer

        Try

            gActiveCAD.SetLayer(-1, CCADLayer.eLayerSymbols)
            gActiveCAD.SetColor(-1, colSymbols)

            Dim SLineStart As Point2d
            Dim SLineEnd As Point2d
            Dim SArrowStart As Point2d
            Dim SArrowEnd As Point2d

            ' Direction 0 draws the line downward and 1 draws it to the right; each barb is drawn
            ' and selected right after the line.
            Select Case iSymDirection
                Case 0
                    SLineStart.X = gdpP0.X
                    SLineStart.Y = gdpP0.Y

                    SLineEnd.X = gdpP0.X
                    SLineEnd.Y = gdpP0.Y - dSymLength
                    'main grain line
                    AddLineBP(SLineStart, SLineEnd)
                    'Select the last entity in the database
                    gActiveCAD.Last(EHandle)
                    gActiveCAD.SetCurrentEntity(EHandle)
                    bResult = gActiveCAD.SetSelected(EHandle, True)

                    ' Each barb starts as a 0.25 tick across the line at its end and goes through
                    ' LinePt with 0.25 and 45 degrees; the two barbs at one end use opposite signs
                    ' so they mirror each other.
                    SArrowStart.X = SLineStart.X - 0.25
                    SArrowStart.Y = SLineStart.Y
                    SArrowEnd.X = SLineStart.X
                    SArrowEnd.Y = SLineStart.Y
                    'main grainline start
                    LinePt(SArrowEnd, SArrowStart, 0.25, DEG2RAD(45), SArrowStart)
                    AddLineBP(SArrowStart, SArrowEnd)
                    'Select the last entity in the database
                    gActiveCAD.Last(EHandle)
                    gActiveCAD.SetCurrentEntity(EHandle)
                    bResult = gActiveCAD.SetSelected(EHandle, True)

                    SArrowStart.X = SLineStart.X
                    SArrowStart.Y = SLineStart.Y
                    SArrowEnd.X = SLineStart.X + 0.25
                    SArrowEnd.Y = SLineStart.Y
                    LinePt(SArrowStart, SArrowEnd, 0.25, DEG2RAD(-45), SArrowEnd)

                    AddLineBP(SArrowStart, SArrowEnd)
                    'Select the last entity in the database
                    gActiveCAD.Last(EHandle)
                    gActiveCAD.SetCurrentEntity(EHandle)
                    bResult = gActiveCAD.SetSelected(EHandle, True)

                    ' The far end gets barbs with the angle signs swapped relative to the start.
                    If iGrainType = 2 Then
                        SArrowStart.X = SLineEnd.X - 0.25
                        SArrowStart.Y = SLineEnd.Y
                        SArrowEnd.X = SLineEnd.X
                        SArrowEnd.Y = SLineEnd.Y
                        LinePt(SArrowEnd, SArrowStart, 0.25, DEG2RAD(-45), SArrowStart)
                        'other Arrow
                        AddLineBP(SArrowStart, SArrowEnd)
                        'Select the last entity in the database
                        gActiveCAD.Last(EHandle)
                        gActiveCAD.SetCurrentEntity(EHandle)
                        bResult = gActiveCAD.SetSelected(EHandle, True)

                        SArrowStart.X = SLineEnd.X
                        SArrowStart.Y = SLineEnd.Y
                        SArrowEnd.X = SLineEnd.X + 0.25
                        SArrowEnd.Y = SLineEnd.Y
                        LinePt(SArrowStart, SArrowEnd, 0.25, DEG2RAD(45), SArrowEnd)

                        AddLineBP(SArrowStart, SArrowEnd)
                        'Select the last entity in the database
                        gActiveCAD.Last(EHandle)
                        gActiveCAD.SetCurrentEntity(EHandle)
                        bResult = gActiveCAD.SetSelected(EHandle, True)
                    End If

                    gActiveCAD.RedrawTool()

                Case 1

                    SLineStart.X = gdpP0.X
                    SLineStart.Y = gdpP0.Y

                    SLineEnd.X = gdpP0.X + dSymLength
                    SLineEnd.Y = gdpP0.Y
                    'main grain line
                    AddLineBP(SLineStart, SLineEnd)

                    'Select the last entity in the database
                    gActiveCAD.Last(EHandle)
                    gActiveCAD.SetCurrentEntity(EHandle)
                    bResult = gActiveCAD.SetSelected(EHandle, True)

                    ' In direction 1 the start ticks are vertical, above and below the start
                    ' point.
                    SArrowStart.X = SLineStart.X
                    SArrowStart.Y = SLineStart.Y
                    SArrowEnd.X = SLineStart.X
                    SArrowEnd.Y = SLineStart.Y + 0.25
                    'main grainline start
                    LinePt(SArrowStart, SArrowEnd, 0.25, DEG2RAD(-45), SArrowEnd)

                    AddLineBP(SArrowStart, SArrowEnd)
                    'Select the last entity in the database
                    gActiveCAD.Last(EHandle)
                    gActiveCAD.SetCurrentEntity(EHandle)
                    bResult = gActiveCAD.SetSelected(EHandle, True)

                    SArrowStart.X = SLineStart.X
                    SArrowStart.Y = SLineStart.Y - 0.25
                    SArrowEnd.X = SLineStart.X
                    SArrowEnd.Y = SLineStart.Y

                    LinePt(SArrowEnd, SArrowStart, 0.25, DEG2RAD(45), SArrowStart)

                    AddLineBP(SArrowStart, SArrowEnd)
                    'Select the last entity in the database
                    gActiveCAD.Last(EHandle)
                    gActiveCAD.SetCurrentEntity(EHandle)
                    bResult = gActiveCAD.SetSelected(EHandle, True)

                    ' Only two-way grain adds barbs at the right-hand end.
                    If iGrainType = 2 Then
                        SArrowStart.X = SLineEnd.X
                        SArrowStart.Y = SLineEnd.Y + 0.25
                        SArrowEnd.X = SLineEnd.X
                        SArrowEnd.Y = SLineEnd.Y

                        LinePt(SArrowEnd, SArrowStart, 0.25, DEG2RAD(45), SArrowStart)

                        AddLineBP(SArrowStart, SArrowEnd)
                        'Select the last entity in the database
                        gActiveCAD.Last(EHandle)
                        gActiveCAD.SetCurrentEntity(EHandle)
                        bResult = gActiveCAD.SetSelected(EHandle, True)

                        SArrowStart.X = SLineEnd.X
                        SArrowStart.Y = SLineEnd.Y
                        SArrowEnd.X = SLineEnd.X
                        SArrowEnd.Y = SLineEnd.Y - 0.25

                        LinePt(SArrowStart, SArrowEnd, 0.25, DEG2RAD(-45), SArrowEnd)

                        AddLineBP(SArrowStart, SArrowEnd)
                        'Select the last entity in the database
                        gActiveCAD.Last(EHandle)
                        gActiveCAD.SetCurrentEntity(EHandle)
                        bResult = gActiveCAD.SetSelected(EHandle, True)
                    End If

            End Select
            'Get the first symbol definition of the document
            lNumberOfDefinitions = gActiveCAD.GetSymbolDefinitionCount()
            sSymbol = gActiveCAD.GetFirstSymbolDefName()

            ' The count covers definitions named with sSymbolPicked, so one-way and two-way grains
            ' are numbered separately: One-way Grain0, One-way Grain1 and so on.
            For i = 0 To lNumberOfDefinitions - 1
                iFound = InStr(1, sSymbol, sSymbolPicked, CompareMethod.Text)
                If iFound > 0 Then
                    iCount += 1
                End If
                sSymbol = gActiveCAD.GetNextSymbolDefName()
            Next

            sSymbol = sSymbolPicked & CStr(iCount)

            bResult = gActiveCAD.SymbolCreateAutoRefPoint(sSymbol)
            gActiveCAD.SetDoNotExplodeDef(sSymbol, True)

            bResult = gActiveCAD.DeSelectAll()
            gActiveCAD.RedrawTool()

        Catch ex As Exception
            Dim sProc As String

            sProc = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProc, ex)
        End Try
    End Sub

    Friend Sub AlignSymbols()

        Dim bResult As Boolean
        Dim EHandle As Long = -1
        Dim lKind As Long

        ' Nothing selected stops the routine with a message before the selection is walked.
        If gActiveCAD.IsAnythingSelected <> True Then
            sMsg = "Please select a symbol to align."
            CustomBox(sMsg, 1)
            Exit Sub
        End If


        'get first entity on the active layer
        gActiveCAD.First(EHandle)
        'see if there is a selected entity
        bResult = gActiveCAD.FirstSelected(EHandle)

        Do While bResult = True
            lKind = gActiveCAD.GetKind(EHandle)
            If lKind = CCADEntityTypes.eSymbol Then

            End If
            'Get the next selected item
            bResult = gActiveCAD.NextSelected(EHandle)
        Loop
        gActiveCAD.RedrawTool()

    End Sub

    ''' <summary>
    ''' Mirrors every selected symbol left to right by changing the sign of its X scale in place.
    ''' </summary>
    Friend Sub FlipHorizontal()

        Dim sResult As Point2d
        Dim bResult As Boolean
        Dim EHandle As Long = -1
        Dim lKind As Long

        Try
            If gActiveCAD.IsAnythingSelected <> True Then
                sMsg = "Please select a symbol to flip."
                CustomBox(sMsg, 1)
                Exit Sub
            End If

            'get first selected item
            bResult = gActiveCAD.First(EHandle)
            ' The handle from First is replaced by FirstSelected; the loop then visits selected
            ' entities until NextSelected returns False, skipping anything that is not a symbol.
            bResult = gActiveCAD.FirstSelected(EHandle)

            Do While bResult = True
                lKind = gActiveCAD.GetKind(EHandle)

                'get the scale of the entity
                If lKind = CCADEntityTypes.eSymbol Then
                    bResult = gActiveCAD.GetSymScale(EHandle, sResult.X, sResult.Y)

                    ' An X scale of exactly -1 goes back to 1. Any other value, 1.5 included,
                    ' is negated, so a scaled symbol keeps its size. The Y scale is written back
                    ' as it was read.
                    If sResult.X = -1 Then
                        sResult.X = 1
                    Else
                        sResult.X = -sResult.X
                    End If
                    ' SetSymbolScaleBP writes both scale values back, so Y keeps the value read by
                    ' GetSymScale.
                    SetSymbolScaleBP(EHandle, sResult)
                End If


                'Get the next selected item
                bResult = gActiveCAD.NextSelected(EHandle)
            Loop

            gActiveCAD.RedrawTool()

        Catch ex As Exception
            Dim sProc As String
            sProc = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProc, ex)
        End Try

    End Sub
    ''' <summary>
    ''' Mirrors every selected symbol top to bottom by changing the sign of its Y scale, in the same
    ''' selection walk as FlipHorizontal.
    ''' </summary>
    Friend Sub FlipVertical()

        Dim sResult As Point2d
        Dim bResult As Boolean
        Dim EHandle As Long = -1
        Dim lKind As Long

        Try
            If gActiveCAD.IsAnythingSelected <> True Then
                sMsg = "Please select a symbol to flip."
                CustomBox(sMsg, 1)
                Exit Sub
            End If

            'get first selected item
            bResult = gActiveCAD.First(EHandle)
            bResult = gActiveCAD.FirstSelected(EHandle)

            Do While bResult = True
                lKind = gActiveCAD.GetKind(EHandle)

                'get the scale of the entity
                If lKind = CCADEntityTypes.eSymbol Then
                    bResult = gActiveCAD.GetSymScale(EHandle, sResult.X, sResult.Y)

                    ' A Y scale of exactly -1 goes back to 1. Any other value, 0.8 included,
                    ' is negated. The X scale is written back as it was read.
                    If sResult.Y = -1 Then
                        sResult.Y = 1
                    Else
                        sResult.Y = -sResult.Y
                    End If
                    SetSymbolScaleBP(EHandle, sResult)
                End If

                'Get the next selected item
                bResult = gActiveCAD.NextSelected(EHandle)
            Loop
            gActiveCAD.RedrawTool()

        Catch ex As Exception
            Dim sProc As String
            sProc = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProc, ex)
        End Try

    End Sub


    ''' <summary>
    ''' Turns every selected symbol by 45 degrees, added in radians to its present angle; eight
    ''' calls add 360 degrees.
    ''' </summary>
    Friend Sub RotateSymbols()

        Dim dResult As Double
        Dim bResult As Boolean
        Dim EHandle As Long = -1
        Dim lKind As Long

        Try
            If gActiveCAD.IsAnythingSelected <> True Then
                sMsg = "Please select a symbol to rotate."
                CustomBox(sMsg, 1)
                Exit Sub
            End If

            'get first selected item
            bResult = gActiveCAD.First(EHandle)
            bResult = gActiveCAD.FirstSelected(EHandle)

            Do While bResult = True
                lKind = gActiveCAD.GetKind(EHandle)

                'get the angle of the entity
                If lKind = CCADEntityTypes.eSymbol Then
                    dResult = gActiveCAD.GetSymAngle(EHandle)


                    'increment the angle
                    dResult += DEG2RAD(45)
                    ' The angle written back is the old value plus the step, so repeated calls
                    ' keep adding.
                    bResult = gActiveCAD.SetSymAngle(EHandle, dResult)
                End If

                'Get the next selected item
                bResult = gActiveCAD.NextSelected(EHandle)
            Loop

            gActiveCAD.RedrawTool()

        Catch ex As Exception
            Dim sProc As String
            sProc = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProc, ex)
        End Try

    End Sub
    ''' <summary>
    ''' Shrinks (1) or grows (2) every selected symbol by the percentages typed in txtYP0 for X and
    ''' txtYP1 for Y.
    ''' </summary>
    Friend Sub ScaleSymbols(ByVal iScaleDirection As Integer)

        Dim sResult As Point2d
        Dim bResult As Boolean
        Dim EHandle As Long = -1
        Dim lKind As Long

        Try
            If gActiveCAD.IsAnythingSelected <> True Then
                sMsg = "Please select a symbol to scale."
                CustomBox(sMsg, 1)
                Exit Sub
            End If

            'get first selected item
            bResult = gActiveCAD.First(EHandle)
            bResult = gActiveCAD.FirstSelected(EHandle)

            Do While bResult = True
                lKind = gActiveCAD.GetKind(EHandle)

                'get the scale of the entity
                If lKind = CCADEntityTypes.eSymbol Then
                    bResult = gActiveCAD.GetSymScale(EHandle, sResult.X, sResult.Y)
                    ' Any other iScaleDirection writes the scale back unchanged. A blank or
                    ' non-numeric percentage box throws at the first symbol, before any scale is
                    ' written, and the error goes to GeneralError.
                    Select Case iScaleDirection

                        Case 1
                            ' An entry of 10 gives a factor of 0.9 here and 1.1 below. The factor
                            ' multiplies the symbol's present scale, so flips and earlier scaling stay.
                            ' Shrinking by 100 gives 0, and by 150 gives -0.5.
                            sResult.X = sResult.X * (100 - CDbl(frmDockerOB.txtYP0.Text)) / 100
                            sResult.Y = sResult.Y * (100 - CDbl(frmDockerOB.txtYP1.Text)) / 100
                        Case 2
                            sResult.X = sResult.X * (100 + CDbl(frmDockerOB.txtYP0.Text)) / 100
                            sResult.Y = sResult.Y * (100 + CDbl(frmDockerOB.txtYP1.Text)) / 100
                    End Select

                    SetSymbolScaleBP(EHandle, sResult)

                End If

                'Get the next selected item
                bResult = gActiveCAD.NextSelected(EHandle)
            Loop
            gActiveCAD.RedrawTool()

        Catch ex As Exception
            Dim sProc As String
            sProc = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProc, ex)
        End Try

    End Sub
    ''' <summary>
    ''' Tilts every selected symbol by a fixed angle step, up for TiltIndex 0 and down for 1.
    ''' </summary>
    Friend Sub TiltSymbols(ByRef TiltIndex As Integer)

        Dim bResult As Boolean
        Dim EHandle As Long = -1
        Dim lKind As Long

        Try
            If gActiveCAD.IsAnythingSelected <> True Then
                sMsg = "Please select a symbol to tilt."
                CustomBox(sMsg, 1)
                Exit Sub
            End If

            Dim dAngle As Double

            'get first selected item
            bResult = gActiveCAD.First(EHandle)
            bResult = gActiveCAD.FirstSelected(EHandle)

            Do While bResult = True
                lKind = gActiveCAD.GetKind(EHandle)

                'get the Tilt of the entity
                If lKind = CCADEntityTypes.eSymbol Then
                    dAngle = gActiveCAD.GetSymAngle(EHandle)

                    ' Any other TiltIndex writes the angle back unchanged.
                    Select Case TiltIndex
                        Case 0
                            dAngle = dAngle + 0.017453292519943278
                        Case 1
                            dAngle = dAngle - 0.017453292519943278

                    End Select

                    bResult = gActiveCAD.SetSymAngle(EHandle, dAngle)

                End If

                'Get the next selected item
                bResult = gActiveCAD.NextSelected(EHandle)
            Loop
            gActiveCAD.RedrawTool()

        Catch ex As Exception
            Dim sProc As String
            sProc = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProc, ex)
        End Try

    End Sub
    ''' <summary>
    ''' Fills the first selected entity with FillColor when it is a symbol, otherwise shows a
    ''' message.
    ''' </summary>
    Friend Sub FillSymbol(ByVal FillColor As System.Drawing.Color)

        Dim lKind As Long
        Dim EHandle As Long = -1
        Dim bResult As Boolean


        ' Only the first selected entity is examined; others in the selection are left as they
        ' are.
        bResult = gActiveCAD.FirstSelected(EHandle)
        lKind = gActiveCAD.GetKind(EHandle)

        If lKind = CCADEntityTypes.eSymbol Then
            'this is the symbol check def to make sure it is a custom fill.
            gActiveCAD.SetFillDisplay(True)
            ' Fill display is switched on before the entity's own fill flag is set, and the fill
            ' takes the colour set next.
            gActiveCAD.SetEntityFillFlag(EHandle, True)

            gActiveCAD.SetColor(EHandle, FillColor)

            bResult = gActiveCAD.DeSelectAll()
            gActiveCAD.RedrawTool()

        Else
            sMsg = "Please select a symbol to fill."
            CustomBox(sMsg, 1)
            Exit Sub
        End If


    End Sub

    ''' <summary>
    ''' Mirrors the whole selection about a line through the centre of its bounding view, then
    ''' resets the current user tool.
    ''' </summary>
    Friend Sub FlipSelected()

        Try

            Dim p0 As Point2d
            Dim p1 As Point2d
            Dim pCenter As Point2d
            Dim pMirrorTo As Point2d

            ' Zooming to the selection makes the current zoom box enclose it, and GetCurrentZoomBP
            ' reads that box's corners.
            gActiveCAD.ZoomSelectedTool()
            GetCurrentZoomBP(p0, p1)

            'grab the mid point of the zoomed box
            pCenter.X = p0.X + (p1.X - p0.X) / 2
            ' The centre is the middle of the box: corners (0,0) and (4,2) give (2,1).
            pCenter.Y = p0.Y + (p1.Y - p0.Y) / 2

            ' Tool 2083 sets a second point one unit right of the centre, a horizontal mirror
            ' line, so the selection flips top to bottom; 2089 sets one above it, a vertical line,
            ' flipping left to right.
            Select Case glCurrUserTool
                Case 2083
                    pMirrorTo.X = pCenter.X + 1
                    pMirrorTo.Y = pCenter.Y
                Case 2089
                    pMirrorTo.X = pCenter.X
                    pMirrorTo.Y = pCenter.Y + 1
            End Select

            MirrorSelectedBP(pCenter, pMirrorTo, False)
            ' ZoomPreviousTool restores the view the user had before the zoom to selection.
            gActiveCAD.ZoomPreviousTool()

            gActiveCAD.DeSelectAll()

            gActiveCAD.AbortOperation()

            ' The current tool is saved as the previous one before being cleared to 0, so this
            ' order must be kept.
            glPrevUserTool = glCurrUserTool
            glCurrUserTool = 0

            frmEdit.lblCmd.Text = ""

        Catch ex As Exception
            Dim sProc As String
            sProc = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProc, ex)
        End Try


    End Sub
End Module
