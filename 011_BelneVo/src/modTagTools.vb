Imports System.Data.SqlServerCe

''' <summary>
''' Grade tags: every point of a pattern piece gets a rule number. The rule is kept in the
''' entity's XData (slot 1, 2 or 3 for its first, second or third point) and shown as text on layer
''' 47; the piece is in XData 0 and slot 5 keeps the pattern's own data, which AlterPattern carries
''' over. The rules are modAlterMovements' tags.
''' </summary>
Module modTagTools

    ' The points still to tag on the current piece: entity handle and point index
    Private lTagHandles As New List(Of Long)
    Private iTagPoints As New List(Of Integer)
    Private iTagIndex As Integer = 0

    ''' <summary>
    ''' Fills tvTags with rule 0 (no change) and the tags of the body side giSideFlag (modAlterMovements:
    ''' odd rules for the right side, even for the left); each node's Tag is its rule.
    ''' </summary>
    Friend Sub LoadTags()
        Try
            tvTags.Nodes.Clear()
            tvTags.Nodes.Add("0", "0 - No Change").Tag = 0
            For k As Integer = 0 To Tags.Length - 1
                Dim iRule As Integer = TagRule(k, giSideFlag)
                tvTags.Nodes.Add(CStr(iRule), iRule & " - " & Tags(k)).Tag = iRule
            Next
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Lists the points of the selected piece (what StartFirstPiece or NextTagsPattern selected)
    ''' and shows the first one to tag.
    ''' </summary>
    Friend Sub StartTags()
        Dim lHandle As Long
        Try
            lTagHandles.Clear()
            iTagPoints.Clear()
            iTagIndex = 0
            Dim bRet As Boolean = gActiveCAD.FirstSelected(lHandle)
            Do While bRet
                Dim lKind As Long = gActiveCAD.GetKind(lHandle)
                Dim iPoints As Integer = 0
                Select Case lKind
                    Case EntityTypes.DTLine : iPoints = 2
                    Case EntityTypes.DTArc : iPoints = 3
                    Case EntityTypes.DTPoint, EntityTypes.DTCircle : iPoints = 1
                End Select
                For i As Integer = 0 To iPoints - 1
                    lTagHandles.Add(lHandle)
                    iTagPoints.Add(i)
                Next
                bRet = gActiveCAD.NextSelected(lHandle)
            Loop
            gActiveCAD.SetLayer(-1, lyRules)
            ShowTagPrompt()
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    Private Sub ShowTagPrompt()
        If lblCmd Is Nothing Then Exit Sub
        If iTagIndex < lTagHandles.Count Then
            lblCmd.Text = "TAG POINT " & (iTagIndex + 1) & " OF " & lTagHandles.Count & ": CHOOSE A RULE"
        Else
            lblCmd.Text = "ALL POINTS OF THIS PIECE ARE TAGGED"
        End If
    End Sub

    ''' <summary>
    ''' Gives the current point the rule giRuleNum (XData and a text on layer 47) and moves on to
    ''' the next point. Nothing happens until a body side has been chosen.
    ''' </summary>
    Friend Sub AddNewTag(ByVal bSideClicked As Boolean)
        Dim dX, dY As Double
        Try
            If bSideClicked = False Then Exit Sub
            If iTagIndex >= lTagHandles.Count Then
                gbNext = udtPatterns.NumPieces > giPieceCounter + 1
                Exit Sub
            End If
            Dim lHandle As Long = lTagHandles(iTagIndex)
            Dim iPoint As Integer = iTagPoints(iTagIndex)

            gActiveCAD.SetXData(lHandle, iPoint + 1, giRuleNum)

            If gActiveCAD.GetPoint(lHandle, iPoint, dX, dY) Then
                gActiveCAD.SetLayer(-1, lyRules)
                gActiveCAD.AddText(dX, dY, CStr(giRuleNum))
            End If
            gActiveCAD.RedrawTool()

            iTagIndex += 1
            If iTagIndex >= lTagHandles.Count Then gbNext = udtPatterns.NumPieces > giPieceCounter + 1
            ShowTagPrompt()
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    ''' <summary>Selects the entities of piece giPieceCounter (XData 0 starting with piece + 10).</summary>
    Private Sub SelectPiece()
        Dim lHandle As Long
        gActiveCAD.DeSelectAll()
        Dim bRet As Boolean = gActiveCAD.First(lHandle)
        Do While bRet
            Dim lData As Long = gActiveCAD.GetXData(lHandle, EXtendedData.XDataLayer)
            If lData > 0 AndAlso Len(CStr(lData)) >= 2 AndAlso CInt(Mid(CStr(lData), 1, 2)) = giPieceCounter + 10 Then
                gActiveCAD.SetSelected(lHandle, True)
            End If
            bRet = gActiveCAD.Next(lHandle)
        Loop
        gActiveCAD.ZoomSelectedTool()
    End Sub

    ''' <summary>Moves to the next piece of the style and starts tagging it.</summary>
    Friend Sub NextTagsPattern()
        Try
            If giPieceCounter + 1 >= udtPatterns.NumPieces Then
                gbNext = False
                Exit Sub
            End If
            giPieceCounter += 1
            gbNext = False
            giSideFlag = udtPatterns.BodySide(giPieceCounter)
            If giSideFlag = 0 Or giSideFlag = 1 Then BodySideBtns(giSideFlag).Checked = True
            If sbPatternName IsNot Nothing Then sbPatternName.Caption = "Pattern Name: " & udtPatterns.PieceNames(giPieceCounter)
            If sbPatternType IsNot Nothing Then sbPatternType.Caption = "Pattern Type: " & udtPatterns.PieceTypes(giPieceCounter)
            SelectPiece()
            LoadTags()
            StartTags()
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' frmChangeTags: the selected tag text (layer 47) gets the rule giRuleNum (the tag clicked in
    ''' tvTags), and so do the XData of the entity point it stands on.
    ''' </summary>
    Friend Sub ChangeTag()
        Dim lText, lHandle As Long
        Dim dX, dY, dPX, dPY As Double
        Try
            Dim bRet As Boolean = gActiveCAD.FirstSelected(lText)
            Do While bRet
                If gActiveCAD.GetKind(lText) = EntityTypes.DTText AndAlso gActiveCAD.GetLayer(lText) = lyRules Then
                    gActiveCAD.SetTextString(lText, CStr(giRuleNum))
                    If gActiveCAD.GetPoint(lText, 0, dX, dY) Then
                        Dim bE As Boolean = gActiveCAD.First(lHandle)
                        Do While bE
                            If lHandle <> lText AndAlso gActiveCAD.GetLayer(lHandle) <> lyRules Then
                                For i As Integer = 0 To 2
                                    If gActiveCAD.GetPoint(lHandle, i, dPX, dPY) AndAlso Math.Abs(dPX - dX) < Epsilon AndAlso Math.Abs(dPY - dY) < Epsilon Then
                                        gActiveCAD.SetXData(lHandle, i + 1, giRuleNum)
                                    End If
                                Next
                            End If
                            bE = gActiveCAD.Next(lHandle)
                        Loop
                    End If
                End If
                bRet = gActiveCAD.NextSelected(lText)
            Loop
            gActiveCAD.DeSelectAll()
            gActiveCAD.RedrawTool()
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    ''' <summary>The height of the tag texts already on layer 47; 0 when there are none.</summary>
    Friend Sub RuleTextHeight(ByRef dTextHeight As Double)
        Dim lHandle As Long
        Try
            dTextHeight = 0
            Dim bRet As Boolean = gActiveCAD.First(lHandle)
            Do While bRet
                If gActiveCAD.GetKind(lHandle) = EntityTypes.DTText AndAlso gActiveCAD.GetLayer(lHandle) = lyRules Then
                    dTextHeight = gActiveCAD.GetTextHeight(lHandle)
                    Exit Do
                End If
                bRet = gActiveCAD.Next(lHandle)
            Loop
        Catch ex As Exception
            GeneralErrorNoDialog(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Fills glTempHandle with the tagged entities (a piece in XData 0) and returns how many.
    ''' </summary>
    Friend Function GetCGRCounter() As Integer
        Dim lHandle As Long
        Dim iCount As Integer = 0
        ReDim glTempHandle(0)
        Dim bRet As Boolean = gActiveCAD.First(lHandle)
        Do While bRet
            If gActiveCAD.GetLayer(lHandle) <> lyRules AndAlso gActiveCAD.GetXData(lHandle, EXtendedData.XDataLayer) > 0 Then
                ReDim Preserve glTempHandle(iCount)
                glTempHandle(iCount) = lHandle
                iCount += 1
            End If
            bRet = gActiveCAD.Next(lHandle)
        Loop
        Return iCount
    End Function

    ''' <summary>Erases the marker circles (layer lyCircle) the alteration left on the drawing.</summary>
    Friend Sub EraseCircle()
        Dim lHandle As Long
        Try
            Dim bRet As Boolean = gActiveCAD.First(lHandle)
            Do While bRet
                If gActiveCAD.GetKind(lHandle) = EntityTypes.DTCircle AndAlso gActiveCAD.GetLayer(lHandle) = lyCircle Then
                    gActiveCAD.SetErased(lHandle, True)
                End If
                bRet = gActiveCAD.Next(lHandle)
            Loop
            gActiveCAD.PurgeErased()
        Catch ex As Exception
            GeneralErrorNoDialog(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    ''' <summary>Stores udtStyle.MTFDone for the style in the Styles table.</summary>
    Friend Sub SaveMTFDone()
        Dim dbConnection As New SqlCeConnection(gsStylesData)
        Try
            dbConnection.Open()
            Dim cmd As New SqlCeCommand("UPDATE Styles SET MTFDone = @MTFDone WHERE StyleNum = @StyleNum", dbConnection)
            cmd.Parameters.AddWithValue("@MTFDone", udtStyle.MTFDone)
            cmd.Parameters.AddWithValue("@StyleNum", If(udtStyle.StyleNum, ""))
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            GeneralErrorNoDialog(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        Finally
            dbConnection.Dispose()
        End Try
    End Sub

End Module
