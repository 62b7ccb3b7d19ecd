' Builds one pattern file per garment component, merges those files into one combined drawing,
' removes very short entities, loads symbol definitions, and prints or reprints the result.
' CreatePatternFiles draws each piece into its own CAD control, saves it as a fixed-name .pat file
' under gsSystemPath\Contents, and sets a gb...File flag when the save reports success. OpenStyle
' reads those flags to decide which files to merge into CADAll, placing each one past the extent
' of what is already there. LoadDrawingSymbolFiles loads the garment type's symbol definitions
' into CAD2 and CAD3 and then calls that type's drawing loader. The routines take almost no
' parameters and share state through module globals such as giGarmentType, udtStyle,
' giComponentFlag and gActiveCAD. Exceptions are caught and passed to the GeneralError handlers
' rather than thrown to the caller.
Option Strict Off
Option Explicit On

Imports CADEngine.NET
Imports BriroRia.modLIBGlobals
Imports BriroRia.modStructures
Imports BriroRia.modGlobalControls
Imports BriroRia.modErrorCodes
Imports System.IO
Imports System.Reflection

''' <summary>
''' Every member is Friend, so the whole assembly can call it. Apart from RePrintStyle's file name,
''' each routine reads and writes shared globals instead of taking arguments, so the values of
''' giGarmentType, udtStyle and the gb...File flags at call time decide what happens.
''' </summary>
Module modShowAllPatterns

    '==================================================================================================
    '   Module      :   modShowAllPatterns
    '   DateTime    :   7/2/2010 10:33:46 AM
    '   Module      :   CAMEO (Command And Management of Extended Operations) 
    '   Function    :   Creates the individual CADs for each component
    '   Parameters  :   (None)
    '
    '==================================================================================================
    Friend Sub CreatePatternFiles()

        ' bResult takes each SaveLAS return value in turn. A component's flag is set only when its
        ' save returns True. Nothing here sets a flag back to False, so a failed save leaves the
        ' flag at its earlier value, and OpenStyle merges or skips that piece according to that
        ' value.
        Dim bResult As Boolean

        ' The whole dispatch sits in one Try block. An exception in any draw or save stops every
        ' later component, but files already written and flags already set stay as they are.
        Try
            With udtStyle

                ' Dispatch on the garment type. Each branch first draws and saves its main piece:
                ' the torso, or the lower piece for pants and skirts. It then adds sleeve, collar,
                ' pocket, skirt and facing files only where the style calls for them. A garment
                ' type that matches no Case writes no files and sets no flags.
                Select Case giGarmentType
                    '------------------------------------------------------------------------------------------------
                    '	  ACCESSORIES
                    '------------------------------------------------------------------------------------------------
                    Case accessories
                        ' The draw routines take no arguments, so the component kind and target
                        ' control reach them only through giComponentFlag and gActiveCAD. Both are
                        ' assigned before each draw call throughout this routine, and that order
                        ' has to stay.
                        giComponentFlag = TORSO_COMPONENT
                        gActiveCAD = CADTorso
                        DrawAccessories()

                        'Make Torso  Drawing file
                        CreateBlocks(gActiveCAD)
                        ' Each component is saved under a fixed name below gsSystemPath\Contents,
                        ' so every run overwrites the previous run's files. OpenStyle rebuilds
                        ' exactly the same paths, so a rename must be made in both routines.
                        bResult = CADTorso.SaveLAS(gsSystemPath & "\Contents\" & "Torso.pat")
                        If bResult Then gbTorsoFile = True

                        ' Do we have a pocket
                        If udtStyle.Pocket1 > 0 Or udtStyle.Pocket5 > 0 Then

                            ' Accessories test only Pocket1 and Pocket5. The other garment types
                            ' with pockets test nine pocket fields. A value above zero in either
                            ' field is enough for a pocket file.
                            gActiveCAD = CADPocket
                            ' Pocket files are saved straight after DrawPocket, with no
                            ' CreateBlocks call. This holds in this branch and in every other
                            ' branch that makes pockets, unlike torso, sleeve, collar, lower and
                            ' facing files.
                            DrawPocket()

                            'Make Pocket Drawing file
                            bResult = CADPocket.SaveLAS(gsSystemPath & "\Contents\" & "Pocket.pat")
                            If bResult Then gbPocketFile = True

                        End If

                        '------------------------------------------------------------------------------------------------
                        '	  SLOPER
                        '------------------------------------------------------------------------------------------------
                    Case sloper
                        ' Slopers produce only a torso file. This branch never consults the
                        ' sleeve, collar, pocket and facing fields of udtStyle.
                        giComponentFlag = TORSO_COMPONENT
                        gActiveCAD = CADTorso
                        DrawSlopers()

                        'Make Torso  Drawing file
                        CreateBlocks(gActiveCAD)
                        bResult = CADTorso.SaveLAS(gsSystemPath & "\Contents\" & "Torso.pat")
                        If bResult Then gbTorsoFile = True

                        '------------------------------------------------------------------------------------------------
                        '	  BLOUSE
                        '------------------------------------------------------------------------------------------------
                    Case blouse

                        ' A blouse is built in the order torso, sleeve, collar, pockets, facing.
                        ' The active control changes before each piece. At the end the torso flag
                        ' and control are restored, so the shared globals finish in the same state
                        ' as after a sloper run.
                        giComponentFlag = TORSO_COMPONENT
                        gActiveCAD = CADTorso
                        DrawBlouse()
                        '* Create the blocks in the CAD.
                        CreateBlocks(gActiveCAD)

                        'Make Torso  Drawing file
                        bResult = CADTorso.SaveLAS(gsSystemPath & "\Contents\" & "Torso.pat")
                        If bResult Then gbTorsoFile = True

                        ' Set-in, kimono and drop-shoulder sleeves get no separate sleeve file.
                        ' Cuffed and bishop sleeves always get one. DrawSleeveCuff runs only when
                        ' SleeveCuff is above zero, but CreateBlocks and the save run either way,
                        ' on whatever CADSleeve holds.
                        Select Case udtStyle.SleeveStyle
                            Case set_in, kimono, drop_shoulder
                                'do nothing for sleeve pattern files
                            Case cuffed_sleeve, bishop
                                gActiveCAD = CADSleeve
                                If udtStyle.SleeveCuff > 0 Then
                                    DrawSleeveCuff()
                                End If
                                'Draw Sleeve 
                                CreateBlocks(gActiveCAD)

                                'Make Sleeve Drawing file
                                bResult = CADSleeve.SaveLAS(gsSystemPath & "\Contents\" & "Sleeve.pat")
                                If bResult Then gbSleeveFile = True
                            Case Else
                                ' Any other sleeve style gets a drawn sleeve only when SleeveStyle
                                ' is above zero and gbComboFacing is False. A SleeveStyle of zero
                                ' or less, or a combined facing, leaves this branch without a
                                ' sleeve file.
                                If udtStyle.SleeveStyle > 0 And Not gbComboFacing Then
                                    gActiveCAD = CADSleeve
                                    DrawSleeve()
                                    'Draw Sleeve 
                                    CreateBlocks(gActiveCAD)

                                    'Make Sleeve Drawing file
                                    bResult = CADSleeve.SaveLAS(gsSystemPath & "\Contents\" & "Sleeve.pat")
                                    If bResult Then gbSleeveFile = True
                                End If
                        End Select

                        ' A collar file is made for every CollarStyle value except no_collar.
                        ' Interpreting the particular style is left to DrawCollar.
                        If udtStyle.CollarStyle <> no_collar Then

                            gActiveCAD = CADCollar
                            DrawCollar()

                            'Make Collar Drawing file
                            CreateBlocks(gActiveCAD)
                            bResult = CADCollar.SaveLAS(gsSystemPath & "\Contents\" & "Collar.pat")
                            If bResult Then gbCollarFile = True

                        End If

                        ' Any one of the nine pocket fields above zero is enough. A single pocket
                        ' file then covers all of them, and which pockets it contains is left to
                        ' DrawPocket.
                        If udtStyle.Pocket1 > 0 Or udtStyle.Pocket2 > 0 Or udtStyle.Pocket3 > 0 Or _
                           udtStyle.Pocket4 > 0 Or udtStyle.Pocket5 > 0 Or udtStyle.Pocket6 > 0 Or _
                           udtStyle.Pocket7 > 0 Or udtStyle.Pocket8 > 0 Or udtStyle.LPocket > 0 Then

                            gActiveCAD = CADPocket
                            DrawPocket()

                            'Make Pocket Drawing file
                            bResult = CADPocket.SaveLAS(gsSystemPath & "\Contents\" & "Pocket.pat")
                            If bResult Then gbPocketFile = True

                        End If

                        ' Facings are flagged as FACING_COMPONENT and drawn into CADFacing. The
                        ' front neckline decides which facing routine runs, or whether any runs.
                        giComponentFlag = FACING_COMPONENT

                        gActiveCAD = CADFacing

                        Select Case udtStyle.FNeckline
                            ' Vee and scoop front necklines produce no facing file in this branch.
                            Case vee_neck, scoop_neck
                                'do nothing for facing pattern files
                            Case selvage
                                ' A selvage front neckline uses the back-neckline facing routine
                                ' rather than DrawFacing.
                                BackNecklineFacings()
                                CreateBlocks(gActiveCAD)

                                'Make Facing pattern file
                                bResult = CADFacing.SaveLAS(gsSystemPath & "\Contents\" & "Facing.pat")
                                If bResult Then gbFacingFile = True

                            ' Collar here is a neckline value compared with FNeckline, separate
                            ' from the CollarStyle test above. This neckline uses the band-neck
                            ' facing routine.
                            Case Collar
                                BandNeckFacing()
                                CreateBlocks(gActiveCAD)

                                'Make Facing pattern file
                                bResult = CADFacing.SaveLAS(gsSystemPath & "\Contents\" & "Facing.pat")
                                If bResult Then gbFacingFile = True

                            Case bow_tie
                                ' With a bow-tie front, a facing is drawn only when the back
                                ' neckline is neither selvage nor selvage1. Otherwise no facing
                                ' file is written and gbFacingFile stays as it was.
                                If udtStyle.BNeckline <> selvage And udtStyle.BNeckline <> selvage1 Then
                                    BackNecklineFacings()
                                    CreateBlocks(gActiveCAD)

                                    'Make Facing pattern file
                                    bResult = CADFacing.SaveLAS(gsSystemPath & "\Contents\" & "Facing.pat")
                                    If bResult Then gbFacingFile = True
                                End If
                            Case Else
                                ' Every remaining front neckline gets DrawFacing, except when
                                ' UClosure equals 7. That value suppresses the facing file.
                                If Not (udtStyle.UClosure = 7) Then
                                    DrawFacing()
                                    CreateBlocks(gActiveCAD)

                                    'Make Facing pattern file
                                    bResult = CADFacing.SaveLAS(gsSystemPath & "\Contents\" & "Facing.pat")
                                    If bResult Then gbFacingFile = True
                                End If
                        End Select

                        ' The torso flag and control are restored before leaving the branch, so
                        ' code that reads gActiveCAD afterwards sees CADTorso again.
                        giComponentFlag = TORSO_COMPONENT
                        gActiveCAD = CADTorso


                        '------------------------------------------------------------------------------------------------
                        '	  DRESS BODICE
                        '------------------------------------------------------------------------------------------------
                    Case dress_body
                        ' A dress bodice follows the blouse order but adds a skirt piece in
                        ' CADLower between the collar and the pockets.
                        giComponentFlag = TORSO_COMPONENT
                        gActiveCAD = CADTorso
                        DrawDressBodice()

                        'Make Torso  Drawing file
                        CreateBlocks(gActiveCAD)
                        bResult = CADTorso.SaveLAS(gsSystemPath & "\Contents\" & "Torso.pat")
                        If bResult Then gbTorsoFile = True


                        '* Draw the sleeve.
                        Select Case udtStyle.SleeveStyle
                            ' The sleeve selection matches the blouse branch. Set-in, kimono and
                            ' drop-shoulder get no file, cuffed and bishop always get one, and
                            ' other styles get a conditional DrawSleeve.
                            Case set_in, kimono, drop_shoulder
                                'do nothing for sleeve pattern files
                            Case cuffed_sleeve, bishop
                                gActiveCAD = CADSleeve
                                If udtStyle.SleeveCuff > 0 Then

                                    DrawSleeveCuff()

                                End If
                                'Draw Sleeve 
                                CreateBlocks(gActiveCAD)

                                'Make Sleeve Drawing file
                                bResult = CADSleeve.SaveLAS(gsSystemPath & "\Contents\" & "Sleeve.pat")
                                If bResult Then gbSleeveFile = True

                            Case Else
                                If udtStyle.SleeveStyle > 0 And Not gbComboFacing Then

                                    gActiveCAD = CADSleeve
                                    DrawSleeve()
                                    'Draw Sleeve 
                                    CreateBlocks(gActiveCAD)

                                    'Make Sleeve Drawing file
                                    bResult = CADSleeve.SaveLAS(gsSystemPath & "\Contents\" & "Sleeve.pat")
                                    If bResult Then gbSleeveFile = True
                                End If
                        End Select

                        '* Draw the collar.
                        If udtStyle.CollarStyle <> no_collar Then

                            ' This branch sets giComponentFlag to the literal 2 before the collar
                            ' and to 5 before the skirt. Neither value is restored before the
                            ' pocket step, so DrawPocket runs with whichever of these was assigned
                            ' last, or with TORSO_COMPONENT if neither step ran.
                            giComponentFlag = 2
                            gActiveCAD = CADCollar
                            DrawCollar()

                            'Make Collar Drawing file
                            CreateBlocks(gActiveCAD)
                            bResult = CADCollar.SaveLAS(gsSystemPath & "\Contents\" & "Collar.pat")
                            If bResult Then gbCollarFile = True

                        End If

                        '* Draw the skirt.
                        If udtStyle.ULength <> 0 Then
                            ' The skirt is drawn only when ULength is nonzero. With a ULength of 0
                            ' this branch writes no Lower.pat, and OpenStyle merges a lower piece
                            ' only if gbLowerFile was already set.
                            giComponentFlag = 5
                            gActiveCAD = CADLower
                            DrawDressSkirt()

                            'Make Lower  Drawing file
                            CreateBlocks(gActiveCAD)
                            bResult = CADLower.SaveLAS(gsSystemPath & "\Contents\" & "Lower.pat")
                            If bResult Then gbLowerFile = True
                        End If

                        If udtStyle.Pocket1 > 0 Or udtStyle.Pocket2 > 0 Or udtStyle.Pocket3 > 0 Or udtStyle.Pocket4 > 0 Or udtStyle.Pocket5 > 0 Or _
                             udtStyle.Pocket6 > 0 Or udtStyle.Pocket7 > 0 Or udtStyle.Pocket8 > 0 Or udtStyle.LPocket > 0 Then

                            gActiveCAD = CADPocket
                            DrawPocket()

                            'Make Pocket Drawing file
                            bResult = CADPocket.SaveLAS(gsSystemPath & "\Contents\" & "Pocket.pat")
                            If bResult Then gbPocketFile = True

                        End If


                        ' Dress facings follow the same neckline rules as blouses. Some cases here
                        ' also test IsDrawingEmpty, so an empty facing drawing writes no file and
                        ' leaves gbFacingFile unchanged.
                        giComponentFlag = FACING_COMPONENT

                        gActiveCAD = CADFacing

                        Select Case udtStyle.FNeckline
                            Case vee_neck, scoop_neck
                                'do nothing for facing pattern files
                            Case selvage
                                BackNecklineFacings()
                                CreateBlocks(gActiveCAD)

                                ' For selvage, CreateBlocks runs before the emptiness test. In the
                                ' Collar and Else cases the test comes first, so blocks are made
                                ' only for a non-empty drawing. The bow-tie case saves without any
                                ' test.
                                If Not (gActiveCAD.IsDrawingEmpty) Then
                                    'Make Facing pattern file
                                    bResult = CADFacing.SaveLAS(gsSystemPath & "\Contents\" & "Facing.pat")
                                    If bResult Then gbFacingFile = True
                                End If

                            Case Collar
                                BandNeckFacing()
                                If Not (gActiveCAD.IsDrawingEmpty) Then
                                    CreateBlocks(gActiveCAD)

                                    'Make Facing pattern file
                                    bResult = CADFacing.SaveLAS(gsSystemPath & "\Contents\" & "Facing.pat")
                                    If bResult Then gbFacingFile = True
                                End If

                            Case bow_tie
                                If udtStyle.BNeckline <> selvage And udtStyle.BNeckline <> selvage1 Then
                                    BackNecklineFacings()
                                    CreateBlocks(gActiveCAD)

                                    'Make Facing pattern file
                                    bResult = CADFacing.SaveLAS(gsSystemPath & "\Contents\" & "Facing.pat")
                                    If bResult Then gbFacingFile = True
                                End If
                            Case Else
                                If Not (udtStyle.UClosure = 7) Then
                                    DrawFacing()
                                    If Not gActiveCAD.IsDrawingEmpty Then
                                        CreateBlocks(gActiveCAD)

                                        'Make Facing pattern file
                                        bResult = CADFacing.SaveLAS(gsSystemPath & "\Contents\" & "Facing.pat")
                                        If bResult Then gbFacingFile = True
                                    End If
                                End If
                        End Select

                        ' As in the blouse branch, the dress branch ends with TORSO_COMPONENT and
                        ' CADTorso active again.
                        giComponentFlag = TORSO_COMPONENT
                        gActiveCAD = CADTorso

                        '------------------------------------------------------------------------------------------------
                        '	  JACKET
                        '------------------------------------------------------------------------------------------------
                    Case jacket
                        ' Jackets follow the blouse order. The only difference is a style-name
                        ' override inside the sleeve selection.
                        giComponentFlag = TORSO_COMPONENT
                        gActiveCAD = CADTorso
                        DrawJacket()

                        'Make Torso  Drawing file
                        CreateBlocks(gActiveCAD)
                        bResult = CADTorso.SaveLAS(gsSystemPath & "\Contents\" & "Torso.pat")
                        If bResult Then gbTorsoFile = True
                        Select Case udtStyle.SleeveStyle
                            Case set_in, kimono, drop_shoulder
                                'do nothing for sleeve pattern files
                            Case cuffed_sleeve, bishop
                                gActiveCAD = CADSleeve
                                If udtStyle.SleeveCuff > 0 Then

                                    DrawSleeveCuff()

                                End If
                                'Draw Sleeve 
                                CreateBlocks(gActiveCAD)

                                'Make Sleeve Drawing file
                                bResult = CADSleeve.SaveLAS(gsSystemPath & "\Contents\" & "Sleeve.pat")
                                If bResult Then gbSleeveFile = True

                            Case Else
                                ' For sleeve styles outside the listed ones, the style text is
                                ' checked first. A Warm Up jacket always gets a sleeve file
                                ' through the cuff path, without the SleeveStyle and gbComboFacing
                                ' test. Any other style name falls back to DrawSleeve under that
                                ' test. The match is on the exact text in udtStyleText.UStyle.
                                Select Case udtStyleText.UStyle
                                    Case "Warm Up"
                                        gActiveCAD = CADSleeve

                                        If udtStyle.SleeveCuff > 0 Then

                                            DrawSleeveCuff()

                                        End If
                                        'Draw Sleeve 
                                        CreateBlocks(gActiveCAD)

                                        'Make Sleeve Drawing file
                                        bResult = CADSleeve.SaveLAS(gsSystemPath & "\Contents\" & "Sleeve.pat")
                                        If bResult Then gbSleeveFile = True
                                    Case Else
                                        If udtStyle.SleeveStyle > 0 And Not gbComboFacing Then

                                            gActiveCAD = CADSleeve
                                            DrawSleeve()
                                            'Draw Sleeve 
                                            CreateBlocks(gActiveCAD)

                                            'Make Sleeve Drawing file
                                            bResult = CADSleeve.SaveLAS(gsSystemPath & "\Contents\" & "Sleeve.pat")
                                            If bResult Then gbSleeveFile = True
                                        End If
                                End Select


                        End Select

                        If udtStyle.CollarStyle <> no_collar Then

                            gActiveCAD = CADCollar
                            DrawCollar()

                            'Make Collar Drawing file
                            CreateBlocks(gActiveCAD)
                            bResult = CADCollar.SaveLAS(gsSystemPath & "\Contents\" & "Collar.pat")
                            If bResult Then gbCollarFile = True

                        End If

                        If udtStyle.Pocket1 > 0 Or udtStyle.Pocket2 > 0 Or udtStyle.Pocket3 > 0 Or _
                           udtStyle.Pocket4 > 0 Or udtStyle.Pocket5 > 0 Or udtStyle.Pocket6 > 0 Or _
                           udtStyle.Pocket7 > 0 Or udtStyle.Pocket8 > 0 Or udtStyle.LPocket > 0 Then

                            gActiveCAD = CADPocket
                            DrawPocket()

                            'Make Pocket Drawing file
                            bResult = CADPocket.SaveLAS(gsSystemPath & "\Contents\" & "Pocket.pat")
                            If bResult Then gbPocketFile = True

                        End If


                        ' Jacket facings repeat the blouse rules, without the emptiness checks
                        ' used in the dress branch.
                        giComponentFlag = FACING_COMPONENT

                        gActiveCAD = CADFacing

                        Select Case udtStyle.FNeckline
                            Case vee_neck, scoop_neck
                                'do nothing for facing pattern files
                            Case selvage
                                BackNecklineFacings()
                                CreateBlocks(gActiveCAD)

                                'Make Facing pattern file
                                bResult = CADFacing.SaveLAS(gsSystemPath & "\Contents\" & "Facing.pat")
                                If bResult Then gbFacingFile = True

                            Case Collar
                                BandNeckFacing()
                                CreateBlocks(gActiveCAD)

                                'Make Facing pattern file
                                bResult = CADFacing.SaveLAS(gsSystemPath & "\Contents\" & "Facing.pat")
                                If bResult Then gbFacingFile = True

                            Case bow_tie
                                If udtStyle.BNeckline <> selvage And udtStyle.BNeckline <> selvage1 Then
                                    BackNecklineFacings()
                                    CreateBlocks(gActiveCAD)

                                    'Make Facing pattern file
                                    bResult = CADFacing.SaveLAS(gsSystemPath & "\Contents\" & "Facing.pat")
                                    If bResult Then gbFacingFile = True
                                End If
                            Case Else
                                If Not (udtStyle.UClosure = 7) Then
                                    DrawFacing()
                                    CreateBlocks(gActiveCAD)

                                    'Make Facing pattern file
                                    bResult = CADFacing.SaveLAS(gsSystemPath & "\Contents\" & "Facing.pat")
                                    If bResult Then gbFacingFile = True
                                End If
                        End Select

                        giComponentFlag = TORSO_COMPONENT
                        gActiveCAD = CADTorso

                        '------------------------------------------------------------------------------------------------
                        '	  JUMPSUIT
                        '------------------------------------------------------------------------------------------------

                    Case jumpsuit
                        ' Jumpsuits follow the blouse order for torso, sleeve, collar and pockets,
                        ' then skip facings for certain style names.
                        giComponentFlag = TORSO_COMPONENT
                        gActiveCAD = CADTorso
                        DrawJumpsuit()

                        'Make Torso  Drawing file
                        CreateBlocks(gActiveCAD)
                        bResult = CADTorso.SaveLAS(gsSystemPath & "\Contents\" & "Torso.pat")
                        If bResult Then gbTorsoFile = True

                        Select Case udtStyle.SleeveStyle
                            Case set_in, kimono, drop_shoulder
                                'do nothing for sleeve pattern files
                            Case cuffed_sleeve, bishop
                                gActiveCAD = CADSleeve
                                If udtStyle.SleeveCuff > 0 Then

                                    DrawSleeveCuff()

                                End If
                                'Draw Sleeve 
                                CreateBlocks(gActiveCAD)

                                'Make Sleeve Drawing file
                                bResult = CADSleeve.SaveLAS(gsSystemPath & "\Contents\" & "Sleeve.pat")
                                If bResult Then gbSleeveFile = True

                            Case Else
                                If udtStyle.SleeveStyle > 0 And Not gbComboFacing Then
                                    gActiveCAD = CADSleeve

                                    DrawSleeve()
                                    'Draw Sleeve 
                                    CreateBlocks(gActiveCAD)

                                    'Make Sleeve Drawing file
                                    bResult = CADSleeve.SaveLAS(gsSystemPath & "\Contents\" & "Sleeve.pat")
                                    If bResult Then gbSleeveFile = True
                                End If
                        End Select

                        If udtStyle.CollarStyle <> no_collar Then

                            gActiveCAD = CADCollar
                            DrawCollar()

                            'Make Collar Drawing file
                            CreateBlocks(gActiveCAD)
                            bResult = CADCollar.SaveLAS(gsSystemPath & "\Contents\" & "Collar.pat")
                            If bResult Then gbCollarFile = True

                        End If

                        If udtStyle.Pocket1 > 0 Or udtStyle.Pocket2 > 0 Or udtStyle.Pocket3 > 0 Or _
                           udtStyle.Pocket4 > 0 Or udtStyle.Pocket5 > 0 Or udtStyle.Pocket6 > 0 Or _
                           udtStyle.Pocket7 > 0 Or udtStyle.Pocket8 > 0 Or udtStyle.LPocket > 0 Then

                            gActiveCAD = CADPocket
                            DrawPocket()

                            'Make Pocket Drawing file
                            bResult = CADPocket.SaveLAS(gsSystemPath & "\Contents\" & "Pocket.pat")
                            If bResult Then gbPocketFile = True

                        End If

                        ' Victorian and Overalls styles get no facing file, and giComponentFlag is
                        ' left at TORSO_COMPONENT. All other jumpsuit styles go through the usual
                        ' front-neckline rules, including the bow-tie and UClosure tests.
                        Select Case udtStyleText.UStyle
                            Case "Victorian", "Overalls"
                                '      do nothing for facing pattern files
                            Case Else
                                giComponentFlag = FACING_COMPONENT

                                gActiveCAD = CADFacing

                                Select Case udtStyle.FNeckline
                                    Case vee_neck, scoop_neck
                                        'do nothing for facing pattern files
                                    Case selvage
                                        BackNecklineFacings()
                                        CreateBlocks(gActiveCAD)

                                        'Make Facing pattern file
                                        bResult = CADFacing.SaveLAS(gsSystemPath & "\Contents\" & "Facing.pat")
                                        If bResult Then gbFacingFile = True

                                    Case Collar
                                        BandNeckFacing()
                                        CreateBlocks(gActiveCAD)

                                        'Make Facing pattern file
                                        bResult = CADFacing.SaveLAS(gsSystemPath & "\Contents\" & "Facing.pat")
                                        If bResult Then gbFacingFile = True

                                    Case bow_tie
                                        If udtStyle.BNeckline <> selvage And udtStyle.BNeckline <> selvage1 Then
                                            BackNecklineFacings()
                                            CreateBlocks(gActiveCAD)

                                            'Make Facing pattern file
                                            bResult = CADFacing.SaveLAS(gsSystemPath & "\Contents\" & "Facing.pat")
                                            If bResult Then gbFacingFile = True
                                        End If
                                    Case Else
                                        If Not (udtStyle.UClosure = 7) Then
                                            DrawFacing()
                                            CreateBlocks(gActiveCAD)

                                            'Make Facing pattern file
                                            bResult = CADFacing.SaveLAS(gsSystemPath & "\Contents\" & "Facing.pat")
                                            If bResult Then gbFacingFile = True
                                        End If
                                End Select
                        End Select

                        giComponentFlag = TORSO_COMPONENT
                        gActiveCAD = CADTorso

                        '------------------------------------------------------------------------------------------------
                        '	  PANTS
                        '------------------------------------------------------------------------------------------------
                    Case pants
                        ' Pants draw into CADLower as LOWER_COMPONENT. Only the lower piece and an
                        ' optional pocket file are produced; sleeve, collar and facing fields are
                        ' not read.
                        giComponentFlag = LOWER_COMPONENT
                        gActiveCAD = CADLower
                        DrawPants()

                        'Make Lower  Drawing file
                        CreateBlocks(gActiveCAD)
                        bResult = CADLower.SaveLAS(gsSystemPath & "\Contents\" & "Lower.pat")
                        If bResult Then gbLowerFile = True


                        ' Do we have a pocket
                        If udtStyle.Pocket1 > 0 Or udtStyle.Pocket2 > 0 Or udtStyle.Pocket3 > 0 Or _
                           udtStyle.Pocket4 > 0 Or udtStyle.Pocket5 > 0 Or udtStyle.Pocket6 > 0 Or _
                           udtStyle.Pocket7 > 0 Or udtStyle.Pocket8 > 0 Or udtStyle.LPocket > 0 Then

                            gActiveCAD = CADPocket
                            DrawPocket()

                            'Make Pocket Drawing file
                            bResult = CADPocket.SaveLAS(gsSystemPath & "\Contents\" & "Pocket.pat")
                            If bResult Then gbPocketFile = True

                        End If

                        ' The pants and skirt branches end with CADLower active rather than
                        ' CADTorso, and giComponentFlag still at LOWER_COMPONENT, unlike the
                        ' torso-based branches.
                        gActiveCAD = CADLower

                        '------------------------------------------------------------------------------------------------
                        '	  SKIRT
                        '------------------------------------------------------------------------------------------------
                    Case skirt
                        ' Skirts mirror the pants branch, with DrawSkirt in place of DrawPants and
                        ' the same nine-field pocket test.
                        giComponentFlag = LOWER_COMPONENT
                        gActiveCAD = CADLower
                        DrawSkirt()

                        'Make Lower  Drawing file
                        CreateBlocks(gActiveCAD)
                        bResult = CADLower.SaveLAS(gsSystemPath & "\Contents\" & "Lower.pat")
                        If bResult Then gbLowerFile = True


                        ' Do we have a pocket
                        If udtStyle.Pocket1 > 0 Or udtStyle.Pocket2 > 0 Or udtStyle.Pocket3 > 0 Or _
                           udtStyle.Pocket4 > 0 Or udtStyle.Pocket5 > 0 Or udtStyle.Pocket6 > 0 Or _
                           udtStyle.Pocket7 > 0 Or udtStyle.Pocket8 > 0 Or udtStyle.LPocket > 0 Then

                            gActiveCAD = CADPocket
                            DrawPocket()

                            'Make Pocket Drawing file
                            bResult = CADPocket.SaveLAS(gsSystemPath & "\Contents\" & "Pocket.pat")
                            If bResult Then gbPocketFile = True

                        End If

                        gActiveCAD = CADLower

                        '------------------------------------------------------------------------------------------------
                        '	  SWIMWEAR
                        '------------------------------------------------------------------------------------------------
                    Case swimwear
                        ' Swimwear produces only a torso file. Pocket, sleeve and collar fields
                        ' are not consulted.
                        giComponentFlag = TORSO_COMPONENT
                        gActiveCAD = CADTorso
                        DrawSwimwear()

                        'Make Torso  Drawing file
                        CreateBlocks(gActiveCAD)
                        bResult = CADTorso.SaveLAS(gsSystemPath & "\Contents\" & "Torso.pat")
                        If bResult Then gbTorsoFile = True

                        '------------------------------------------------------------------------------------------------
                        '	  INFANTS
                        '------------------------------------------------------------------------------------------------
                    Case infants_

                        ' Infants use their own sleeve, cuff and collar routines. Their facings
                        ' come from DrawToddlerFacings.
                        giComponentFlag = TORSO_COMPONENT
                        gActiveCAD = CADTorso
                        DrawInfants()

                        'Make Torso  Drawing file
                        CreateBlocks(gActiveCAD)
                        bResult = CADTorso.SaveLAS(gsSystemPath & "\Contents\" & "Torso.pat")
                        If bResult Then gbTorsoFile = True

                        ' No sleeve style is excluded here, unlike the adult branches. Set-in,
                        ' kimono and drop-shoulder fall through to Case Else, where the style name
                        ' and the SleeveStyle test decide.
                        Select Case udtStyle.SleeveStyle

                            Case bishop, cuffed_sleeve
                                gActiveCAD = CADSleeve
                                If udtStyle.SleeveCuff > 0 Then

                                    DrawInfantSleeveCuffs()

                                End If
                                'Draw Sleeve 
                                CreateBlocks(gActiveCAD)

                                'Make Sleeve Drawing file
                                bResult = CADSleeve.SaveLAS(gsSystemPath & "\Contents\" & "Sleeve.pat")
                                If bResult Then gbSleeveFile = True
                            Case Else
                                'select case style
                                Select Case udtStyleText.UStyle
                                    ' Sleeper and Raglan styles always produce a sleeve file
                                    ' through the cuff path. DrawInfantSleeveCuffs runs only when
                                    ' SleeveCuff is above zero, but CreateBlocks and the save
                                    ' still run.
                                    Case "Sleeper", "Raglan"
                                        gActiveCAD = CADSleeve
                                        If udtStyle.SleeveCuff > 0 Then

                                            DrawInfantSleeveCuffs()

                                        End If
                                        'Draw Sleeve 
                                        CreateBlocks(gActiveCAD)

                                        'Make Sleeve Drawing file
                                        bResult = CADSleeve.SaveLAS(gsSystemPath & "\Contents\" & "Sleeve.pat")
                                        If bResult Then gbSleeveFile = True
                                    Case Else
                                        If udtStyle.SleeveStyle > 0 And Not gbComboFacing Then

                                            gActiveCAD = CADSleeve
                                            DrawInfantSleeve()
                                            'Draw Sleeve 
                                            CreateBlocks(gActiveCAD)

                                            'Make Sleeve Drawing file
                                            bResult = CADSleeve.SaveLAS(gsSystemPath & "\Contents\" & "Sleeve.pat")
                                            If bResult Then gbSleeveFile = True
                                        End If
                                End Select
                        End Select
                        '* Draw the collar.
                        If udtStyle.CollarStyle <> no_collar Then

                            gActiveCAD = CADCollar
                            DrawInfantCollar()

                            'Make Collar Drawing file
                            CreateBlocks(gActiveCAD)
                            bResult = CADCollar.SaveLAS(gsSystemPath & "\Contents\" & "Collar.pat")
                            If bResult Then gbCollarFile = True

                        End If

                        ' Do we have a pocket
                        If udtStyle.Pocket1 > 0 Or udtStyle.Pocket2 > 0 Or udtStyle.Pocket3 > 0 Or _
                           udtStyle.Pocket4 > 0 Or udtStyle.Pocket5 > 0 Or udtStyle.Pocket6 > 0 Or _
                           udtStyle.Pocket7 > 0 Or udtStyle.Pocket8 > 0 Or udtStyle.LPocket > 0 Then

                            gActiveCAD = CADPocket
                            DrawPocket()

                            'Make Pocket Drawing file
                            bResult = CADPocket.SaveLAS(gsSystemPath & "\Contents\" & "Pocket.pat")
                            If bResult Then gbPocketFile = True

                        End If


                        Select Case udtStyleText.UStyle
                            ' Facings are made only for these style names. Any other infant style
                            ' gets no facing file, and so do vee or scoop necklines within the
                            ' list. BNeckline and UClosure are not consulted in this branch.
                            Case "Shirt", "Tee Shirt", "Tank", "Sweatshirt", "Raglan", "Kimono", "One Piece Dress", "Two Piece Dress", "Yoked Dress", "Sleeper", "Cape", "Sundress", "Bunting", "Crawler"
                                giComponentFlag = FACING_COMPONENT

                                gActiveCAD = CADFacing

                                Select Case udtStyle.FNeckline
                                    Case vee_neck, scoop_neck
                                        ' do nothing for facing pattern files
                                    Case Else
                                        DrawToddlerFacings()
                                        CreateBlocks(gActiveCAD)

                                        'Make Facing pattern file
                                        bResult = CADFacing.SaveLAS(gsSystemPath & "\Contents\" & "Facing.pat")
                                        If bResult Then gbFacingFile = True

                                End Select
                        End Select

                        giComponentFlag = TORSO_COMPONENT
                        gActiveCAD = CADTorso

                        '------------------------------------------------------------------------------------------------
                        '	  TODDLERS
                        '------------------------------------------------------------------------------------------------
                    Case toddlers


                        ' Toddlers follow the infant branch with toddler routines for the body,
                        ' sleeve, cuff and collar.
                        giComponentFlag = TORSO_COMPONENT
                        gActiveCAD = CADTorso
                        DrawToddlers()

                        'Make Torso  Drawing file
                        CreateBlocks(gActiveCAD)
                        bResult = CADTorso.SaveLAS(gsSystemPath & "\Contents\" & "Torso.pat")
                        If bResult Then gbTorsoFile = True

                        Select Case udtStyle.SleeveStyle
                            ' Only set_in is excluded here. Kimono and drop-shoulder sleeves go to
                            ' Case Else and can still produce a sleeve file.
                            Case set_in
                                'do nothing for sleeve pattern files
                            Case cuffed_sleeve, bishop
                                gActiveCAD = CADSleeve
                                If udtStyle.SleeveCuff > 0 Then

                                    DrawToddlerSleeveCuffs()

                                End If
                                'Draw Sleeve 
                                CreateBlocks(gActiveCAD)

                                'Make Sleeve Drawing file
                                bResult = CADSleeve.SaveLAS(gsSystemPath & "\Contents\" & "Sleeve.pat")
                                If bResult Then gbSleeveFile = True
                            Case Else
                                'select case style
                                Select Case udtStyleText.UStyle
                                    Case "Sleeper", "Raglan"
                                        gActiveCAD = CADSleeve
                                        If udtStyle.SleeveCuff > 0 Then

                                            DrawToddlerSleeveCuffs()

                                        End If
                                        'Draw Sleeve 
                                        CreateBlocks(gActiveCAD)

                                        'Make Sleeve Drawing file
                                        bResult = CADSleeve.SaveLAS(gsSystemPath & "\Contents\" & "Sleeve.pat")
                                        If bResult Then gbSleeveFile = True
                                    Case Else
                                        If udtStyle.SleeveStyle > 0 And Not gbComboFacing Then

                                            gActiveCAD = CADSleeve
                                            DrawToddlerSleeve()
                                            'Draw Sleeve 
                                            CreateBlocks(gActiveCAD)

                                            'Make Sleeve Drawing file
                                            bResult = CADSleeve.SaveLAS(gsSystemPath & "\Contents\" & "Sleeve.pat")
                                            If bResult Then gbSleeveFile = True
                                        End If
                                End Select
                        End Select
                        '* Draw the collar.
                        If udtStyle.CollarStyle <> no_collar Then

                            gActiveCAD = CADCollar
                            DrawToddlerCollar()

                            'Make Collar Drawing file
                            CreateBlocks(gActiveCAD)
                            bResult = CADCollar.SaveLAS(gsSystemPath & "\Contents\" & "Collar.pat")
                            If bResult Then gbCollarFile = True

                        End If

                        ' Do we have a pocket
                        If udtStyle.Pocket1 > 0 Or udtStyle.Pocket2 > 0 Or udtStyle.Pocket3 > 0 Or _
                           udtStyle.Pocket4 > 0 Or udtStyle.Pocket5 > 0 Or udtStyle.Pocket6 > 0 Or _
                           udtStyle.Pocket7 > 0 Or udtStyle.Pocket8 > 0 Or udtStyle.LPocket > 0 Then

                            gActiveCAD = CADPocket
                            DrawPocket()

                            'Make Pocket Drawing file
                            bResult = CADPocket.SaveLAS(gsSystemPath & "\Contents\" & "Pocket.pat")
                            If bResult Then gbPocketFile = True

                        End If

                        Select Case udtStyleText.UStyle
                            ' The toddler facing list differs from the infant one. It adds
                            ' Capelet, Princess, Empire Waist Dress, Drop Waist Dress, Jumper,
                            ' Jumpsuit and Leotard, and lacks Tank, Sundress, Bunting and Crawler.
                            Case "Shirt", "Tee Shirt", "Cape", "Capelet", "Sweatshirt", "Princess", "Raglan", "Kimono", "One Piece Dress", "Two Piece Dress", "Empire Waist Dress", "Drop Waist Dress", "Sleeper", "Yoked Dress", "Jumper", "Jumpsuit", "Leotard"

                                giComponentFlag = FACING_COMPONENT

                                gActiveCAD = CADFacing

                                Select Case udtStyle.FNeckline
                                    Case vee_neck, scoop_neck
                                        ' do nothing for facing pattern files
                                    Case Else
                                        DrawToddlerFacings()
                                        CreateBlocks(gActiveCAD)

                                        'Make Facing pattern file
                                        bResult = CADFacing.SaveLAS(gsSystemPath & "\Contents\" & "Facing.pat")
                                        If bResult Then gbFacingFile = True

                                End Select
                        End Select

                        giComponentFlag = TORSO_COMPONENT
                        gActiveCAD = CADTorso

                End Select

            End With

        Catch ex As Exception
            ' The error is reported under this routine's name through GeneralErrorNoDialog. Files
            ' saved and flags set before the failure remain, and no later component is attempted.
            Dim strProcName As String
            strProcName = [MethodBase].GetCurrentMethod.Name
            GeneralErrorNoDialog(strProcName, ex)
        End Try
    End Sub
    '==================================================================================================
    '   Module      :   modShowAllPatterns
    '   DateTime    :   2/12/2010 5:55:54 PM
    '   Module      :   Flitz
    '   Parameters  :   (None)
    '
    '==================================================================================================
    Friend Sub OpenStyle()

        ' tPoint1 only receives the first point from GetCurrentZoomBP. The X of udtPoint1 is the
        ' value used for placement.
        Dim tPoint1 As Point2d

        Dim bResult As Boolean

        Dim udtPoint1 As Point2d

        ' newPoint carries the merge position from one piece to the next. Only its X is ever
        ' assigned, so every piece merges at the same Y. When CADAll is empty the placement step
        ' is skipped and newPoint keeps the values it already holds.
        Dim newPoint As Point2d

        Dim strFileName As String

        Try
            ' CADAll becomes the active control and is cleared, so each call rebuilds the combined
            ' view from the saved files instead of adding to an earlier one.
            gActiveCAD = CADAll
            gActiveCAD.ClearDrawing()

            ' Accessories is the same constant that CreatePatternFiles tests as accessories, since
            ' VB identifiers ignore case. This type merges only torso and pocket files.
            If giGarmentType = Accessories Then

                ' Placement step used before each merge. If CADAll already holds something,
                ' everything is selected and zoomed, GetCurrentZoomBP returns two points, and the
                ' next file is placed one unit past udtPoint1.X. For example, if udtPoint1.X comes
                ' back as 20, the piece merges at X = 21.
                If Not (CADAll.IsDrawingEmpty) Then
                    bResult = CADAll.SelectAll()

                    CADAll.ZoomSelectedTool()

                    GetCurrentZoomBP(tPoint1, udtPoint1)
                    udtPoint1.X = udtPoint1.X + 1
                    newPoint.X = udtPoint1.X
                End If

                strFileName = gsSystemPath + "\Contents\" & "Torso.pat"

                ' The torso merges only if CreatePatternFiles recorded a successful save. The flag
                ' decides, not whether Torso.pat exists on disk.
                If gbTorsoFile Then CADAll.MergeDXFWithPoint(strFileName, newPoint.X, newPoint.Y)
                If gbPocketFile Then
                    If Not (CADAll.IsDrawingEmpty) Then
                        bResult = CADAll.SelectAll()

                        CADAll.ZoomSelectedTool()

                        GetCurrentZoomBP(tPoint1, udtPoint1)
                        udtPoint1.X = udtPoint1.X + 1
                        newPoint.X = udtPoint1.X
                    End If

                    strFileName = gsSystemPath + "\Contents\" & "Pocket.pat"

                    CADAll.MergeDXFWithPoint(strFileName, newPoint.X, newPoint.Y)

                End If

            Else
                ' For other garment types the merge order is torso, sleeve, collar, lower, pocket,
                ' facing. Each piece is placed past the extent of everything merged before it, so
                ' this order fixes the pieces' sequence along X.
                If gbTorsoFile Then

                    If Not (CADAll.IsDrawingEmpty) Then
                        bResult = CADAll.SelectAll()

                        CADAll.ZoomSelectedTool()

                        GetCurrentZoomBP(tPoint1, udtPoint1)
                        udtPoint1.X = udtPoint1.X + 1
                        newPoint.X = udtPoint1.X
                    End If

                    strFileName = gsSystemPath + "\Contents\" & "Torso.pat"

                    CADAll.MergeDXFWithPoint(strFileName, newPoint.X, newPoint.Y)

                End If

                ' DeSelectAll after each step leaves nothing selected, whether or not that piece
                ' was merged.
                bResult = CADAll.DeSelectAll()

                ' The sleeve goes past the torso if a torso was merged. Otherwise it goes at
                ' newPoint as it stands.
                If gbSleeveFile Then

                    If Not (CADAll.IsDrawingEmpty) Then
                        bResult = CADAll.SelectAll()

                        CADAll.ZoomSelectedTool()

                        GetCurrentZoomBP(tPoint1, udtPoint1)
                        udtPoint1.X = udtPoint1.X + 1
                        newPoint.X = udtPoint1.X
                    End If

                    strFileName = gsSystemPath + "\Contents\" & "Sleeve.pat"

                    CADAll.MergeDXFWithPoint(strFileName, newPoint.X, newPoint.Y)

                End If

                bResult = CADAll.DeSelectAll()

                ' The collar is placed after the torso and sleeve, using the same placement step.
                If gbCollarFile Then

                    If Not (CADAll.IsDrawingEmpty) Then
                        bResult = CADAll.SelectAll()

                        CADAll.ZoomSelectedTool()

                        GetCurrentZoomBP(tPoint1, udtPoint1)
                        udtPoint1.X = udtPoint1.X + 1
                        newPoint.X = udtPoint1.X
                    End If

                    strFileName = gsSystemPath + "\Contents\" & "Collar.pat"

                    CADAll.MergeDXFWithPoint(strFileName, newPoint.X, newPoint.Y)

                End If

                bResult = CADAll.DeSelectAll()

                ' gbLowerFile is set by the dress, pants and skirt branches of CreatePatternFiles.
                ' For pants and skirts the lower piece is usually the first one merged.
                If gbLowerFile Then

                    If Not (CADAll.IsDrawingEmpty) Then
                        bResult = CADAll.SelectAll()

                        CADAll.ZoomSelectedTool()

                        GetCurrentZoomBP(tPoint1, udtPoint1)
                        udtPoint1.X = udtPoint1.X + 1
                        newPoint.X = udtPoint1.X
                    End If

                    strFileName = gsSystemPath + "\Contents\" & "Lower.pat"

                    CADAll.MergeDXFWithPoint(strFileName, newPoint.X, newPoint.Y)

                End If

                bResult = CADAll.DeSelectAll()

                ' The pocket is merged after the lower piece, for every garment type except
                ' accessories, which merge their pocket above.
                If gbPocketFile Then

                    If Not (CADAll.IsDrawingEmpty) Then
                        bResult = CADAll.SelectAll()

                        CADAll.ZoomSelectedTool()

                        GetCurrentZoomBP(tPoint1, udtPoint1)
                        udtPoint1.X = udtPoint1.X + 1
                        newPoint.X = udtPoint1.X
                    End If

                    strFileName = gsSystemPath + "\Contents\" & "Pocket.pat"

                    CADAll.MergeDXFWithPoint(strFileName, newPoint.X, newPoint.Y)

                End If

                bResult = CADAll.DeSelectAll()

                ' The facing merges last, so it is placed past every other piece in the combined
                ' drawing.
                If gbFacingFile Then

                    If Not (CADAll.IsDrawingEmpty) Then
                        bResult = CADAll.SelectAll()

                        CADAll.ZoomSelectedTool()

                        GetCurrentZoomBP(tPoint1, udtPoint1)
                        udtPoint1.X = udtPoint1.X + 1
                        newPoint.X = udtPoint1.X
                    End If

                    strFileName = gsSystemPath + "\Contents\" & "Facing.pat"

                    CADAll.MergeDXFWithPoint(strFileName, newPoint.X, newPoint.Y)

                End If


            End If



            ' After the last merge the selection is cleared, NonOverlapSymbols is called with 2,
            ' and the view is zoomed to the whole drawing. KillTempFiles runs only after every
            ' MergeDXFWithPoint call has returned.
            bResult = CADAll.DeSelectAll()

            CADAll.NonOverlapSymbols(2)
            CADAll.ZoomAllTool()
            KillTempFiles()

        Catch ex As Exception
            Dim strProcName As String

            strProcName = MethodBase.GetCurrentMethod.Name
            ' Errors here go to GeneralError, not the NoDialog variant used by CreatePatternFiles.
            ' Pieces merged before the failure stay in CADAll.
            GeneralError(strProcName, ex)
        End Try
    End Sub
    '==================================================================================================
    '   Module      :   modShowAllPatterns
    '   DateTime    :   9/3/2009 4:48:32 PM
    '   Function    :   Delete objects shorter than a certain length - to get rid of
    '                   Notch marks which are too small for the TC machine
    '   Parameters  :   (None)
    '
    '==================================================================================================
    Friend Sub DeleteInvalidObjects()

        ' lLineIndex is the entity cursor. It starts at -1, and First and Next move it through the
        ' drawing in gActiveCAD, so callers must make the control to be cleaned active first.
        Dim lLineIndex As Long
        Dim lObjectKind As Long
        Dim bResult As Boolean
        Dim dLength As Double
        Dim iCount As Integer
        Dim minLength As Double

        Try
            lLineIndex = -1

            ' On an empty drawing First returns False, the loop body never runs and nothing is
            ' erased.
            bResult = gActiveCAD.First(lLineIndex)

            ' Clearing the selection before the walk means only the entities picked by this loop
            ' are erased below. Anything selected beforehand would otherwise be erased with them.
            gActiveCAD.DeSelectAll()

            Do While bResult = True
                lObjectKind = gActiveCAD.GetKind(lLineIndex)

                ' Only lines, polylines and arcs are measured. Every other entity kind is kept,
                ' whatever its size.
                If lObjectKind = CADEngine.NET.Constants.ckLine Or lObjectKind = CADEngine.NET.Constants.ckPolyline Or lObjectKind = CADEngine.NET.Constants.ckArc Then

                    ' EntityLength writes the length of the entity at lLineIndex into dLength, and
                    ' that value is compared with the threshold.
                    gActiveCAD.EntityLength(lLineIndex, dLength)

                    ' The threshold is in drawing units and the comparison is strict. An arc of
                    ' length 0.1 is removed, while a line exactly 0.15 long stays.
                    minLength = 0.15

                    If (dLength < minLength) Then
                        ' Short entities are only selected during the walk and are erased
                        ' afterwards, so the First/Next traversal never meets an entity removed in
                        ' the middle of the loop.
                        bResult = gActiveCAD.SetSelected(lLineIndex, True)
                        iCount = iCount + 1
                    End If
                End If

                ' Next returns False after the last entity, and that ends the loop.
                bResult = gActiveCAD.Next(lLineIndex)
            Loop

            ' Erasing, purging, deselecting and redrawing happen only when the walk selected
            ' something. A drawing with no short entities is left untouched and is not redrawn.
            If gActiveCAD.IsAnythingSelected Then
                bResult = gActiveCAD.EraseSelected()
                gActiveCAD.PurgeErased()
                bResult = gActiveCAD.DeSelectAll()
                gActiveCAD.RedrawTool()
            End If

        Catch ex As Exception
            Dim strProcName As String
            strProcName = MethodBase.GetCurrentMethod.Name
            GeneralError(strProcName, ex)
        End Try
    End Sub
    '==================================================================================================
    '   Module      :   modShowAllPatterns
    '   DateTime    :   6/11/2008 4:45:33 PM
    '   Module      :   CAMEO (Computer Aided Measurement Evaluation and Operations)
    '   Function    :   Loads a preliminary drawing that contains drawing codes 
    '                   used for placing in the various CADs.
    '   Parameters  :   (None)
    '
    '==================================================================================================

    Friend Sub LoadDrawingSymbolFiles()

        Try
            Dim strSymbolPath As String

            ' CAD1 takes its text height from udtText.TextHeight, plus fixed values for
            ' construction point, preview mode, scroll bars and handle point.
            With CAD1
                .SetTextHeight(-1, udtText.TextHeight)
                .SetConstructionPoint(0)
                .SetPreviewMode(1)
                .ShowScrollBars(0)
                .SetHandlePoint(0)
            End With


            ' CAD2 and CAD3 are emptied and their unused symbol definitions unloaded before new
            ' definitions load, so definitions from an earlier garment type are dropped before
            ' this type's set arrives.
            With CAD2
                .ClearDrawing()
                .PurgeErased()
                .UnloadUnusedSymbolDefinitions()
                .SetConstructionPoint(0)
            End With

            With CAD3
                .ClearDrawing()
                .PurgeErased()
                .UnloadUnusedSymbolDefinitions()
                .SetConstructionPoint(0)
            End With


            With CAD1
                .SetTextHeight(-1, udtText.TextHeight)
                .SetConstructionPoint(0)
                .SetPreviewMode(1)
                .ShowScrollBars(False)
                .SetHandlePoint(0)
            End With


            ' CAD2 and CAD3 get the same display settings as CAD1, so all three controls share
            ' text height and preview behaviour.
            With CAD2
                .SetTextHeight(-1, udtText.TextHeight)
                .SetConstructionPoint(0)
                .SetPreviewMode(1)
                .ShowScrollBars(False)
                .SetHandlePoint(0)
            End With

            With CAD3
                .SetTextHeight(-1, udtText.TextHeight)
                .SetConstructionPoint(0)
                .SetPreviewMode(1)
                .ShowScrollBars(False)
                .SetHandlePoint(0)
            End With


            ' Each garment type loads its list of definition files into both CAD2 and CAD3, in the
            ' same order, and then calls its own Get...Drawing routine, so the definitions are
            ' loaded before that routine runs. A garment type with no Case loads nothing and calls
            ' no drawing routine.
            Select Case giGarmentType
                Case accessories
                    ' Each path is gsDrawingsPath followed directly by the file name, with no
                    ' separator added, so gsDrawingsPath must already end in one.
                    strSymbolPath = gsDrawingsPath & "ChildAccessories.las"

                    CAD2.LoadDXFDefs(strSymbolPath)

                    CAD3.LoadDXFDefs(strSymbolPath)
                    GetAccessoriesDrawing()

                Case sloper
                    strSymbolPath = gsDrawingsPath & "SloperSymbols.las"

                    CAD2.LoadDXFDefs(strSymbolPath)

                    CAD3.LoadDXFDefs(strSymbolPath)

                    GetSloperDrawing()

                Case blouse
                    ' Blouse, dress bodice and jacket load the same twelve files in the same
                    ' order: top, dart, neckline, three collar sets, sleeve, sleeve cuff, pocket,
                    ' skirt, hemline and side seam.
                    strSymbolPath = gsDrawingsPath & "TopSymbols.las"
                    CAD2.LoadDXFDefs(strSymbolPath)
                    CAD3.LoadDXFDefs(strSymbolPath)

                    strSymbolPath = gsDrawingsPath & "DartSymbols.las"
                    CAD2.LoadDXFDefs(strSymbolPath)
                    CAD3.LoadDXFDefs(strSymbolPath)

                    strSymbolPath = gsDrawingsPath & "NecklineSymbols.las"
                    CAD2.LoadDXFDefs(strSymbolPath)
                    CAD3.LoadDXFDefs(strSymbolPath)

                    strSymbolPath = gsDrawingsPath & "CollarSymbols.las"
                    CAD2.LoadDXFDefs(strSymbolPath)
                    CAD3.LoadDXFDefs(strSymbolPath)

                    strSymbolPath = gsDrawingsPath & "RaglanCollarSymbols.las"
                    CAD2.LoadDXFDefs(strSymbolPath)
                    CAD3.LoadDXFDefs(strSymbolPath)

                    strSymbolPath = gsDrawingsPath & "LapelCollarSymbols.las"
                    CAD2.LoadDXFDefs(strSymbolPath)
                    CAD3.LoadDXFDefs(strSymbolPath)

                    strSymbolPath = gsDrawingsPath & "SleeveSymbols.las"
                    CAD2.LoadDXFDefs(strSymbolPath)
                    CAD3.LoadDXFDefs(strSymbolPath)

                    strSymbolPath = gsDrawingsPath & "SleeveCuffSymbols.las"
                    CAD2.LoadDXFDefs(strSymbolPath)
                    CAD3.LoadDXFDefs(strSymbolPath)

                    strSymbolPath = gsDrawingsPath & "PocketSymbols.las"
                    CAD2.LoadDXFDefs(strSymbolPath)
                    CAD3.LoadDXFDefs(strSymbolPath)

                    strSymbolPath = gsDrawingsPath & "SkirtSymbols.las"
                    CAD2.LoadDXFDefs(strSymbolPath)
                    CAD3.LoadDXFDefs(strSymbolPath)


                    strSymbolPath = gsDrawingsPath & "HemlineSymbols.las"
                    CAD2.LoadDXFDefs(strSymbolPath)
                    CAD3.LoadDXFDefs(strSymbolPath)


                    strSymbolPath = gsDrawingsPath & "SideseamSymbols.las"
                    CAD2.LoadDXFDefs(strSymbolPath)
                    CAD3.LoadDXFDefs(strSymbolPath)
                    GetBlouseDrawing()

                    ' Load the Dress symbol drawing code
                Case dress_body
                    strSymbolPath = gsDrawingsPath & "TopSymbols.las"
                    CAD2.LoadDXFDefs(strSymbolPath)
                    CAD3.LoadDXFDefs(strSymbolPath)


                    strSymbolPath = gsDrawingsPath & "DartSymbols.las"
                    CAD2.LoadDXFDefs(strSymbolPath)
                    CAD3.LoadDXFDefs(strSymbolPath)

                    strSymbolPath = gsDrawingsPath & "NecklineSymbols.las"
                    CAD2.LoadDXFDefs(strSymbolPath)
                    CAD3.LoadDXFDefs(strSymbolPath)

                    strSymbolPath = gsDrawingsPath & "CollarSymbols.las"
                    CAD2.LoadDXFDefs(strSymbolPath)
                    CAD3.LoadDXFDefs(strSymbolPath)

                    strSymbolPath = gsDrawingsPath & "RaglanCollarSymbols.las"
                    CAD2.LoadDXFDefs(strSymbolPath)
                    CAD3.LoadDXFDefs(strSymbolPath)

                    strSymbolPath = gsDrawingsPath & "LapelCollarSymbols.las"
                    CAD2.LoadDXFDefs(strSymbolPath)
                    CAD3.LoadDXFDefs(strSymbolPath)

                    strSymbolPath = gsDrawingsPath & "SleeveSymbols.las"
                    CAD2.LoadDXFDefs(strSymbolPath)
                    CAD3.LoadDXFDefs(strSymbolPath)


                    strSymbolPath = gsDrawingsPath & "SleeveCuffSymbols.las"
                    CAD2.LoadDXFDefs(strSymbolPath)
                    CAD3.LoadDXFDefs(strSymbolPath)

                    strSymbolPath = gsDrawingsPath & "PocketSymbols.las"
                    CAD2.LoadDXFDefs(strSymbolPath)
                    CAD3.LoadDXFDefs(strSymbolPath)

                    strSymbolPath = gsDrawingsPath & "SkirtSymbols.las"
                    CAD2.LoadDXFDefs(strSymbolPath)
                    CAD3.LoadDXFDefs(strSymbolPath)


                    strSymbolPath = gsDrawingsPath & "HemlineSymbols.las"
                    CAD2.LoadDXFDefs(strSymbolPath)
                    CAD3.LoadDXFDefs(strSymbolPath)


                    strSymbolPath = gsDrawingsPath & "SideseamSymbols.las"
                    CAD2.LoadDXFDefs(strSymbolPath)
                    CAD3.LoadDXFDefs(strSymbolPath)
                    GetDressDrawing()

                    'Load the Jacket symbol drawing code
                Case jacket
                    strSymbolPath = gsDrawingsPath & "TopSymbols.las"
                    CAD2.LoadDXFDefs(strSymbolPath)
                    CAD3.LoadDXFDefs(strSymbolPath)


                    strSymbolPath = gsDrawingsPath & "DartSymbols.las"
                    CAD2.LoadDXFDefs(strSymbolPath)
                    CAD3.LoadDXFDefs(strSymbolPath)

                    strSymbolPath = gsDrawingsPath & "NecklineSymbols.las"
                    CAD2.LoadDXFDefs(strSymbolPath)
                    CAD3.LoadDXFDefs(strSymbolPath)

                    strSymbolPath = gsDrawingsPath & "CollarSymbols.las"
                    CAD2.LoadDXFDefs(strSymbolPath)
                    CAD3.LoadDXFDefs(strSymbolPath)

                    strSymbolPath = gsDrawingsPath & "RaglanCollarSymbols.las"
                    CAD2.LoadDXFDefs(strSymbolPath)
                    CAD3.LoadDXFDefs(strSymbolPath)

                    strSymbolPath = gsDrawingsPath & "LapelCollarSymbols.las"
                    CAD2.LoadDXFDefs(strSymbolPath)
                    CAD3.LoadDXFDefs(strSymbolPath)

                    strSymbolPath = gsDrawingsPath & "SleeveSymbols.las"
                    CAD2.LoadDXFDefs(strSymbolPath)
                    CAD3.LoadDXFDefs(strSymbolPath)

                    strSymbolPath = gsDrawingsPath & "SleeveCuffSymbols.las"
                    CAD2.LoadDXFDefs(strSymbolPath)
                    CAD3.LoadDXFDefs(strSymbolPath)

                    strSymbolPath = gsDrawingsPath & "PocketSymbols.las"
                    CAD2.LoadDXFDefs(strSymbolPath)
                    CAD3.LoadDXFDefs(strSymbolPath)

                    strSymbolPath = gsDrawingsPath & "SkirtSymbols.las"
                    CAD2.LoadDXFDefs(strSymbolPath)
                    CAD3.LoadDXFDefs(strSymbolPath)


                    strSymbolPath = gsDrawingsPath & "HemlineSymbols.las"
                    CAD2.LoadDXFDefs(strSymbolPath)
                    CAD3.LoadDXFDefs(strSymbolPath)


                    strSymbolPath = gsDrawingsPath & "SideseamSymbols.las"
                    CAD2.LoadDXFDefs(strSymbolPath)
                    CAD3.LoadDXFDefs(strSymbolPath)

                    GetJacketDrawing()

                Case jumpsuit

                    ' Jumpsuits load thirteen files. Top and dart sets are combined with pant,
                    ' pant hemline and panty sets, and there are no skirt or hemline definitions.
                    strSymbolPath = gsDrawingsPath & "TopSymbols.las"
                    CAD2.LoadDXFDefs(strSymbolPath)
                    CAD3.LoadDXFDefs(strSymbolPath)


                    strSymbolPath = gsDrawingsPath & "DartSymbols.las"
                    CAD2.LoadDXFDefs(strSymbolPath)
                    CAD3.LoadDXFDefs(strSymbolPath)

                    strSymbolPath = gsDrawingsPath & "PantSymbols.las"
                    CAD2.LoadDXFDefs(strSymbolPath)
                    CAD3.LoadDXFDefs(strSymbolPath)

                    strSymbolPath = gsDrawingsPath & "PantHemlines.las"
                    CAD2.LoadDXFDefs(strSymbolPath)
                    CAD3.LoadDXFDefs(strSymbolPath)

                    strSymbolPath = gsDrawingsPath & "NecklineSymbols.las"
                    CAD2.LoadDXFDefs(strSymbolPath)
                    CAD3.LoadDXFDefs(strSymbolPath)

                    strSymbolPath = gsDrawingsPath & "CollarSymbols.las"
                    CAD2.LoadDXFDefs(strSymbolPath)
                    CAD3.LoadDXFDefs(strSymbolPath)

                    strSymbolPath = gsDrawingsPath & "RaglanCollarSymbols.las"
                    CAD2.LoadDXFDefs(strSymbolPath)
                    CAD3.LoadDXFDefs(strSymbolPath)

                    strSymbolPath = gsDrawingsPath & "LapelCollarSymbols.las"
                    CAD2.LoadDXFDefs(strSymbolPath)
                    CAD3.LoadDXFDefs(strSymbolPath)

                    strSymbolPath = gsDrawingsPath & "SleeveSymbols.las"
                    CAD2.LoadDXFDefs(strSymbolPath)
                    CAD3.LoadDXFDefs(strSymbolPath)

                    strSymbolPath = gsDrawingsPath & "SleeveCuffSymbols.las"
                    CAD2.LoadDXFDefs(strSymbolPath)
                    CAD3.LoadDXFDefs(strSymbolPath)

                    strSymbolPath = gsDrawingsPath & "PocketSymbols.las"
                    CAD2.LoadDXFDefs(strSymbolPath)
                    CAD3.LoadDXFDefs(strSymbolPath)

                    strSymbolPath = gsDrawingsPath & "SideseamSymbols.las"
                    CAD2.LoadDXFDefs(strSymbolPath)
                    CAD3.LoadDXFDefs(strSymbolPath)

                    strSymbolPath = gsDrawingsPath & "PantySymbols.las"
                    CAD2.LoadDXFDefs(strSymbolPath)
                    CAD3.LoadDXFDefs(strSymbolPath)
                    GetJumpsuitDrawing()

                Case pants
                    ' Pants load four files: pant, dart, pant hemline and pocket definitions.
                    strSymbolPath = gsDrawingsPath & "PantSymbols.las"
                    CAD2.LoadDXFDefs(strSymbolPath)
                    CAD3.LoadDXFDefs(strSymbolPath)

                    strSymbolPath = gsDrawingsPath & "DartSymbols.las"
                    CAD2.LoadDXFDefs(strSymbolPath)
                    CAD3.LoadDXFDefs(strSymbolPath)

                    strSymbolPath = gsDrawingsPath & "PantHemlines.las"
                    CAD2.LoadDXFDefs(strSymbolPath)
                    CAD3.LoadDXFDefs(strSymbolPath)

                    strSymbolPath = gsDrawingsPath & "PocketSymbols.las"
                    CAD2.LoadDXFDefs(strSymbolPath)
                    CAD3.LoadDXFDefs(strSymbolPath)
                    GetPantsDrawing()

                    'Load the Skirt drawing
                Case skirt
                    ' Skirts load five files: skirt, dart, hemline, pocket and side seam
                    ' definitions.
                    strSymbolPath = gsDrawingsPath & "SkirtSymbols.las"
                    CAD2.LoadDXFDefs(strSymbolPath)
                    CAD3.LoadDXFDefs(strSymbolPath)


                    strSymbolPath = gsDrawingsPath & "DartSymbols.las"
                    CAD2.LoadDXFDefs(strSymbolPath)
                    CAD3.LoadDXFDefs(strSymbolPath)


                    strSymbolPath = gsDrawingsPath & "HemlineSymbols.las"
                    CAD2.LoadDXFDefs(strSymbolPath)
                    CAD3.LoadDXFDefs(strSymbolPath)

                    strSymbolPath = gsDrawingsPath & "PocketSymbols.las"
                    CAD2.LoadDXFDefs(strSymbolPath)
                    CAD3.LoadDXFDefs(strSymbolPath)

                    strSymbolPath = gsDrawingsPath & "SideseamSymbols.las"
                    CAD2.LoadDXFDefs(strSymbolPath)
                    CAD3.LoadDXFDefs(strSymbolPath)
                    GetSkirtDrawing()

                Case swimwear
                    ' Swimwear loads two files, its own symbols and the panty definitions that
                    ' jumpsuits also use.
                    strSymbolPath = gsDrawingsPath & "SwimwearSymbols.las"
                    CAD2.LoadDXFDefs(strSymbolPath)
                    CAD3.LoadDXFDefs(strSymbolPath)
                    strSymbolPath = gsDrawingsPath & "PantySymbols.las"
                    CAD2.LoadDXFDefs(strSymbolPath)
                    CAD3.LoadDXFDefs(strSymbolPath)
                    GetSwimwearDrawing()

                Case infants_

                    ' Infants load ten files, including InfantSymbols, with no dart or lapel
                    ' collar definitions.
                    strSymbolPath = gsDrawingsPath & "TopSymbols.las"
                    CAD2.LoadDXFDefs(strSymbolPath)
                    CAD3.LoadDXFDefs(strSymbolPath)

                    strSymbolPath = gsDrawingsPath & "InfantSymbols.las"
                    CAD2.LoadDXFDefs(strSymbolPath)
                    CAD3.LoadDXFDefs(strSymbolPath)

                    strSymbolPath = gsDrawingsPath & "NecklineSymbols.las"
                    CAD2.LoadDXFDefs(strSymbolPath)
                    CAD3.LoadDXFDefs(strSymbolPath)

                    strSymbolPath = gsDrawingsPath & "CollarSymbols.las"
                    CAD2.LoadDXFDefs(strSymbolPath)
                    CAD3.LoadDXFDefs(strSymbolPath)

                    strSymbolPath = gsDrawingsPath & "SleeveSymbols.las"
                    CAD2.LoadDXFDefs(strSymbolPath)
                    CAD3.LoadDXFDefs(strSymbolPath)

                    strSymbolPath = gsDrawingsPath & "PocketSymbols.las"
                    CAD2.LoadDXFDefs(strSymbolPath)
                    CAD3.LoadDXFDefs(strSymbolPath)


                    strSymbolPath = gsDrawingsPath & "HemlineSymbols.las"
                    CAD2.LoadDXFDefs(strSymbolPath)
                    CAD3.LoadDXFDefs(strSymbolPath)

                    strSymbolPath = gsDrawingsPath & "RaglanCollarSymbols.las"
                    CAD2.LoadDXFDefs(strSymbolPath)
                    CAD3.LoadDXFDefs(strSymbolPath)

                    strSymbolPath = gsDrawingsPath & "SleeveCuffSymbols.las"
                    CAD2.LoadDXFDefs(strSymbolPath)
                    CAD3.LoadDXFDefs(strSymbolPath)

                    strSymbolPath = gsDrawingsPath & "SideseamSymbols.las"
                    CAD2.LoadDXFDefs(strSymbolPath)
                    CAD3.LoadDXFDefs(strSymbolPath)
                    GetInfantsDrawing()

                Case toddlers
                    ' Toddlers load ten files, using toddler-specific main, skirt, pant and pocket
                    ' sets, and no hemline or side seam definitions.
                    strSymbolPath = gsDrawingsPath & "ToddlerSymbols.las"
                    CAD2.LoadDXFDefs(strSymbolPath)
                    CAD3.LoadDXFDefs(strSymbolPath)

                    strSymbolPath = gsDrawingsPath & "ToddlerSkirtSymbols.las"
                    CAD2.LoadDXFDefs(strSymbolPath)
                    CAD3.LoadDXFDefs(strSymbolPath)

                    strSymbolPath = gsDrawingsPath & "ToddlerPantSymbols.las"
                    CAD2.LoadDXFDefs(strSymbolPath)
                    CAD3.LoadDXFDefs(strSymbolPath)

                    strSymbolPath = gsDrawingsPath & "NecklineSymbols.las"
                    CAD2.LoadDXFDefs(strSymbolPath)
                    CAD3.LoadDXFDefs(strSymbolPath)

                    strSymbolPath = gsDrawingsPath & "CollarSymbols.las"
                    CAD2.LoadDXFDefs(strSymbolPath)
                    CAD3.LoadDXFDefs(strSymbolPath)

                    strSymbolPath = gsDrawingsPath & "SleeveSymbols.las"
                    CAD2.LoadDXFDefs(strSymbolPath)
                    CAD3.LoadDXFDefs(strSymbolPath)

                    strSymbolPath = gsDrawingsPath & "ToddlerPocketSymbols.las"
                    CAD2.LoadDXFDefs(strSymbolPath)
                    CAD3.LoadDXFDefs(strSymbolPath)

                    strSymbolPath = gsDrawingsPath & "RaglanCollarSymbols.las"
                    CAD2.LoadDXFDefs(strSymbolPath)
                    CAD3.LoadDXFDefs(strSymbolPath)

                    strSymbolPath = gsDrawingsPath & "LapelCollarSymbols.las"
                    CAD2.LoadDXFDefs(strSymbolPath)
                    CAD3.LoadDXFDefs(strSymbolPath)

                    strSymbolPath = gsDrawingsPath & "SleeveCuffSymbols.las"
                    CAD2.LoadDXFDefs(strSymbolPath)
                    CAD3.LoadDXFDefs(strSymbolPath)

                    GetToddlersDrawing()

            End Select


        Catch ex As Exception
            ' A failed load ends the routine before this type's drawing routine is called. The
            ' error goes to GeneralErrorNoDialog, so no dialog is raised from here.
            Dim strProcName As String

            strProcName = [MethodBase].GetCurrentMethod.Name
            GeneralErrorNoDialog(strProcName, ex)
        End Try


    End Sub
    '==================================================================================================
    '   Module      :   modShowAllPatterns
    '   DateTime    :   2/12/2010 11:03:08 AM
    '   Module      :   Flitz 8.0
    '   Parameters  :   (None)
    '
    '==================================================================================================
    Friend Sub PrintStyle()
        ' result holds the answer that gates printing. strPrintFileName starts empty, so the
        ' cleanup at the end deletes nothing unless a copy was actually saved.
        Dim result As Integer
        Dim strPrintFileName As String = ""
        Try
            ' GeneratePrintScreenHelpHTML runs before any prompt, whether or not printing goes
            ' ahead.
            GeneratePrintScreenHelpHTML()

            ' The no-seams reminder appears only when SeamAll is 0 and PrintNoSeams is still True,
            ' and its answer comes from Reminders. Otherwise result is set to SAI_ANSWER_YES with
            ' no prompt.
            If (udtSetting.SeamAll = 0 And udtReminders.PrintNoSeams = True) Then
                udtReminders.Reminder = No_Seams
                result = Reminders(PRINT_PATTERN)
            Else
                result = SAI_ANSWER_YES
            End If

            ' Printing happens only in retail mode and only when result equals 2. Any other
            ' answer, or non-retail mode, goes straight to the cleanup.
            If gbRetailMode Then
                If result = 2 Then

                    ' with the user's permission, we'll save a copy of the pattern to review later.
                    If Not frmPrint.CADAll.IsDrawingEmpty Then
                        ' The combined drawing is saved as Contents\<StyleName>.pat and that path
                        ' is passed to PrintFile, so StyleName must be valid inside a file name.
                        ' An empty drawing is not saved, and PrintFile then receives an empty
                        ' string.
                        strPrintFileName = gsSystemPath & "\Contents\" & udtStyle.StyleName & ".pat"
                        frmPrint.CADAll.SaveLAS(strPrintFileName)
                    Else
                        strPrintFileName = String.Empty
                    End If

                    ' The scale is forced to SCALE_1_TO_1 on every print, overwriting whatever
                    ' udtPrint.PrintScale held before.
                    udtPrint.PrintScale = SCALE_1_TO_1

                    frmPrint.CADAll.SetPrintHelpFile(gsPrintHelpHTML)

                    ' Reprint data goes to Contents\Reprints\SE, the same folder RePrintStyle
                    ' sets, so files written here are what later reprints read from.
                    frmPrint.CADAll.SetRestorePrintFolder(gsSystemPath & "\Contents\Reprints\SE\")

                    frmPrint.CADAll.SetPrintScale(udtPrint.PrintScale)
                    ' The black-only and line-width settings come straight from udtPrint. Print
                    ' setup and the scale, tile and piece selectors are then switched on.
                    frmPrint.CADAll.SetPrintAllToBlack(udtPrint.AllToBlack)
                    frmPrint.CADAll.SetPrintLineWidth(udtPrint.LineWidth)

                    frmPrint.CADAll.SetPrintSetup(True)

                    frmPrint.CADAll.EnablePrintScale(True)
                    frmPrint.CADAll.EnableTileSelect(True)
                    frmPrint.CADAll.EnablePieceSelect(True)

                    ' When PrintMarks is True the stored mark style is used. Otherwise -1 is
                    ' passed instead.
                    If udtPrint.PrintMarks = True Then
                        frmPrint.CADAll.SetPrintReferenceMarkStyle(udtPrint.PrintMarkStyle)
                    Else
                        frmPrint.CADAll.SetPrintReferenceMarkStyle(-1)
                    End If

                    ' PrintFile receives the saved copy's path, or an empty string when the
                    ' drawing was empty.
                    frmPrint.CADAll.PrintFile(strPrintFileName)

                End If

            End If

            ' The saved .pat copy is deleted once PrintFile returns. When nothing was saved the
            ' string is empty and nothing is deleted. If the delete fails, the error is caught and
            ' reported like any other.
            If strPrintFileName <> String.Empty Then Kill(strPrintFileName)

        Catch ex As Exception
            Dim strProcName As String

            strProcName = [MethodBase].GetCurrentMethod.Name
            GeneralErrorNoDialog(strProcName, ex)
        End Try

    End Sub
    '==================================================================================================
    '   Module      :   modShowAllPatterns
    '   DateTime    :   2/12/2010 11:03:58 AM
    '   Module      :   Flitz Piece layout
    '   Function    :   Implements printing from a reprint file.
    '   Parameters  :   sPrintFileName - the reprint file to print
    '
    '==================================================================================================
    Friend Sub RePrintStyle(ByVal sPrintFileName As String)

        Try
            ' The scale is reset to SCALE_1_TO_1 even outside retail mode, because this assignment
            ' sits before the retail test.
            udtPrint.PrintScale = SCALE_1_TO_1

            If gbRetailMode Then

                ' Uses the same print settings as PrintStyle, except that no help file is set, and
                ' the file to print comes from the caller.
                With frmPrint.CADAll

                    .SetRestorePrintFolder(gsSystemPath & "\Contents\Reprints\SE\")


                    .SetPrintScale(udtPrint.PrintScale)
                    .SetPrintAllToBlack(udtPrint.AllToBlack)
                    .SetPrintLineWidth(udtPrint.LineWidth)
                    .SetPrintSetup(True)

                    .EnablePrintScale(True)
                    .EnableTileSelect(True)
                    .EnablePieceSelect(True)

                    If udtPrint.PrintMarks = True Then
                        .SetPrintReferenceMarkStyle(udtPrint.PrintMarkStyle)
                    Else
                        .SetPrintReferenceMarkStyle(-1)
                    End If

                    ' SetReprint(True) is called before PrintFile, so the control handles
                    ' sPrintFileName as a reprint, not as a freshly saved pattern.
                    .SetReprint(True)
                    .PrintFile(sPrintFileName)


                End With
            End If


            ' KillTempFiles runs after the print call, and also in non-retail mode, where nothing
            ' is printed.
            KillTempFiles()

        Catch ex As Exception
            Dim strProcName As String

            strProcName = MethodBase.GetCurrentMethod.Name
            GeneralErrorNoDialog(strProcName, ex)
        End Try

    End Sub
End Module
