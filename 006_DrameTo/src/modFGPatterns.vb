''' <summary>
''' Fit Garments' pattern files: the sloper drawn in CAD1 is the one piece of every style, saved
''' as Contents\Torso.pat and laid out in the print/full-screen CAD (CADAll) from there.
''' </summary>
Module modFGPatterns

    ''' <summary>
    ''' CAD1 is made the active drawing before CreateBlocks, so the blocks are built in the sloper
    ''' drawing that is then saved. That saved file is what OpenStyle later merges into CADAll.
    ''' </summary>
    Friend Sub CreatePatternFiles()
        Try
            ' The sloper screen has drawn the style into CAD1; that drawing is the torso piece.
            gActiveCAD = CAD1
            CreateBlocks(gActiveCAD)
            ' gbTorsoFile is only raised here and never lowered, so a failed save leaves the flag,
            ' and the file from an earlier successful save, in place for OpenStyle.
            If CAD1.SaveLAS(gsSystemPath & "\Contents\" & "Torso.pat") Then gbTorsoFile = True
        Catch ex As Exception
            GeneralError(Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    Friend Sub OpenStyle()
        Try
            gActiveCAD = CADAll
            ' CADAll is emptied first so each open shows only the torso piece. With no saved torso
            ' file it stays empty; otherwise the merge places the piece with its origin at 0,0.
            CADAll.ClearDrawing()
            If gbTorsoFile Then
                CADAll.MergeDXFWithPoint(gsSystemPath & "\Contents\" & "Torso.pat", 0, 0)
            End If
            CADAll.ZoomAllTool()
        Catch ex As Exception
            GeneralError(Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    Friend Sub LoadDrawingSymbolFiles()
        Try
            With CAD1
                .SetTextHeight(-1, udtText.TextHeight)
                .SetConstructionPoint(0)
                .SetPreviewMode(1)
                .ShowScrollBars(0)
                .SetHandlePoint(0)
            End With
            ' The technical drawings of the slopers are the symbol libraries in gsDrawingsPath (Drawings\FG8\).
            Dim sPath As String = gsDrawingsPath
            ' CAD2 and CAD3 each drop their drawing, erased entities and unused symbol definitions
            ' before every .las in the drawings folder is loaded as definitions, so a repeat call
            ' does not stack old ones. A missing folder leaves both with none.
            For Each cad As CADControl In New CADControl() {CAD2, CAD3}
                If cad Is Nothing Then Continue For
                cad.ClearDrawing()
                cad.PurgeErased()
                cad.UnloadUnusedSymbolDefinitions()
                cad.SetConstructionPoint(0)
                If IO.Directory.Exists(sPath) Then
                    For Each sFile As String In IO.Directory.GetFiles(sPath, "*.las")
                        cad.LoadDXFDefs(sFile)
                    Next
                End If
            Next
        Catch ex As Exception
            GeneralErrorNoDialog(Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    Friend Sub PrintStyle()
        Dim strPrintFileName As String = String.Empty
        Dim result As Integer
        Try
            ' A result of 2 lets the print go ahead. It is set directly unless seam allowances are
            ' off and the reminder is on, in which case the answer from Reminders decides.
            If udtSetting.SeamAll = 0 And udtReminders.PrintNoSeams = True Then
                udtReminders.Reminder = eReminders.SEAMALLOWANCE
                result = Reminders(2)
            Else
                result = 2
            End If
            If gbRetailMode And result = 2 Then
                ' With an empty drawing no file is written and PrintFile receives an empty name.
                If Not frmPrint.CADAll.IsDrawingEmpty Then
                    strPrintFileName = gsSystemPath & "\Contents\" & udtStyle.StyleName & ".pat"
                    frmPrint.CADAll.SaveLAS(strPrintFileName)
                End If
                SetPrintOptions(frmPrint.CADAll)
                frmPrint.CADAll.PrintFile(strPrintFileName)
            End If
            ' The .pat written for printing is temporary and is deleted once PrintFile returns.
            If strPrintFileName <> String.Empty AndAlso IO.File.Exists(strPrintFileName) Then Kill(strPrintFileName)
        Catch ex As Exception
            GeneralErrorNoDialog(Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    Friend Sub RePrintStyle(ByVal sPrintFileName As String)
        Try
            If gbRetailMode Then
                SetPrintOptions(frmPrint.CADAll)
                ' Reprints take the same options as PrintStyle plus the reprint flag; outside
                ' retail mode nothing happens.
                frmPrint.CADAll.SetReprint(True)
                frmPrint.CADAll.PrintFile(sPrintFileName)
            End If
        Catch ex As Exception
            GeneralErrorNoDialog(Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    Private Sub SetPrintOptions(ByVal cad As CADControl)
        ' The user's scale is overwritten in udtPrint itself, so every print and reprint runs at
        ' 1:1. A mark style of -1 is passed when reference marks are off.
        udtPrint.PrintScale = SCALE_1_TO_1
        With cad
            .SetRestorePrintFolder(gsSystemPath & "\Contents\Reprints\FG\")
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
        End With
    End Sub

    ''' <summary>Shows the sloper screen of the chart's body type again after the chart changed.</summary>
    Friend Sub ChangeGarmentType()
        gbHideForm = False
        ' Settings and measurements are refreshed before the previous screen is unloaded and the
        ' next one is chosen and shown, so the new screen reads the updated values.
        UpdateConfigSettings()
        SetInitialMeasurements()
        UnloadPrevFormLoaded()
        gsFormFlag = GetFormNameForCreateStyle()
        ShowForm()
    End Sub

    ''' <summary>True clears the style name and hides it in the status bar; False shows it.</summary>
    Friend Sub ResetStyleName(ByVal bEnabled As Boolean)
        If bEnabled = True Then
            ' The description is cleared along with the name. The other branch shows whatever name
            ' udtStyle holds, even an empty one, after the prefix.
            udtStyle.StyleName = String.Empty
            udtStyle.Description = String.Empty
            frmMain.sbStyleName.Caption = udtStyle.StyleName
            frmMain.sbStyleName.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        Else
            frmMain.sbStyleName.Caption = "Style Name: " & udtStyle.StyleName
            frmMain.sbStyleName.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
        End If
    End Sub

End Module
