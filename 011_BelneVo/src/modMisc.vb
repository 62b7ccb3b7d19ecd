''' <summary>
''' Keeps helper routines that drive the CAD control to tidy up and reshape the current drawing.
''' Most routines follow the same pattern: narrow the selection to a layer or to entities picked by
''' their first extended-data value, act on that selection, then deselect and reset the filter so
''' later selections are not limited. CreateBlocks groups entities into one block per pattern piece,
''' named from udtPatterns, so LoadPatternRecord must have filled that record first. The text
''' routines stack company and style lines on the StyleText layer, which the erase, group and
''' ungroup routines then act on as one unit.
''' </summary>
Module modMisc

    ''' <summary>
    ''' Sets every text entity on the RuleText layer to dTextHeight and leaves other entity kinds on
    ''' that layer as they are. Nothing happens when the layer is empty.
    ''' </summary>
    Friend Sub ChangeRuleTextHeight(ByVal dTextHeight As Double)
        Dim bRet As Boolean
        Dim lHand As Long = -1

        If gActiveCAD.GetLayerHasData(CameoLayers.RuleText) Then
            gActiveCAD.SetLayer(-1, CameoLayers.RuleText)
            ' Any earlier filter and selection are cleared before the RuleText filter is set, so
            ' SelectAll picks up only that layer and nothing left over from an earlier command.
            gActiveCAD.ClearSelectionFilter()
            gActiveCAD.DeSelectAll()
            gActiveCAD.SetSelectionFilter(-1, CameoLayers.RuleText, -1, -1, -1)
            gActiveCAD.SetSelectionFilterActive(True)
            gActiveCAD.SelectAll()

            If gActiveCAD.IsAnythingSelected Then
                bRet = gActiveCAD.FirstSelected(lHand)
                ' FirstSelected and NextSelected move lHand through the selection and return False
                ' after the last entity, which ends the loop.
                Do While bRet
                    Dim lKind As Long = gActiveCAD.GetKind(lHand)

                    If lKind = CADObjectKinds.Text_Kind Then
                        gActiveCAD.SetTextHeight(lHand, dTextHeight)
                    End If

                    bRet = gActiveCAD.NextSelected(lHand)
                Loop
            End If

            ' Deselecting and clearing the filter here stop later selections from being limited to
            ' RuleText. Unused symbol definitions are then unloaded as a clean-up step.
            gActiveCAD.DeSelectAll()
            gActiveCAD.ClearSelectionFilter()
            gActiveCAD.UnloadUnusedSymbolDefinitions()
        End If
    End Sub
    ''' <summary>
    ''' Works on frmAlter's CAD control, not gActiveCAD. It keeps entities whose first extended-data
    ''' value ends in the digits 43 and sets their line width to 0, then erases and purges every
    ''' other entity.
    ''' </summary>
    Friend Sub EraseLayers()
        Dim bRet As Boolean
        Dim lHand As Long = -1

        Try
            bRet = frmAlter.CAD1.First(lHand)

            Do While bRet
                Dim lXData As Long = frmAlter.CAD1.GetXData(lHand, 0)
                ' Only the last two digits are compared. For example, 1243 gives "43" and is kept,
                ' while 1205 gives "05" and is erased. An entity with no value, read as 0, gives
                ' "0" and is erased too.
                Dim sXdata As String = Right(CStr(lXData), 2)

                If Not sXdata = CStr(43) Then
                    bRet = frmAlter.CAD1.SetSelected(lHand, True)
                Else
                    frmAlter.CAD1.SetLineWidth(lHand, 0)
                End If

                bRet = frmAlter.CAD1.Next(lHand)
            Loop

            frmAlter.CAD1.RedrawTool()

            ' Erasing runs once after the scan has finished, not inside it, so the First/Next walk
            ' never meets entities that have already been removed.
            If frmAlter.CAD1.IsAnythingSelected Then
                bRet = frmAlter.CAD1.EraseSelected
                frmAlter.CAD1.PurgeErased()
            End If

            frmAlter.CAD1.RedrawTool()
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Builds one block per pattern piece. Each block is named from udtPatterns.PieceNames and
    ''' holds the entities whose first extended-data value starts with the piece index plus 10.
    ''' </summary>
    Friend Sub CreateBlocks()
        Dim I As Integer
        Dim sTmp As String
        Dim lXData As Long
        Dim iPattern As Integer
        Dim bRet As Boolean

        Try
            ' The control stays hidden while the blocks are built, and is shown again only on the
            ' success path after ZoomAllTool.
            gActiveCAD.Visible = False

            gActiveCAD.PurgeErased()
            gActiveCAD.UnloadUnusedSymbolDefinitions()
            bRet = gActiveCAD.First(glEHandle)
            ' Sets the layer for new entities to Default, so each created block reference lands on
            ' that layer.
            gActiveCAD.SetLayer(CADEntities.All, CameoLayers.Default_Renamed)

            For I = 0 To udtPatterns.NumPieces - 1
                gActiveCAD.DeSelectAll()
                ' The walk starts over from the first entity for each piece, because a piece's
                ' entities can be anywhere in the drawing.
                bRet = gActiveCAD.First(glEHandle)

                Do While bRet
                    lXData = gActiveCAD.GetXData(glEHandle, 0)

                    If lXData > 0 Then
                        ' The first two digits give the piece number plus 10. For example, 1205
                        ' gives "12", so it belongs to piece I = 2. Values of 0 or below are
                        ' skipped because they carry no piece code.
                        iPattern = CInt(Mid(CStr(lXData), 1, 2))

                        If iPattern = I + 10 Then
                            bRet = gActiveCAD.SetSelected(glEHandle, True)
                        End If
                    End If

                    bRet = gActiveCAD.Next(glEHandle)
                Loop

                sTmp = udtPatterns.PieceNames(I)

                If gActiveCAD.IsAnythingSelected Then
                    ' A block is created only when the piece has entities. SetDoNotExplodeDef
                    ' still runs for every name, even a piece that produced no block.
                    bRet = gActiveCAD.SymbolCreateAutoRefPoint(sTmp)
                End If

                gActiveCAD.SetDoNotExplodeDef(sTmp, False)
            Next I

            gActiveCAD.ZoomAllTool()
            gActiveCAD.RedrawTool()
            gActiveCAD.Visible = True
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Adds up the lengths of the selected entities and shows the total, rounded to three places,
    ''' on frmAlter. For example, 2.5 + 1.2346 is shown as "3.735".
    ''' </summary>
    Friend Sub GetSelectedLengths()
        Dim bRet As Boolean
        Dim lHand As Long = -1
        Dim dVal As Double = 0
        Dim dLen As Double = 0
        Dim I As Long

        Dim lCount As Long = gActiveCAD.GetSelectionCount

        bRet = gActiveCAD.FirstSelected(lHand)

        ' The loop runs for the number of entities in the selection count rather than until
        ' NextSelected returns False, so it walks exactly that many handles.
        For I = 0 To lCount - 1
            bRet = gActiveCAD.EntityLength(lHand, dVal)
            dLen = dLen + dVal
            bRet = gActiveCAD.NextSelected(lHand)
        Next I

        frmAlter.lblMeasure.Caption = Math.Round(dLen, 3).ToString
    End Sub
    ''' <summary>
    ''' Writes the optional company block and the style details that udtPrintInfo asks for onto the
    ''' StyleText layer, in udtText's font, color, height and angle. It then puts the angle,
    ''' justification and layer back to their defaults.
    ''' </summary>
    Friend Sub AddLayoutText()
        Dim bRet As Boolean
        Dim P1 As Point2d
        Dim sText As String
        Dim iJust As Short = CAMJust.Left_Renamed

        Try
            gActiveCAD.SetLayer(CADEntities.All, CameoLayers.StyleText)
            gActiveCAD.SetTextFont(CADEntities.All, udtText.FontName)
            gActiveCAD.SetColor(CADEntities.All, udtText.TextColor)
            gActiveCAD.SetTextHeight(CADEntities.All, udtText.TextHeight)
            gActiveCAD.SetTextAngle(CADEntities.All, udtText.TextAngle)
            ' Every line is anchored at x = -10, starting at y = 0. Each later line moves down by
            ' the text height plus 0.15. For example, a height of 0.25 gives lines at 0, -0.4,
            ' -0.8 and so on.
            P1.X = -10
            P1.Y = 0

            ' Company lines are right-justified, so they end at x = -10. A line is added only when
            ' its leading field is not empty, which keeps empty fields from leaving gaps.
            If udtPrintInfo.CompanyInfo Then
                iJust = CAMJust.Right_Renamed
                gActiveCAD.SetTextJustification(CADEntities.All, iJust)
                LoadCompanyInfo()

                If Not udtCompany.Name = "" Then
                    sText = udtCompany.Name
                    AddTextBP(P1, sText)
                End If

                If Not udtCompany.Address1 = "" Then
                    P1.Y = P1.Y - (udtText.TextHeight + 0.15)
                    sText = udtCompany.Address1
                    AddTextBP(P1, sText)
                End If

                If Not udtCompany.Address2 = "" Then
                    P1.Y = P1.Y - (udtText.TextHeight + 0.15)
                    sText = udtCompany.Address2
                    AddTextBP(P1, sText)
                End If

                If Not udtCompany.City = "" Then
                    P1.Y = P1.Y - (udtText.TextHeight + 0.15)
                    sText = udtCompany.City & ", " & udtCompany.State & " " & udtCompany.ZipCode
                    AddTextBP(P1, sText)
                End If

                If Not udtCompany.Phone = "" Then
                    P1.Y = P1.Y - (udtText.TextHeight + 0.15)
                    sText = udtCompany.Phone & " " & udtCompany.Fax
                    AddTextBP(P1, sText)
                End If

                If Not udtCompany.Email = "" Then
                    P1.Y = P1.Y - (udtText.TextHeight + 0.15)
                    sText = udtCompany.Email & " " & udtCompany.Website
                    AddTextBP(P1, sText)
                End If

                If Not udtCompany.Logo = "" Then
                    Dim sLogo As String = gsSystemPath & "\Styles\Reports\" & udtCompany.Logo
                    ' The logo bitmap is loaded from the Styles\Reports folder under the system
                    ' path at 10 pixels per inch. It is added where the control places bitmaps,
                    ' not at P1.
                    gActiveCAD.SetBitmapPixelsPerInch(10)
                    bRet = gActiveCAD.AddBitmapEntity(sLogo)
                End If
            End If

            ' A Justify value other than 0, 1 or 2 keeps the current iJust. That is Right if the
            ' company block ran, and Left otherwise.
            Select Case udtText.Justify
                Case 0
                    iJust = CAMJust.Left_Renamed
                Case 1
                    iJust = CAMJust.Center_Renamed
                Case 2
                    iJust = CAMJust.Right_Renamed
            End Select

            gActiveCAD.SetTextJustification(CADEntities.All, iJust)

            If udtPrintInfo.StyleNum Then
                ' The first style line drops by the text height plus 1, not plus 0.15, which
                ' leaves a wider gap below the company block or the start point.
                P1.Y = P1.Y - (udtText.TextHeight + 1)
                sText = "Style Number: " & udtStyle.StyleNum
                AddTextBP(P1, sText)
            End If

            If udtPrintInfo.StyleName Then
                P1.Y = P1.Y - (udtText.TextHeight + 0.15)
                sText = "Style Name: " & udtStyle.StyleName
                AddTextBP(P1, sText)
            End If

            If udtPrintInfo.StyleDate Then
                P1.Y = P1.Y - (udtText.TextHeight + 0.15)
                sText = "Date Created: " & CDate(udtStyle.DateCreated)
                AddTextBP(P1, sText)
            End If

            If udtPrintInfo.Season Then
                P1.Y = P1.Y - (udtText.TextHeight + 0.15)
                sText = "Season: " & udtStyle.Season
                AddTextBP(P1, sText)
            End If

            If udtPrintInfo.BaseSize Then
                P1.Y = P1.Y - (udtText.TextHeight + 0.15)
                sText = "Base Size: " & gsBaseSizeName
                AddTextBP(P1, sText)
            End If

            If udtPrintInfo.ClientName Then
                P1.Y = P1.Y - (udtText.TextHeight + 0.15)
                sText = "Client Name: " & gsClientNames(0)
                AddTextBP(P1, sText)
            End If

            If udtPrintInfo.Notes And (Not udtStyle.Notes = "") Then
                P1.Y = P1.Y - (udtText.TextHeight + 0.15)
                sText = "Notes: " & udtStyle.Notes
                AddTextBP(P1, sText)
            End If

            ' Resets the angle, justification and layer so that text and entities added later do
            ' not take on the layout settings.
            gActiveCAD.SetTextAngle(CADEntities.All, 0)
            gActiveCAD.SetTextJustification(CADEntities.All, CAMJust.Left_Renamed)
            gActiveCAD.SetLayer(CADEntities.All, CameoLayers.LastEntry)
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Writes only the company block of AddLayoutText, with the same right-justified stacking from
    ''' (-10, 0), the same skipping of empty fields and the same reset of text settings afterwards.
    ''' </summary>
    Friend Sub PrintCompanyText()
        Dim bRet As Boolean
        Dim P1 As Point2d
        Dim sText As String
        Dim iJust As Short = CAMJust.Right_Renamed

        Try
            gActiveCAD.SetLayer(CADEntities.All, CameoLayers.StyleText)
            gActiveCAD.SetTextFont(CADEntities.All, udtText.FontName)
            gActiveCAD.SetColor(CADEntities.All, udtText.TextColor)
            gActiveCAD.SetTextHeight(CADEntities.All, udtText.TextHeight)
            gActiveCAD.SetTextAngle(CADEntities.All, udtText.TextAngle)
            P1.X = -10
            P1.Y = 0

            If udtPrintInfo.CompanyInfo Then
                gActiveCAD.SetTextJustification(CADEntities.All, iJust)
                LoadCompanyInfo()

                If Not udtCompany.Name = "" Then
                    sText = udtCompany.Name
                    AddTextBP(P1, sText)
                End If

                If Not udtCompany.Address1 = "" Then
                    P1.Y = P1.Y - (udtText.TextHeight + 0.15)
                    sText = udtCompany.Address1
                    AddTextBP(P1, sText)
                End If

                If Not udtCompany.Address2 = "" Then
                    P1.Y = P1.Y - (udtText.TextHeight + 0.15)
                    sText = udtCompany.Address2
                    AddTextBP(P1, sText)
                End If

                If Not udtCompany.City = "" Then
                    P1.Y = P1.Y - (udtText.TextHeight + 0.15)
                    sText = udtCompany.City & ", " & udtCompany.State & " " & udtCompany.ZipCode
                    AddTextBP(P1, sText)
                End If

                If Not udtCompany.Phone = "" Then
                    P1.Y = P1.Y - (udtText.TextHeight + 0.15)
                    sText = udtCompany.Phone & " " & udtCompany.Fax
                    AddTextBP(P1, sText)
                End If

                If Not udtCompany.Email = "" Then
                    P1.Y = P1.Y - (udtText.TextHeight + 0.15)
                    sText = udtCompany.Email & " " & udtCompany.Website
                    AddTextBP(P1, sText)
                End If

                If Not udtCompany.Logo = "" Then
                    Dim sLogo As String = gsSystemPath & "\Styles\Reports\" & udtCompany.Logo
                    gActiveCAD.SetBitmapPixelsPerInch(10)
                    bRet = gActiveCAD.AddBitmapEntity(sLogo)
                End If
            End If

            gActiveCAD.SetTextAngle(CADEntities.All, 0)
            gActiveCAD.SetTextJustification(CADEntities.All, CAMJust.Left_Renamed)
            gActiveCAD.SetLayer(CADEntities.All, CameoLayers.LastEntry)
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Writes a single Notes line at (-10, dLocation) in the layout text style. Unlike
    ''' AddLayoutText, it writes the line even when udtStyle.Notes is empty, and it redraws straight
    ''' away.
    ''' </summary>
    Friend Sub PrintLayoutNotes(ByVal dLocation As Double)
        Dim P1 As Point2d
        Dim sText As String
        Dim iJust As Short = CAMJust.Left_Renamed

        Try
            gActiveCAD.SetLayer(CADEntities.All, CameoLayers.StyleText)
            gActiveCAD.SetTextFont(CADEntities.All, udtText.FontName)
            gActiveCAD.SetColor(CADEntities.All, udtText.TextColor)
            gActiveCAD.SetTextHeight(CADEntities.All, udtText.TextHeight)
            gActiveCAD.SetTextAngle(CADEntities.All, udtText.TextAngle)

            Select Case udtText.Justify
                Case 0
                    iJust = CAMJust.Left_Renamed
                Case 1
                    iJust = CAMJust.Center_Renamed
                Case 2
                    iJust = CAMJust.Right_Renamed
            End Select

            gActiveCAD.SetTextJustification(CADEntities.All, iJust)

            P1.X = -10
            P1.Y = dLocation

            sText = "Notes: " & udtStyle.Notes
            AddTextBP(P1, sText)
            gActiveCAD.SetTextAngle(CADEntities.All, 0)
            gActiveCAD.SetTextJustification(CADEntities.All, CAMJust.Left_Renamed)
            gActiveCAD.SetLayer(CADEntities.All, CameoLayers.LastEntry)

            gActiveCAD.RedrawTool()
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Erases every entity on the StyleText layer. Whether or not the layer had data, it then turns
    ''' the selection filter off and resets it to match everything.
    ''' </summary>
    Friend Sub EraseLayoutText()
        Dim bRet As Boolean

        gActiveCAD.DeSelectAll()
        bRet = gActiveCAD.GetLayerHasData(CameoLayers.StyleText)

        If bRet Then
            gActiveCAD.SetSelectionFilter(-1, CameoLayers.StyleText, -1, -1, -1)
            gActiveCAD.SetSelectionFilterActive(True)
            gActiveCAD.SelectAll()

            If gActiveCAD.IsAnythingSelected Then
                gActiveCAD.EraseSelected()
            End If
        End If

        gActiveCAD.DeSelectAll()
        gActiveCAD.SetSelectionFilter(-1, -1, -1, -1, -1)
        gActiveCAD.SetSelectionFilterActive(False)
        gActiveCAD.RedrawTool()
    End Sub
    ''' <summary>
    ''' Bundles the StyleText layer into one symbol named "StyleText", so the layout text moves as a
    ''' single object. UnGroupStyleText reverses this.
    ''' </summary>
    Friend Sub GroupStyleText()
        Dim bRet As Boolean
        Dim sName As String = "StyleText"

        gActiveCAD.DeSelectAll()
        bRet = gActiveCAD.GetLayerHasData(CameoLayers.StyleText)

        If bRet Then
            gActiveCAD.SetSelectionFilter(-1, CameoLayers.StyleText, -1, -1, -1)
            gActiveCAD.SetSelectionFilterActive(True)
            gActiveCAD.SelectAll()
            gActiveCAD.SetLayer(-1, CameoLayers.StyleText)

            If gActiveCAD.IsAnythingSelected Then
                gActiveCAD.SymbolCreateAutoRefPoint(sName)
            End If

            ' SetDoNotExplodeDef runs for "StyleText" whenever the layer has data, even if nothing
            ' was selected.
            gActiveCAD.SetDoNotExplodeDef(sName, False)
        End If

        gActiveCAD.DeSelectAll()
        gActiveCAD.SetSelectionFilter(-1, -1, -1, -1, -1)
        gActiveCAD.SetSelectionFilterActive(False)
        gActiveCAD.RedrawTool()
        frmEdit.lblCmd.Text = ""
    End Sub
    ''' <summary>
    ''' Explodes the StyleText layer back into separate entities, then purges the erased objects and
    ''' unloads definitions that are no longer used.
    ''' </summary>
    Friend Sub UnGroupStyleText()
        Dim bRet As Boolean

        gActiveCAD.DeSelectAll()
        bRet = gActiveCAD.GetLayerHasData(CameoLayers.StyleText)

        If bRet Then
            gActiveCAD.SetSelectionFilter(-1, CameoLayers.StyleText, -1, -1, -1)
            gActiveCAD.SetSelectionFilterActive(True)
            gActiveCAD.SelectAll()

            If gActiveCAD.IsAnythingSelected Then
                gActiveCAD.ExplodeTool()
                gActiveCAD.PurgeErased()
                gActiveCAD.UnloadUnusedSymbolDefinitions()
            End If
        End If

        gActiveCAD.DeSelectAll()
        gActiveCAD.SetSelectionFilter(-1, -1, -1, -1, -1)
        gActiveCAD.SetSelectionFilterActive(False)
        gActiveCAD.RedrawTool()
        frmEdit.lblCmd.Text = ""
    End Sub
    ''' <summary>
    ''' Turns a line index into a line-type number. Indexes i and i + 10 give the same result. Any
    ''' other index, or gbUseLineTypes being off, gives 0.
    ''' </summary>
    Friend Function SetLineType(ByVal i As Long) As Long
        If gbUseLineTypes Then
            Select Case i
                Case 0, 10
                    SetLineType = 0
                Case 1, 11
                    SetLineType = 8
                Case 2, 12
                    SetLineType = 10
                Case 3, 13
                    SetLineType = 38
                Case 4, 14
                    SetLineType = 25
                Case 5, 15
                    SetLineType = 3
                Case 6, 16
                    SetLineType = 47
                Case 7, 17
                    SetLineType = 44
                Case 8, 18
                    SetLineType = 12
                Case 9, 19
                    SetLineType = 14
            End Select
        Else
            SetLineType = 0
        End If
    End Function
    ''' <summary>
    ''' Turns Obj.Style into a line-style index from 0 to 7. Styles that are not listed return 0,
    ''' the function's default value.
    ''' </summary>
    Friend Function GetLineStyle() As Integer
        Select Case Obj.Style
            Case 0
                GetLineStyle = 0
            Case 18
                GetLineStyle = 1
            Case 38
                GetLineStyle = 2
            Case 41
                GetLineStyle = 3
            Case 44
                GetLineStyle = 4
            Case 47
                GetLineStyle = 5
            Case 37
                GetLineStyle = 6
            Case 26
                GetLineStyle = 7
        End Select
    End Function
    ''' <summary>
    ''' Turns Obj.Type into a layer number. Types 4 to 7, and types that are not listed, set no
    ''' value and so return 0.
    ''' </summary>
    Friend Function GetLayerFromType() As Integer
        Select Case Obj.Type
            Case 0, 14
                GetLayerFromType = 14
            Case 1
                GetLayerFromType = 1
            Case 2, 8
                GetLayerFromType = 8
            Case 3, 11
                GetLayerFromType = 11
            Case 4
            Case 5
            Case 6
            Case 7
        End Select
    End Function
    ''' <summary>
    ''' Groups the current selection into a symbol with a new unique name. On success it moves the
    ''' new symbol to the Symbols layer and makes that layer visible.
    ''' </summary>
    Friend Sub CreateLayoutBlocks()
        Dim bRet As Boolean
        Dim sName, sTxt As String
        Dim lHand As Long = -1

        Try
            sName = gActiveCAD.GetNewUniqueSymbolName

            If gActiveCAD.IsAnythingSelected Then
                bRet = gActiveCAD.SymbolCreateAutoRefPoint(sName)

                If Not bRet Then
                    sTxt = "Objects were not grouped.  Please try again."
                    CustomBox(sTxt, 1)
                    glCurrUserTool = CAMUserTool.Nothing_Renamed
                Else
                    ' The last entity in the drawing is taken to be the symbol reference that was
                    ' just created, so that it can be selected and moved to the Symbols layer.
                    bRet = gActiveCAD.Last(lHand)
                    bRet = gActiveCAD.SetSelected(lHand, True)
                    gActiveCAD.SetLayer(lHand, CameoLayers.Symbols)
                    gActiveCAD.SetLayerDisplay(CameoLayers.Symbols, True)
                    gActiveCAD.RedrawTool()
                End If
            End If

            ' Whatever the outcome, the selection, the pending command and the active tool are all
            ' reset, and the user tool goes back to Nothing.
            bRet = gActiveCAD.DeSelectAll
            gActiveCAD.ClearCommand()
            gActiveCAD.AbortTool()
            glCurrUserTool = CAMUserTool.Nothing_Renamed
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try
    End Sub
End Module
