' modSkirtStyles routines of modSkirtStyles.12.vb that 004 also compile (linked).
Imports System.Math
Imports CADEngineCameo.NET

Partial Module modSkirtStyles

    ''' <summary>
    ''' Draws an eight panel facing
    '''
    ''' <para>Called from PanelSkirtFront, PanelSkirtBack</para>
    ''' </summary>
    Friend Sub EightPanelFacing(FSideHip As Point2d, FSideHem As Point2d, RFSideHip As Point2d, RFSideHem As Point2d)
        Try
            gActiveCAD.SetLayer(-1, MyLayers.FacingFront)
            gActiveCAD.SetColor(-1, colFacingFront)
            'Draw Eight Panel Facing - Starting with center front panel
            'Right side point = FSideWaist, FSideHip, FSideHem
            'Left Side = RFSideWaist, RFSideHip, RFSideHem
            Locate(FSideHem, FSideHip, udtSetting.FacingWidth, FSideHip)
            AddLineBP(FSideHip, FSideHem)
            bReturnVal = gActiveCAD.Last(glEHandle0)
            If bReturnVal = True Then
                SetNumCopiesXData(glEHandle0, 7)	  ' Side Seam = 7 Lines
            End If
            Locate(RFSideHem, RFSideHip, udtSetting.FacingWidth, RFSideHip)
            AddLineBP(RFSideHip, RFSideHem)	  'Draw Back side Line
            AddLineBP(FSideHip, RFSideHip)
            LocateMid(FSideHip, RFSideHip, dpP0)
            dpP0.Y = FSideHem.Y - 3
            AddLineBP(FSideHem, dpP0)
            AddLineBP(RFSideHem, dpP0)
            FilledCircleMarking(FSideHem)	 'Xmark the hemline
            FilledCircleMarking(RFSideHem)

            dpP0.X = FSideHip.X / 2 'Draw Grainline
            dpP0.Y = FSideHip.Y - 0.25
            dpP1.X = FSideHip.X / 2
            dpP1.Y = FSideHem.Y - 1
            DrawGrainline(dpP0, dpP1)
            If udtSetting.SeamAll > 0 Then
                AddSeams(MyLayers.FacingFront, colFacingFront, True)
            End If

            dpP0.X = FSideHip.X + 1@' Return point back To waistline
            dpP0.Y = FSideHip.Y - 1
            gsPieceName = "Eight Panel Facing"
            DrawText(dpP0, MyLayers.FacingFront)

            dpP0.X = FSideHip.X - 8	 'Separate pattern pieces on layouts
            dpP0.Y = 0.0
            SeparatePieces(MyLayers.FacingFront, dpP0)
        Catch ex As Exception
            Dim st As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(st, ex)
        End Try
    End Sub

End Module
