Option Strict Off
Option Explicit On

Imports DevExpress.XtraEditors

Module modSMMiscellaneous
    '=========================================================
    '= Name: Cameo Suite Miscellaneous Module
    '= Type: Standard BAS Module (Bas.)
    '= Date: 6-29-2009
    '=-------------------------------------------------------
    '= Notes:
    '= Miscellaneous functions and subroutines
    '=========================================================
    Private sMsg As String

    '**********************************************************
    '* Deletes all objects on the current layer that have the *
    '* wrong "kind" (i.e., pieces on a drawing layer or lines *
    '* on a piece layer)                                      *
    '**********************************************************
    Friend Sub DeleteInvalidObjects()
        Dim lCount As Integer
        Dim bContinue As Boolean
        Dim lFirst As Long = -1
        Dim lCurrentKind As Long
        Dim dLength As Double = 0.0
        Dim ptBasePoint As New Point2d

        Try
            bContinue = gActiveCAD.First(lFirst)
            ' The selection is cleared so that only objects marked by this walk are erased at the
            ' end.
            gActiveCAD.DeSelectAll()

            Do While bContinue
                lCurrentKind = gActiveCAD.GetKind(lFirst)
                '----------------------------------------------------------------------------
                'filtering out most objects is required to speed up the process. It reads
                ' each object using the GetLineBP, GetArcBP, and GetPointBP functions which
                ' introduce significant delay when dealing with a large number of objects
                '----------------------------------------------------------------------------
                Select Case lCurrentKind
                    ' These kinds are judged by length. Anything shorter than 0.15 or longer than
                    ' 10000 counts as damaged.
                    Case 1, 3, 8
                        gActiveCAD.EntityLength(lFirst, dLength)

                        If (dLength < 0.15 Or dLength > 10000.0) Then
                            ' The result of SetSelected is overwritten by Next below, so marking
                            ' an object never ends the walk.
                            bContinue = gActiveCAD.SetSelected(lFirst, True)
                            lCount = lCount + 1
                        End If

                    Case 2, 7, 14, 102
                        ' These kinds are judged by their base point instead. A NaN X coordinate
                        ' counts as damaged.
                        GetPointBP(lFirst, 0, ptBasePoint)

                        If Double.IsNaN(ptBasePoint.X) Then
                            bContinue = gActiveCAD.SetSelected(lFirst, True)
                            lCount = lCount + 1
                        End If
                End Select
                bContinue = gActiveCAD.Next(lFirst)
            Loop

            ' Objects are only marked during the walk. Erasing and purging happen once, after the
            ' walk ends.
            If gActiveCAD.IsAnythingSelected = True Then
                bContinue = gActiveCAD.EraseSelected()
                gActiveCAD.PurgeErased()
                gActiveCAD.DeSelectAll()
            End If
        Catch ex As Exception
            Dim S As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(S, ex)
        End Try
    End Sub

    '************************************************************************
    '* Checks for objects that will cause problems with grading or made-to-
    '* fit routines; tells user and what objects are invalid
    '************************************************************************
    Friend Sub CheckForInvalidObjects()
        Dim bContinue As Boolean
        Dim lFirst As Long = -1
        Dim lCurrentKind As Long
        Dim bInvalidObjects As Boolean

        Try
            bContinue = gActiveCAD.First(lFirst)
            Do While bContinue
                lCurrentKind = gActiveCAD.GetKind(lFirst)
                'filter out most objects to speed up the process
                Select Case lCurrentKind
                    ' Only these kinds can be graded or altered. Any other kind sets the warning.
                    Case 1, 2, 3, 7, 8, 14
                        GoTo skip_obj
                End Select
                'are they legal? Let's find out...
                bInvalidObjects = True
                ' One object of another kind is enough for the warning, so the walk stops at the
                ' first one.
                Exit Do

skip_obj:
                bContinue = gActiveCAD.Next(lFirst)
            Loop

            If bInvalidObjects = True Then
                sMsg = "This file contains objects such as parabola that cannot be graded or altered.  You will not be able to use this file in Cameo Grading or Made to Fit."
                CustomBox(sMsg, 1)
            End If

        Catch ex As Exception
            Dim S As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(S, ex)
        End Try
    End Sub

    '********************************************************
    '* Loops through layers and selects all objects and sets
    '* their UIDS
    '*******************************************************
    Friend Sub SetUIDS()
        Dim lNewUID As Integer
        Dim lTotal As Long
        Dim lCount As Long
        Dim lFirst As Long = 0
        Dim lPieceLayer As Long
        Dim lDrawingLayer As Long
        Dim lLast As Long = 0

        Try
            lTotal = 0

            lTotal = gActiveCAD.GetSelectionCount()
            gActiveCAD.FirstSelected(lFirst)

            ' The walk follows the current selection, so only the objects selected before the call
            ' are stamped.
            For lCount = 0 To lTotal - 1
                lPieceLayer = giPieceCounter + 10
                lDrawingLayer = gActiveCAD.GetLayerIndex(lFirst)
                ' The UID is the text of the piece number plus 10 followed by the layer index,
                ' read back as a number. For example, piece counter 3 on layer 5 gives "13" & "5"
                ' = 135. The +10 keeps the piece part at two digits while the counter stays
                ' between 0 and 89, which is what the two-digit readers below rely on.
                lNewUID = CInt(lPieceLayer & lDrawingLayer)
                ' Slot 0 gets the new UID. Slots 1 to 4 are reset to zero on every selected
                ' object.
                gActiveCAD.SetXData(lFirst, 0, lNewUID) 'uid
                gActiveCAD.SetXData(lFirst, 1, lLast) 'used to denote group
                gActiveCAD.SetXData(lFirst, 2, lLast) 'used to denote group
                gActiveCAD.SetXData(lFirst, 3, lLast) 'used to hold ID info
                gActiveCAD.SetXData(lFirst, 4, lLast) 'used to hold offset info
                gActiveCAD.NextSelected(lFirst)
            Next lCount

        Catch ex As Exception
            Dim S As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(S, ex)
        End Try
    End Sub

    '***********************************************
    '* Checks if symbols exist in a drawing layer
    '**********************************************
    Friend Function CheckForSymbols() As Boolean
        Dim bContinue As Boolean
        Dim lFirst As Long = -1
        Dim lKind As Long
        Dim lLayerIndex As Long
        Dim bLayerDisplay As Boolean

        Try
            ' The result stays False on an empty drawing and when an error occurs before a visible
            ' symbol is found.
            CheckForSymbols = False

            'set to first symbol in file and find here if some exist
            bContinue = gActiveCAD.First(lFirst)
            Do While bContinue
                lKind = gActiveCAD.GetKind(lFirst)
                'filter out most objects to speed up the process
                If lKind <> 14 Then GoTo skip_obj

                lLayerIndex = gActiveCAD.GetLayerIndex(lFirst)
                ' Symbols on a layer that is switched off are not counted.
                bLayerDisplay = gActiveCAD.GetLayerDisplay(lLayerIndex) 'if layer is off, symbols are not "visible"
                If bLayerDisplay = True Then 'go no further
                    CheckForSymbols = True
                    Exit Do
                End If

skip_obj:
                bContinue = gActiveCAD.Next(lFirst)
            Loop

        Catch ex As Exception
            Dim S As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(S, ex)
        End Try
    End Function

    '****************************************************************
    '* Checks if grouped patterns exist in this drawing
    '****************************************************************
    Friend Function CheckForGroupedPatterns() As Long


        Try
            'select all symbols and if any exist, there are grouped patterns in the file
            Dim lFirst As Boolean = gActiveCAD.SelectAll()
            Dim lSelected As Long = gActiveCAD.GetSelectionCount()
            gActiveCAD.DeSelectAll()
            gActiveCAD.RedrawTool()
            Return lSelected

        Catch ex As Exception
            Dim S As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(S, ex)
        End Try

    End Function

    '*************************************************
    '* Get the type of symbol selected
    '*************************************************
    Friend Sub GetSymbolSelected()
        Dim lIndex As Long

        Try
            gActiveCAD.FirstSelected(lIndex)
            Dim lKind As Long = gActiveCAD.GetKind(lIndex)
            Select Case lKind
                Case 14
                    Dim SymbolName As String = gActiveCAD.GetSymbolName(lIndex)
            End Select

        Catch ex As Exception
            Dim S As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(S, ex)
        End Try
    End Sub

    '***********************************************************
    '* Create custom blocks so attribute info is kept in file
    '***********************************************************
    Friend Sub CreateCustomBlocks()
        Dim bContinue As Boolean
        Dim iPiece As Integer
        Dim Symbol As String
        Dim lXDATA As Long
        Dim Nest As Integer
        Dim lFirst As Long

        Try
            ' Erased objects and unused definitions are cleared before any blocks are built from
            ' the drawing.
            gActiveCAD.PurgeErased()
            gActiveCAD.UnloadUnusedSymbolDefinitions()

            bContinue = gActiveCAD.First(lFirst)
            gActiveCAD.SetLayer(-1, 0)
            'go through each pattern piece
            For iPiece = 0 To udtPatterns.NumPieces - 1
                ' The selection is cleared for each piece so that a block holds only that piece's
                ' objects.
                gActiveCAD.DeSelectAll()
                bContinue = gActiveCAD.First(lFirst)
                Do While bContinue
                    lXDATA = gActiveCAD.GetXData(lFirst, 0)
                    If lXDATA > 0 Then

                        ' The first two digits of XData slot 0 are the piece number plus 10, so
                        ' UID 135 belongs to piece 3. Objects with slot 0 at zero or below are
                        ' never gathered into a piece.
                        Nest = CInt(Mid$(CStr(lXDATA), 1, 2))
                        If Nest = iPiece + 10 Then
                            bContinue = gActiveCAD.SetSelected(lFirst, True)
                        End If
                    End If
                    bContinue = gActiveCAD.Next(lFirst)
                Loop

                Symbol = udtPatterns.PieceNames(iPiece)
                ' The objects selected for this piece become a symbol named after the piece.
                bContinue = gActiveCAD.SymbolCreateAutoRefPoint(Symbol)
                gActiveCAD.SetDoNotExplodeDef(Symbol, False)
            Next iPiece
            gActiveCAD.ZoomAllTool()
            gActiveCAD.RedrawTool()

        Catch ex As Exception
            Dim S As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            ' Errors here are passed on without a dialog.
            GeneralErrorNoDialog(S, ex)
        End Try
    End Sub

    '*************************************************************
    '* Reset the UIDS for patterns and seams placed on layers
    ' when deleted from the Rules Table in the LabelID function
    '************************************************************
    Friend Sub ResetUIDS()
        Dim bContinue As Boolean
        Dim iPiece As Integer
        Dim lXDATA As Long
        Dim Nest As Integer
        Dim lFirst As Long = -1
        Dim lTotal As Long
        Dim lCount As Long
        Dim lPieceLayer As Long
        Dim lDrawingLayer As Long

        Try
            bContinue = gActiveCAD.SelectAll()
            ' Every symbol is exploded first, so the renumbering walk below reaches the underlying
            ' entities and their XData directly.
            gActiveCAD.ExplodeTool() 'remove all symbols and replace with point entities
            gActiveCAD.PurgeErased()
            gActiveCAD.UnloadUnusedSymbolDefinitions()
            gActiveCAD.DeSelectAll()

            ' Both ends are included, so every piece from the deleted index through the previous
            ' last piece is shifted.
            For iPiece = giPieceIndexDeleted To giPrevPieceNum
                bContinue = gActiveCAD.First(lFirst)
                Do While bContinue
                    lXDATA = gActiveCAD.GetXData(lFirst, 0)
                    If lXDATA > 0 Then
                        Nest = CInt(Mid$(CStr(lXDATA), 1, 2))
                        If Nest = iPiece + 10 Then
                            bContinue = gActiveCAD.SetSelected(lFirst, True)
                        End If
                    End If
                    bContinue = gActiveCAD.Next(lFirst)
                Loop

                If gActiveCAD.IsAnythingSelected = True Then
                    lTotal = gActiveCAD.GetSelectionCount()

                    bContinue = gActiveCAD.First(lFirst)
                    bContinue = gActiveCAD.FirstSelected(lFirst)
                    For lCount = 0 To lTotal - 1
                        ' Each matched piece is stamped one number lower. A piece-4 object on
                        ' layer 2 goes from 142 to 132, which closes the gap left by the deleted
                        ' piece.
                        lPieceLayer = iPiece - 1 + 10
                        lDrawingLayer = gActiveCAD.GetLayerIndex(lFirst)
                        lXDATA = CLng(lPieceLayer & lDrawingLayer)
                        bContinue = gActiveCAD.SetXData(lFirst, 0, lXDATA) 'uid
                        bContinue = gActiveCAD.NextSelected(lFirst)
                    Next lCount
                End If
                gActiveCAD.DeSelectAll()
            Next iPiece
            gActiveCAD.ZoomAllTool()
            gActiveCAD.RedrawTool()

        Catch ex As Exception
            Dim S As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(S, ex)
        End Try
    End Sub

    '********************************************************************
    '* In case previous user accidently draws on this layer, erase it.
    '*******************************************************************
    Friend Sub EraseRulesLayer()

        ' Nothing is done when the rules layer holds no data.
        If Not gActiveCAD.GetLayerHasData(47) Then
            Exit Sub
        End If

        gActiveCAD.SetLayer(-1, 47)
        gActiveCAD.ClearSelectionFilter()
        gActiveCAD.DeSelectAll()
        ' The filter limits SelectAll to what it admits. It is cleared again at the end so later
        ' selections are not restricted.
        gActiveCAD.SetSelectionFilter(-1, 47, -1, -1, -1)
        gActiveCAD.SetSelectionFilterActive(True)
        Dim bContinue As Boolean = gActiveCAD.SelectAll()
        If gActiveCAD.IsAnythingSelected = True Then
            bContinue = gActiveCAD.EraseSelected()
            gActiveCAD.PurgeErased()
        End If
        gActiveCAD.DeSelectAll()
        gActiveCAD.ClearSelectionFilter()
        gActiveCAD.UnloadUnusedSymbolDefinitions()
    End Sub

    '*******************************************************
    '* Gets the area of all pattern and template pieces in
    '* the file
    '*******************************************************
    Friend Sub GetTotalPieceArea()
        Dim bContinue As Boolean
        Dim bWorking As Boolean
        Dim lFirst As Long = 0

        Try
            bContinue = gActiveCAD.SelectAll()
            bWorking = gActiveCAD.First(lFirst)
            Do While bWorking = True
                Dim lKind As Long = gActiveCAD.GetKind(lFirst)
                gActiveCAD.GetLayer(lFirst)
                If lKind = 14 Then
                    Dim lName As String = gActiveCAD.GetSymbolName(lFirst)
                    ' SetDefSection switches editing into this symbol's definition. The area is
                    ' computed from what the filter selects inside that definition.
                    bContinue = gActiveCAD.SetDefSection(lName) 'edit the symbol
                    bContinue = gActiveCAD.SetSelectionFilter(-1, 14, -1, -1, -1)
                    gActiveCAD.SetSelectionFilterActive(True)
                    bContinue = gActiveCAD.SelectAll()
                    If gActiveCAD.IsAnythingSelected = True Then
                        gActiveCAD.ComputeAreaFromSelected()
                    End If
                    gActiveCAD.DeSelectAll()
                    bContinue = gActiveCAD.SetSelectionFilter(-1, -1, -1, -1, -1)
                    gActiveCAD.SetSelectionFilterActive(False)
                    ' This returns to the drawing before the outer walk moves to the next object.
                    bContinue = gActiveCAD.SetEntitySection() 'back to drawing
                    gActiveCAD.DeSelectAll()
                End If
                bWorking = gActiveCAD.Next(lFirst)
            Loop

        Catch ex As Exception
            Dim S As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(S, ex)
        End Try
    End Sub
End Module
