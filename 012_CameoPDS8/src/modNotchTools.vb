Imports CADEngine

''' <summary>
''' Draws notches along the edge glEHandle0, measured from gdpP0. Each notch's lines go on a layer
''' whose number equals its notch type, are tagged with that type and are grouped into a symbol that
''' cannot be exploded.
''' </summary>
Module modNotchTools

    Private LastEntity As Long = -1

    Private SymName As String
    ''' <summary>
    ''' These are module fields shared by every tool. SymCount is never reset in this module, so
    ''' symbol numbering carries over between calls and between notch types.
    ''' </summary>
    Private NtData As Integer = 0, sNotchName As String, SymListCount As Long = 0, SymPos As Integer = 0, sTempSymName As String
    Private SymCount As Integer = 0, k As Integer = 0, bReturnVal As Boolean

    Private dpP0 As Point2d, dpP1 As Point2d, dpP2 As Point2d, dpP3 As Point2d, ArcMid As Point2d 'temp structures to hold point data
    ''' <summary>
    ''' This is the gap between copies. Slit copies step by this alone; T, V, U and castle copies
    ''' step by this plus NDepth.
    ''' </summary>
    Private ReadOnly dNtOffset As Double = 0.125
    'even over arcs just lines that form the arc, no polyline allowed because datacard and opcard generation tests
    'all lines at exact connection angles
    'Notch type based on layer number.

    Friend Sub DrawSlitNotch(ByRef NDepth As Double, ByRef NtDist As Double, NtCopies As Integer)
        Try
            Dim dpStart As Point2d, dpEnd As Point2d
            'SLIT Notch
            NtData = 4 '4=slit notch This is stored as xdata in the database, Will be needed for notch drawing
            ' The layer number must stay equal to NtData, since the notch type is read from the
            ' layer. Slit and V notches share layer 4 and type 4.
            gActiveCAD.SetLayer(-1, 4)
            gActiveCAD.SetColor(-1, colNotches)
            For i = 0 To NtCopies - 1
                LocatePt(glEHandle0, gdpP0, NtDist, dpStart) 'find start of notch
                LocatePt(glEHandle0, gdpP0, NtDist + NDepth, dpEnd) 'find second corner of notch
                ' dpEnd is both input and output here. The edge point at NtDist + NDepth only sets
                ' the direction, and the notch line's far end replaces it, so later steps see the
                ' new dpEnd.
                LinePt(dpStart, dpEnd, NDepth, gdRAngle, dpEnd)
                AddLineBP(dpStart, dpEnd) ' Notch
                'get last entity and add xdata 5
                'xdata $5$ = notch type
                bReturnVal = gActiveCAD.Last(LastEntity)
                ' Selecting matters because SymbolCreate below groups the selected entities. The
                ' type tag is written to the first line of a notch only.
                If bReturnVal = True Then bReturnVal = gActiveCAD.SetCurrentEntity(LastEntity)
                bReturnVal = gActiveCAD.SetSelected(LastEntity, True) 'make selected, try to create symbol
                If bReturnVal = True Then bReturnVal = gActiveCAD.SetXData(LastEntity, 5, NtData) 'store the notch type in XData
                'now check symbols and create if needed

                SymListCount = gActiveCAD.GetSymbolDefinitionCount()
                sNotchName = gActiveCAD.GetFirstSymbolDefName()
                k = 0
                ' InStr is 1-based and returns 0 when the text is absent. The test ignores case,
                ' so any definition whose name contains "Slit" bumps SymCount. SymCount is bumped
                ' again when the candidate name already has placements. With no definitions the
                ' loop does not run and SymCount is used as it stands.
                Do While k <= (SymListCount - 1)
                    SymPos = InStr(1, sNotchName, "Slit", CompareMethod.Text)
                    If (SymPos > 0) Then SymCount = SymCount + 1
                    sTempSymName = "Slit" & CStr(SymCount)
                    If (gActiveCAD.GetSymbolPlacementCount(sTempSymName) > 0) Then SymCount = SymCount + 1
                    sNotchName = gActiveCAD.GetNextSymbolDefName()
                    k = k + 1
                Loop
                SymName = "Slit" & CStr(SymCount)
                'create notch symbol
                bReturnVal = gActiveCAD.SymbolCreate(SymName, dpStart.X, dpStart.Y)
                ' The definition is marked non-explodable only when SymbolCreate reported success.
                If bReturnVal = True Then gActiveCAD.SetDoNotExplodeDef(SymName, True)
                gActiveCAD.RedrawTool()
                ' NtDist is ByRef, so the caller's distance ends past the last copy. Three copies
                ' from 1.0 leave it at 1.375.
                NtDist = NtDist + dNtOffset
            Next

            ' The layer and colour held in Obj are restored only after all copies are drawn.
            gActiveCAD.SetLayer(-1, Obj.Layer)
            gActiveCAD.SetColor(-1, Obj.Color)
        Catch ex As Exception
            ' The method name is read at run time so the error report names the tool that failed.
            Dim sProc As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProc, ex)
        End Try

    End Sub

    Friend Sub DrawTNotch(ByRef NDepth As Double, ByRef NWidth As Double, ByRef NtDist As Double, NtCopies As Integer)
        Try
            Dim dpStart As Point2d, dpEnd As Point2d
            'T Notch
            NtData = 80 '80=T notch This is stored as xdata in the database, Will be needed for notch drawing
            gActiveCAD.SetLayer(-1, 80)
            gActiveCAD.SetColor(-1, colNotches)
            For i = 0 To NtCopies - 1

                LocatePt(glEHandle0, gdpP0, NtDist, dpStart) ' find start
                LocatePt(glEHandle0, gdpP0, NtDist + NDepth, dpEnd) 'find second corner of notch
                LinePt(dpStart, dpEnd, NDepth, gdRAngle, dpEnd) 'through notch

                AddLineBP(dpStart, dpEnd) ' Through Notch
                '   xdata $5$ = notch type
                bReturnVal = gActiveCAD.Last(LastEntity)
                If bReturnVal = True Then
                    bReturnVal = gActiveCAD.SetCurrentEntity(LastEntity)
                    bReturnVal = gActiveCAD.SetSelected(LastEntity, True)
                    If bReturnVal = True Then bReturnVal = gActiveCAD.SetXData(LastEntity, 5, NtData) 'store the notch type in XData
                End If

                ' Here dpEnd is already the far end of the through line, so the stop line is built
                ' around it.
                LinePt(dpEnd, dpStart, NDepth, gdRAngle, dpP0) 'notch stop line, pt0 in front of notch
                ' dpP1 is half a width from dpEnd, and dpP0 is a full width from dpP1 through
                ' dpEnd. This centres the stop line on dpEnd: NWidth 0.5 puts each end 0.25 from
                ' it.
                Locate(dpEnd, dpP0, NWidth / 2, dpP1) 'pt1 is toward dpend, along notch stop, pt1 perp pt0
                Locate(dpP1, dpEnd, NWidth, dpP0) 'pt0 is stop notch line pt, other end of stop pt1
                AddLineBP(dpP0, dpP1) ' stop line
                ' The stop line is selected but not tagged, so only the through line carries type
                ' 80.
                bReturnVal = gActiveCAD.Last(LastEntity)
                If bReturnVal = True Then
                    bReturnVal = gActiveCAD.SetCurrentEntity(LastEntity)
                    bReturnVal = gActiveCAD.SetSelected(LastEntity, True)
                End If


                'now check symbols and create t-notch symbol
                SymListCount = gActiveCAD.GetSymbolDefinitionCount()
                sNotchName = gActiveCAD.GetFirstSymbolDefName()
                k = 0
                Do While k <= (SymListCount - 1)
                    SymPos = InStr(1, sNotchName, "TNotch", CompareMethod.Text)
                    If (SymPos > 0) Then SymCount = SymCount + 1
                    sTempSymName = "TNotch" & CStr(SymCount)
                    If (gActiveCAD.GetSymbolPlacementCount(sTempSymName) > 0) Then SymCount = SymCount + 1
                    sNotchName = gActiveCAD.GetNextSymbolDefName()
                    k = k + 1
                Loop
                SymName = "TNotch" & CStr(SymCount)
                'create notch symbol
                bReturnVal = gActiveCAD.SymbolCreate(SymName, dpStart.X, dpStart.Y)
                If bReturnVal = True Then gActiveCAD.SetDoNotExplodeDef(SymName, True)
                gActiveCAD.RedrawTool()
                ' Each copy moves NDepth + 0.125 further. With NDepth 0.25, two copies from 1.0
                ' leave the caller's NtDist at 1.75.
                NtDist = NtDist + dNtOffset + NDepth
            Next
            gActiveCAD.SetLayer(-1, Obj.Layer)
            gActiveCAD.SetColor(-1, Obj.Color)
        Catch ex As Exception
            Dim sProc As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProc, ex)
        End Try

    End Sub

    Friend Sub DrawVNotch(ByRef NDepth As Double, ByRef NWidth As Double, ByRef NtDist As Double, NtCopies As Integer)
        Try
            Dim dpStart As Point2d, dpEnd As Point2d
            'V Notch
            NtData = 4
            gActiveCAD.SetLayer(-1, 4)
            gActiveCAD.SetColor(-1, colNotches)
            For i = 0 To NtCopies - 1
                LocatePt(glEHandle0, gdpP0, NtDist, dpStart) 'find start
                LocatePt(glEHandle0, gdpP0, NtDist + NDepth, dpEnd) 'find second corner of notch
                ' These two must run before the LinePt below overwrites dpEnd, so the mouth points
                ' lie on the edge. They are centred on dpStart: NWidth 0.4 puts each 0.2 from it.
                Locate(dpStart, dpEnd, NWidth / 2, dpP0) 'first notch edge point
                Locate(dpP0, dpStart, NWidth, dpP1)
                LinePt(dpStart, dpEnd, NDepth, gdRAngle, dpEnd) 'through notch

                ' The V is two lines meeting at the far end of the through line, one from each
                ' mouth point.
                AddLineBP(dpP0, dpEnd) ' through notch to intermediate pt on notch edge
                bReturnVal = gActiveCAD.Last(LastEntity)
                If bReturnVal = True Then
                    bReturnVal = gActiveCAD.SetCurrentEntity(LastEntity)
                    bReturnVal = gActiveCAD.SetSelected(LastEntity, True)
                    bReturnVal = gActiveCAD.SetXData(LastEntity, 5, NtData) 'store the notch type in XData

                    AddLineBP(dpP1, dpEnd) ' through notch
                End If
                bReturnVal = gActiveCAD.Last(LastEntity)

                If bReturnVal = True Then
                    bReturnVal = gActiveCAD.SetCurrentEntity(LastEntity)
                    bReturnVal = gActiveCAD.SetSelected(LastEntity, True)
                End If

                'now check symbols and create if needed

                SymListCount = gActiveCAD.GetSymbolDefinitionCount()
                ' The V notch uses the "VNotch" prefix for its symbol name.
                sNotchName = gActiveCAD.GetFirstSymbolDefName()

                k = 0
                Do While k <= (SymListCount - 1)
                    SymPos = InStr(1, sNotchName, "VNotch", CompareMethod.Text)
                    If (SymPos > 0) Then SymCount = SymCount + 1
                    sTempSymName = "VNotch" & CStr(SymCount)
                    If (gActiveCAD.GetSymbolPlacementCount(sTempSymName) > 0) Then SymCount = SymCount + 1
                    sNotchName = gActiveCAD.GetNextSymbolDefName()
                    k = k + 1
                Loop
                SymName = "VNotch" & CStr(SymCount)
                'create notch symbol

                bReturnVal = gActiveCAD.SymbolCreate(SymName, dpStart.X, dpStart.Y)
                If bReturnVal = True Then gActiveCAD.SetDoNotExplodeDef(SymName, True)
                gActiveCAD.RedrawTool()
                NtDist = NtDist + dNtOffset + NDepth
            Next
            gActiveCAD.SetLayer(-1, Obj.Layer)
            gActiveCAD.SetColor(-1, Obj.Color)
        Catch ex As Exception
            Dim sProc As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProc, ex)
        End Try

    End Sub

    Friend Sub DrawUNotch(ByRef NDepth As Double, ByRef NWidth As Double, ByRef NtDist As Double, NtCopies As Integer)
        Try
            Dim dpStart As Point2d, dpEnd As Point2d
            'U Notch
            NtData = 83
            gActiveCAD.SetLayer(-1, 83)
            gActiveCAD.SetColor(-1, colNotches)
            For i = 0 To NtCopies - 1
                LocatePt(glEHandle0, gdpP0, NtDist, dpStart)
                LocatePt(glEHandle0, gdpP0, NtDist + NDepth, dpEnd) 'find second corner of notch
                ' The U mouth points are centred on dpStart in the same way, placed while dpEnd
                ' still lies on the edge.
                Locate(dpStart, dpEnd, NWidth / 2, dpP2)
                Locate(dpP2, dpStart, NWidth, dpP3) ' pt2 is notch width off pt0
                LinePt(dpStart, dpEnd, NDepth, gdRAngle, dpEnd) 'through notch

                ' ArcMid is NDepth + 0.1 from dpStart toward the new dpEnd, so NDepth 0.25 puts it
                ' 0.35 from dpStart. It sets the bulge of the arc that closes the U.
                Locate(dpStart, dpEnd, NDepth + 0.1, ArcMid) 'gets notch 2nd pt
                ' dpP0 and dpP1 become the ends of a width-long span centred on dpEnd, exactly as
                ' for the T notch stop line.
                LinePt(dpEnd, dpStart, NDepth, gdRAngle, dpP0) 'notch stop line, pt0 in front of notch
                Locate(dpEnd, dpP0, NWidth / 2, dpP1) 'pt1 is toward dpend, along notch stop, pt1 perp pt0
                Locate(dpP1, dpEnd, NWidth, dpP0) 'pt0 is stop notch line pt, other end of stop pt1
                ' The two side lines run from the mouth points to the ends of that span. Only the
                ' first one is tagged with type 83.
                AddLineBP(dpP0, dpP3)
                bReturnVal = gActiveCAD.Last(LastEntity)
                If bReturnVal = True Then
                    bReturnVal = gActiveCAD.SetCurrentEntity(LastEntity)
                    bReturnVal = gActiveCAD.SetSelected(LastEntity, True)
                    bReturnVal = gActiveCAD.SetXData(LastEntity, 5, NtData) 'store the notch type in XData
                End If

                AddLineBP(dpP1, dpP2)
                bReturnVal = gActiveCAD.Last(LastEntity)

                If bReturnVal = True Then
                    bReturnVal = gActiveCAD.SetCurrentEntity(LastEntity)
                    bReturnVal = gActiveCAD.SetSelected(LastEntity, True)
                End If
                'end of notch

                AddArcBP(dpP0, ArcMid, dpP1) ' notch stop line
                If bReturnVal = True Then
                    bReturnVal = gActiveCAD.Last(LastEntity)
                    bReturnVal = gActiveCAD.SetCurrentEntity(LastEntity)
                    bReturnVal = gActiveCAD.SetSelected(LastEntity, True)
                End If
                'now check symbols and create if needed

                SymListCount = gActiveCAD.GetSymbolDefinitionCount()
                sNotchName = gActiveCAD.GetFirstSymbolDefName()
                k = 0
                Do While k <= (SymListCount - 1)
                    SymPos = InStr(1, sNotchName, "UNotch", CompareMethod.Text)
                    If (SymPos > 0) Then SymCount = SymCount + 1
                    sTempSymName = "UNotch" & CStr(SymCount)
                    If (gActiveCAD.GetSymbolPlacementCount(sTempSymName) > 0) Then SymCount = SymCount + 1
                    sNotchName = gActiveCAD.GetNextSymbolDefName()
                    k = k + 1
                Loop
                SymName = "UNotch" & CStr(SymCount)
                'create notch symbol

                bReturnVal = gActiveCAD.SymbolCreate(SymName, dpStart.X, dpStart.Y)
                If bReturnVal = True Then gActiveCAD.SetDoNotExplodeDef(SymName, True)
                gActiveCAD.RedrawTool()
                NtDist = NtDist + dNtOffset + NDepth
            Next
            gActiveCAD.SetLayer(-1, Obj.Layer)
            gActiveCAD.SetColor(-1, Obj.Color)
        Catch ex As Exception
            Dim sProc As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProc, ex)
        End Try

    End Sub

    ''' <summary>
    ''' NtDist is ByVal here, unlike the slit, T, V and U tools, so the caller's distance is left
    ''' unchanged.
    ''' </summary>
    Friend Sub DrawCastleNotch(NDepth As Double, NWidth As Double, NtDist As Double, NtCopies As Integer)
        Try
            Dim dpStart As Point2d, dpEnd As Point2d
            'Castle Notch
            NtData = 81
            gActiveCAD.SetLayer(-1, 81)
            gActiveCAD.SetColor(-1, colNotches)
            For i = 0 To NtCopies - 1

                LocatePt(glEHandle0, gdpP0, NtDist, dpStart)
                LocatePt(glEHandle0, gdpP0, NtDist + NDepth, dpEnd) 'find second corner of notch
                Locate(dpStart, dpEnd, NWidth / 2, dpP2)
                Locate(dpP2, dpStart, NWidth, dpP3)
                LinePt(dpStart, dpEnd, NDepth, gdRAngle, dpEnd) 'through notch
                LinePt(dpEnd, dpStart, NDepth, gdRAngle, dpP0) 'notch stop line, pt0 in front of notch
                Locate(dpEnd, dpP0, NWidth / 2, dpP1) 'pt1 is toward dpend, along notch stop, pt1 perp pt0
                Locate(dpP1, dpEnd, NWidth, dpP0) 'pt0 is stop notch line pt, other end of stop pt1

                ' The castle is two side lines from the mouth points plus a closing line across
                ' their far ends. Only the first line is tagged with type 81.
                AddLineBP(dpP0, dpP3)
                bReturnVal = gActiveCAD.Last(LastEntity)
                If bReturnVal = True Then
                    bReturnVal = gActiveCAD.SetCurrentEntity(LastEntity)
                    bReturnVal = gActiveCAD.SetSelected(LastEntity, True)
                    bReturnVal = gActiveCAD.SetXData(LastEntity, 5, NtData) 'store the notch type in XData
                End If

                AddLineBP(dpP1, dpP2) ' other notch edge
                bReturnVal = gActiveCAD.Last(LastEntity)
                If bReturnVal = True Then
                    bReturnVal = gActiveCAD.SetCurrentEntity(LastEntity)
                    bReturnVal = gActiveCAD.SetSelected(LastEntity, True)
                End If

                ' This line joins the far ends of both side lines across the notch bottom.
                AddLineBP(dpP0, dpP1) ' other notch edge
                bReturnVal = gActiveCAD.Last(LastEntity)
                If bReturnVal = True Then
                    bReturnVal = gActiveCAD.SetCurrentEntity(LastEntity)
                    bReturnVal = gActiveCAD.SetSelected(LastEntity, True)
                End If

                'now check symbols and create if needed
                SymListCount = gActiveCAD.GetSymbolDefinitionCount()
                sNotchName = gActiveCAD.GetFirstSymbolDefName()
                k = 0
                Do While k <= (SymListCount - 1)
                    SymPos = InStr(1, sNotchName, "Castle", CompareMethod.Text)
                    If (SymPos > 0) Then SymCount = SymCount + 1
                    sTempSymName = "Castle" & CStr(SymCount)
                    If (gActiveCAD.GetSymbolPlacementCount(sTempSymName) > 0) Then SymCount = SymCount + 1
                    sNotchName = gActiveCAD.GetNextSymbolDefName()
                    k = k + 1
                Loop
                SymName = "Castle" & CStr(SymCount)
                'create notch symbol
                bReturnVal = gActiveCAD.SymbolCreate(SymName, dpStart.X, dpStart.Y)
                If bReturnVal = True Then gActiveCAD.SetDoNotExplodeDef(SymName, True)
                gActiveCAD.RedrawTool()
                NtDist = NtDist + dNtOffset + NDepth
            Next
            gActiveCAD.SetLayer(-1, Obj.Layer)
            gActiveCAD.SetColor(-1, Obj.Color)
        Catch ex As Exception
            Dim sProc As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProc, ex)
        End Try
    End Sub

    Friend Sub DrawRightCheckNotch(NDepth As Double, NWidth As Double, NtDist As Double, NtCopies As Integer)

        Try
            Dim dpStart As Point2d, dpEnd As Point2d
            'CheckMark Notch
            'Right Check Notch is drawn in second (clockwise) quadrant.
            NtData = 82
            gActiveCAD.SetLayer(-1, 82)
            gActiveCAD.SetColor(-1, colNotches)
            For i = 0 To NtCopies - 1

                LocatePt(glEHandle0, gdpP0, NtDist, dpStart)
                LocatePt(glEHandle0, gdpP0, NtDist + NDepth, dpEnd) 'find second corner of notch
                ' The negative distance puts dpP2 NWidth behind dpStart on the edge, on the side
                ' away from the edge point. The left check uses +NWidth to mirror it. This must
                ' run before dpEnd is overwritten.
                Locate(dpStart, dpEnd, -NWidth, dpP2) 'notch 2nd pt
                LinePt(dpStart, dpEnd, NDepth, gdRAngle, dpEnd) 'through notch
                LinePt(dpEnd, dpStart, NDepth, gdRAngle, dpP0) 'notch stop line, pt0 in front of notch
                Locate(dpEnd, dpP0, NWidth / 2, dpP1) 'pt1 is toward dpend, along notch stop, pt1 perp pt0
                Locate(dpP1, dpEnd, NWidth, dpP0) 'pt0 is stop notch line pt, other end of stop pt1
                ' A check is the through line plus a line from its far end back to dpP2 on the
                ' edge.
                AddLineBP(dpStart, dpEnd)
                bReturnVal = gActiveCAD.Last(LastEntity)
                If bReturnVal = True Then
                    bReturnVal = gActiveCAD.SetCurrentEntity(LastEntity)
                    bReturnVal = gActiveCAD.SetSelected(LastEntity, True)
                    bReturnVal = gActiveCAD.SetXData(LastEntity, 5, NtData) 'store the notch type in XData

                End If
                AddLineBP(dpEnd, dpP2)
                bReturnVal = gActiveCAD.Last(LastEntity)
                If bReturnVal = True Then
                    bReturnVal = gActiveCAD.SetCurrentEntity(LastEntity)
                    bReturnVal = gActiveCAD.SetSelected(LastEntity, True)
                End If
                'now check symbols and create if needed
                SymListCount = gActiveCAD.GetSymbolDefinitionCount()
                sNotchName = gActiveCAD.GetFirstSymbolDefName()
                k = 0
                Do While k <= (SymListCount - 1)
                    ' The test ignores case, so any definition name containing "Check" counts,
                    ' whether it is a left or right check.
                    SymPos = InStr(1, sNotchName, "Check", CompareMethod.Text)
                    If (SymPos > 0) Then SymCount = SymCount + 1
                    sTempSymName = "Check" & CStr(SymCount)
                    If (gActiveCAD.GetSymbolPlacementCount(sTempSymName) > 0) Then SymCount = SymCount + 1
                    sNotchName = gActiveCAD.GetNextSymbolDefName()
                    k = k + 1
                Loop

                SymName = "Check" & CStr(SymCount)
                bReturnVal = gActiveCAD.SymbolCreate(SymName, dpStart.X, dpStart.Y)
                If bReturnVal = True Then gActiveCAD.SetDoNotExplodeDef(SymName, True)

                gActiveCAD.RedrawTool()
                NtDist = NtDist + dNtOffset + NDepth
            Next
            gActiveCAD.SetLayer(-1, Obj.Layer)
            gActiveCAD.SetColor(-1, Obj.Color)
        Catch ex As Exception
            Dim sProc As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProc, ex)
        End Try

    End Sub


    Friend Sub DrawLeftCheckNotch(NDepth As Double, NWidth As Double, NtDist As Double, NtCopies As Integer)
        'a left check notch that IS a mirror image of the rt check notch
        'as the left check notch (the lch "quadrant" in the datacard language) is supposed to be.
        Try
            Dim dpStart As Point2d, dpEnd As Point2d
            'CheckMark Notch
            NtData = 82
            gActiveCAD.SetLayer(-1, 82)
            gActiveCAD.SetColor(-1, colNotches)
            For i = 0 To NtCopies - 1

                LocatePt(glEHandle0, gdpP0, NtDist, dpStart)
                LocatePt(glEHandle0, gdpP0, NtDist + NDepth, dpEnd) 'find second corner of notch
                ' A positive NWidth puts dpP2 on the same side as the edge point, mirroring the
                ' right check.
                Locate(dpStart, dpEnd, NWidth, dpP2) 'notch 2nd pt
                LinePt(dpStart, dpEnd, NDepth, gdRAngle, dpEnd) 'through notch
                LinePt(dpEnd, dpStart, NDepth, gdRAngle, dpP0) 'notch stop line, pt0 in front of notch
                Locate(dpEnd, dpP0, NWidth / 2, dpP1) 'pt1 is toward dpend, along notch stop, pt1 perp pt0
                Locate(dpP1, dpEnd, NWidth, dpP0) 'pt0 is stop notch line pt, other end of stop pt1
                'left check is a mirror image of a rt check, the notch 2nd pt is located with the opposite sign of the width
                AddLineBP(dpStart, dpEnd)
                bReturnVal = gActiveCAD.Last(LastEntity)
                If bReturnVal = True Then
                    bReturnVal = gActiveCAD.SetCurrentEntity(LastEntity)
                    bReturnVal = gActiveCAD.SetSelected(LastEntity, True)
                    If bReturnVal = True Then bReturnVal = gActiveCAD.SetXData(LastEntity, 5, NtData) 'store the notch type in XData
                End If


                AddLineBP(dpEnd, dpP2)
                bReturnVal = gActiveCAD.Last(LastEntity)
                If bReturnVal = True Then
                    bReturnVal = gActiveCAD.SetCurrentEntity(LastEntity)
                    bReturnVal = gActiveCAD.SetSelected(LastEntity, True)
                End If

                ' This shares the "Check" sequence with the right check, so names are unique
                ' across both check types only through the shared SymCount.
                SymListCount = gActiveCAD.GetSymbolDefinitionCount()
                sNotchName = gActiveCAD.GetFirstSymbolDefName()
                k = 0
                Do While k <= (SymListCount - 1)
                    SymPos = InStr(1, sNotchName, "Check", CompareMethod.Text)
                    If (SymPos > 0) Then SymCount = SymCount + 1
                    sTempSymName = "Check" & CStr(SymCount)
                    If (gActiveCAD.GetSymbolPlacementCount(sTempSymName) > 0) Then SymCount = SymCount + 1
                    sNotchName = gActiveCAD.GetNextSymbolDefName()
                    k = k + 1
                Loop

                SymName = "Check" & CStr(SymCount)
                bReturnVal = gActiveCAD.SymbolCreate(SymName, dpStart.X, dpStart.Y)
                If bReturnVal = True Then gActiveCAD.SetDoNotExplodeDef(SymName, True)

                gActiveCAD.RedrawTool()
                NtDist = NtDist + dNtOffset + NDepth
            Next
            gActiveCAD.SetLayer(-1, Obj.Layer)
            gActiveCAD.SetColor(-1, Obj.Color)
        Catch ex As Exception
            Dim sProc As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProc, ex)
        End Try
    End Sub

End Module
