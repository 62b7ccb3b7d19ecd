''' <summary>
''' Fills the video combo box and turns a video title into the full path of its MP4 file. Each
''' Play...Video routine covers one area. It builds that area's folder under gsSystemPath\Movies,
''' matches sMovieName against a fixed set of titles and writes the path into the ByRef sMovieFile.
''' None of them opens, plays or checks for the file, so the caller only receives a path. When no
''' title matches, sMovieFile keeps whatever the caller passed in, so a caller that must detect a
''' miss should pass a known value first. PlayMeasVideo also reads udtGlobal.BodyType to choose a
''' subfolder.
''' </summary>
Module modVideosHelp
    ''' <summary>
    ''' Appends eleven entries to cmbVideos in a fixed order, with the all-videos choice first.
    ''' Existing items are not cleared, so calling this a second time repeats the whole list.
    ''' </summary>
    Friend Sub LoadVideosCombo()

        ' cmbVideos is used through .Properties.Items, so the control must already exist and be
        ' reachable from this module before this runs.
        With cmbVideos
            .Properties.Items.Add("View All Videos")
            .Properties.Items.Add("View Style Manager")
            .Properties.Items.Add("View Line for Line")
            .Properties.Items.Add("View Pattern Design")
            .Properties.Items.Add("View Made to Fit")
            .Properties.Items.Add("View Grading")
            .Properties.Items.Add("View Marker Layout")
            .Properties.Items.Add("View Measurements")
            .Properties.Items.Add("View Pattern Libraries")
            .Properties.Items.Add("View Printing")
            .Properties.Items.Add("View Projects")
        End With

    End Sub
    ''' <summary>
    ''' Maps grading titles to files in Movies\GRD. The numbered file names follow the step order,
    ''' from GRD1SizeRange through GRD4a/GRD4b to GRD9Rotate.
    ''' </summary>
    Friend Sub PlayGRDVideo(sMovieName As String,
                            ByRef sMovieFile As String)

        Dim sDir As String

        ' gsSystemPath is joined directly to a literal that starts with a backslash, so it is
        ' expected without a trailing separator. For example, a root of C:\App gives
        ' C:\App\Movies\GRD\.
        sDir = gsSystemPath & "\Movies\GRD\"

        ' Select Case compares the whole string. A title is not trimmed or partly matched, so it
        ' must equal one of the listed texts.
        Select Case sMovieName
            Case "Introduction", "Grading"
                sMovieFile = sDir & "GRDIntro.mp4"
            ' These two titles do not use sDir. They point into the MTF folder and return the same
            ' paths that PlayMTFVideo builds for the same titles.
            Case "Determining Body Side"
                sMovieFile = gsSystemPath & "\Movies\MTF\BodySide.mp4"
            Case "Closing Boundaries"
                sMovieFile = gsSystemPath & "\Movies\MTF\Boundaries.mp4"
            Case "Create Size Range"
                sMovieFile = sDir & "GRD1SizeRange.mp4"
            Case "Measurement Size Table"
                sMovieFile = sDir & "GRD2SizeTable.mp4"
            Case "Coordinate Rule Table"
                sMovieFile = sDir & "GRD3RuleTable.mp4"
            Case "Attach Tags"
                sMovieFile = sDir & "GRD4aAttachTags.mp4"
            Case "Attach Grade Rules"
                sMovieFile = sDir & "GRD4bAttachRules.mp4"
            Case "Grade Style"
                sMovieFile = sDir & "GRD5Grade.mp4"
            Case "Add Labels"
                sMovieFile = sDir & "GRD6Labels.mp4"
            Case "Point Grade"
                sMovieFile = sDir & "GRD7PointGrade.mp4"
            Case "Find Coordinates"
                sMovieFile = sDir & "GRD8Find.mp4"
            Case "Rotate Patterns"
                sMovieFile = sDir & "GRD9Rotate.mp4"
        End Select

    End Sub
    ''' <summary>
    ''' Resolves the introduction and three numbered steps in Movies\LFL. The number and colon are
    ''' part of the title text, so "2: Add Specifications" matches but "Add Specifications" leaves
    ''' sMovieFile unchanged.
    ''' </summary>
    Friend Sub PlayLFLVideo(sMovieName As String,
                            ByRef sMovieFile As String)

        Dim sDir As String

        sDir = gsSystemPath & "\Movies\LFL\"

        Select Case sMovieName
            Case "Introduction", "Line for Line"
                sMovieFile = sDir & "LFLIntro.mp4"
            Case "1: Create Technical Drawing"
                sMovieFile = sDir & "LFL1Create.mp4"
            Case "2: Add Specifications"
                sMovieFile = sDir & "LFL2Specs.mp4"
            Case "3: Edit Technical Images"
                sMovieFile = sDir & "LFL3Edit.mp4"

        End Select

    End Sub
    ''' <summary>
    ''' This area has a single file, and both accepted titles return LibStyles.mp4. Any other title
    ''' leaves sMovieFile as passed.
    ''' </summary>
    Friend Sub PlayLIBVideo(sMovieName As String,
                            ByRef sMovieFile As String)

        Dim sDir As String

        sDir = gsSystemPath & "\Movies\LIB\"

        Select Case sMovieName
            Case "Pattern Libraries", "Introduction"
                sMovieFile = sDir & "LibStyles.mp4"
        End Select

    End Sub
    Friend Sub PlayLYTVideo(sMovieName As String,
                            ByRef sMovieFile As String)

        Dim sDir As String

        sDir = gsSystemPath & "\Movies\LYT\"

        Select Case sMovieName
            Case "Introduction", "Marker Layout"
                sMovieFile = sDir & "LYTIntro.mp4"
            ' Two wordings alias the project video, so either one selects LYTProject.mp4.
            Case "Create Marker Layout", "Marker Layout Project"
                sMovieFile = sDir & "LYTProject.mp4"
        End Select

    End Sub
    ''' <summary>
    ''' BodySide.mp4 and Boundaries.mp4 resolved here are the same paths that PlayGRDVideo produces
    ''' for "Determining Body Side" and "Closing Boundaries".
    ''' </summary>
    Friend Sub PlayMTFVideo(sMovieName As String,
                            ByRef sMovieFile As String)

        Dim sDir As String

        sDir = gsSystemPath & "\Movies\MTF\"

        Select Case sMovieName
            Case "Introduction", "Made to Fit"
                sMovieFile = sDir & "MTFIntro.mp4"
            Case "Determining Body Side"
                sMovieFile = sDir & "BodySide.mp4"
            Case "Closing Boundaries"
                sMovieFile = sDir & "Boundaries.mp4"
            Case "Attach Tags"
                sMovieFile = sDir & "MTF1AttachTags.mp4"
            Case "Alter Style"
                sMovieFile = sDir & "MTF2AlterPatterns.mp4"
        End Select

    End Sub
    ''' <summary>
    ''' Holds the largest table. Tool videos sit directly in Movies\PDS, while the thirteen numbered
    ''' project steps live in its Project subfolder.
    ''' </summary>
    Friend Sub PlayPDSVideo(sMovieName As String,
                            ByRef sMovieFile As String)

        Dim sDir As String

        sDir = gsSystemPath & "\Movies\PDS\"

        Select Case sMovieName
            Case "Introduction", "Pattern Design"
                sMovieFile = sDir & "PDSIntro.mp4"
            Case "Navigating Pattern Design"
                sMovieFile = sDir & "PDSNav.mp4"
            Case "Trace Digital Patterns"
                sMovieFile = sDir & "TracingPatterns.mp4"
            Case "Draft Facings"
                sMovieFile = sDir & "DraftFacings.mp4"
            Case "Point Types"
                sMovieFile = sDir & "Points.mp4"
            Case "Clicking/Snapping"
                sMovieFile = sDir & "ClickSnap.mp4"
            Case "Select Objects"
                sMovieFile = sDir & "Select.mp4"
            Case "Move Objects"
                sMovieFile = sDir & "MovingObjects.mp4"
            Case "Zooms"
                sMovieFile = sDir & "Zooms.mp4"
            Case "Group Objects"
                sMovieFile = sDir & "GroupObjects.mp4"
            Case "Calculate and Scale"
                sMovieFile = sDir & "CalcScale.mp4"
            Case "Draw Lines"
                sMovieFile = sDir & "Lines.mp4"
            Case "Draw Arcs"
                sMovieFile = sDir & "Arcs.mp4"
            Case "Draw Circles"
                sMovieFile = sDir & "Circles.mp4"
            Case "Draw Rectangles"
                sMovieFile = sDir & "Rectangles.mp4"
            Case "Draw Text"
                sMovieFile = sDir & "Text.mp4"
            Case "Dart Transfer"
                sMovieFile = sDir & "DartTransfer.mp4"
            Case "Slash/Spread"
                sMovieFile = sDir & "SlashSpread.mp4"
            Case "Slash/Pivot"
                sMovieFile = sDir & "SlashPivot.mp4"
            Case "True Dart"
                sMovieFile = sDir & "TrueDart.mp4"
            Case "Move Dart Point"
                sMovieFile = sDir & "MoveDartPoint.mp4"
            Case "Align Objects"
                sMovieFile = sDir & "Align.mp4"
            Case "Copy Objects"
                sMovieFile = sDir & "Copy.mp4"
            Case "Intersect"
                sMovieFile = sDir & "Intersect.mp4"
            Case "Locate Points"
                sMovieFile = sDir & "LocatePoints.mp4"
            Case "Mirror Objects"
                sMovieFile = sDir & "Mirror.mp4"
            Case "Move Points"
                sMovieFile = sDir & "MovePoints.mp4"
            Case "Offset Objects"
                sMovieFile = sDir & "Offset.mp4"
            Case "Rotate by Angle"
                sMovieFile = sDir & "RotateAngle.mp4"
            Case "Rotate by Units"
                sMovieFile = sDir & "RotateUnits.mp4"
            Case "Scale Objects"
                sMovieFile = sDir & "Scale.mp4"
            Case "Scissors"
                sMovieFile = sDir & "Scissors.mp4"
            Case "Segment Objects"
                sMovieFile = sDir & "Segment.mp4"
            Case "Square Line"
                sMovieFile = sDir & "SquareLine.mp4"
            Case "Measure Tools"
                sMovieFile = sDir & "Measure.mp4"
            ' From here the titles belong to the project series and add "Project\" to sDir. For
            ' example, "Draft Slopers" gives gsSystemPath &
            ' "\Movies\PDS\Project\PDS1DraftSlopers.mp4". "Transfer Darts" and "True Darts" are
            ' separate titles from the tool titles "Dart Transfer" and "True Dart" above, so each
            ' pair selects different files.
            Case "Draft Slopers"
                sMovieFile = sDir & "Project\" & "PDS1DraftSlopers.mp4"
            Case "Grade Reference Lines"
                sMovieFile = sDir & "Project\" & "PDS2GradeRefLine.mp4"
            Case "Transfer Darts"
                sMovieFile = sDir & "Project\" & "PDS3DartTransfer.mp4"
            Case "Redraw Waist and Hem"
                sMovieFile = sDir & "Project\" & "PDS4RedrawWaist.mp4"
            Case "True Darts"
                sMovieFile = sDir & "Project\" & "PDS5TrueDart.mp4"
            Case "Draw Waistband"
                sMovieFile = sDir & "Project\" & "PDS6DrawWaistband.mp4"
            Case "Add Seam Allowances"
                sMovieFile = sDir & "Project\" & "PDS7AddSeams.mp4"
            Case "Waistband Extension"
                sMovieFile = sDir & "Project\" & "PDS8WaistbandExtension.mp4"
            Case "Add Notches"
                sMovieFile = sDir & "Project\" & "PDS9AddNotches.mp4"
            Case "Remove Sew Lines"
                sMovieFile = sDir & "Project\" & "PDS10RemoveSewLines.mp4"
            Case "Add Drill Holes"
                sMovieFile = sDir & "Project\" & "PDS11DrillHoles.mp4"
            Case "Add Grainlines"
                sMovieFile = sDir & "Project\" & "PDS12Grainlines.mp4"
            Case "Print Patterns"
                sMovieFile = sDir & "Project\" & "PDS13PrintPatterns.mp4"

        End Select

    End Sub
    ''' <summary>
    ''' The folder here is Movies\PRINT. This table has no "Introduction" case, so that title leaves
    ''' sMovieFile as passed.
    ''' </summary>
    Friend Sub PlayPRNVideo(sMovieName As String,
                            ByRef sMovieFile As String)

        Dim sDir As String

        sDir = gsSystemPath & "\Movies\PRINT\"

        Select Case sMovieName
            Case "Printer Setup"
                sMovieFile = sDir & "PRNPrintSetup.mp4"
            Case "Printing Patterns"
                sMovieFile = sDir & "PRNPrintPatterns.mp4"
            Case "Assemble Patterns"
                sMovieFile = sDir & "PRNAssemble.mp4"
            Case "Projector Printing"
                sMovieFile = sDir & "PRNProjectorPrinting.mp4"
            Case "Custom Paper Sizes"
                sMovieFile = sDir & "PRNPaperSizes.mp4"
        End Select

    End Sub
    Friend Sub PlaySpecVideo(sMovieName As String,
                         ByRef sMovieFile As String)

        Dim sDir As String

        sDir = gsSystemPath & "\Movies\SPECS\"

        ' Each Case accepts two titles, and either title of a pair takes the same branch.
        Select Case sMovieName
            Case "Introduction", "Specfications"
                sMovieFile = sDir & ".mp4"
            Case "Create Spec Table", "Specifications Project"
                sMovieFile = sDir & ".mp4"
        End Select

    End Sub
    ''' <summary>
    ''' Both the introduction title and "Style Manager" select CameoIntro.mp4. The three numbered SM
    ''' files follow the creation steps in order.
    ''' </summary>
    Friend Sub PlayStyleMgrVideo(sMovieName As String,
                         ByRef sMovieFile As String)

        Dim sDir As String

        sDir = gsSystemPath & "\Movies\StyleMgr\"

        Select Case sMovieName
            Case "Introduction", "Style Manager"
                sMovieFile = sDir & "CameoIntro.mp4"
            Case "Create Style Sheet"
                sMovieFile = sDir & "SM1StyleSheet.mp4"
            Case "Create Pattern Sheet"
                sMovieFile = sDir & "SM2PatternSheet.mp4"
            Case "Create Material Record"
                sMovieFile = sDir & "SM3AddMaterials.mp4"
        End Select

    End Sub
    ''' <summary>
    ''' The folder depends on global state, so udtGlobal.BodyType must be set before the call. It
    ''' picks the body subfolder for every title except the introduction.
    ''' </summary>
    Friend Sub PlayMeasVideo(sMovieName As String,
                             ByRef sMovieFile As String)

        Dim sDir As String

        sDir = gsSystemPath & "\Movies\Measures\"
        ' A value of 2 selects Children and 1 selects Men, and any other value falls to Women. For
        ' example, BodyType 1 with "Waist Circumference" gives gsSystemPath &
        ' "\Movies\Measures\Men\Waist.mp4".
        Select Case udtGlobal.BodyType
            Case 2
                sDir = sDir & "Children\"
            Case 1
                sDir = sDir & "Men\"
            Case Else
                sDir = sDir & "Women\"
        End Select

        Select Case sMovieName
            ' The introduction ignores the body subfolder and is read from Measures itself, so all
            ' body types share it.
            Case "Introduction", "Measurements"
                sMovieFile = gsSystemPath & "\Movies\Measures\IntroMeasures.mp4"
            Case "Marking the Body"
                sMovieFile = sDir & "MarkBody.mp4"
            Case "Locating the Waistline"
                sMovieFile = sDir & "LocateWaist.mp4"
            Case "Chest Circumference"
                sMovieFile = sDir & "Chest.mp4"
            Case "Center Back Length"
                sMovieFile = sDir & "Cb.mp4"
            Case "Back Shoulder Width"
                sMovieFile = sDir & "BWidth.mp4"
            Case "Back Shoulder Slope"
                sMovieFile = sDir & "BSlope.mp4"
            Case "Neck Circumference"
                sMovieFile = sDir & "Neck.mp4"
            Case "Waist Circumference"
                sMovieFile = sDir & "Waist.mp4"
            Case "Hip Circumference"
                sMovieFile = sDir & "Hip.mp4"
            Case "Crotch Length"
                sMovieFile = sDir & "CrotchLength.mp4"
            Case "Shoulder to Wrist"
                sMovieFile = sDir & "Shwrist.mp4"
            Case "Bicep Circumference"
                sMovieFile = sDir & "Bicep.mp4"
            Case "Height"
                sMovieFile = sDir & "Height.mp4"
            ' The bust and bra titles resolve like the rest, so with BodyType 1 or 2 they point
            ' into the Men or Children subfolder as well.
            Case "Bust Depth"
                sMovieFile = sDir & "BustDepth.mp4"
            Case "Bust Point"
                sMovieFile = sDir & "BustPt.mp4"
            Case "Bra Cup Size"
                sMovieFile = sDir & "BraSize.mp4"
            Case "Bra Bust Circumference"
                sMovieFile = sDir & "BraBust.mp4"
            Case "Bra Bust Point"
                sMovieFile = sDir & "BraBustPt.mp4"
            Case "Bust Mound"
                sMovieFile = sDir & "BustMound.mp4"
            Case "Bust Curve"
                sMovieFile = sDir & "BustCurve.mp4"
            Case "Bust Radius"
                sMovieFile = sDir & "BustRadius.mp4"
        End Select

    End Sub

End Module
