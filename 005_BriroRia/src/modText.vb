Module modText

#Region "Module Constants"
    Dim bReturnVal As Boolean
#End Region

    ''' <summary>
    ''' Half the label text height, read once when the module is first used, so later changes to
    ''' udtText.TextHeight do not change it. Each label line steps down by TextHeight plus this
    ''' half, so a height of 0.25 gives a 0.375 step.
    ''' </summary>
    Private ReadOnly dTextHeight As Double = udtText.TextHeight / 2.0 ' used in spacing text as it is printed

    ''' <summary>
    ''' Subroutine to draw the text and copyright info for a piece
    ''' </summary>
    ''' <param name="dpP0">A double-precision 2d coordinate structure that holds the generic point for the piece</param>
    ''' <param name="lLayerNum">A long integer containing the layer for the piece</param>
    ''' <remarks></remarks>
    Friend Sub DrawStyleText(ByVal dpP0 As Point2d, ByVal lLayerNum As Long)

        'exit if not in release mode / not writing separate files
        If (Not gbReleaseMode And Not gbSeparatePieces) Then Exit Sub

        If (udtText.PrintText = True) Then

            'set the layer and color for the text
            gActiveCAD.SetLayer(-1, lLayerNum)
            gActiveCAD.SetColor(-1, colText)

            'set the text font
            gActiveCAD.SetTextFont(-1, udtText.FontName)
            gActiveCAD.SetTextHeight(-1, udtText.TextHeight)

            'add the pattern name to the drawing
            Dim sText As String = "Pattern: " & gsPieceName

            AddTextBP(dpP0, sText)

            ' The handle is taken straight after the pattern line is added, so the xdata below
            ' goes on that line. Adding other text before this call would move the xdata to
            ' another entity.
            bReturnVal = gActiveCAD.Last(glEHandle0)

            'attach xdata for the piece name
            SetPatternNameXData(glEHandle0)

            'attach xdata for the body side (arrule only)
            SetBodySideXData(glEHandle0, giBodySideXData)

            'reset the body side
            giBodySideXData = 207

            ' For garment type 9 the chart line and its step are both skipped, so no gap is left.
            If (giGarmentType <> 9) Then ' not pattern accessories

                'add the chart name to the drawing
                sText = "Chart: " & udtMeas.ChartName
                dpP0.Y = dpP0.Y - (udtText.TextHeight + dTextHeight)
                AddTextBP(dpP0, sText)

            End If

            ' The style line and its spacing are added only when a style name exists, so the date
            ' line moves up otherwise.
            If (udtStyle.StyleName <> String.Empty) Then

                'add the style information to the drawing
                dpP0.Y = dpP0.Y - (udtText.TextHeight + dTextHeight)
                sText = "Style: " & udtStyle.StyleName
                AddTextBP(dpP0, sText)

            End If

            'add the date to the drawing
            sText = "Date: " & Today
            dpP0.Y = dpP0.Y - (udtText.TextHeight + dTextHeight)
            AddTextBP(dpP0, sText)

            'add the VELSANIA program information to the drawing
            sText = "Program: " & udtGlobal.Program
            dpP0.Y = dpP0.Y - (udtText.TextHeight + dTextHeight)
            AddTextBP(dpP0, sText)

            dpP0.Y = dpP0.Y - 0.5

            ' DrawCopyrightText sets the text height back to udtText.TextHeight when it is done.
            DrawCopyrightText(dpP0, lLayerNum)

        End If

    End Sub

    Friend Sub DrawText(ByVal dpP0 As Point2d, ByVal lLayerNum As Long)

        'exit if not in release mode / not writing separate files
        If (Not gbReleaseMode And Not gbSeparatePieces) Then Exit Sub

        If (udtText.PrintText = True) Then

            'set the layer and color for the text
            gActiveCAD.SetLayer(-1, lLayerNum)
            gActiveCAD.SetColor(-1, colText)

            'add the pattern name to the drawing
            Dim sText As String = "Pattern: " & gsPieceName

            AddTextBP(dpP0, sText)

            bReturnVal = gActiveCAD.Last(glEHandle0)
            ' The name xdata is attached only when a handle was found, but the body side xdata
            ' below is attached either way.
            If bReturnVal Then
                SetPatternNameXData(glEHandle0)
            End If

            'attach xdata for the body side (arrule only)
            SetBodySideXData(glEHandle0, giBodySideXData)

            'reset the body side
            giBodySideXData = 207

            If (giGarmentType <> 9) Then ' not pattern accessories

                'add the chart name to the drawing
                sText = "Chart: " & udtMeas.ChartName
                dpP0.Y = dpP0.Y - (udtText.TextHeight + dTextHeight)
                AddTextBP(dpP0, sText)

            End If

            If (udtStyle.StyleName <> String.Empty) Then

                'add the style information to the drawing
                dpP0.Y = dpP0.Y - (udtText.TextHeight + dTextHeight)
                sText = "Style: " & udtStyle.StyleName
                AddTextBP(dpP0, sText)

            End If

            'add the date to the drawing
            sText = "Date: " & Today
            dpP0.Y = dpP0.Y - (udtText.TextHeight + dTextHeight)
            AddTextBP(dpP0, sText)

        End If

    End Sub

    ''' <summary>
    ''' There is no release mode check here. Layer and colour are whatever earlier calls left.
    ''' </summary>
    Friend Sub DrawPlaceOnFoldText(ByVal dpP0 As Point2d, ByVal dAngle As Double)

        If (udtText.PrintText = True) Then

            'set the text angle for the direction type
            gActiveCAD.SetTextAngle(-1, dAngle)

            'set the text height
            gActiveCAD.SetTextHeight(-1, 0.125)

            'add the place on fold text to the drawing
            Dim sText As String = "Place On Fold"

            AddTextBP(dpP0, sText)

            'reset text angle and height to default values
            gActiveCAD.SetTextAngle(-1, 0)
            gActiveCAD.SetTextHeight(-1, udtText.TextHeight)

        End If

    End Sub

    ''' <summary>
    ''' This leaves the text height at 0.125, so later label text must set its own height.
    ''' </summary>
    Friend Sub DrawFoldlineText(ByVal dpP0 As Point2d)

        If (udtText.PrintText = True) Then

            'set the text angle for the direction type
            gActiveCAD.SetTextAngle(-1, gdRAngle)

            'set the text height
            gActiveCAD.SetTextHeight(-1, 0.125)

            'add the foldline text to the drawing
            Dim sText As String = "Foldline"

            AddTextBP(dpP0, sText)

            'reset text angle to 0
            gActiveCAD.SetTextAngle(-1, 0)
            gActiveCAD.SetTextHeight(-1, udtText.TextHeight)

        End If

    End Sub

    ''' <summary>
    ''' PieceText is drawn as given, at the caller's angle.
    ''' </summary>
    Friend Sub DrawFoldlineTextWithNumbers(ByVal dpP0 As Point2d, ByVal PieceText As String, ByVal dAngle As Double)

        If (udtText.PrintText = True) Then

            'set the text angle for the direction type
            gActiveCAD.SetTextAngle(-1, dAngle)

            'set the text height
            gActiveCAD.SetTextHeight(-1, 0.125)

            ' Add the foldline text from PieceText variable
            AddTextBP(dpP0, PieceText)

            'reset text angle to 0
            gActiveCAD.SetTextAngle(-1, 0)
            gActiveCAD.SetTextHeight(-1, udtText.TextHeight)

        End If

    End Sub

    Friend Sub DrawTextToAngle(ByVal dpP0 As Point2d, ByVal dAngle As Double)

        If (udtText.PrintText = True) Then

            'set the text angle for the direction type
            gActiveCAD.SetTextAngle(-1, dAngle)

            'set the text height
            gActiveCAD.SetTextHeight(-1, 0.125)

            ' Add the piece name
            AddTextBP(dpP0, gsPieceName)

            'reset text angle and height to default values
            gActiveCAD.SetTextAngle(-1, 0)
            gActiveCAD.SetTextHeight(-1, udtText.TextHeight)

        End If

    End Sub

    Friend Sub DrawCFText(ByVal dpP0 As Point2d)

        Dim sText As String = "" ' 2024-03-22
        'exit if not in release mode / not writing separate files
        If (Not gbReleaseMode And Not gbSeparatePieces) Then Exit Sub

        If (udtText.PrintText = True) Then

            'set the text angle for the direction type
            gActiveCAD.SetTextAngle(-1, gdRAngle)

            'set the text height
            gActiveCAD.SetTextHeight(-1, 0.125)

            'add the CF text to the drawing
            Select Case giGarmentType

                ' For garment types 6 and 8 the label follows the closure. Any other closure keeps
                ' sText as it was declared.
                Case 6, 8

                    Select Case udtStyleText.LClosure
                        Case "Front Zipper", "Zipper Fly", "Button Fly"
                            sText = "Center Front"
                        Case "Side Zipper", "Side Gusset"
                            sText = "Sideseam"
                        Case Else

                    End Select

                Case Else

                    sText = "Center Front"

            End Select

            AddTextBP(dpP0, sText)

            'reset text angle and height to default values
            gActiveCAD.SetTextAngle(-1, 0)
            gActiveCAD.SetTextHeight(-1, udtText.TextHeight)

        End If

    End Sub

    Friend Sub DrawCBText(ByVal dpP0 As Point2d)

        'exit if not in release mode / not writing separate files
        If (Not gbReleaseMode And Not gbSeparatePieces) Then Exit Sub

        If (udtText.PrintText = True) Then

            'set the text angle for the direction type
            gActiveCAD.SetTextAngle(-1, -gdRAngle)

            'set the text height
            gActiveCAD.SetTextHeight(-1, 0.125)

            'add the CB text to the drawing
            Dim sText As String = "Center Back"

            AddTextBP(dpP0, sText)

            'reset text angle and height to default values
            gActiveCAD.SetTextAngle(-1, 0)
            gActiveCAD.SetTextHeight(-1, udtText.TextHeight)

        End If

    End Sub

    Friend Sub DrawCopyrightText(ByVal dpP0 As Point2d, ByVal lLayerNum As Long)

        If (udtText.PrintText = True) Then

            'set the layer and color for the text
            gActiveCAD.SetLayer(-1, lLayerNum)
            gActiveCAD.SetColor(-1, colText)

            'set the text height
            gActiveCAD.SetTextHeight(-1, 0.125)

            'add the copyright information to the drawing
            Dim sText As String = "Sample Patterns Ltd."
            ' The first line sits 0.5 below dpP0 and the second 0.125 below that, the same as the
            ' 0.125 text height.
            dpP0.Y = dpP0.Y - 0.5
            AddTextBP(dpP0, sText)

            sText = "Copyright 1995-Present"
            dpP0.Y = dpP0.Y - 0.125
            AddTextBP(dpP0, sText)

            gActiveCAD.SetTextHeight(-1, udtText.TextHeight)

        End If

    End Sub

    Friend Sub DrawSingleText(ByRef dpP0 As Point2d, ByVal lLayerNum As Integer)

        Dim l_etext As Long = -1

        gActiveCAD.SetLayer(-1, lLayerNum)

        AddText(dpP0, gsPieceName, 0, udtText.TextHeight)

        gActiveCAD.Last(l_etext)

        Call gActiveCAD.SetCurrentEntity(l_etext) '2024-02-29

        ' The colour is set on the drawn entity itself, after it was created. AddText leaves the
        ' height at udtText.TextHeight.
        Call gActiveCAD.SetColor(l_etext, colText)

    End Sub

    Friend Sub AddText(ByVal dpP0 As Point2d, ByVal sText As String, ByVal dAngle As Double, ByVal dHeight As Double)

        ' Here dAngle is in degrees and is converted. Other routines in this module pass their
        ' angles to SetTextAngle unconverted.
        Call gActiveCAD.SetTextAngle(-1, DEG2RAD(dAngle))

        Call gActiveCAD.SetTextHeight(-1, dHeight)
        AddTextBP(dpP0, sText)

        Call gActiveCAD.SetTextAngle(-1, 0)

    End Sub

    ''' <summary>
    ''' Subroutine to draw the text for an accessory piece
    ''' </summary>
    ''' <param name="dpP0">A double-precision 2d coordinate structure that holds the generic point for the piece</param>
    ''' <param name="lLayerNum">A long integer containing the layer for the piece</param>
    ''' <remarks></remarks>
    Friend Sub DrawAccessoryText(ByVal dpP0 As Point2d, ByVal lLayerNum As Long)

        If (udtText.PrintText = True) Then

            'set the layer and color for the text
            gActiveCAD.SetLayer(-1, lLayerNum)
            gActiveCAD.SetColor(-1, colText)

            'add the pattern name to the drawing
            Dim sText As String = "Pattern: " & gsPieceName

            AddTextBP(dpP0, sText)

            bReturnVal = gActiveCAD.Last(glEHandle0)

            'attach xdata for the piece name
            SetPatternNameXData(glEHandle0)

            'attach xdata for the body side (arrule only)
            SetBodySideXData(glEHandle0, giBodySideXData)

            'add the date to the drawing
            sText = "Date: " & Today
            dpP0.Y = dpP0.Y - (udtText.TextHeight + dTextHeight)
            AddTextBP(dpP0, sText)

        End If

    End Sub

End Module
