''' <summary>
''' Each routine draws its notch on glEHandle0 at gdpP0, turns the pieces into a new symbol that
''' cannot be exploded and tags the instance with the edit piece number. The depth, width and
''' distance arguments are only read, never assigned.
''' </summary>
Module modNotchTools
    '########################################################################################################################
    'Subroutine: DrawSlitNotch()
    'Description: Draws a Slit Notch.
    'MODIFICATION HISTORY:
    '3/20/2011 - Subroutine created.
    '########################################################################################################################
    Friend Sub DrawSlitNotch(ByRef NDepth As Double, ByRef NtDist As Double)
        ' Slit notch: one line of length NDepth leaving the edge at NtDist, with the symbol picked
        ' at its edge end.
        Dim SP As Point2d = Nothing         'The start of the entity
        Dim EP As Point2d = Nothing         'The end of the entity
        Dim lEHandle0 As Long = -1             'Entity handle of the potential symbol
        Dim sName As String                'Temp Symbol definition name
        Dim SlitName As Long               'XData value of the notch instance
        Dim lCallCount As Integer, testName As Integer                            'for Increments

        Dim SymbolQty As Long                                   'Nbr of DEFINITION NAME found
        Dim DefName As String                          'Temp Symbol Definition Name
        Dim J As Integer                                     'for Increments
        Dim DefQty As Long = 0               'Count of matching DEFINITION NAMEs

        '*** Error trapping ***
        Try
            'Draw Slit Notch
            gActiveCAD.SetLayer(-1, 4)          'Put into SketchPad layer
            gActiveCAD.SetColor(-1, colNotches)     'Set color for notches
            'arguments on acAllViews to have color change in all views
            'Draw notch line
            LocatePt(glEHandle0, gdpP0, NtDist, SP)
            ' This second edge point only gives the direction of the edge; LinePt then replaces EP
            ' with the point NDepth away at gdRAngle from that direction.
            LocatePt(glEHandle0, gdpP0, NtDist + NDepth, EP)
            LinePt(SP, EP, NDepth, gdRAngle, EP)
            AddLineBP(SP, EP)                                             'Notch boundary
            gActiveCAD.Last(lEHandle0)
            gActiveCAD.SetCurrentEntity(lEHandle0)
            gActiveCAD.SetSelected(lEHandle0, True)
            'Assign XDATA to that draw item
            lCallCount = 1
            ' The tag is set before SymbolCreate so it is on the line when the line is moved into
            ' the symbol definition.
            gActiveCAD.SetXData(lEHandle0, 5, lCallCount)
            'Delete this entity and create a unique symbol
            'the SymbolCreate function will remove entities for a symbol
            'and place them into the symbol database.

            'Get the total number of symbols
            SymbolQty = gActiveCAD.GetSymbolDefinitionCount
            DefName = gActiveCAD.GetFirstSymbolDefName

            ' With no definitions the loop does not run and the new name is "Slit0".
            For J = 0 To SymbolQty - 1
                ' Counts every definition whose name contains "Slit" anywhere, ignoring case; with
                ' "Slit0" and "Slit1" present the new name is "Slit2".
                testName = InStr(1, DefName, "Slit", CompareMethod.Text)
                If testName > 0 Then DefQty += 1
                DefName = gActiveCAD.GetNextSymbolDefName
            Next J

            'Create a unique symbol name
            sName = "Slit" & DefQty
            'Create a symbol of this notch
            gActiveCAD.SymbolCreate(sName, SP.X, SP.Y)                      'Pick Point of Symbol?
            gActiveCAD.SetDoNotExplodeDef(sName, True)
            gActiveCAD.RedrawTool()
            'Notch instance
            gActiveCAD.Last(lEHandle0)
            ' Relies on the new symbol instance being the last entity, so nothing may be drawn
            ' between SymbolCreate and this call.
            gActiveCAD.SetCurrentEntity(lEHandle0)
            ' The two parts are joined as text and then converted to Long: piece 5 gives "15" &
            ' "43" = "1543", stored as 1543.
            SlitName = CStr(giEditPieceNum + 10) & CStr(43)
            gActiveCAD.SetXData(lEHandle0, 0, SlitName)
            'Make it selected
            gActiveCAD.SetSelected(lEHandle0, True)

            '************* Error Handler *************
        Catch Except As Exception
            Dim sFuncName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            ' Any failure, including in the CAD calls, is reported here with this method's name
            ' instead of reaching the caller.
            GeneralError(sFuncName, Except)
        End Try
        '***************** END ******************
    End Sub
    '########################################################################################################################
    'Subroutine: DrawTNotch()
    'Description: Draws a T Notch.
    'MODIFICATION HISTORY:
    '3/20/2011 - Subroutine created.
    '########################################################################################################################
    Friend Sub DrawTNotch(ByRef NDepth As Double, ByRef NWidth As Double, ByRef NtDist As Double)
        ' T notch: a stem of length NDepth from the edge plus a crossbar of width NWidth centred
        ' on the stem end.
        Dim SP As Point2d = Nothing             'The start of the entity
        Dim SP1 As Point2d = Nothing            'Start of line
        Dim EP1 As Point2d = Nothing            'End of side line
        Dim DP As Point2d = Nothing             'End of base line
        Dim lEHandle0 As Long = -1                 'Entity handle of the potential symbol
        Dim sName As String                    'Temp Symbol definition name
        Dim TNotchName As Long                 'XData value of the notch instance
        Dim lCallCount As Integer, testName As Integer                                            'for Increments

        Dim SymbolQty As Long                                       'Nbr of DEFINITION NAME found
        Dim DefName As String                       'Temp Symbol Definition Name
        Dim DefQty As Long = 0                            'Count of matching DEFINITION NAMEs
        Dim J As Integer                                            'for Increments
        '*** Error trapping ***
        Try
            'Draw T Notch
            gActiveCAD.SetLayer(-1, 4)          'Put into SketchPad layer
            gActiveCAD.SetColor(-1, colNotches)     'Set color for notches
            'arguments on acAllViews to have color change in all views
            'Draw notch stem
            LocatePt(glEHandle0, gdpP0, NtDist, SP1)
            LocatePt(glEHandle0, gdpP0, NtDist + NDepth, EP1)
            LinePt(SP1, EP1, NDepth, gdRAngle, EP1)
            AddLineBP(SP1, EP1)                                             'Notch boundary
            gActiveCAD.Last(lEHandle0)
            gActiveCAD.SetCurrentEntity(lEHandle0)
            gActiveCAD.SetSelected(lEHandle0, True)
            'Assign XDATA to that draw item
            lCallCount = 1
            gActiveCAD.SetXData(lEHandle0, 5, lCallCount)
            ' SP is only a direction point here, NDepth from the stem end at gdRAngle to the stem,
            ' so the bar runs across the stem.
            LinePt(EP1, SP1, NDepth, gdRAngle, SP)
            Locate(EP1, SP, NWidth / 2, DP)
            ' DP is half the width from EP1 and SP the full width back from DP through EP1, so the
            ' bar is centred: with NWidth 4 each end lies 2 from EP1.
            Locate(DP, EP1, NWidth, SP)
            AddLineBP(SP, DP)                                              'Notch boundary
            gActiveCAD.Last(lEHandle0)
            gActiveCAD.SetCurrentEntity(lEHandle0)
            gActiveCAD.SetSelected(lEHandle0, True)
            'Delete this entity and create a unique symbol
            'the SymbolCreate function will remove entities for a symbol
            'and place them into the symbol database.

            'Get the total number of symbols
            SymbolQty = gActiveCAD.GetSymbolDefinitionCount
            DefName = gActiveCAD.GetFirstSymbolDefName

            For J = 0 To SymbolQty - 1
                ' Same count rule as the slit: any name containing "TNotch", case ignored.
                testName = InStr(1, DefName, "TNotch", CompareMethod.Text)
                If testName > 0 Then DefQty += 1
                DefName = gActiveCAD.GetNextSymbolDefName
            Next J

            'Create a unique symbol name
            sName = "TNotch" & DefQty
            'Create a symbol of this notch
            gActiveCAD.SymbolCreate(sName, SP1.X, SP1.Y)               'Pick Point of Symbol?
            gActiveCAD.SetDoNotExplodeDef(sName, True)
            gActiveCAD.RedrawTool()
            'Notch instance
            gActiveCAD.Last(lEHandle0)
            gActiveCAD.SetCurrentEntity(lEHandle0)
            ' Same text-joined tag as the slit notch, so every notch type on one piece carries the
            ' same value.
            TNotchName = CStr(giEditPieceNum + 10) & CStr(43)
            gActiveCAD.SetXData(lEHandle0, 0, TNotchName)
            'Make it selected
            gActiveCAD.SetSelected(lEHandle0, True)

            '************* Error Handler *************
        Catch Except As Exception
            Dim sFuncName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sFuncName, Except)
        End Try
        '***************** END ******************
    End Sub
    '########################################################################################################################
    'Subroutine: DrawVNotch()
    'Description: Draws a V Notch.
    'MODIFICATION HISTORY:
    '3/20/2011 - Subroutine created.
    '########################################################################################################################
    Friend Sub DrawVNotch(ByRef NDepth As Double, ByRef NWidth As Double, ByRef NtDist As Double)
        ' V notch: two sides running from points half the width either side of SP1 on the edge to
        ' a tip NDepth inside.
        Dim SP As Point2d = Nothing             'The start of the entity
        Dim DP As Point2d = Nothing             'The end of the entity
        Dim SP1 As Point2d = Nothing            'Start of line
        Dim EP1 As Point2d = Nothing            'End of side line
        Dim lEHandle0 As Long = -1                 'Entity handle of the potential symbol
        Dim sName As String                    'Temp Symbol definition name
        Dim VNotchName As Long                 'XData value of the notch instance
        Dim lCallCount As Integer, testName As Integer                                            'for Increments

        Dim SymbolQty As Long                                 'Nbr of DEFINITION NAME found
        Dim DefQty As Long = 0
        Dim DefName As String                    'Temp Symbol Definition Name
        Dim J As Integer                                            'for Increments
        '*** Error trapping ***
        Try
            'Draw V Notch
            gActiveCAD.SetLayer(-1, 4)          'Put into SketchPad layer
            gActiveCAD.SetColor(-1, colNotches)     'Set color for notches
            'arguments on acAllViews to have color change in all views
            'Draw notch sides
            LocatePt(glEHandle0, gdpP0, NtDist, SP1)
            LocatePt(glEHandle0, gdpP0, NtDist + NDepth, EP1)
            ' SP and DP must be placed while EP1 is still on the edge; once LinePt moves EP1 to
            ' the tip they would be measured across the piece instead.
            Locate(SP1, EP1, NWidth / 2, SP)
            Locate(SP, SP1, NWidth, DP)
            LinePt(SP1, EP1, NDepth, gdRAngle, EP1)
            AddLineBP(SP, EP1)                                             'Notch boundary
            gActiveCAD.Last(lEHandle0)
            gActiveCAD.SetCurrentEntity(lEHandle0)
            gActiveCAD.SetSelected(lEHandle0, True)
            'Assign XDATA to that draw item
            lCallCount = 1
            gActiveCAD.SetXData(lEHandle0, 5, lCallCount)
            ' Only the first side carries the index 5 tag; this second side is selected but not
            ' tagged.
            AddLineBP(DP, EP1)                                             'Notch boundary
            gActiveCAD.Last(lEHandle0)
            gActiveCAD.SetCurrentEntity(lEHandle0)
            gActiveCAD.SetSelected(lEHandle0, True)
            'Delete this entity and create a unique symbol
            'the SymbolCreate function will remove entities for a symbol
            'and place them into the symbol database.

            'Get the total number of symbols
            SymbolQty = gActiveCAD.GetSymbolDefinitionCount
            DefName = gActiveCAD.GetFirstSymbolDefName

            For J = 0 To SymbolQty - 1
                testName = InStr(1, DefName, "VNotch", CompareMethod.Text)
                If testName > 0 Then DefQty += 1
                DefName = gActiveCAD.GetNextSymbolDefName
            Next J

            'Create a unique symbol name
            sName = "VNotch" & DefQty
            'Create a symbol of this notch
            gActiveCAD.SymbolCreate(sName, SP1.X, SP1.Y)               'Pick Point of Symbol?
            gActiveCAD.SetDoNotExplodeDef(sName, True)
            gActiveCAD.RedrawTool()
            'Notch instance
            gActiveCAD.Last(lEHandle0)
            gActiveCAD.SetCurrentEntity(lEHandle0)
            VNotchName = CStr(giEditPieceNum + 10) & CStr(43)
            gActiveCAD.SetXData(lEHandle0, 0, VNotchName)
            'Make it selected
            gActiveCAD.SetSelected(lEHandle0, True)

            '************* Error Handler *************
        Catch Except As Exception
            Dim sFuncName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sFuncName, Except)
        End Try
        '***************** END ******************
    End Sub
    '########################################################################################################################
    'Subroutine: DrawUNotch()
    'Description: Draws a U Notch.
    'MODIFICATION HISTORY:
    '3/20/2011 - Subroutine created.
    '########################################################################################################################
    Friend Sub DrawUNotch(ByRef NDepth As Double, ByRef NWidth As Double, ByRef NtDist As Double)
        ' U notch: two sides NDepth long spaced NWidth apart on the edge and closed by an arc at
        ' the inner end.
        Dim SP As Point2d = Nothing            'The start of the entity
        Dim BP As Point2d = Nothing            'The start of the arc
        Dim DP As Point2d = Nothing            'The end of the boundary
        Dim SP1 As Point2d = Nothing           'Start of Nopple base
        Dim EP1 As Point2d = Nothing           'End of side line
        Dim EP2 As Point2d = Nothing           'Start of boundry line
        Dim sP3 As Point2d = Nothing           'Mid point of the arc
        Dim lEHandle0 As Long = -1                'Entity handle of the potential symbol
        Dim sName As String                   'Temp Symbol definition name
        Dim UNotchName As Long                'XData value of the notch instance
        Dim lCallCount As Integer, testName As Integer                                           'for Increments

        Dim SymbolQty As Long                                 'Nbr of DEFINITION NAME found
        Dim DefName As String                                 'Temp Symbol Definition Name
        Dim DefQty As Long = 0
        Dim J As Integer                                           'for Increments
        '*** Error trapping ***
        Try
            'Draw U Notch
            gActiveCAD.SetLayer(-1, 4)          'Put into SketchPad layer
            gActiveCAD.SetColor(-1, colNotches)     'Set color for notches
            'arguments on acAllViews to have color change in all views
            'Draw notch sides and arc
            LocatePt(glEHandle0, gdpP0, NtDist, SP1)
            LocatePt(glEHandle0, gdpP0, NtDist + NDepth, EP1)
            Locate(SP1, EP1, NWidth / 2, EP2)
            Locate(EP2, SP1, NWidth, SP)

            LinePt(SP1, EP1, NDepth, gdRAngle, EP1)
            ' The arc mid point sits 0.1 past the depth along the centre line, so the arc bulges
            ' 0.1 drawing units beyond the side ends.
            Locate(SP1, EP1, NDepth + 0.1, sP3)


            ' DP is only a direction point across the centre line here; the next Locate calls
            ' overwrite it with the real side end.
            LinePt(EP1, SP1, NDepth, gdRAngle, DP)
            Locate(EP1, DP, NWidth / 2, BP)
            ' BP and DP end up half the width either side of EP1, matching EP2 and SP on the edge,
            ' so both sides are NDepth long and parallel.
            Locate(BP, EP1, NWidth, DP)

            AddLineBP(DP, SP)       'Notch boundary
            gActiveCAD.Last(lEHandle0)
            gActiveCAD.SetCurrentEntity(lEHandle0)
            gActiveCAD.SetSelected(lEHandle0, True)

            'Assign XDATA to that draw item
            lCallCount = 1
            gActiveCAD.SetXData(lEHandle0, 5, lCallCount)
            AddLineBP(BP, EP2)                                             'Notch boundary
            gActiveCAD.Last(lEHandle0)
            gActiveCAD.SetCurrentEntity(lEHandle0)
            gActiveCAD.SetSelected(lEHandle0, True)
            ' The arc ends must be exactly the side ends DP and BP for the outline to close, with
            ' sP3 fixing its bulge.
            AddArcBP(DP, sP3, BP)                                            'Arc
            gActiveCAD.Last(lEHandle0)
            gActiveCAD.SetCurrentEntity(lEHandle0)
            gActiveCAD.SetSelected(lEHandle0, True)

            'Delete this entity and create a unique symbol
            'the SymbolCreate function will remove entities for a symbol
            'and place them into the symbol database.

            'Get the total number of symbols
            SymbolQty = gActiveCAD.GetSymbolDefinitionCount
            DefName = gActiveCAD.GetFirstSymbolDefName

            For J = 0 To SymbolQty - 1
                testName = InStr(1, DefName, "UNotch", CompareMethod.Text)
                If testName > 0 Then DefQty += 1
                DefName = gActiveCAD.GetNextSymbolDefName
            Next J

            'Create a unique symbol name
            sName = "UNotch" & DefQty

            'Create a symbol of this notch
            gActiveCAD.SymbolCreate(sName, SP1.X, SP1.Y)                    'Pick Point of Symbol?
            gActiveCAD.SetDoNotExplodeDef(sName, True)
            gActiveCAD.RedrawTool()
            'Notch instance
            gActiveCAD.Last(lEHandle0)
            gActiveCAD.SetCurrentEntity(lEHandle0)
            UNotchName = CStr(giEditPieceNum + 10) & CStr(43)
            gActiveCAD.SetXData(lEHandle0, 0, UNotchName)
            'Make it selected
            gActiveCAD.SetSelected(lEHandle0, True)

            '************* Error Handler *************
        Catch Except As Exception
            Dim sFuncName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sFuncName, Except)
        End Try
        '***************** END ******************
    End Sub
    '########################################################################################################################
    'Subroutine: DrawCastleNotch()
    'Description: Draws a Castle Notch.
    'MODIFICATION HISTORY:
    '3/20/2011 - Subroutine created.
    '########################################################################################################################
    Friend Sub DrawCastleNotch(ByVal NDepth As Double, ByVal NWidth As Double, ByVal NtDist As Double)
        ' Castle notch: the same two sides as the U notch, closed by a straight base line instead
        ' of an arc. Arguments are passed ByVal here, unlike the other routines.
        Dim SP As Point2d = Nothing            'The start of the entity
        Dim BP As Point2d = Nothing            'The start of the base line
        Dim DP As Point2d = Nothing            'The end of the boundary
        Dim SP1 As Point2d = Nothing           'Start of Nopple base
        Dim EP1 As Point2d = Nothing           'End of side line
        Dim EP2 As Point2d = Nothing           'Start of boundry line
        Dim lEHandle0 As Long = -1                'Entity handle of the potential symbol
        Dim sName As String                   'Temp Symbol definition name
        Dim CastleName As Long                'XData value of the notch instance
        Dim lCallCount As Integer, testName As Integer                               'for Increments

        Dim SymbolQty As Long                          'Nbr of DEFINITION NAME found
        Dim DefName As String                         'Temp Symbol Definition Name
        Dim J As Long                                   'for Increments
        Dim DefQty As Long = 0
        '*** Error trapping ***
        Try
            'Draw Castle Notch
            gActiveCAD.SetLayer(-1, 4)          'Put into SketchPad layer
            gActiveCAD.SetColor(-1, colNotches)     'Set color for notches
            'arguments on acAllViews to have color change in all views
            'Draw notch rectangle
            LocatePt(glEHandle0, gdpP0, NtDist, SP1)
            LocatePt(glEHandle0, gdpP0, NtDist + NDepth, EP1)
            Locate(SP1, EP1, NWidth / 2, EP2)
            Locate(EP2, SP1, NWidth, SP)
            LinePt(SP1, EP1, NDepth, gdRAngle, EP1)
            LinePt(EP1, SP1, NDepth, gdRAngle, DP)
            Locate(EP1, DP, NWidth / 2, BP)
            Locate(BP, EP1, NWidth, DP)
            AddLineBP(DP, SP)                               'Nopple boundary
            gActiveCAD.Last(lEHandle0)
            gActiveCAD.SetCurrentEntity(lEHandle0)
            gActiveCAD.SetSelected(lEHandle0, True)
            'Assign XDATA to that draw item
            lCallCount = 1
            gActiveCAD.SetXData(lEHandle0, 5, lCallCount)
            AddLineBP(BP, EP2)                                             'Notch boundary
            gActiveCAD.Last(lEHandle0)
            gActiveCAD.SetCurrentEntity(lEHandle0)
            gActiveCAD.SetSelected(lEHandle0, True)
            ' This base line joins the inner ends of both sides, spanning NWidth across EP1.
            AddLineBP(DP, BP)                                               'Nopple boundary
            gActiveCAD.Last(lEHandle0)
            gActiveCAD.SetCurrentEntity(lEHandle0)
            gActiveCAD.SetSelected(lEHandle0, True)

            'Delete this entity and create a unique symbol
            'the SymbolCreate function will remove entities for a symbol
            'and place them into the symbol database.

            'Get the total number of symbols
            SymbolQty = CInt(gActiveCAD.GetSymbolDefinitionCount)
            DefName = gActiveCAD.GetFirstSymbolDefName

            For J = 0 To SymbolQty - 1
                testName = InStr(1, DefName, "Castle", CompareMethod.Text)
                If testName > 0 Then DefQty += 1
                DefName = gActiveCAD.GetNextSymbolDefName
            Next J
            'Create a unique symbol name
            sName = "Castle" & DefQty
            gActiveCAD.SymbolCreate(sName, SP1.X, SP1.Y)                     'Pick Point of Symbol?
            gActiveCAD.SetDoNotExplodeDef(sName, True)
            ' Here the redraw comes after tagging and selecting, so this Last call relies on
            ' SymbolCreate alone leaving the instance as the last entity.
            gActiveCAD.Last(lEHandle0)
            gActiveCAD.SetCurrentEntity(lEHandle0)
            CastleName = CStr(giEditPieceNum + 10) & CStr(43)
            gActiveCAD.SetXData(lEHandle0, 0, CastleName)
            'Make it selected
            gActiveCAD.SetSelected(lEHandle0, True)
            gActiveCAD.RedrawTool()
            '************* Error Handler *************
        Catch Except As Exception
            Dim sFuncName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sFuncName, Except)
        End Try
        '***************** END ******************
    End Sub

End Module
