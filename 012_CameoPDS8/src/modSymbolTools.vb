' Fills the symbol picker and draws or edits pattern marking symbols in the active CAD document
' through gActiveCAD. LoadSymbols lists the built-in shape names, then the base names of the files
' getSymbolFiles finds under the system Symbols folder. DrawSymbols reads the picker and text
' boxes, sets the artwork pen, checks input and calls one Draw routine per shape. Each Draw
' routine draws at gdpP0, selects what it drew, turns it into a numbered symbol definition and,
' where copies are asked for, steps to the next position. The flip, rotate, scale and tilt
' routines walk the selection and change only entities GetKind reports as 14, while shared module
' fields carry points, handles and the name counter between calls.
Option Explicit On
Imports DevExpress.XtraEditors
Imports System.IO
Imports System.Text.RegularExpressions
Imports CADEngineCameo.NET

''' <summary>
''' Module-level Dim fields are private to the module, while every routine is Friend so the docker
''' form's handlers can call them; the fields are scratch space that each routine overwrites rather
''' than owns, so values left by one call are what the next call starts from.
''' </summary>
Module modSymbolTools
    '
    '  Contains functions related to symbols
    '
#Region "Variable Declarations"
    ''' <summary>
    ''' Prompt text for CustomBox. Each validation branch fills it immediately before showing the
    ''' box and then leaves the routine, so the box shows the text just set.
    ''' </summary>
    Dim sMsg As String
    ''' <summary>
    ''' Centre of the copy being drawn. Each copying Draw routine seeds it from gdpP0, draws around
    ''' it, then moves it by the offset, so after a call it holds the position a further copy would
    ''' have used.
    ''' </summary>
    Dim CenterPt As Point2d
    ''' <summary>
    ''' Name prefix for new symbol definitions, set by most Draw routines. DrawCircleSymbols and
    ''' DrawGrainline take a parameter of the same name that hides this field, so they leave it as
    ''' it was; DrawSymbols reads it after every branch to build one more name.
    ''' </summary>
    Dim sSymbolPicked As String
    ''' <summary>
    ''' Scratch end points shared by every routine. DrawButtonhole relies on dpP0 and dpP1 keeping
    ''' their values between loop passes, because each copy's bar is derived from the previous bar's
    ''' ends, so another routine running in between would move the next bar.
    ''' </summary>
    Dim dpP0 As Point2d
    Dim dpP1 As Point2d
    Dim dpP2 As Point2d
    Dim dpP3 As Point2d
    ''' <summary>
    ''' Handle of the entity most recently added, filled by gActiveCAD.Last after each Add call and
    ''' then made current and selected. The selection-walking routines declare a local of the same
    ''' name, which hides this field inside them.
    ''' </summary>
    Dim lLastEntity As Long
    ''' <summary>
    ''' Definition count read once at the start of each naming pass; it bounds the loop so the pass
    ''' makes one GetFirstSymbolDefName or GetNextSymbolDefName fetch per existing definition.
    ''' </summary>
    Dim SymListCount As Long
    ''' <summary>
    ''' InStr position of the prefix inside a definition name; 0 means the prefix is absent. The
    ''' comparison uses CompareMethod.Text, so case is ignored and a match anywhere in the name
    ''' counts.
    ''' </summary>
    Dim SymPos As Integer
    ''' <summary>
    ''' Running suffix for new names. Nothing here sets it back to zero: each naming pass adds the
    ''' number of matching definitions to whatever it already holds. For example, with SymCount 1
    ''' and definitions Square0, Filled Square1 and Circle2, a pass for Square finds two matches and
    ''' yields Square3.
    ''' </summary>
    Dim SymCount As Integer
    ''' <summary>
    ''' Serves first as the cursor over existing definition names during a naming pass and then as
    ''' the name actually requested, so its value after a routine is the last name it asked for.
    ''' </summary>
    Dim SymName As String
    ''' <summary>
    ''' NType XData value written onto an entity: ChangeDrillHoles writes 13, DrawButtonhole writes
    ''' 38 on each bar and DrawPlaceOnFold writes 39 on its main line.
    ''' </summary>
    Dim NtData As Integer
    ''' <summary>
    ''' Result of the latest gActiveCAD call. The decisions made on it are whether SetXData runs and
    ''' whether SetDoNotExplodeDef runs.
    ''' </summary>
    Dim bReturnVal As Boolean
#End Region
    ''' <summary>
    ''' Rebuilds the cboYP list in two parts: the fixed shape names first, then the symbol file
    ''' names with everything from their first dot onward removed. Any exception, for example from a
    ''' file name with no dot, goes to GeneralError and leaves the list only partly filled.
    ''' </summary>
    Friend Sub LoadSymbols()
        '
        '  Loads list of symbols into combobox
        '
        Dim sTemp As String
        Dim lTextPos As Long
        Dim lInStr As Integer
        Dim lPos1 As Integer
        Dim lPos2 As Integer

        '   Clear the combobox
        Try
            With frmDockerOB
                ' Clearing first lets LoadSymbols run again without duplicating entries.
                .cboYP.Properties.Items.Clear()
                ' These 18 captions must match the Case labels in DrawSymbols character for
                ' character; a caption that matched none would fall into Case Else and be placed
                ' as a file symbol of that name.
                .cboYP.Properties.Items.Add("Circle")
                .cboYP.Properties.Items.Add("Filled Circle")
                .cboYP.Properties.Items.Add("Square")
                .cboYP.Properties.Items.Add("Filled Square")
                .cboYP.Properties.Items.Add("Diamond")
                .cboYP.Properties.Items.Add("Filled Diamond")
                .cboYP.Properties.Items.Add("Triangle")
                .cboYP.Properties.Items.Add("Filled Triangle")
                .cboYP.Properties.Items.Add("Cross")
                .cboYP.Properties.Items.Add("Star")
                .cboYP.Properties.Items.Add("X Mark")
                .cboYP.Properties.Items.Add("Drill Hole")
                .cboYP.Properties.Items.Add("Print Test Square")
                .cboYP.Properties.Items.Add("Horizontal Buttonhole")
                .cboYP.Properties.Items.Add("Vertical Buttonhole")
                .cboYP.Properties.Items.Add("One-way Grain")
                .cboYP.Properties.Items.Add("Two-way Grain")
                .cboYP.Properties.Items.Add("Place on Fold")

                ' Must run before the loop below, because the loop reads only what getSymbolFiles
                ' has just put in lstSymbolFiles; if the Symbols folder is missing, whatever the
                ' list already held is used instead.
                Call getSymbolFiles()

                ' Item count of the file list; when it is 0 the built-in names are all that cboYP
                ' gets.
                lTextPos = .lstSymbolFiles.Items.Count
                If lTextPos > 0 Then
                    For lInStr = 0 To lTextPos - 1
                        ' Each item is read by selecting it, so the list's selection moves as a
                        ' side effect and ends on the last file.
                        .lstSymbolFiles.SelectedIndex = lInStr
                        sTemp = .lstSymbolFiles.SelectedItem.ToString
                        ' Cuts the name at its first dot. For Arrow.sym, InStr returns 6, the
                        ' length becomes 5 and Mid gives Arrow; for my.arrow.sym only my survives.
                        ' With no dot the length would be -1, which Mid rejects with an exception.
                        lPos1 = InStr(1, sTemp, ".")
                        lPos2 = lPos1 - 1
                        sTemp = Mid(sTemp, 1, lPos2)
                        ' Trim drops spaces around the base name before it is offered; DrawSymbols
                        ' later places a file symbol by this exact text.
                        .cboYP.Properties.Items.Add(Trim(sTemp))
                    Next lInStr
                End If
            End With
        Catch ex As Exception
            ' GetCurrentMethod supplies this routine's own name so GeneralError can report where
            ' the failure arose; every Try in the module ends with this same pair of lines.
            Dim cMethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(cMethodName, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Lists the names, with extensions, of files in the system Symbols folder that pass
    ''' IsFileExtensionValid, replacing the previous contents of lstSymbolFiles.
    ''' </summary>
    Friend Sub getSymbolFiles()
        '
        '  Gets list of symbol files and adds them to the list box
        ' 
        Dim FileInf As FileInfo
        Dim cDirName As String
        Dim cFile As String
        Dim cFileName As String
        Dim sFullPath As String

        ' The folder sits at Patterns\Symbols under gsSystemPath, joined with a backslash.
        cDirName = gsSystemPath & "\Patterns\Symbols"
        Try
            sFullPath = cDirName
            ' If the folder does not exist nothing happens: the list is not cleared, so it keeps
            ' any earlier entries.
            If Directory.Exists(sFullPath) Then
                ' GetFiles returns the full paths of the folder's own files only, not those in
                ' subfolders, in no guaranteed order, so the order in cboYP follows whatever order
                ' it gives.
                Dim aryFiles As String() = Directory.GetFiles(sFullPath)
                frmDockerOB.lstSymbolFiles.Items.Clear()
                For Each cFile In aryFiles
                    FileInf = New FileInfo(cFile)
                    cFileName = FileInf.Name
                    ' Only the bare file name, not the path, is checked and stored; LoadSymbols
                    ' later strips the extension.
                    If IsFileExtensionValid(FileInf.Name) Then
                        frmDockerOB.lstSymbolFiles.Items.Add(cFileName)
                        cFile = Nothing
                    End If
                Next
            End If

        Catch ex As Exception
            Dim cMethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(cMethodName, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Reads the options, sets the artwork pen, validates input per shape, calls the matching Draw
    ''' routine and then requests one more definition name built from the module fields.
    ''' </summary>
    Friend Sub DrawSymbols()
        '=========================================================
        '
        '   All symbols are drawn and named in this function.
        '
        '=========================================================
        Dim dSymLength As Double
        Dim iGrainType As Integer
        Dim iSymDirection As Integer = 0
        Dim dSymOffset As Double
        Dim iSymCopies As Integer = 0
        Dim sSymbolType As String
        Dim dSymDiameter As Double
        Dim O1Loc As Point2d
        Dim SymColor As Color
        Dim lTextPos As Integer

        Try
            ' The picked colour applies only to what this call draws; Finally puts Obj.Color back.
            SymColor = frmDockerOB.cboPSColorEdit.Color
            '
            '   Options
            '
            With frmDockerOB
                ' Direction 1 comes only from optYPDirection1; anything else means 0. In the copy
                ' loops 0 moves each copy down (Y minus offset) and 1 moves it right (X plus
                ' offset); for grainlines and place-on-fold it picks a downward or rightward line
                ' instead.
                If .optYPDirection1.Checked Then iSymDirection = 1
                ' An empty box leaves iSymCopies at 0, so every copy loop runs For 0 To -1 and
                ' draws nothing. CInt rounds halves to even, so 2.5 gives 2, and text that is not
                ' a number throws into the Catch.
                If .txtYPCopies.Text <> vbNullString Then iSymCopies = CInt(.txtYPCopies.Text)

                ' Entered values are divided by udtGlobal.dUnits to reach drawing units; with
                ' dUnits 2, an offset of 3 becomes 1.5. An empty box leaves dSymOffset at 0, which
                ' would stack copies on the first, so most shapes below refuse several copies
                ' without an offset.
                If .txtYPOffset.Text <> vbNullString Then dSymOffset = CDbl(.txtYPOffset.Text) / udtGlobal.dUnits
                '
                '   Set layer to ensure drawing on Artwork layer
                '
                gActiveCAD.SetLayer(-1, CAMLayerType.ArtworkLayer)
                ' Every Exit Sub below still passes through the Finally, which restores the pen
                ' settings from Obj.
                gActiveCAD.SetColor(-1, SymColor)
                ' Line width stays the document's current Obj.Width; only layer, colour and line
                ' type are forced here.
                gActiveCAD.SetLineWidth(-1, Obj.Width)
                gActiveCAD.SetLineType(-1, 0)

                ' The Case labels are matched against the exact caption text, including the
                ' alternate spellings Circles and Drill Holes, which are not among the built-in
                ' captions.
                Select Case .cboYP.Text
                    Case "One-way Grain"
                        ' Grain type 1 draws end ticks only at the start of the line; type 2 below
                        ' adds a second pair at the far end.
                        iGrainType = 1
                        If .txtYPLength.Text = vbNullString Then
                            sMsg = "Please enter a length."
                            Call CustomBox(sMsg, 1)
                            Exit Sub
                        Else
                            ' A length is required because DrawGrainline draws a line of exactly
                            ' this size from gdpP0.
                            dSymLength = CDbl(.txtYPLength.Text) / udtGlobal.dUnits
                        End If
                        sSymbolType = "One-way Grain"
                        Call DrawGrainline(sSymbolType, iGrainType, dSymLength, iSymDirection)
                    Case "Two-way Grain"
                        iGrainType = 2
                        If .txtYPLength.Text = vbNullString Then
                            sMsg = "Please enter a length."
                            Call CustomBox(sMsg, 1)
                            Exit Sub
                        Else
                            ' Here the text itself is divided, relying on its implicit conversion
                            ' to a number; the result matches the CDbl(text) / dUnits form used in
                            ' other branches.
                            dSymLength = CDbl(.txtYPLength.Text / udtGlobal.dUnits)
                        End If
                        sSymbolType = "Two-way Grain"
                        Call DrawGrainline(sSymbolType, iGrainType, dSymLength, iSymDirection)
                    Case "Vertical Buttonhole"
                        If .txtYPLength.Text = vbNullString Then
                            sMsg = "Please enter a length."
                            Call CustomBox(sMsg, 1)
                            Exit Sub
                        Else
                            dSymLength = CDbl(.txtYPLength.Text / udtGlobal.dUnits)
                        End If

                        ' An offset is demanded only when more than one copy is drawn; a single
                        ' buttonhole never moves, so a zero offset does not matter.
                        If iSymCopies > 1 Then
                            If .txtYPOffset.Text = vbNullString Then
                                sMsg = "Please enter an offset distance."
                                Call CustomBox(sMsg, 1)
                                Exit Sub
                            Else
                                ' Recomputes the same value already set from txtYPOffset before
                                ' the Select.
                                dSymOffset = CDbl(.txtYPOffset.Text / udtGlobal.dUnits)
                            End If
                        End If

                        ' DrawButtonhole takes no orientation argument; it reads cboYP itself, so
                        ' both buttonhole cases share this call.
                        Call DrawButtonhole(dSymLength, dSymOffset, iSymCopies, iSymDirection)
                    Case "Horizontal Buttonhole"
                        If .txtYPLength.Text = vbNullString Then
                            sMsg = "Please enter length."
                            Call CustomBox(sMsg, 1)
                            Exit Sub
                        Else
                            dSymLength = CDbl(.txtYPLength.Text) / udtGlobal.dUnits
                        End If
                        If iSymCopies > 1 Then
                            If .txtYPOffset.Text = vbNullString Then
                                sMsg = "Please enter an offset distance."
                                Call CustomBox(sMsg, 1)
                                Exit Sub
                            Else
                                dSymOffset = CDbl(.txtYPOffset.Text / udtGlobal.dUnits)
                            End If
                        End If

                        Call DrawButtonhole(dSymLength, dSymOffset, iSymCopies, iSymDirection)
                    ' Circle and its alternate spelling Circles take the same path.
                    Case "Circle", "Circles"

                        If .txtYPDiam.Text = vbNullString Then
                            sMsg = "Please enter the diameter."
                            Call CustomBox(sMsg, 1)
                            Exit Sub
                        Else
                            dSymDiameter = CDbl(.txtYPDiam.Text / udtGlobal.dUnits)
                        End If
                        ' VB's And evaluates both sides, which does no harm here; the check
                        ' refuses several copies with no offset, since they would all land on one
                        ' spot.
                        If iSymCopies > 1 And .txtYPOffset.Text = vbNullString Then
                            sMsg = "Please enter an offset distance."
                            Call CustomBox(sMsg, 1)
                            Exit Sub
                        End If

                        sSymbolType = "Circle"
                        ' Circle and Drill Holes share DrawCircleSymbols; the type string both
                        ' names the definitions and decides whether the drill-hole layer is used.
                        Call DrawCircleSymbols(sSymbolType, dSymDiameter, dSymOffset, iSymCopies, iSymDirection)
                    Case "Filled Circle"
                        If .txtYPDiam.Text = vbNullString Then
                            sMsg = "Please enter the diameter."
                            Call CustomBox(sMsg, 1)
                            Exit Sub
                        Else
                            dSymDiameter = CDbl(.txtYPDiam.Text / udtGlobal.dUnits)
                        End If
                        If iSymCopies > 1 And .txtYPOffset.Text = vbNullString Then
                            sMsg = "Please enter an offset distance."
                            Call CustomBox(sMsg, 1)
                            Exit Sub
                        End If

                        sSymbolType = "Filled Circle"
                        ' Unlike DrawCircleSymbols, this routine takes no name argument and names
                        ' its definitions Filled Circle itself.
                        Call DrawFilledCircleMarking(dSymDiameter, dSymOffset, iSymCopies, iSymDirection)
                    Case "Square"
                        If .txtYPLength.Text = vbNullString Then
                            sMsg = "Please enter a length."
                            Call CustomBox(sMsg, 1)
                            Exit Sub
                        Else
                            dSymLength = CDbl(.txtYPLength.Text / udtGlobal.dUnits)
                        End If
                        If iSymCopies > 1 And .txtYPOffset.Text = vbNullString Then
                            sMsg = "Please enter an offset distance."
                            Call CustomBox(sMsg, 1)
                            Exit Sub
                        End If

                        sSymbolType = "Square"
                        Call DrawSquareMarking(dSymLength, dSymOffset, iSymCopies, iSymDirection)
                    Case "Print Test Square"
                        If .txtYPLength.Text = vbNullString Then
                            sMsg = "Please enter a length."
                            Call CustomBox(sMsg, 1)
                            Exit Sub
                        Else
                            dSymLength = CDbl(.txtYPLength.Text) / udtGlobal.dUnits
                        End If

                        If iSymCopies > 1 And .txtYPOffset.Text = vbNullString Then
                            sMsg = "Please enter an offset distance."
                            Call CustomBox(sMsg, 1)
                            Exit Sub
                        End If

                        sSymbolType = "Square"
                        ' DrawTestSquareMarking receives only the length: it always draws one
                        ' square at gdpP0, so copies and offset entered here have no effect on it.
                        Call DrawTestSquareMarking(dSymLength)


                    Case "Filled Square"
                        '
                        '   NOTE: A filled square is actually a filled circle in Macaroon
                        '
                        If .txtYPLength.Text = vbNullString Then
                            sMsg = "Please enter a length."
                            Call CustomBox(sMsg, 1)
                            Exit Sub
                        Else
                            dSymLength = CDbl(.txtYPLength.Text) / udtGlobal.dUnits
                        End If


                        If iSymCopies > 1 And .txtYPOffset.Text = vbNullString Then
                            sMsg = "Please enter an offset distance."
                            Call CustomBox(sMsg, 1)
                            Exit Sub
                        End If
                        sSymbolType = "Filled Square"
                        ' Draws a square with both diagonals, six lines per copy.
                        Call DrawFilledSquareMarking(dSymLength, dSymOffset, iSymCopies, iSymDirection)
                    Case "Diamond"
                        If .txtYPLength.Text = vbNullString Then
                            sMsg = "Please enter a length."
                            Call CustomBox(sMsg, 1)
                            Exit Sub
                        Else
                            dSymLength = CDbl(.txtYPLength.Text) / udtGlobal.dUnits
                        End If


                        If iSymCopies > 1 And .txtYPOffset.Text = vbNullString Then
                            sMsg = "Please enter an offset distance."
                            Call CustomBox(sMsg, 1)
                            Exit Sub
                        End If
                        sSymbolType = "Diamond"
                        Call DrawDiamondMarking(dSymLength, dSymOffset, iSymCopies, iSymDirection)

                    Case "Filled Diamond"
                        If .txtYPLength.Text = vbNullString Then
                            sMsg = "Please enter a length."
                            Call CustomBox(sMsg, 1)
                            Exit Sub
                        Else
                            dSymLength = CDbl(.txtYPLength.Text) / udtGlobal.dUnits
                        End If

                        If iSymCopies > 1 And .txtYPOffset.Text = vbNullString Then
                            sMsg = "Please enter an offset distance."
                            Call CustomBox(sMsg, 1)
                            Exit Sub
                        End If

                        sSymbolType = "Filled Diamond"
                        Call DrawFilledDiamondMarking(dSymLength, dSymOffset, iSymCopies, iSymDirection)
                    Case "Triangle"
                        If .txtYPLength.Text = vbNullString Then
                            sMsg = "Please enter a length."
                            Call CustomBox(sMsg, 1)
                            Exit Sub
                        Else
                            dSymLength = CDbl(.txtYPLength.Text) / udtGlobal.dUnits
                        End If


                        If iSymCopies > 1 And .txtYPOffset.Text = vbNullString Then
                            sMsg = "Please enter an offset distance."
                            Call CustomBox(sMsg, 1)
                            Exit Sub
                        End If

                        sSymbolType = "Triangle"
                        Call DrawTriangleMarking(dSymLength, dSymOffset, iSymCopies, iSymDirection)
                    Case "Filled Triangle"
                        If .txtYPLength.Text = vbNullString Then
                            sMsg = "Please enter a length."
                            Call CustomBox(sMsg, 1)
                            Exit Sub
                        Else
                            dSymLength = CDbl(.txtYPLength.Text) / udtGlobal.dUnits
                        End If

                        If iSymCopies > 1 And .txtYPOffset.Text = vbNullString Then
                            sMsg = "Please enter an offset distance."
                            Call CustomBox(sMsg, 1)
                            Exit Sub
                        End If

                        sSymbolType = "Filled Triangle"
                        Call DrawFilledTriangleMarking(dSymLength, dSymOffset, iSymCopies, iSymDirection)

                    Case "Star"
                        If .txtYPLength.Text = vbNullString Then
                            sMsg = "Please enter a length."
                            Call CustomBox(sMsg, 1)
                            Exit Sub
                        Else
                            dSymLength = CDbl(.txtYPLength.Text / udtGlobal.dUnits)
                        End If

                        If iSymCopies > 1 And .txtYPOffset.Text = vbNullString Then
                            sMsg = "Please enter an offset distance."
                            Call CustomBox(sMsg, 1)
                            Exit Sub
                        End If

                        sSymbolType = "Star"
                        Call DrawStarMarking(dSymLength, dSymOffset, iSymCopies, iSymDirection)

                        '
                        '   Cross is the same as a star in Macaroon, just an 's' on the end.
                        '
                    Case "Cross"
                        If .txtYPLength.Text = vbNullString Then
                            sMsg = "Please enter a length."
                            Call CustomBox(sMsg, 1)
                            Exit Sub
                        Else
                            dSymLength = CDbl(.txtYPLength.Text) / udtGlobal.dUnits
                        End If

                        If iSymCopies > 1 And .txtYPOffset.Text = vbNullString Then
                            sMsg = "Please enter an offset distance."
                            Call CustomBox(sMsg, 1)
                            Exit Sub
                        End If

                        sSymbolType = "Cross"
                        ' DrawCrossMarking names its definitions with the Star prefix, so crosses
                        ' and stars share one count and one name series.
                        Call DrawCrossMarking(dSymLength, dSymOffset, iSymCopies, iSymDirection)

                    Case "X Mark"
                        If .txtYPLength.Text = vbNullString Then
                            sMsg = "Please enter a length."
                            Call CustomBox(sMsg, 1)
                            Exit Sub
                        Else
                            dSymLength = CDbl(.txtYPLength.Text / udtGlobal.dUnits)
                        End If

                        If iSymCopies > 1 And .txtYPOffset.Text = vbNullString Then
                            sMsg = "Please enter an offset distance."
                            Call CustomBox(sMsg, 1)
                            Exit Sub
                        End If

                        sSymbolType = "X Mark"
                        Call DrawXMarking(dSymLength, dSymOffset, iSymCopies, iSymDirection)
                    '
                    '   Drill hole is the same as a circle in Macaroon, just an 's' on the end
                    '
                    Case "Drill Holes", "Drill Hole"

                        If .txtYPDiam.Text = vbNullString Then
                            sMsg = "Please enter a diameter."
                            Call CustomBox(sMsg, 1)
                            Exit Sub
                        Else
                            dSymDiameter = CDbl(.txtYPDiam.Text / udtGlobal.dUnits)
                        End If

                        If iSymCopies > 1 And .txtYPOffset.Text = vbNullString Then
                            sMsg = "Please enter an offset distance."
                            Call CustomBox(sMsg, 1)
                            Exit Sub
                        End If

                        ' Passing Drill Holes, not the caption Drill Hole, is what makes
                        ' DrawCircleSymbols switch to DrillHoleLayer, since its Case matches only
                        ' that spelling.
                        sSymbolType = "Drill Holes"
                        Call DrawCircleSymbols(sSymbolType, dSymDiameter, dSymOffset, iSymCopies, iSymDirection)

                    Case "Place on Fold"
                        If .txtYPLength.Text = vbNullString Then
                            sMsg = "Please enter length."
                            Call CustomBox(sMsg, 1)
                            Exit Sub
                        Else
                            dSymLength = CDbl(.txtYPLength.Text / udtGlobal.dUnits)
                        End If


                        ' Place on Fold takes no copies or offset; direction chooses a downward or
                        ' rightward fold line.
                        Call DrawPlaceOnFold(dSymLength, iSymDirection)
                    Case Else
                        ' Any other caption is treated as the name of a symbol from the Symbols
                        ' folder and placed by that name with SymbolPlace, iSymCopies times.
                        sSymbolType = .cboYP.Text
                        If .txtYPLength.Text <> vbNullString Then
                            dSymLength = CDbl(.txtYPLength.Text / udtGlobal.dUnits)
                        End If
                        ' Copies start at gdpP0; O1Loc then moves by dSymOffset per copy, down for
                        ' direction 0 and right for 1. With offset 1 and three copies from (2,5)
                        ' going down, placements are (2,5), (2,4) and (2,3).
                        O1Loc.X = gdpP0.X
                        O1Loc.Y = gdpP0.Y
                        '
                        For lTextPos = 0 To iSymCopies - 1
                            '
                            '   Place symbol
                            '
                            gActiveCAD.SymbolPlace(sSymbolType, O1Loc.X, O1Loc.Y)
                            '
                            '   Select direction
                            '
                            Select Case iSymDirection
                                Case 0
                                    O1Loc.Y = O1Loc.Y - dSymOffset
                                Case 1
                                    O1Loc.X = O1Loc.X + dSymOffset
                            End Select
                        Next lTextPos
                End Select
            End With
            '
            '   Create names for the symbols so they will be listed in the yarn panel
            '
            SymName = sSymbolPicked & SymCount
            ' The returned flag decides whether the do-not-explode setting is applied to this
            ' definition.
            bReturnVal = gActiveCAD.SymbolCreateAutoRefPoint(SymName)
            If bReturnVal Then gActiveCAD.SetDoNotExplodeDef(SymName, True)
            ' Clears the selection and redraws so the new entities show and nothing stays selected
            ' for the next command.
            gActiveCAD.DeSelectAll()
            gActiveCAD.RedrawTool()
            '
        Catch ex As Exception
            Dim cMethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(cMethodName, ex)
        Finally
            ' Restores layer, colour, width and line type from Obj whatever path the Try took, so
            ' the artwork pen set at the start, the drill-hole layer and the black pen
            ' DrawTestSquareMarking sets do not carry into later drawing.
            gActiveCAD.SetLayer(-1, Obj.Layer)
            gActiveCAD.SetColor(-1, Obj.Color)
            gActiveCAD.SetLineWidth(-1, Obj.Width)
            gActiveCAD.SetLineType(-1, Obj.Style)
        End Try
    End Sub
    ''' <summary>
    ''' Draws iSymCopies circles of diameter dSymDiameter starting at gdpP0 and turns each into its
    ''' own symbol definition named with the sSymbolPicked parameter plus the running count.
    ''' </summary>
    Friend Sub DrawCircleSymbols(ByVal sSymbolPicked As String, ByVal dSymDiameter As Double, ByVal dSymOffset As Double, ByVal iSymCopies As Integer, ByVal iSymDirection As Integer)
        '=========================================================
        '
        '   Draws circles and drill holes - which are just
        '   different names for circles.
        '
        '=========================================================
        Dim lTextPos As Integer
        Dim lInStr As Integer

        Try
            Select Case sSymbolPicked
                Case "Drill Holes"
                    '
                    '   Drill holes go on their own layer
                    '
                    gActiveCAD.SetLayer(-1, CAMLayerType.DrillHoleLayer)
                ' Any other name leaves the layer DrawSymbols set, the artwork layer.
                Case Else

            End Select

            ' Centre of the first copy is the picked point gdpP0.
            CenterPt.X = gdpP0.X
            CenterPt.Y = gdpP0.Y
            '
            For lTextPos = 0 To iSymCopies - 1
                '
                '   NOTE: ON the ARTWORK layer !!!!!!
                '
                dpP1.X = CenterPt.X
                ' AddCircleBP takes the centre and a point on the circle; the point lies straight
                ' below the centre by the radius, so a diameter of 0.5 puts it 0.25 below.
                dpP1.Y = CenterPt.Y - dSymDiameter / 2
                ' Each pass draws one circle, so each definition below holds a single circle.
                Call AddCircleBP(CenterPt, dpP1)

                '
                '   Select direction
                '
                Select Case iSymDirection
                    Case 0
                        ' The centre moves before the naming pass, which does not use it, so the
                        ' next iteration starts from the stepped position.
                        CenterPt.Y = CenterPt.Y - dSymOffset
                    Case 1
                        CenterPt.X = CenterPt.X + dSymOffset
                End Select
                ' Last returns the handle of the circle just drawn; making it current and selected
                ' adds it to the selection, which stays until DeSelectAll at the end of the pass.
                bReturnVal = gActiveCAD.Last(lLastEntity)
                bReturnVal = gActiveCAD.SetCurrentEntity(lLastEntity)
                bReturnVal = gActiveCAD.SetSelected(lLastEntity, True)

                ' Naming pass: count every existing definition whose name contains the prefix, add
                ' that number to SymCount and append the total to the prefix.
                SymListCount = gActiveCAD.GetSymbolDefinitionCount()
                ' Now get first SYNAPSE symbol in list and
                ' count symbols so name will be ok. Is it OK?
                SymName = gActiveCAD.GetFirstSymbolDefName()
                '
                '   Count symbols to create a unique name
                '
                For lInStr = 0 To SymListCount - 1
                    ' Substring match: searching for Circle also counts a definition such as
                    ' Filled Circle2, so both shapes raise each other's suffix.
                    SymPos = InStr(1, SymName, sSymbolPicked, CompareMethod.Text)
                    ' If match, increment symbol counter
                    If SymPos > 0 Then
                        SymCount += 1
                    End If
                    '   Get next symbol definition
                    SymName = gActiveCAD.GetNextSymbolDefName()
                Next lInStr

                ' With the parameter Drill Holes and SymCount 4 the new name is Drill Holes4.
                SymName = sSymbolPicked & SymCount
                bReturnVal = gActiveCAD.SymbolCreateAutoRefPoint(SymName)
                If bReturnVal Then bReturnVal = gActiveCAD.SetDoNotExplodeDef(SymName, True)
                ' Clearing the selection after each definition means the next pass starts with
                ' nothing selected.
                gActiveCAD.DeSelectAll()
                gActiveCAD.RedrawTool()
                '
            Next lTextPos
        Catch ex As Exception
            Dim cMethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(cMethodName, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Turns an existing entity into a drill hole: moves it to DrillHoleLayer, recolours it with
    ''' colDrillHole, then selects it and, only if SetSelected reports success, writes the NType
    ''' XData. It has no Try, so exceptions reach the caller.
    ''' </summary>
    Friend Sub ChangeDrillHoles(ByVal EHandle As Long)
        '=========================================================
        '
        '   Drill holes in Macaroon are circles with an XData of 13
        '   converts a circle to a drill hole, or back again to a circle.
        '   Currently only converts to a drill hole
        '
        '=========================================================
        NtData = 13
        gActiveCAD.SetLayer(EHandle, CAMLayerType.DrillHoleLayer)
        gActiveCAD.SetColor(EHandle, colDrillHole)
        bReturnVal = gActiveCAD.SetCurrentEntity(EHandle)
        bReturnVal = gActiveCAD.SetSelected(EHandle, True)
        If bReturnVal Then
            bReturnVal = gActiveCAD.SetXData(EHandle, CAMXDataID.NType, NtData)
        End If

    End Sub
    ''' <summary>
    ''' Draws iSymCopies buttonholes, each a bar of dSymLength with short perpendicular ticks at
    ''' both ends, orientation taken from cboYP. Each bar carries NType XData 38 and the ticks carry
    ''' none; each buttonhole becomes its own definition named VButtonhole or HButtonhole plus the
    ''' count.
    ''' </summary>
    Friend Sub DrawButtonhole(ByVal dSymLength As Double, ByVal dSymOffset As Double, ByVal iSymCopies As Integer, ByVal iSymDirection As Integer)
        Dim lInStr As Integer
        Dim lSymIndex As Long

        Try
            dpP0.X = gdpP0.X
            dpP0.Y = gdpP0.Y

            ' Vertical bars run downward from gdpP0 and horizontal bars leftward; dpP1 is the far
            ' end of the first bar.
            Select Case frmDockerOB.cboYP.Text
                Case "Vertical Buttonhole"
                    dpP1.X = gdpP0.X
                    dpP1.Y = gdpP0.Y - dSymLength
                Case "Horizontal Buttonhole"
                    dpP1.X = gdpP0.X - dSymLength
                    dpP1.Y = gdpP0.Y
            End Select
            ' Direction decides how dpP0 and dpP1 are stepped after each buttonhole, and the step
            ' differs by orientation, as the worked cases below show.
            For lInStr = 0 To iSymCopies - 1
                Select Case iSymDirection
                    Case 0
                        NtData = 38
                        '
                        '   This is the bar, not the tick marks at the ends
                        '
                        Call AddLineBP(dpP0, dpP1)
                        bReturnVal = gActiveCAD.Last(lLastEntity)
                        bReturnVal = gActiveCAD.SetCurrentEntity(lLastEntity)
                        bReturnVal = gActiveCAD.SetSelected(lLastEntity, True)
                        ' Only the bar receives the NType tag, and only when it was selected
                        ' successfully.
                        If bReturnVal Then
                            bReturnVal = gActiveCAD.SetXData(lLastEntity, CAMXDataID.NType, NtData)
                        End If
                        '
                        '   Now draw the tick marks
                        '
                        Select Case frmDockerOB.cboYP.Text
                            Case "Vertical Buttonhole"
                                ' Ticks reach 0.125 either side of each bar end, 0.25 in all,
                                ' whatever dSymLength is.
                                dpP2.X = dpP0.X - 0.125
                                dpP2.Y = dpP0.Y
                                dpP3.X = dpP0.X + 0.125
                                dpP3.Y = dpP0.Y
                                Call AddLineBP(dpP2, dpP3)
                                bReturnVal = gActiveCAD.Last(lLastEntity)
                                bReturnVal = gActiveCAD.SetCurrentEntity(lLastEntity)
                                bReturnVal = gActiveCAD.SetSelected(lLastEntity, True)
                                dpP2.X = dpP1.X - 0.125
                                dpP2.Y = dpP1.Y
                                dpP3.X = dpP1.X + 0.125
                                dpP3.Y = dpP1.Y
                                Call AddLineBP(dpP2, dpP3)
                                bReturnVal = gActiveCAD.Last(lLastEntity)
                                bReturnVal = gActiveCAD.SetCurrentEntity(lLastEntity)
                                bReturnVal = gActiveCAD.SetSelected(lLastEntity, True)
                                ' The next vertical bar starts dSymOffset below this one's end.
                                ' With length 1, offset 0.5 and a bar from Y 10 to 9, the next
                                ' runs from 8.5 to 7.5.
                                dpP0.Y = dpP1.Y - dSymOffset
                                dpP1.Y = dpP1.Y - (dSymLength + dSymOffset)
                            Case "Horizontal Buttonhole"
                                dpP2.X = dpP0.X
                                dpP2.Y = dpP0.Y - 0.125
                                dpP3.X = dpP0.X
                                dpP3.Y = dpP0.Y + 0.125
                                Call AddLineBP(dpP2, dpP3)
                                bReturnVal = gActiveCAD.Last(lLastEntity)
                                bReturnVal = gActiveCAD.SetCurrentEntity(lLastEntity)
                                bReturnVal = gActiveCAD.SetSelected(lLastEntity, True)
                                dpP2.X = dpP1.X
                                dpP2.Y = dpP1.Y - 0.125
                                dpP3.X = dpP1.X
                                dpP3.Y = dpP1.Y + 0.125
                                Call AddLineBP(dpP2, dpP3)
                                bReturnVal = gActiveCAD.Last(lLastEntity)
                                bReturnVal = gActiveCAD.SetCurrentEntity(lLastEntity)
                                bReturnVal = gActiveCAD.SetSelected(lLastEntity, True)
                                ' A horizontal buttonhole stepping in direction 0 keeps its X span
                                ' and moves both ends down by the offset, stacking bars in rows;
                                ' both ends share one Y, so both get the same new value.
                                dpP0.Y = dpP1.Y - dSymOffset
                                dpP1.Y = dpP1.Y - dSymOffset
                        End Select

                        gActiveCAD.RedrawTool()
                    Case 1
                        '
                        '   This is the bar, not the tick marks at the ends
                        '
                        NtData = 38
                        Call AddLineBP(dpP0, dpP1)
                        bReturnVal = gActiveCAD.Last(lLastEntity)
                        bReturnVal = gActiveCAD.SetCurrentEntity(lLastEntity)
                        bReturnVal = gActiveCAD.SetSelected(lLastEntity, True)
                        If bReturnVal Then
                            bReturnVal = gActiveCAD.SetXData(lLastEntity, CAMXDataID.NType, NtData)
                        End If

                        Select Case frmDockerOB.cboYP.Text
                            Case "Vertical Buttonhole"
                                dpP2.X = dpP0.X - 0.125
                                dpP2.Y = dpP0.Y
                                dpP3.X = dpP0.X + 0.125
                                dpP3.Y = dpP0.Y
                                Call AddLineBP(dpP2, dpP3)
                                bReturnVal = gActiveCAD.Last(lLastEntity)
                                bReturnVal = gActiveCAD.SetCurrentEntity(lLastEntity)
                                bReturnVal = gActiveCAD.SetSelected(lLastEntity, True)

                                dpP2.X = dpP1.X - 0.125
                                dpP2.Y = dpP1.Y
                                dpP3.X = dpP1.X + 0.125
                                dpP3.Y = dpP1.Y
                                Call AddLineBP(dpP2, dpP3)
                                bReturnVal = gActiveCAD.Last(lLastEntity)
                                bReturnVal = gActiveCAD.SetCurrentEntity(lLastEntity)
                                bReturnVal = gActiveCAD.SetSelected(lLastEntity, True)
                                ' A vertical bar stepping in direction 1 keeps its Y span and
                                ' shifts right by the offset alone, so bars stand side by side
                                ' dSymOffset apart.
                                dpP0.X = dpP1.X + dSymOffset
                                dpP1.X = dpP1.X + dSymOffset
                            Case "Horizontal Buttonhole"
                                dpP2.X = dpP0.X
                                dpP2.Y = dpP0.Y - 0.125
                                dpP3.X = dpP0.X
                                dpP3.Y = dpP0.Y + 0.125
                                Call AddLineBP(dpP2, dpP3)
                                bReturnVal = gActiveCAD.Last(lLastEntity)
                                bReturnVal = gActiveCAD.SetCurrentEntity(lLastEntity)
                                bReturnVal = gActiveCAD.SetSelected(lLastEntity, True)

                                dpP2.X = dpP1.X
                                dpP2.Y = dpP1.Y - 0.125
                                dpP3.X = dpP1.X
                                dpP3.Y = dpP1.Y + 0.125
                                Call AddLineBP(dpP2, dpP3)
                                bReturnVal = gActiveCAD.Last(lLastEntity)
                                bReturnVal = gActiveCAD.SetCurrentEntity(lLastEntity)
                                bReturnVal = gActiveCAD.SetSelected(lLastEntity, True)
                                ' A horizontal bar stepping right shifts by length plus offset.
                                ' With length 1, offset 0.5 and a bar from X 10 to 9, the next
                                ' runs from 11.5 to 10.5, leaving a 0.5 gap after the first bar.
                                dpP0.X = dpP0.X + (dSymLength + dSymOffset)
                                dpP1.X = dpP1.X + (dSymLength + dSymOffset)
                        End Select
                End Select

                SymListCount = gActiveCAD.GetSymbolDefinitionCount()
                ' Now get first SYNAPSE symbol in list and
                ' count symbols so name will be ok. Is it OK?
                SymName = gActiveCAD.GetFirstSymbolDefName()
                '
                '   Count symbols
                '
                For lSymIndex = 0 To SymListCount - 1
                    ' Both orientations are counted under the shared word Buttonhole, so vertical
                    ' and horizontal buttonholes advance one common suffix.
                    SymPos = InStr(1, SymName, "Buttonhole", CompareMethod.Text)
                    ' If match, increment symbol counter
                    If SymPos > 0 Then
                        SymCount += 1
                    End If
                    '   Get next symbol definition
                    SymName = gActiveCAD.GetNextSymbolDefName()
                Next lSymIndex
                '
                '   Create a unique name and add the symbol to the symbol panel
                '
                Select Case frmDockerOB.cboYP.Text
                    ' The V or H prefix comes from the caption again, not from a parameter.
                    Case "Vertical Buttonhole"
                        SymName = "VButtonhole" & SymCount
                    Case "Horizontal Buttonhole"
                        SymName = "HButtonhole" & SymCount
                End Select
                bReturnVal = gActiveCAD.SymbolCreateAutoRefPoint(SymName)
                If bReturnVal Then bReturnVal = gActiveCAD.SetDoNotExplodeDef(SymName, True)
                gActiveCAD.DeSelectAll()
                gActiveCAD.RedrawTool()
            Next lInStr
            '
            '   Now fix up loose ends
            '
            gActiveCAD.DeSelectAll()
        Catch ex As Exception
            Dim cMethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(cMethodName, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Draws one place-on-fold mark at gdpP0: a main line of dSymLength with a 0.25 leg off each
    ''' end to the same side, then makes it a definition named Place on Fold plus the count. Only
    ''' the main line gets NType XData 39.
    ''' </summary>
    Friend Sub DrawPlaceOnFold(ByVal dSymLength As Double, ByVal iSymDirection As Integer)
        Dim lSymIndex As Integer

        NtData = 39
        Try
            ' Direction 0 runs the main line down from gdpP0; direction 1 runs it right.
            Select Case iSymDirection
                Case 0
                    '
                    '   Draw main line
                    '
                    dpP1.X = gdpP0.X
                    dpP1.Y = gdpP0.Y - dSymLength
                Case 1
                    '
                    '   Draw main line
                    '
                    dpP1.X = gdpP0.X + dSymLength
                    dpP1.Y = gdpP0.Y
            End Select

            Call AddLineBP(gdpP0, dpP1)
            bReturnVal = gActiveCAD.Last(lLastEntity)
            bReturnVal = gActiveCAD.SetCurrentEntity(lLastEntity)
            bReturnVal = gActiveCAD.SetSelected(lLastEntity, True)
            If bReturnVal Then bReturnVal = gActiveCAD.SetXData(lLastEntity, CAMXDataID.NType, NtData)

            Select Case iSymDirection
                Case 0
                    ' For a downward line both legs point right (+X); for a rightward line they
                    ' point down (-Y). With length 2 from (0,0) going down, the legs run (0,0) to
                    ' (0.25,0) and (0.25,-2) to (0,-2).
                    dpP0.X = gdpP0.X + 0.25
                    dpP0.Y = gdpP0.Y
                Case 1
                    dpP0.X = gdpP0.X
                    dpP0.Y = gdpP0.Y - 0.25
            End Select
            Call AddLineBP(gdpP0, dpP0)
            bReturnVal = gActiveCAD.Last(lLastEntity)
            bReturnVal = gActiveCAD.SetCurrentEntity(lLastEntity)
            bReturnVal = gActiveCAD.SetSelected(lLastEntity, True)

            Select Case iSymDirection
                Case 0
                    dpP0.X = dpP1.X + 0.25
                    dpP0.Y = dpP1.Y
                Case 1
                    dpP0.X = dpP1.X
                    dpP0.Y = dpP1.Y - 0.25
            End Select
            Call AddLineBP(dpP0, dpP1)
            bReturnVal = gActiveCAD.Last(lLastEntity)
            bReturnVal = gActiveCAD.SetCurrentEntity(lLastEntity)
            bReturnVal = gActiveCAD.SetSelected(lLastEntity, True)

            SymListCount = gActiveCAD.GetSymbolDefinitionCount()
            ' Now get first SYNAPSE symbol in list and
            ' count symbols so name will be ok. Is it OK?
            SymName = gActiveCAD.GetFirstSymbolDefName()
            '
            '   Count symbols, so the name will be OK
            '
            For lSymIndex = 0 To SymListCount - 1
                ' Place on Fold is both the search text and the new prefix, so earlier fold marks
                ' advance the suffix.
                SymPos = InStr(1, SymName, "Place on Fold", CompareMethod.Text)
                ' If match, increment symbol counter
                If SymPos > 0 Then
                    SymCount += 1
                End If
                '   Get next symbol definition
                SymName = gActiveCAD.GetNextSymbolDefName()
            Next lSymIndex
            '
            '   Create a unique name
            '
            SymName = "Place on Fold" & SymCount
            bReturnVal = gActiveCAD.SymbolCreateAutoRefPoint(SymName)
            If bReturnVal Then bReturnVal = gActiveCAD.SetDoNotExplodeDef(SymName, True)
            gActiveCAD.DeSelectAll()
            gActiveCAD.RedrawTool()
        Catch ex As Exception
            Dim cMethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(cMethodName, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Draws a grainline from gdpP0, downward for direction 0 and rightward for 1, with two 0.25
    ''' ticks at the start and, for iGrainType 2, two more at the far end; all its lines become one
    ''' definition named with the sSymbolPicked parameter plus the count.
    ''' </summary>
    Friend Sub DrawGrainline(ByVal sSymbolPicked As String, ByVal iGrainType As Integer, ByVal dSymLength As Double, ByVal iSymDirection As Integer)
        '=========================================================
        '
        '   One way and two way grainlines
        '
        '=========================================================
        Dim lInStr As Long

        Try
            Select Case iSymDirection
                Case 0
                    '
                    '  Draw main line
                    '
                    dpP0.X = gdpP0.X
                    dpP0.Y = gdpP0.Y
                    dpP1.X = gdpP0.X
                    dpP1.Y = gdpP0.Y - dSymLength
                    Call AddLineBP(dpP0, dpP1)
                    bReturnVal = gActiveCAD.Last(lLastEntity)
                    bReturnVal = gActiveCAD.SetCurrentEntity(lLastEntity)
                    bReturnVal = gActiveCAD.SetSelected(lLastEntity, True)
                    '
                    '   Draw left tick marks
                    '
                    dpP2.X = dpP0.X - 0.25
                    dpP2.Y = dpP0.Y
                    dpP3.X = dpP0.X
                    dpP3.Y = dpP0.Y
                    ' LinePt is given the line start dpP3, a reference point 0.25 to its left, the
                    ' length 0.25 and 45 degrees converted by DEG2RAD, and writes its result back
                    ' into dpP2, which then becomes the tick's outer end.
                    Call LinePt(dpP3, dpP2, 0.25, DEG2RAD(45), dpP2)
                    Call AddLineBP(dpP2, dpP3)
                    bReturnVal = gActiveCAD.Last(lLastEntity)
                    bReturnVal = gActiveCAD.SetCurrentEntity(lLastEntity)
                    bReturnVal = gActiveCAD.SetSelected(lLastEntity, True)
                    '
                    '   Draw second tick mark on same side
                    '
                    dpP2.X = dpP0.X
                    dpP2.Y = dpP0.Y
                    dpP3.X = dpP0.X + 0.25
                    dpP3.Y = dpP0.Y
                    ' The second tick uses -45 degrees against a point 0.25 to the right, so the
                    ' two ticks mirror each other about the main line.
                    Call LinePt(dpP2, dpP3, 0.25, DEG2RAD(-45), dpP3)
                    Call AddLineBP(dpP2, dpP3)
                    bReturnVal = gActiveCAD.Last(lLastEntity)
                    bReturnVal = gActiveCAD.SetCurrentEntity(lLastEntity)
                    bReturnVal = gActiveCAD.SetSelected(lLastEntity, True)
                    '
                    '   Is this a two way grain?, if so draw inner tick marks
                    '
                    If iGrainType = 2 Then
                        ' Far-end ticks use the opposite angle signs from the start ticks, so they
                        ' lean the other way along the line.
                        dpP2.X = dpP1.X - 0.25
                        dpP2.Y = dpP1.Y
                        dpP3.X = dpP1.X
                        dpP3.Y = dpP1.Y
                        Call LinePt(dpP3, dpP2, 0.25, DEG2RAD(-45), dpP2)
                        Call AddLineBP(dpP2, dpP3)
                        bReturnVal = gActiveCAD.Last(lLastEntity)
                        bReturnVal = gActiveCAD.SetCurrentEntity(lLastEntity)
                        bReturnVal = gActiveCAD.SetSelected(lLastEntity, True)
                        dpP2.X = dpP1.X
                        dpP2.Y = dpP1.Y
                        dpP3.X = dpP1.X + 0.25
                        dpP3.Y = dpP1.Y
                        Call LinePt(dpP2, dpP3, 0.25, DEG2RAD(45), dpP3)
                        Call AddLineBP(dpP2, dpP3)
                        bReturnVal = gActiveCAD.Last(lLastEntity)
                        bReturnVal = gActiveCAD.SetCurrentEntity(lLastEntity)
                        bReturnVal = gActiveCAD.SetSelected(lLastEntity, True)
                    End If
                    gActiveCAD.RedrawTool()
                Case 1
                    '
                    '  Draw main line
                    '
                    dpP0.X = gdpP0.X
                    dpP0.Y = gdpP0.Y
                    ' Direction 1 repeats the same pattern turned to a rightward line, with
                    ' reference points 0.25 above and below each end.
                    dpP1.X = gdpP0.X + dSymLength
                    dpP1.Y = gdpP0.Y
                    Call AddLineBP(dpP0, dpP1)
                    bReturnVal = gActiveCAD.Last(lLastEntity)
                    bReturnVal = gActiveCAD.SetCurrentEntity(lLastEntity)
                    bReturnVal = gActiveCAD.SetSelected(lLastEntity, True)
                    '
                    '   Draw left tick marks
                    '
                    dpP2.X = dpP0.X
                    dpP2.Y = dpP0.Y
                    dpP3.X = dpP0.X
                    dpP3.Y = dpP0.Y + 0.25
                    Call LinePt(dpP2, dpP3, 0.25, DEG2RAD(-45), dpP3)
                    Call AddLineBP(dpP2, dpP3)
                    bReturnVal = gActiveCAD.Last(lLastEntity)
                    bReturnVal = gActiveCAD.SetCurrentEntity(lLastEntity)
                    bReturnVal = gActiveCAD.SetSelected(lLastEntity, True)
                    '
                    '   Draw second tick mark on same side
                    '
                    dpP2.X = dpP0.X
                    dpP2.Y = dpP0.Y - 0.25
                    dpP3.X = dpP0.X
                    dpP3.Y = dpP0.Y
                    Call LinePt(dpP3, dpP2, 0.25, DEG2RAD(45), dpP2)
                    Call AddLineBP(dpP2, dpP3)
                    bReturnVal = gActiveCAD.Last(lLastEntity)
                    bReturnVal = gActiveCAD.SetCurrentEntity(lLastEntity)
                    bReturnVal = gActiveCAD.SetSelected(lLastEntity, True)
                    '
                    '   Is this a two way grain?, if so draw inner tick marks
                    '
                    If iGrainType = 2 Then
                        '
                        '   Draw inner tick marks
                        '
                        dpP2.X = dpP1.X
                        dpP2.Y = dpP1.Y + 0.25
                        dpP3.X = dpP1.X
                        dpP3.Y = dpP1.Y
                        Call LinePt(dpP3, dpP2, 0.25, DEG2RAD(45), dpP2)
                        Call AddLineBP(dpP2, dpP3)
                        bReturnVal = gActiveCAD.Last(lLastEntity)
                        bReturnVal = gActiveCAD.SetCurrentEntity(lLastEntity)
                        bReturnVal = gActiveCAD.SetSelected(lLastEntity, True)

                        dpP2.X = dpP1.X
                        dpP2.Y = dpP1.Y
                        dpP3.X = dpP1.X
                        dpP3.Y = dpP1.Y - 0.25
                        Call LinePt(dpP2, dpP3, 0.25, DEG2RAD(-45), dpP3)
                        Call AddLineBP(dpP2, dpP3)
                        bReturnVal = gActiveCAD.Last(lLastEntity)
                        bReturnVal = gActiveCAD.SetCurrentEntity(lLastEntity)
                        bReturnVal = gActiveCAD.SetSelected(lLastEntity, True)
                    End If

            End Select

            ' The naming pass runs once, after all ticks are drawn, so the whole grainline is one
            ' definition.
            SymListCount = gActiveCAD.GetSymbolDefinitionCount()
            ' Now get first SYNAPSE symbol in list and
            ' count symbols so name will be ok. Is it OK?
            SymName = gActiveCAD.GetFirstSymbolDefName()
            '
            '   Count symbols, so the name will be OK
            '
            For lInStr = 0 To SymListCount - 1
                ' sSymbolPicked here is the parameter, One-way Grain or Two-way Grain, so the
                ' search counts only names of that grain type.
                SymPos = InStr(1, SymName, sSymbolPicked, CompareMethod.Text)
                ' If match, increment symbol counter
                If SymPos > 0 Then
                    SymCount += 1
                End If
                '   Get next symbol definition
                SymName = gActiveCAD.GetNextSymbolDefName()
            Next lInStr

            SymName = sSymbolPicked & SymCount
            bReturnVal = gActiveCAD.SymbolCreateAutoRefPoint(SymName)
            If bReturnVal Then bReturnVal = gActiveCAD.SetDoNotExplodeDef(SymName, True)
            gActiveCAD.DeSelectAll()
            gActiveCAD.RedrawTool()
        Catch ex As Exception
            Dim cMethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(cMethodName, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Checks that something is selected, walks the selected entities with FirstSelected and
    ''' NextSelected, then redraws.
    ''' </summary>
    Friend Sub AlignSymbols()
        '=========================================================
        '
        '   Aligns a symbol with the y axis
        '
        '=========================================================
        Dim lLastEntity As Long
        Dim lEntityKind As Long
        Dim bReturn As Boolean

        ' Start value for the handle before First fills it in.
        lLastEntity = -1
        Try
            ' With nothing selected the user is told and the routine stops before touching the
            ' document.
            If gActiveCAD.IsAnythingSelected = False Then
                sMsg = "Please select a symbol to align."
                Call CustomBox(sMsg, 1)
                Exit Sub
            End If
            ' First's result is overwritten at once: FirstSelected sets both the handle and the
            ' loop flag, so the walk covers only selected entities.
            bReturn = gActiveCAD.First(lLastEntity)
            bReturn = gActiveCAD.FirstSelected(lLastEntity)
            '
            '   Do not want to flip rubber bands
            '
            Do While bReturn
                lEntityKind = gActiveCAD.GetKind(lLastEntity)
                If lEntityKind = 14 Then

                End If
                ' NextSelected returns False after the last selected entity, which ends the loop.
                bReturn = gActiveCAD.NextSelected(lLastEntity)
            Loop
            gActiveCAD.RedrawTool()
        Catch ex As Exception
            Dim cMethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(cMethodName, ex)
        End Try

    End Sub
    ''' <summary>
    ''' Negates the X scale of each selected entity of kind 14, mirroring it left to right; other
    ''' kinds are skipped.
    ''' </summary>
    Friend Sub FlipVertical()
        '=========================================================
        '
        '   Flips a symbol on the horizontal axis
        '
        '=========================================================
        Dim lLastEntity As Long
        Dim lEntityKind As Long
        Dim dpScale As Point2d
        Dim bReturn As Boolean

        lLastEntity = -1
        Try
            If gActiveCAD.IsAnythingSelected = False Then
                sMsg = "Please select a symbol to flip."
                Call CustomBox(sMsg, 1)
                Exit Sub
            End If
            bReturn = gActiveCAD.First(lLastEntity)
            bReturn = gActiveCAD.FirstSelected(lLastEntity)
            '
            '   Do not want to flip rubber bands
            '
            Do While bReturn
                lEntityKind = gActiveCAD.GetKind(lLastEntity)
                If lEntityKind = 14 Then
                    ' Both scales are read so Y can be written back unchanged.
                    bReturn = gActiveCAD.GetSymScale(lLastEntity, dpScale.X, dpScale.Y)
                    ' An exact -1.0 turns back to 1. Any other X scale, such as 1.1 after
                    ' ScaleSymbols, is negated, so the size along X is kept as well as mirrored.
                    If dpScale.X = -1.0 Then
                        dpScale.X = 1
                    Else
                        dpScale.X = -dpScale.X
                    End If
                    ' SetSymbolScaleBP receives the full pair, so the new X and the old Y are
                    ' applied together.
                    Call SetSymbolScaleBP(lLastEntity, dpScale)
                End If
                bReturn = gActiveCAD.NextSelected(lLastEntity)
            Loop
            gActiveCAD.RedrawTool()
        Catch ex As Exception
            Dim cMethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(cMethodName, ex)
        End Try

    End Sub
    ''' <summary>
    ''' Counterpart to FlipVertical that negates the Y scale instead, mirroring each selected kind
    ''' 14 entity top to bottom.
    ''' </summary>
    Friend Sub FlipHorizontal()
        '=========================================================
        '
        '   Flips a symbol on the vertical axis
        '
        '=========================================================
        Dim lLastEntity As Long
        Dim lEntityKind As Long
        Dim dpScale As Point2d
        Dim bReturn As Boolean

        lLastEntity = -1
        Try
            If gActiveCAD.IsAnythingSelected = False Then
                sMsg = "Please select a symbol to flip."
                Call CustomBox(sMsg, 1)
                Exit Sub
            End If
            bReturn = gActiveCAD.First(lLastEntity)
            bReturn = gActiveCAD.FirstSelected(lLastEntity)
            '
            '   Do not want to flip rubber bands
            '
            Do While bReturn
                lEntityKind = gActiveCAD.GetKind(lLastEntity)
                If lEntityKind = 14 Then
                    bReturn = gActiveCAD.GetSymScale(lLastEntity, dpScale.X, dpScale.Y)
                    ' An exact -1.0 returns to 1; any other value is negated, so 0.9 becomes -0.9
                    ' and keeps its size while mirrored.
                    If dpScale.Y = -1.0 Then
                        dpScale.Y = 1
                    Else
                        dpScale.Y = -dpScale.Y
                    End If
                    Call SetSymbolScaleBP(lLastEntity, dpScale)
                End If
                bReturn = gActiveCAD.NextSelected(lLastEntity)
            Loop
            gActiveCAD.RedrawTool()
        Catch ex As Exception
            Dim cMethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(cMethodName, ex)
        End Try

    End Sub
    ''' <summary>
    ''' Adds 45 degrees to the angle of each selected kind 14 entity, so eight calls bring it back
    ''' to its starting orientation.
    ''' </summary>
    Friend Sub RotateSymbols()
        '=========================================================
        '
        '   Rotates a symbol.
        '
        '=========================================================
        Dim lLastEntity As Long
        Dim lEntityKind As Long
        Dim dpAngle As Double
        Dim bReturn As Boolean

        lLastEntity = -1
        Try
            If gActiveCAD.IsAnythingSelected = False Then
                sMsg = "Please select a symbol to rotate."
                Call CustomBox(sMsg, 1)
                Exit Sub
            End If
            bReturn = gActiveCAD.First(lLastEntity)
            bReturn = gActiveCAD.FirstSelected(lLastEntity)
            '
            '   Do not want to flip rubber bands
            '
            Do While bReturn
                lEntityKind = gActiveCAD.GetKind(lLastEntity)
                If lEntityKind = 14 Then
                    dpAngle = gActiveCAD.GetSymAngle(lLastEntity)
                    ' The step is relative: the current angle is read and 45 degrees, converted by
                    ' DEG2RAD, is added, so repeated calls accumulate.
                    dpAngle += DEG2RAD(45)
                    bReturn = gActiveCAD.SetSymAngle(lLastEntity, dpAngle)
                End If
                bReturn = gActiveCAD.NextSelected(lLastEntity)
            Loop
            gActiveCAD.RedrawTool()
        Catch ex As Exception
            Dim cMethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(cMethodName, ex)
        End Try

    End Sub
    ''' <summary>
    ''' Sets the X and Y scale of each selected kind 14 entity from the percentages in txtYP0 and
    ''' txtYP1: iScaleDirection 1 shrinks and 2 enlarges.
    ''' </summary>
    Friend Sub ScaleSymbols(ByVal iScaleDirection As Integer)
        '=========================================================
        '
        '   Scales X and Y based on the values in the scaling textboxes
        '
        '=========================================================
        Dim lLastEntity As Long
        Dim lEntityKind As Long
        Dim dpScale As Point2d
        Dim bReturn As Boolean

        lLastEntity = -1
        Try
            If gActiveCAD.IsAnythingSelected = False Then
                sMsg = "Please select a symbol to scale."
                Call CustomBox(sMsg, 1)
                Exit Sub
            End If
            bReturn = gActiveCAD.First(lLastEntity)
            bReturn = gActiveCAD.FirstSelected(lLastEntity)
            '
            '   Do not want to flip rubber bands
            '
            Do While bReturn
                lEntityKind = gActiveCAD.GetKind(lLastEntity)
                If lEntityKind = 14 Then

                    ' The factor comes from the text boxes alone; the entity's current scale is
                    ' not read here.
                    Select Case iScaleDirection
                        Case 1
                            ' Shrink: 10 in txtYP0 gives an X scale of (100 - 10) / 100 = 0.9. A
                            ' value of 100 gives 0 and anything above 100 a negative scale.
                            dpScale.X = (100.0 - CDbl(frmDockerOB.txtYP0.Text)) / 100.0
                            dpScale.Y = (100.0 - CDbl(frmDockerOB.txtYP1.Text)) / 100.0
                        Case 2
                            ' Enlarge: 10 gives (100 + 10) / 100 = 1.1. Empty or non-numeric text
                            ' makes CDbl throw into the Catch at the first kind 14 entity.
                            dpScale.X = (100.0 + CDbl(frmDockerOB.txtYP0.Text)) / 100.0
                            dpScale.Y = (100.0 + CDbl(frmDockerOB.txtYP1.Text)) / 100.0
                    End Select

                    ' The same factors apply to every selected kind 14 entity.
                    Call SetSymbolScaleBP(lLastEntity, dpScale)
                End If
                bReturn = gActiveCAD.NextSelected(lLastEntity)
            Loop
            gActiveCAD.RedrawTool()
        Catch ex As Exception
            Dim cMethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(cMethodName, ex)
        End Try

    End Sub
    ''' <summary>
    ''' Turns each selected kind 14 entity by one degree relative to its current angle: TiltIndex 0
    ''' adds +1 and 1 adds -1.
    ''' </summary>
    Friend Sub TiltSymbols(ByVal TiltIndex As Integer)
        '=========================================================
        '
        '   Tilts X and Y based on direction.
        '
        '=========================================================
        Dim lLastEntity As Long
        Dim lEntityKind As Long
        Dim dpAngle As Double
        Dim bReturn As Boolean

        lLastEntity = -1
        Try
            If gActiveCAD.IsAnythingSelected = False Then
                sMsg = "Please select a symbol to tilt."
                Call CustomBox(sMsg, 1)
                Exit Sub
            End If
            bReturn = gActiveCAD.First(lLastEntity)
            bReturn = gActiveCAD.FirstSelected(lLastEntity)

            Do While bReturn
                lEntityKind = gActiveCAD.GetKind(lLastEntity)
                If lEntityKind = 14 Then
                    dpAngle = gActiveCAD.GetSymAngle(lLastEntity)

                    ' Any other TiltIndex leaves the angle as read, and SetSymAngle writes it back
                    ' unchanged.
                    Select Case TiltIndex
                        Case 0
                            '
                            '   Tilt to right
                            '
                            dpAngle += DEG2RAD(1)
                        Case 1
                            '
                            '   Tilt to Left
                            '
                            dpAngle += DEG2RAD(-1)
                    End Select

                    bReturn = gActiveCAD.SetSymAngle(lLastEntity, dpAngle)
                End If
                bReturn = gActiveCAD.NextSelected(lLastEntity)
            Loop
            gActiveCAD.RedrawTool()
        Catch ex As Exception
            Dim cMethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(cMethodName, ex)
        End Try

    End Sub
    ''' <summary>
    ''' Switches fill display on, sets the fill flag and the FillColor colour through handle -1,
    ''' then clears the selection and redraws.
    ''' </summary>
    Friend Sub FillSymbol(ByVal FillColor As Color)
        '=========================================================
        '
        '   Fills a selected symbol
        '
        '=========================================================
        Dim lEntity As Long = -1

        Try
            gActiveCAD.SetFillDisplay(True)
            gActiveCAD.SetEntityFillFlag(lEntity, True)
            gActiveCAD.SetColor(lEntity, FillColor)
            gActiveCAD.DeSelectAll()
            gActiveCAD.RedrawTool()
        Catch ex As Exception
            Dim cMethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(cMethodName, ex)
        End Try

    End Sub
    ''' <summary>
    ''' Draws iSymCopies filled-circle marks from gdpP0: a circle of dSymDiameter plus a horizontal
    ''' and a vertical diameter line, each copy becoming a definition named Filled Circle plus the
    ''' count.
    ''' </summary>
    Friend Sub DrawFilledCircleMarking(ByVal dSymDiameter As Double, ByVal dSymOffset As Double, ByVal iSymCopies As Integer, ByVal iSymDirection As Integer)
        Dim lTextPos As Integer
        Dim lInStr As Integer

        Try
            ' Sets the module-level prefix, which DrawSymbols also reads after this returns.
            sSymbolPicked = "Filled Circle"
            CenterPt.X = gdpP0.X
            CenterPt.Y = gdpP0.Y
            '
            For lTextPos = 0 To iSymCopies - 1
                '
                '   NOTE: ON the ARTWORK layer !!!!!!
                '
                dpP1.X = CenterPt.X
                ' Point on the circle straight below the centre, as in DrawCircleSymbols.
                dpP1.Y = CenterPt.Y - dSymDiameter / 2
                Call AddCircleBP(CenterPt, dpP1)

                bReturnVal = gActiveCAD.Last(lLastEntity)
                bReturnVal = gActiveCAD.SetCurrentEntity(lLastEntity)
                bReturnVal = gActiveCAD.SetSelected(lLastEntity, True)

                ' Horizontal diameter from centre minus radius to centre plus radius; with
                ' diameter 1 at (0,0) it runs from (-0.5,0) to (0.5,0).
                dpP0.X = CenterPt.X - dSymDiameter / 2
                dpP0.Y = CenterPt.Y
                dpP1.X = CenterPt.X + dSymDiameter / 2
                dpP1.Y = CenterPt.Y
                Call AddLineBP(dpP0, dpP1)

                bReturnVal = gActiveCAD.Last(lLastEntity)
                bReturnVal = gActiveCAD.SetCurrentEntity(lLastEntity)
                bReturnVal = gActiveCAD.SetSelected(lLastEntity, True)


                ' Vertical diameter from top to bottom; dpP0 and dpP1 can be reused because the
                ' circle call above has already consumed them.
                dpP0.X = CenterPt.X
                dpP0.Y = CenterPt.Y + dSymDiameter / 2
                dpP1.X = CenterPt.X
                dpP1.Y = CenterPt.Y - dSymDiameter / 2
                Call AddLineBP(dpP0, dpP1)

                bReturnVal = gActiveCAD.Last(lLastEntity)
                bReturnVal = gActiveCAD.SetCurrentEntity(lLastEntity)
                bReturnVal = gActiveCAD.SetSelected(lLastEntity, True)

                '
                '   Select direction
                '
                Select Case iSymDirection
                    Case 0
                        CenterPt.Y = CenterPt.Y - dSymOffset
                    Case 1
                        CenterPt.X = CenterPt.X + dSymOffset
                End Select
                SymListCount = gActiveCAD.GetSymbolDefinitionCount()
                ' Now get first SYNAPSE symbol in list and
                ' count symbols so name will be ok. Is it OK?
                SymName = gActiveCAD.GetFirstSymbolDefName()
                '
                '   Count symbols, so the name will be OK
                '
                For lInStr = 0 To SymListCount - 1
                    SymPos = InStr(1, SymName, sSymbolPicked, CompareMethod.Text)
                    ' If match, increment symbol counter
                    If SymPos > 0 Then
                        SymCount += 1
                    End If
                    '   Get next symbol definition
                    SymName = gActiveCAD.GetNextSymbolDefName()
                Next lInStr

                SymName = sSymbolPicked & SymCount
                bReturnVal = gActiveCAD.SymbolCreateAutoRefPoint(SymName)
                If bReturnVal Then bReturnVal = gActiveCAD.SetDoNotExplodeDef(SymName, True)
                gActiveCAD.DeSelectAll()
                gActiveCAD.RedrawTool()
                '
            Next lTextPos
        Catch ex As Exception
            Dim cMethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(cMethodName, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Draws iSymCopies X marks, the two diagonals of an L by L square around the current centre,
    ''' each copy made into a definition named X Mark plus the count.
    ''' </summary>
    Friend Sub DrawXMarking(ByVal dSymLength As Double, ByVal dSymOffset As Double, ByVal iSymCopies As Integer, ByVal iSymDirection As Integer)
        '=========================================================
        '
        '   Draws the X mark
        '
        '=========================================================
        Dim lTextPos As Integer
        Dim lInStr As Integer

        Try
            sSymbolPicked = "X Mark"
            CenterPt.X = gdpP0.X
            CenterPt.Y = gdpP0.Y
            '
            For lTextPos = 0 To iSymCopies - 1
                '
                '   Draw the first line
                '
                dpP0.X = CenterPt.X - dSymLength / 2
                ' First diagonal, bottom-left to top-right. With L = 1 each diagonal spans 1
                ' across and 1 up, so its length is about 1.414.
                dpP0.Y = CenterPt.Y - dSymLength / 2
                dpP1.X = CenterPt.X + dSymLength / 2
                dpP1.Y = CenterPt.Y + dSymLength / 2
                Call AddLineBP(dpP0, dpP1)
                bReturnVal = gActiveCAD.Last(lLastEntity)
                bReturnVal = gActiveCAD.SetCurrentEntity(lLastEntity)
                bReturnVal = gActiveCAD.SetSelected(lLastEntity, True)

                '
                '   Draw the second line
                '
                dpP0.X = CenterPt.X + dSymLength / 2
                ' Second diagonal, bottom-right to top-left, crossing the first at the centre.
                dpP0.Y = CenterPt.Y - dSymLength / 2
                dpP1.X = CenterPt.X - dSymLength / 2
                dpP1.Y = CenterPt.Y + dSymLength / 2
                Call AddLineBP(dpP0, dpP1)
                bReturnVal = gActiveCAD.Last(lLastEntity)
                bReturnVal = gActiveCAD.SetCurrentEntity(lLastEntity)
                bReturnVal = gActiveCAD.SetSelected(lLastEntity, True)

                '
                '   Select direction
                '
                Select Case iSymDirection
                    Case 0
                        CenterPt.Y = CenterPt.Y - dSymOffset
                    Case 1
                        CenterPt.X = CenterPt.X + dSymOffset
                End Select
                SymListCount = gActiveCAD.GetSymbolDefinitionCount()
                ' Now get first SYNAPSE symbol in list and
                ' count symbols so name will be ok. Is it OK?
                SymName = gActiveCAD.GetFirstSymbolDefName()
                '
                '   Count symbols, so the name will be OK
                '
                For lInStr = 0 To SymListCount - 1
                    ' X Mark as the search text matches only names containing that phrase, so no
                    ' other shape drawn in this module moves this count.
                    SymPos = InStr(1, SymName, sSymbolPicked, CompareMethod.Text)
                    ' If match, increment symbol counter
                    If SymPos > 0 Then
                        SymCount += 1
                    End If
                    '   Get next symbol definition
                    SymName = gActiveCAD.GetNextSymbolDefName()
                Next lInStr

                SymName = sSymbolPicked & SymCount
                bReturnVal = gActiveCAD.SymbolCreateAutoRefPoint(SymName)
                If bReturnVal Then bReturnVal = gActiveCAD.SetDoNotExplodeDef(SymName, True)
                gActiveCAD.DeSelectAll()
                gActiveCAD.RedrawTool()
                '
            Next lTextPos
        Catch ex As Exception
            Dim cMethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(cMethodName, ex)
        End Try

    End Sub
    ''' <summary>
    ''' Draws iSymCopies plus-sign marks, a horizontal and a vertical line of length L through the
    ''' centre, each copy made into a definition with the Star prefix.
    ''' </summary>
    Friend Sub DrawCrossMarking(ByVal dSymLength As Double, ByVal dSymOffset As Double, ByVal iSymCopies As Integer, ByVal iSymDirection As Integer)
        '=========================================================
        '
        '   Draws the Cross mark
        '
        '=========================================================
        Dim lTextPos As Integer
        Dim lInStr As Integer

        Try
            ' Sharing the Star prefix means crosses and stars are counted together and numbered in
            ' one series.
            sSymbolPicked = "Star"

            CenterPt.X = gdpP0.X
            CenterPt.Y = gdpP0.Y
            '
            For lTextPos = 0 To iSymCopies - 1
                '
                '   Draw the first line
                '
                dpP0.X = CenterPt.X - dSymLength / 2
                ' Horizontal arm from centre minus L/2 to centre plus L/2; with L = 0.5 at (3,3)
                ' it spans X 2.75 to 3.25.
                dpP0.Y = CenterPt.Y
                dpP1.X = CenterPt.X + dSymLength / 2
                dpP1.Y = CenterPt.Y
                Call AddLineBP(dpP0, dpP1)
                bReturnVal = gActiveCAD.Last(lLastEntity)
                bReturnVal = gActiveCAD.SetCurrentEntity(lLastEntity)
                bReturnVal = gActiveCAD.SetSelected(lLastEntity, True)
                '
                '   Draw the second line
                '
                dpP0.X = CenterPt.X
                ' Vertical arm, top to bottom, of the same length.
                dpP0.Y = CenterPt.Y + dSymLength / 2
                dpP1.X = CenterPt.X
                dpP1.Y = CenterPt.Y - dSymLength / 2
                Call AddLineBP(dpP0, dpP1)
                bReturnVal = gActiveCAD.Last(lLastEntity)
                bReturnVal = gActiveCAD.SetCurrentEntity(lLastEntity)
                bReturnVal = gActiveCAD.SetSelected(lLastEntity, True)

                '
                '   Select direction
                '
                Select Case iSymDirection
                    Case 0
                        CenterPt.Y = CenterPt.Y - dSymOffset
                    Case 1
                        CenterPt.X = CenterPt.X + dSymOffset
                End Select
                SymListCount = gActiveCAD.GetSymbolDefinitionCount()
                ' Now get first SYNAPSE symbol in list and
                ' count symbols so name will be ok. Is it OK?
                SymName = gActiveCAD.GetFirstSymbolDefName()
                '
                '   Count symbols, so the name will be OK
                '
                For lInStr = 0 To SymListCount - 1
                    SymPos = InStr(1, SymName, sSymbolPicked, CompareMethod.Text)
                    ' If match, increment symbol counter
                    If SymPos > 0 Then
                        SymCount += 1
                    End If
                    '   Get next symbol definition
                    SymName = gActiveCAD.GetNextSymbolDefName()
                Next lInStr

                SymName = sSymbolPicked & SymCount
                bReturnVal = gActiveCAD.SymbolCreateAutoRefPoint(SymName)
                If bReturnVal Then bReturnVal = gActiveCAD.SetDoNotExplodeDef(SymName, True)
                gActiveCAD.DeSelectAll()
                gActiveCAD.RedrawTool()
            Next lTextPos
        Catch ex As Exception
            Dim cMethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(cMethodName, ex)
        End Try

    End Sub
    ''' <summary>
    ''' Draws iSymCopies star marks: the two diagonals of an X mark plus the two arms of a cross,
    ''' four lines through the centre, each copy a definition with the Star prefix.
    ''' </summary>
    Friend Sub DrawStarMarking(ByVal dSymLength As Double, ByVal dSymOffset As Double, ByVal iSymCopies As Integer, ByVal iSymDirection As Integer)
        '=========================================================
        '
        '   Draws the star mark
        '
        '=========================================================
        Dim lTextPos As Integer
        Dim lInStr As Integer

        Try
            sSymbolPicked = "Star"

            CenterPt.X = gdpP0.X
            CenterPt.Y = gdpP0.Y
            '
            For lTextPos = 0 To iSymCopies - 1
                '
                '   Draw the first line
                '
                dpP0.X = CenterPt.X - dSymLength / 2
                ' The diagonals reach the corners of an L by L square, so they are longer than the
                ' arms by a factor of about 1.414.
                dpP0.Y = CenterPt.Y - dSymLength / 2
                dpP1.X = CenterPt.X + dSymLength / 2
                dpP1.Y = CenterPt.Y + dSymLength / 2
                Call AddLineBP(dpP0, dpP1)
                bReturnVal = gActiveCAD.Last(lLastEntity)
                bReturnVal = gActiveCAD.SetCurrentEntity(lLastEntity)
                bReturnVal = gActiveCAD.SetSelected(lLastEntity, True)

                dpP0.X = CenterPt.X + dSymLength / 2
                dpP0.Y = CenterPt.Y - dSymLength / 2
                dpP1.X = CenterPt.X - dSymLength / 2
                dpP1.Y = CenterPt.Y + dSymLength / 2
                Call AddLineBP(dpP0, dpP1)
                bReturnVal = gActiveCAD.Last(lLastEntity)
                bReturnVal = gActiveCAD.SetCurrentEntity(lLastEntity)
                bReturnVal = gActiveCAD.SetSelected(lLastEntity, True)

                ' Horizontal and vertical arms follow, each of length L.
                dpP0.X = CenterPt.X - dSymLength / 2
                dpP0.Y = CenterPt.Y
                dpP1.X = CenterPt.X + dSymLength / 2
                dpP1.Y = CenterPt.Y
                Call AddLineBP(dpP0, dpP1)
                bReturnVal = gActiveCAD.Last(lLastEntity)
                bReturnVal = gActiveCAD.SetCurrentEntity(lLastEntity)
                bReturnVal = gActiveCAD.SetSelected(lLastEntity, True)

                dpP0.X = CenterPt.X
                dpP0.Y = CenterPt.Y + dSymLength / 2
                dpP1.X = CenterPt.X
                dpP1.Y = CenterPt.Y - dSymLength / 2
                Call AddLineBP(dpP0, dpP1)
                bReturnVal = gActiveCAD.Last(lLastEntity)
                bReturnVal = gActiveCAD.SetCurrentEntity(lLastEntity)
                bReturnVal = gActiveCAD.SetSelected(lLastEntity, True)

                '
                '   Select direction
                '
                Select Case iSymDirection
                    Case 0
                        CenterPt.Y = CenterPt.Y - dSymOffset
                    Case 1
                        CenterPt.X = CenterPt.X + dSymOffset
                End Select
                SymListCount = gActiveCAD.GetSymbolDefinitionCount()
                ' Now get first SYNAPSE symbol in list and
                ' count symbols so name will be ok. Is it OK?
                SymName = gActiveCAD.GetFirstSymbolDefName()
                '
                '   Count symbols, so the name will be OK
                '
                For lInStr = 0 To SymListCount - 1
                    SymPos = InStr(1, SymName, sSymbolPicked, CompareMethod.Text)
                    ' If match, increment symbol counter
                    If SymPos > 0 Then
                        SymCount += 1
                    End If
                    '   Get next symbol definition
                    SymName = gActiveCAD.GetNextSymbolDefName()
                Next lInStr

                SymName = sSymbolPicked & SymCount
                bReturnVal = gActiveCAD.SymbolCreateAutoRefPoint(SymName)
                If bReturnVal Then bReturnVal = gActiveCAD.SetDoNotExplodeDef(SymName, True)
                gActiveCAD.DeSelectAll()
                gActiveCAD.RedrawTool()
                '
            Next lTextPos
        Catch ex As Exception
            Dim cMethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(cMethodName, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Draws iSymCopies squares of side L starting at gdpP0, as four separate lines, each copy made
    ''' into a definition named Square plus the count.
    ''' </summary>
    Friend Sub DrawSquareMarking(ByVal dSymLength As Double, ByVal dSymOffset As Double, ByVal iSymCopies As Integer, ByVal iSymDirection As Integer)
        '=========================================================
        '
        '   Draws the square mark, 4 lines only.
        '
        '=========================================================
        Dim lTextPos As Integer
        Dim lInStr As Integer

        Try
            sSymbolPicked = "Square"

            CenterPt.X = gdpP0.X
            CenterPt.Y = gdpP0.Y
            '
            For lTextPos = 0 To iSymCopies - 1
                '
                '   Draw the top
                '
                dpP0.X = CenterPt.X - dSymLength / 2
                ' Corners are the centre plus or minus L/2 on both axes; with L = 2 at (0,0) the
                ' square spans -1 to 1 each way.
                dpP0.Y = CenterPt.Y + dSymLength / 2
                dpP1.X = CenterPt.X + dSymLength / 2
                dpP1.Y = CenterPt.Y + dSymLength / 2
                Call AddLineBP(dpP0, dpP1)
                bReturnVal = gActiveCAD.Last(lLastEntity)
                bReturnVal = gActiveCAD.SetCurrentEntity(lLastEntity)
                bReturnVal = gActiveCAD.SetSelected(lLastEntity, True)
                '
                '   Draw the left
                '
                dpP0.X = CenterPt.X - dSymLength / 2
                dpP0.Y = CenterPt.Y + dSymLength / 2
                dpP1.X = CenterPt.X - dSymLength / 2
                dpP1.Y = CenterPt.Y - dSymLength / 2
                Call AddLineBP(dpP0, dpP1)
                bReturnVal = gActiveCAD.Last(lLastEntity)
                bReturnVal = gActiveCAD.SetCurrentEntity(lLastEntity)
                bReturnVal = gActiveCAD.SetSelected(lLastEntity, True)
                '
                '   Draw the right
                '
                dpP0.X = CenterPt.X + dSymLength / 2
                dpP0.Y = CenterPt.Y + dSymLength / 2
                dpP1.X = CenterPt.X + dSymLength / 2
                dpP1.Y = CenterPt.Y - dSymLength / 2
                Call AddLineBP(dpP0, dpP1)
                bReturnVal = gActiveCAD.Last(lLastEntity)
                bReturnVal = gActiveCAD.SetCurrentEntity(lLastEntity)
                bReturnVal = gActiveCAD.SetSelected(lLastEntity, True)
                '
                '   Draw the bottom
                '
                dpP0.X = CenterPt.X - dSymLength / 2
                dpP0.Y = CenterPt.Y - dSymLength / 2
                dpP1.X = CenterPt.X + dSymLength / 2
                dpP1.Y = CenterPt.Y - dSymLength / 2
                Call AddLineBP(dpP0, dpP1)
                bReturnVal = gActiveCAD.Last(lLastEntity)
                bReturnVal = gActiveCAD.SetCurrentEntity(lLastEntity)
                bReturnVal = gActiveCAD.SetSelected(lLastEntity, True)
                ' The copy steps only after all four sides exist; the naming pass below does not
                ' use CenterPt.
                Select Case iSymDirection
                    Case 0
                        CenterPt.Y = CenterPt.Y - dSymOffset
                    Case 1
                        CenterPt.X = CenterPt.X + dSymOffset
                End Select

                SymListCount = gActiveCAD.GetSymbolDefinitionCount()
                ' Now get first SYNAPSE symbol in list and
                ' count symbols so name will be ok. Is it OK?
                SymName = gActiveCAD.GetFirstSymbolDefName()
                '
                'Count symbols, so the name will be OK
                '
                For lInStr = 0 To SymListCount - 1
                    ' Searching Square also counts Filled Square and Print Test Square names,
                    ' since each contains that word.
                    SymPos = InStr(1, SymName, sSymbolPicked, CompareMethod.Text)
                    ' If match, increment symbol counter
                    If SymPos > 0 Then
                        SymCount += 1
                    End If
                    '   Get next symbol definition
                    SymName = gActiveCAD.GetNextSymbolDefName()
                Next lInStr

                SymName = sSymbolPicked & SymCount
                bReturnVal = gActiveCAD.SymbolCreateAutoRefPoint(SymName)
                If bReturnVal Then bReturnVal = gActiveCAD.SetDoNotExplodeDef(SymName, True)
                gActiveCAD.DeSelectAll()
                gActiveCAD.RedrawTool()
                '
            Next lTextPos
        Catch ex As Exception
            Dim cMethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(cMethodName, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Draws one square of side dSymLength at gdpP0 in a black width-1 pen, writes Print Test and
    ''' the size as text inside it, and makes the result one definition named Print Test Square plus
    ''' the count.
    ''' </summary>
    Friend Sub DrawTestSquareMarking(ByVal dSymLength As Double)
        '=========================================================
        '
        '   Draws a print test symbol square plus the text "Print Test"
        '   and the dimensions of the test square.
        '=========================================================
        Dim sSymLength As String
        Dim sTextH As String
        Dim dHTextH As Double
        Dim lSymIndex As Integer

        Try
            '
            '   Set pen to pen 1 color
            '
            gActiveCAD.SetColor(-1, Color.Black)
            ' These pen settings override what DrawSymbols set; its Finally restores them from
            ' Obj.
            gActiveCAD.SetLineWidth(-1, 1)
            gActiveCAD.SetLineType(-1, 0)
            ' This prefix contains Square, so Square naming passes count these definitions too.
            sSymbolPicked = "Print Test Square"

            CenterPt.X = gdpP0.X
            CenterPt.Y = gdpP0.Y
            '
            '   Draw the top
            '
            dpP0.X = CenterPt.X - dSymLength / 2
            dpP0.Y = CenterPt.Y + dSymLength / 2
            dpP1.X = CenterPt.X + dSymLength / 2
            dpP1.Y = CenterPt.Y + dSymLength / 2
            Call AddLineBP(dpP0, dpP1)
            bReturnVal = gActiveCAD.Last(lLastEntity)
            bReturnVal = gActiveCAD.SetCurrentEntity(lLastEntity)
            bReturnVal = gActiveCAD.SetSelected(lLastEntity, True)
            '
            '   Draw the left
            '
            dpP0.X = CenterPt.X - dSymLength / 2
            dpP0.Y = CenterPt.Y + dSymLength / 2
            dpP1.X = CenterPt.X - dSymLength / 2
            dpP1.Y = CenterPt.Y - dSymLength / 2
            Call AddLineBP(dpP0, dpP1)
            bReturnVal = gActiveCAD.Last(lLastEntity)
            bReturnVal = gActiveCAD.SetCurrentEntity(lLastEntity)
            bReturnVal = gActiveCAD.SetSelected(lLastEntity, True)
            '
            '   Draw the right
            '
            dpP0.X = CenterPt.X + dSymLength / 2
            dpP0.Y = CenterPt.Y + dSymLength / 2
            dpP1.X = CenterPt.X + dSymLength / 2
            dpP1.Y = CenterPt.Y - dSymLength / 2
            Call AddLineBP(dpP0, dpP1)
            bReturnVal = gActiveCAD.Last(lLastEntity)
            bReturnVal = gActiveCAD.SetCurrentEntity(lLastEntity)
            bReturnVal = gActiveCAD.SetSelected(lLastEntity, True)
            '
            '   Draw the bottom
            '
            dpP0.X = CenterPt.X - dSymLength / 2
            dpP0.Y = CenterPt.Y - dSymLength / 2
            dpP1.X = CenterPt.X + dSymLength / 2
            dpP1.Y = CenterPt.Y - dSymLength / 2
            Call AddLineBP(dpP0, dpP1)
            bReturnVal = gActiveCAD.Last(lLastEntity)
            bReturnVal = gActiveCAD.SetCurrentEntity(lLastEntity)
            bReturnVal = gActiveCAD.SetSelected(lLastEntity, True)
            '
            '   Now insert the text for the symbol
            '
            '   Set text attributes
            Select Case dSymLength
                ' Squares under 1 unit get text 0.0625 high and others 0.125, so the label stays
                ' smaller on small squares.
                Case Is < 1
                    dHTextH = 0.0625
                Case Else
                    dHTextH = 0.125
            End Select
            ' Text starts a third of the side left of centre, at the centre height.
            dpP0.X = CenterPt.X - dSymLength / 3
            dpP0.Y = CenterPt.Y
            gActiveCAD.SetTextHeight(-1, dHTextH)

            '   Add text
            Call AddTextBP(dpP0, "Print Test")
            ' The label is selected like the lines and then recoloured with colText.
            bReturnVal = gActiveCAD.Last(lLastEntity)
            bReturnVal = gActiveCAD.SetCurrentEntity(lLastEntity)
            bReturnVal = gActiveCAD.SetSelected(lLastEntity, True)
            gActiveCAD.SetColor(lLastEntity, colText)
            '
            '   Draw the dimensions of the square, Xval X Yval
            '
            dpP0.Y = CenterPt.Y - dHTextH
            ' The size is shown in user units: dSymLength times dUnits, rounded to RoundUnits
            ' decimals. A length of 2 with dUnits 1 and RoundUnits 2 shows as 2, placed one text
            ' height below the first label.
            sTextH = CStr(Math.Round(dSymLength * udtGlobal.dUnits, udtGlobal.RoundUnits))
            ' Width and height are the same number, since the shape is a square; sUnits follows
            ' each.
            sSymLength = sTextH & " " & udtGlobal.sUnits & " X " & sTextH & " " & udtGlobal.sUnits
            Call AddTextBP(dpP0, sSymLength)
            gActiveCAD.SetTextAngle(-1, 0)
            bReturnVal = gActiveCAD.Last(lLastEntity)
            bReturnVal = gActiveCAD.SetCurrentEntity(lLastEntity)
            bReturnVal = gActiveCAD.SetSelected(lLastEntity, True)
            gActiveCAD.SetColor(lLastEntity, colText)
            '
            '   Count symbols, so the name will be OK
            '
            SymListCount = gActiveCAD.GetSymbolDefinitionCount()
            ' One naming pass for the single square, run after both text labels exist.
            SymName = gActiveCAD.GetFirstSymbolDefName()
            For lSymIndex = 0 To SymListCount - 1
                SymPos = InStr(1, SymName, sSymbolPicked, CompareMethod.Text)
                If SymPos > 0 Then
                    SymCount += 1
                End If
                '   Get next symbol definition
                SymName = gActiveCAD.GetNextSymbolDefName()
            Next lSymIndex
            '
            '   Create Name of symbol and place in symbol panel
            '
            SymName = sSymbolPicked & SymCount
            bReturnVal = gActiveCAD.SymbolCreateAutoRefPoint(SymName)
            If bReturnVal Then bReturnVal = gActiveCAD.SetDoNotExplodeDef(SymName, True)
            gActiveCAD.DeSelectAll()
            gActiveCAD.RedrawTool()
            '
        Catch ex As Exception
            Dim cMethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(cMethodName, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Draws iSymCopies squares of side L with both diagonals, six lines each, made into
    ''' definitions named Filled Square plus the count.
    ''' </summary>
    Friend Sub DrawFilledSquareMarking(ByVal dSymLength As Double, ByVal dSymOffset As Double, ByVal iSymCopies As Integer, ByVal iSymDirection As Integer)

        '=========================================================
        '
        '   Draws the filled square mark: 4 sides plus an X.
        '
        '=========================================================
        Dim lTextPos As Integer
        Dim lInStr As Integer

        Try
            ' Filled Square contains Square, so a later plain Square pass counts these, but this
            ' pass counts no plain Square names.
            sSymbolPicked = "Filled Square"

            CenterPt.X = gdpP0.X
            CenterPt.Y = gdpP0.Y
            '
            For lTextPos = 0 To iSymCopies - 1
                '
                '   NOTE: ON the ARTWORK layer !!!!!!
                '
                '   Draw 4 lines that represent a square.
                '
                '   Draw the top
                '
                dpP0.X = CenterPt.X - dSymLength / 2
                dpP0.Y = CenterPt.Y + dSymLength / 2
                dpP1.X = CenterPt.X + dSymLength / 2
                dpP1.Y = CenterPt.Y + dSymLength / 2
                Call AddLineBP(dpP0, dpP1)
                bReturnVal = gActiveCAD.Last(lLastEntity)
                bReturnVal = gActiveCAD.SetCurrentEntity(lLastEntity)
                bReturnVal = gActiveCAD.SetSelected(lLastEntity, True)
                '
                '   Draw the left
                '
                dpP0.X = CenterPt.X - dSymLength / 2
                dpP0.Y = CenterPt.Y + dSymLength / 2
                dpP1.X = CenterPt.X - dSymLength / 2
                dpP1.Y = CenterPt.Y - dSymLength / 2
                Call AddLineBP(dpP0, dpP1)
                bReturnVal = gActiveCAD.Last(lLastEntity)
                bReturnVal = gActiveCAD.SetCurrentEntity(lLastEntity)
                bReturnVal = gActiveCAD.SetSelected(lLastEntity, True)
                '
                '   Draw the right
                '
                dpP0.X = CenterPt.X + dSymLength / 2
                dpP0.Y = CenterPt.Y + dSymLength / 2
                dpP1.X = CenterPt.X + dSymLength / 2
                dpP1.Y = CenterPt.Y - dSymLength / 2
                Call AddLineBP(dpP0, dpP1)
                bReturnVal = gActiveCAD.Last(lLastEntity)
                bReturnVal = gActiveCAD.SetCurrentEntity(lLastEntity)
                bReturnVal = gActiveCAD.SetSelected(lLastEntity, True)
                '
                '   Draw the bottom
                '
                dpP0.X = CenterPt.X - dSymLength / 2
                dpP0.Y = CenterPt.Y - dSymLength / 2
                dpP1.X = CenterPt.X + dSymLength / 2
                dpP1.Y = CenterPt.Y - dSymLength / 2
                Call AddLineBP(dpP0, dpP1)
                bReturnVal = gActiveCAD.Last(lLastEntity)
                bReturnVal = gActiveCAD.SetCurrentEntity(lLastEntity)
                bReturnVal = gActiveCAD.SetSelected(lLastEntity, True)
                '
                '   These next two lines create an X in the square
                '
                '
                '   Draw the first X
                '
                dpP0.X = CenterPt.X - dSymLength / 2
                ' Diagonals join opposite corners and cross at the centre.
                dpP0.Y = CenterPt.Y - dSymLength / 2
                dpP1.X = CenterPt.X + dSymLength / 2
                dpP1.Y = CenterPt.Y + dSymLength / 2
                Call AddLineBP(dpP0, dpP1)
                bReturnVal = gActiveCAD.Last(lLastEntity)
                bReturnVal = gActiveCAD.SetCurrentEntity(lLastEntity)
                bReturnVal = gActiveCAD.SetSelected(lLastEntity, True)
                '
                '   Draw second X
                '
                dpP0.X = CenterPt.X + dSymLength / 2
                dpP0.Y = CenterPt.Y - dSymLength / 2
                dpP1.X = CenterPt.X - dSymLength / 2
                dpP1.Y = CenterPt.Y + dSymLength / 2
                Call AddLineBP(dpP0, dpP1)
                bReturnVal = gActiveCAD.Last(lLastEntity)
                bReturnVal = gActiveCAD.SetCurrentEntity(lLastEntity)
                bReturnVal = gActiveCAD.SetSelected(lLastEntity, True)

                Select Case iSymDirection
                    Case 0
                        CenterPt.Y = CenterPt.Y - dSymOffset
                    Case 1
                        CenterPt.X = CenterPt.X + dSymOffset
                End Select

                SymListCount = gActiveCAD.GetSymbolDefinitionCount()
                ' Now get first SYNAPSE symbol in list and
                ' count symbols so name will be ok. Is it OK?
                SymName = gActiveCAD.GetFirstSymbolDefName()
                '
                '   Count symbols, so the name will be OK
                '
                For lInStr = 0 To SymListCount - 1
                    SymPos = InStr(1, SymName, sSymbolPicked, CompareMethod.Text)
                    ' If match, increment symbol counter
                    If SymPos > 0 Then
                        SymCount += 1
                    End If
                    '   Get next symbol definition
                    SymName = gActiveCAD.GetNextSymbolDefName()
                Next lInStr

                SymName = sSymbolPicked & SymCount
                bReturnVal = gActiveCAD.SymbolCreateAutoRefPoint(SymName)
                If bReturnVal Then bReturnVal = gActiveCAD.SetDoNotExplodeDef(SymName, True)
                gActiveCAD.DeSelectAll()
                gActiveCAD.RedrawTool()
                '
            Next lTextPos
        Catch ex As Exception
            Dim cMethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(cMethodName, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Draws iSymCopies diamonds whose corners sit L/2 above, below, left and right of the centre,
    ''' four lines each, named Diamond plus the count.
    ''' </summary>
    Friend Sub DrawDiamondMarking(ByVal dSymLength As Double, ByVal dSymOffset As Double, ByVal iSymCopies As Integer, ByVal iSymDirection As Integer)
        '=========================================================
        '
        '   Draws the diamond mark, 4 lines only.
        '
        '=========================================================
        Dim lTextPos As Integer
        Dim lInStr As Integer

        Try
            sSymbolPicked = "Diamond"

            CenterPt.X = gdpP0.X
            CenterPt.Y = gdpP0.Y

            For lTextPos = 0 To iSymCopies - 1
                '
                '   Draw the top left side
                '
                dpP0.X = CenterPt.X
                ' Top corner to left corner; with L = 2 at (0,0) the corners are (0,1), (-1,0),
                ' (0,-1) and (1,0), so each side is about 1.414.
                dpP0.Y = CenterPt.Y + dSymLength / 2
                dpP1.X = CenterPt.X - dSymLength / 2
                dpP1.Y = CenterPt.Y
                Call AddLineBP(dpP0, dpP1)
                bReturnVal = gActiveCAD.Last(lLastEntity)
                bReturnVal = gActiveCAD.SetCurrentEntity(lLastEntity)
                bReturnVal = gActiveCAD.SetSelected(lLastEntity, True)
                '
                '   Draw the top right side
                '
                dpP0.X = CenterPt.X
                dpP0.Y = CenterPt.Y + dSymLength / 2
                dpP1.X = CenterPt.X + dSymLength / 2
                dpP1.Y = CenterPt.Y
                Call AddLineBP(dpP0, dpP1)
                bReturnVal = gActiveCAD.Last(lLastEntity)
                bReturnVal = gActiveCAD.SetCurrentEntity(lLastEntity)
                bReturnVal = gActiveCAD.SetSelected(lLastEntity, True)
                '
                '   Draw the bottom left side
                '
                dpP0.X = CenterPt.X
                dpP0.Y = CenterPt.Y - dSymLength / 2
                dpP1.X = CenterPt.X - dSymLength / 2
                dpP1.Y = CenterPt.Y
                Call AddLineBP(dpP0, dpP1)

                bReturnVal = gActiveCAD.Last(lLastEntity)
                bReturnVal = gActiveCAD.SetCurrentEntity(lLastEntity)
                bReturnVal = gActiveCAD.SetSelected(lLastEntity, True)
                '
                '   Draw the bottom right side
                '
                dpP0.X = CenterPt.X
                dpP0.Y = CenterPt.Y - dSymLength / 2
                dpP1.X = CenterPt.X + dSymLength / 2
                dpP1.Y = CenterPt.Y
                Call AddLineBP(dpP0, dpP1)

                bReturnVal = gActiveCAD.Last(lLastEntity)
                bReturnVal = gActiveCAD.SetCurrentEntity(lLastEntity)
                bReturnVal = gActiveCAD.SetSelected(lLastEntity, True)
                ' The copy steps once all four sides are drawn.
                Select Case iSymDirection
                    Case 0
                        CenterPt.Y = CenterPt.Y - dSymOffset
                    Case 1
                        CenterPt.X = CenterPt.X + dSymOffset
                End Select

                SymListCount = gActiveCAD.GetSymbolDefinitionCount()
                ' Now get first SYNAPSE symbol in list and
                ' count symbols so name will be ok. Is it OK?
                SymName = gActiveCAD.GetFirstSymbolDefName()
                '
                '   Count symbols, so the name will be OK
                '
                For lInStr = 0 To SymListCount - 1
                    ' Diamond also matches the filled diamonds' definitions, which use the same
                    ' Diamond prefix.
                    SymPos = InStr(1, SymName, sSymbolPicked, CompareMethod.Text)
                    ' If match, increment symbol counter
                    If SymPos > 0 Then
                        SymCount += 1
                    End If
                    '   Get next symbol definition
                    SymName = gActiveCAD.GetNextSymbolDefName()
                Next lInStr

                SymName = sSymbolPicked & SymCount
                bReturnVal = gActiveCAD.SymbolCreateAutoRefPoint(SymName)
                If bReturnVal Then bReturnVal = gActiveCAD.SetDoNotExplodeDef(SymName, True)
                gActiveCAD.DeSelectAll()
                gActiveCAD.RedrawTool()

                '
            Next lTextPos
        Catch ex As Exception
            Dim cMethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(cMethodName, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Draws iSymCopies diamonds with a vertical and a horizontal line joining opposite corners,
    ''' six lines each, named with the Diamond prefix shared with plain diamonds.
    ''' </summary>
    Friend Sub DrawFilledDiamondMarking(ByVal dSymLength As Double, ByVal dSymOffset As Double, ByVal iSymCopies As Integer, ByVal iSymDirection As Integer)
        '=========================================================
        '
        '   Draws the filled diamond mark: 4 sides plus a cross.
        '
        '=========================================================
        Dim lTextPos As Integer
        Dim lInStr As Integer

        Try
            ' Using Diamond rather than Filled Diamond puts both diamond kinds in one name series.
            sSymbolPicked = "Diamond"

            CenterPt.X = gdpP0.X
            CenterPt.Y = gdpP0.Y

            For lTextPos = 0 To iSymCopies - 1
                dpP0.X = CenterPt.X
                dpP0.Y = CenterPt.Y + dSymLength / 2
                dpP1.X = CenterPt.X - dSymLength / 2
                dpP1.Y = CenterPt.Y
                Call AddLineBP(dpP0, dpP1)
                bReturnVal = gActiveCAD.Last(lLastEntity)
                bReturnVal = gActiveCAD.SetCurrentEntity(lLastEntity)
                bReturnVal = gActiveCAD.SetSelected(lLastEntity, True)

                dpP0.X = CenterPt.X
                dpP0.Y = CenterPt.Y + dSymLength / 2
                dpP1.X = CenterPt.X + dSymLength / 2
                dpP1.Y = CenterPt.Y
                Call AddLineBP(dpP0, dpP1)
                bReturnVal = gActiveCAD.Last(lLastEntity)
                bReturnVal = gActiveCAD.SetCurrentEntity(lLastEntity)
                bReturnVal = gActiveCAD.SetSelected(lLastEntity, True)

                dpP0.X = CenterPt.X
                dpP0.Y = CenterPt.Y - dSymLength / 2
                dpP1.X = CenterPt.X - dSymLength / 2
                dpP1.Y = CenterPt.Y
                Call AddLineBP(dpP0, dpP1)
                bReturnVal = gActiveCAD.Last(lLastEntity)
                bReturnVal = gActiveCAD.SetCurrentEntity(lLastEntity)
                bReturnVal = gActiveCAD.SetSelected(lLastEntity, True)

                dpP0.X = CenterPt.X
                dpP0.Y = CenterPt.Y - dSymLength / 2
                dpP1.X = CenterPt.X + dSymLength / 2
                dpP1.Y = CenterPt.Y
                Call AddLineBP(dpP0, dpP1)
                bReturnVal = gActiveCAD.Last(lLastEntity)
                bReturnVal = gActiveCAD.SetCurrentEntity(lLastEntity)
                bReturnVal = gActiveCAD.SetSelected(lLastEntity, True)
                '
                '   These next two lines create a cross in the diamond
                '
                '
                '   Draw the vertical line
                '
                dpP0.X = CenterPt.X
                ' The vertical line joins the bottom and top corners and the horizontal one the
                ' left and right corners, each of length L.
                dpP0.Y = CenterPt.Y - dSymLength / 2
                dpP1.X = CenterPt.X
                dpP1.Y = CenterPt.Y + dSymLength / 2
                Call AddLineBP(dpP0, dpP1)
                bReturnVal = gActiveCAD.Last(lLastEntity)
                bReturnVal = gActiveCAD.SetCurrentEntity(lLastEntity)
                bReturnVal = gActiveCAD.SetSelected(lLastEntity, True)
                '
                '   Draw the horizontal line
                '
                dpP0.X = CenterPt.X - dSymLength / 2
                dpP0.Y = CenterPt.Y
                dpP1.X = CenterPt.X + dSymLength / 2
                dpP1.Y = CenterPt.Y
                Call AddLineBP(dpP0, dpP1)
                bReturnVal = gActiveCAD.Last(lLastEntity)
                bReturnVal = gActiveCAD.SetCurrentEntity(lLastEntity)
                bReturnVal = gActiveCAD.SetSelected(lLastEntity, True)
                Select Case iSymDirection
                    Case 0
                        CenterPt.Y = CenterPt.Y - dSymOffset
                    Case 1
                        CenterPt.X = CenterPt.X + dSymOffset
                End Select

                SymListCount = gActiveCAD.GetSymbolDefinitionCount()
                ' Now get first SYNAPSE symbol in list and
                ' count symbols so name will be ok. Is it OK?
                SymName = gActiveCAD.GetFirstSymbolDefName()
                '
                '   Count symbols, so the name will be OK
                '
                For lInStr = 0 To SymListCount - 1
                    SymPos = InStr(1, SymName, sSymbolPicked, CompareMethod.Text)
                    ' If match, increment symbol counter
                    If SymPos > 0 Then
                        SymCount += 1
                    End If
                    '   Get next symbol definition
                    SymName = gActiveCAD.GetNextSymbolDefName()
                Next lInStr

                SymName = sSymbolPicked & SymCount
                bReturnVal = gActiveCAD.SymbolCreateAutoRefPoint(SymName)
                If bReturnVal Then bReturnVal = gActiveCAD.SetDoNotExplodeDef(SymName, True)
                gActiveCAD.DeSelectAll()
                gActiveCAD.RedrawTool()
                '
            Next lTextPos
        Catch ex As Exception
            Dim cMethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(cMethodName, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Draws iSymCopies triangles with the apex L/2 above the centre and a base L wide lying L/2
    ''' below it, three lines each, named Triangle plus the count.
    ''' </summary>
    Friend Sub DrawTriangleMarking(ByVal dSymLength As Double, ByVal dSymOffset As Double, ByVal iSymCopies As Integer, ByVal iSymDirection As Integer)
        '=========================================================
        '
        '   Draws the triangle mark, 3 lines only.
        '
        '=========================================================
        Dim lTextPos As Integer
        Dim lInStr As Integer

        Try
            sSymbolPicked = "Triangle"
            '
            '   Center of triangle
            '
            CenterPt.X = gdpP0.X
            CenterPt.Y = gdpP0.Y
            '
            For lTextPos = 0 To iSymCopies - 1
                '
                '   Draw left side
                '
                dpP0.X = CenterPt.X
                ' Apex to bottom-left. With L = 2 at (0,0) the corners are (0,1), (-1,-1) and
                ' (1,-1): base 2 and height 2, so the triangle is isosceles.
                dpP0.Y = CenterPt.Y + dSymLength / 2
                dpP1.X = CenterPt.X - dSymLength / 2
                dpP1.Y = CenterPt.Y - dSymLength / 2
                Call AddLineBP(dpP0, dpP1)
                bReturnVal = gActiveCAD.Last(lLastEntity)
                bReturnVal = gActiveCAD.SetCurrentEntity(lLastEntity)
                bReturnVal = gActiveCAD.SetSelected(lLastEntity, True)
                '
                '   Draw right side
                '
                dpP0.X = CenterPt.X
                dpP0.Y = CenterPt.Y + dSymLength / 2
                dpP1.X = CenterPt.X + dSymLength / 2
                dpP1.Y = CenterPt.Y - dSymLength / 2
                Call AddLineBP(dpP0, dpP1)
                bReturnVal = gActiveCAD.Last(lLastEntity)
                bReturnVal = gActiveCAD.SetCurrentEntity(lLastEntity)
                bReturnVal = gActiveCAD.SetSelected(lLastEntity, True)
                '
                '   Draw the bottom
                '
                dpP0.X = CenterPt.X - dSymLength / 2
                dpP0.Y = CenterPt.Y - dSymLength / 2
                dpP1.X = CenterPt.X + dSymLength / 2
                dpP1.Y = CenterPt.Y - dSymLength / 2
                Call AddLineBP(dpP0, dpP1)
                bReturnVal = gActiveCAD.Last(lLastEntity)
                bReturnVal = gActiveCAD.SetCurrentEntity(lLastEntity)
                bReturnVal = gActiveCAD.SetSelected(lLastEntity, True)
                Select Case iSymDirection
                    Case 0
                        CenterPt.Y = CenterPt.Y - dSymOffset
                    Case 1
                        CenterPt.X = CenterPt.X + dSymOffset
                End Select
                SymListCount = gActiveCAD.GetSymbolDefinitionCount()
                ' Now get first SYNAPSE symbol in list and
                ' count symbols so name will be ok. Is it OK?
                SymName = gActiveCAD.GetFirstSymbolDefName()
                '
                '   Count symbols, so the name will be OK
                '
                For lInStr = 0 To SymListCount - 1
                    ' Triangle also matches the filled triangles' definitions, which use the same
                    ' Triangle prefix.
                    SymPos = InStr(1, SymName, sSymbolPicked, CompareMethod.Text)
                    ' If match, increment symbol counter
                    If SymPos > 0 Then
                        SymCount += 1
                    End If
                    '   Get next symbol definition
                    SymName = gActiveCAD.GetNextSymbolDefName()
                Next lInStr

                SymName = sSymbolPicked & SymCount
                bReturnVal = gActiveCAD.SymbolCreateAutoRefPoint(SymName)
                If bReturnVal Then bReturnVal = gActiveCAD.SetDoNotExplodeDef(SymName, True)
                gActiveCAD.DeSelectAll()
                gActiveCAD.RedrawTool()
                '
            Next lTextPos
        Catch ex As Exception
            Dim cMethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(cMethodName, ex)
        End Try

    End Sub
    ''' <summary>
    ''' Draws iSymCopies triangles shaped like DrawTriangleMarking's plus two inner lines from the
    ''' base corners toward the opposite sides, five lines each, named with the shared Triangle
    ''' prefix.
    ''' </summary>
    Friend Sub DrawFilledTriangleMarking(ByVal dSymLength As Double, ByVal dSymOffset As Double, ByVal iSymCopies As Integer, ByVal iSymDirection As Integer)
        '=========================================================
        '
        '   Draws the filled triangle mark: 3 sides plus 2 inner lines.
        '
        '=========================================================
        Dim dpMidPt As Point2d
        Dim lTextPos As Integer
        Dim lInStr As Integer

        Try
            ' Using Triangle rather than Filled Triangle puts both triangle kinds in one name
            ' series.
            sSymbolPicked = "Triangle"
            '
            '   Center of triangle
            '
            CenterPt.X = gdpP0.X
            CenterPt.Y = gdpP0.Y
            '
            For lTextPos = 0 To iSymCopies - 1
                '
                '   Draw left side
                '
                dpP0.X = CenterPt.X
                dpP0.Y = CenterPt.Y + dSymLength / 2
                dpP1.X = CenterPt.X - dSymLength / 2
                dpP1.Y = CenterPt.Y - dSymLength / 2
                Call AddLineBP(dpP0, dpP1)
                bReturnVal = gActiveCAD.Last(lLastEntity)
                bReturnVal = gActiveCAD.SetCurrentEntity(lLastEntity)
                bReturnVal = gActiveCAD.SetSelected(lLastEntity, True)
                '
                '   Draw right side
                '
                dpP0.X = CenterPt.X
                dpP0.Y = CenterPt.Y + dSymLength / 2
                dpP1.X = CenterPt.X + dSymLength / 2
                dpP1.Y = CenterPt.Y - dSymLength / 2
                Call AddLineBP(dpP0, dpP1)
                bReturnVal = gActiveCAD.Last(lLastEntity)
                bReturnVal = gActiveCAD.SetCurrentEntity(lLastEntity)
                bReturnVal = gActiveCAD.SetSelected(lLastEntity, True)
                '
                '   Draw the bottom
                '
                dpP0.X = CenterPt.X - dSymLength / 2
                dpP0.Y = CenterPt.Y - dSymLength / 2
                dpP1.X = CenterPt.X + dSymLength / 2
                dpP1.Y = CenterPt.Y - dSymLength / 2
                Call AddLineBP(dpP0, dpP1)
                bReturnVal = gActiveCAD.Last(lLastEntity)
                bReturnVal = gActiveCAD.SetCurrentEntity(lLastEntity)
                bReturnVal = gActiveCAD.SetSelected(lLastEntity, True)
                '
                '   Draw bottom (fake bottom)
                '
                dpP0.X = CenterPt.X
                dpP0.Y = CenterPt.Y + dSymLength / 2
                dpP1.X = CenterPt.X + dSymLength / 2
                dpP1.Y = CenterPt.Y - dSymLength / 2
                ' LocateMid is given the apex and the bottom-right corner, and the point it writes
                ' into dpMidPt becomes the far end of a line from the bottom-left corner.
                Call LocateMid(dpP0, dpP1, dpMidPt)
                dpP0.X = CenterPt.X - dSymLength / 2
                dpP0.Y = CenterPt.Y - dSymLength / 2
                Call AddLineBP(dpP0, dpMidPt)
                bReturnVal = gActiveCAD.Last(lLastEntity)
                bReturnVal = gActiveCAD.SetCurrentEntity(lLastEntity)
                bReturnVal = gActiveCAD.SetSelected(lLastEntity, True)
                '
                '   Draw bottom (left side)
                '
                dpP0.X = CenterPt.X
                dpP0.Y = CenterPt.Y + dSymLength / 2
                dpP1.X = CenterPt.X - dSymLength / 2
                dpP1.Y = CenterPt.Y - dSymLength / 2
                ' Same step mirrored: the point from the apex and the bottom-left corner is joined
                ' to the bottom-right corner, so dpP1 is reassigned after LocateMid because the
                ' line starts at that corner.
                Call LocateMid(dpP0, dpP1, dpMidPt)
                dpP1.X = CenterPt.X + dSymLength / 2
                dpP1.Y = CenterPt.Y - dSymLength / 2
                Call AddLineBP(dpP1, dpMidPt)
                bReturnVal = gActiveCAD.Last(lLastEntity)
                bReturnVal = gActiveCAD.SetCurrentEntity(lLastEntity)
                bReturnVal = gActiveCAD.SetSelected(lLastEntity, True)

                Select Case iSymDirection
                    Case 0
                        CenterPt.Y = CenterPt.Y - dSymOffset
                    Case 1
                        CenterPt.X = CenterPt.X + dSymOffset
                End Select
                SymListCount = gActiveCAD.GetSymbolDefinitionCount()
                ' Now get first SYNAPSE symbol in list and
                ' count symbols so name will be ok. Is it OK?
                SymName = gActiveCAD.GetFirstSymbolDefName()
                '
                '   Count symbols, so the name will be OK
                '
                For lInStr = 0 To SymListCount - 1
                    SymPos = InStr(1, SymName, sSymbolPicked, CompareMethod.Text)
                    ' If match, increment symbol counter
                    If SymPos > 0 Then
                        SymCount += 1
                    End If
                    '   Get next symbol definition
                    SymName = gActiveCAD.GetNextSymbolDefName()
                Next lInStr

                SymName = sSymbolPicked & SymCount
                bReturnVal = gActiveCAD.SymbolCreateAutoRefPoint(SymName)
                If bReturnVal Then bReturnVal = gActiveCAD.SetDoNotExplodeDef(SymName, True)
                gActiveCAD.DeSelectAll()
                gActiveCAD.RedrawTool()
                '
            Next lTextPos
        Catch ex As Exception
            Dim cMethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(cMethodName, ex)
        End Try
    End Sub
End Module
