' Checks the bodywear library's style and measurement rules by calling the program's own routines
' against its shared global records (udtMeas, udtStyle, udtStyleText, udtSetting, udtDefault) and
' asserting the globals and control texts they leave behind. Each test first calls
' BodywearStart.Start, or OpenGarmentType to close the garment screen an earlier test left open
' and load a fresh one, and then PickStyle where a style matters. Because every test shares one
' program instance, the class sits in the "SolsaNix" collection, which runs without
' parallelization, and a test that changes units or the garment type sets them back.
Imports Xunit

Namespace Global.SolsaNix.Tests

    ''' <summary>Rules the bodywear jobs rest on.</summary>
    <Collection("SolsaNix")>
    Public Class BodywearRuleTests

        <Fact>
        Public Sub FactoryFit_FillsMissingLengthsFromTheChartAndClearsTheFitAdjustments()
            BodywearStart.Start()
            ' Both lengths are zeroed so that only the factory-fit load can have filled them.
            gdSideseam = 0
            gdWristCir = 0
            ' A nonzero fit adjustment makes the clearing to 0.0 observable.
            udtDefault.FChestWidth = 1.5
            LoadFactoryFitDefaultSettings()
            ' The side seam comes from the chart as RoundNum(Height − Cb − 8); for example, Height
            ' 64 and Cb 16 give 40.
            Assert.Equal(RoundNum(udtMeas.Height - udtMeas.Cb - 8), gdSideseam)
            Assert.Equal(8.0, gdWristCir)
            Assert.Equal(0.0, udtDefault.FChestWidth)
            Assert.True(udtDefault.ZeroEase)
            Assert.False(udtDefault.WildCut)
        End Sub

        ''' <summary>
        ''' A garment screen works out the women's measurements from the chart (the bust point and depth
        ''' as the chart gives them, the underbust by the bra cup, the bust radius from it), not a child's.
        ''' </summary>
        <Fact>
        Public Sub Measurements_AScreenKeepsTheChartsBustPointAndDepth()
            ' Opening the foundations screen loads the sample chart, whose name is checked before
            ' its values.
            BodywearStart.OpenGarmentType(FOUNDATIONS)
            Assert.Equal("Cameo_Sample_Client_Women", udtMeas.ChartName)
            Assert.Equal(7.5, udtMeas.BustPoint)
            Assert.Equal(10.0, udtMeas.BustDepth)
            Assert.Equal(GetUnderbustMeasurement(), udtMeas.UnderBust)
            ' Bust radius is 3.5 plus a eighth of the chest-to-underbust difference: chest 36 and
            ' underbust 30 give 3.5 + 6/8 = 4.25, compared to six decimals.
            Assert.Equal(3.5 + (udtMeas.ChestCir - udtMeas.UnderBust) / 8, udtMeas.BustRadius, 6)
        End Sub

        <Fact>
        Public Sub GarmentTypes_TheBodywearScreensAndTheirDesignerColumns()
            ' FormFor sets giGarmentType as a side effect before asking for the form name.
            Assert.Equal("frmFoundation", BodywearStart.FormFor(FOUNDATIONS))
            Assert.Equal("frmActivewear", BodywearStart.FormFor(ACTIVEWEAR))
            Assert.Equal("Foundation", GetGarmentTypeName(FOUNDATIONS))
            Assert.Equal("Activewear", GetGarmentTypeName(ACTIVEWEAR))
        End Sub

        <Fact>
        Public Sub StyleTag_PantStylesKeepTheirNumbers()
            BodywearStart.Start()
            ' The garment type text selects which style list GetMainStyleTag searches.
            udtStyle.sGarmentType = "Pants"
            Dim iTag As Integer = 0
            ' The tag is written back into iTag by reference, so one variable serves both lookups.
            GetMainStyleTag("Booty Shorts", iTag)
            Assert.Equal(4, iTag)
            GetMainStyleTag("Bike Pants", iTag)
            Assert.Equal(7, iTag)
        End Sub

        <Fact>
        Public Sub PantLength_DisablingTheLengthsOutsideALoadGoesBackToTheFullPant()
            BodywearStart.OpenGarmentType(ACTIVEWEAR)
            BodywearStart.PickStyle("Leotard")
            ' A length other than 5 makes the reset visible.
            udtStyle.PantLenOption = 2
            ' Clearing gbLoadStyle makes EnablePantLengthOptions act as outside a style load,
            ' which is the case that falls back to the full pant.
            gbLoadStyle = False
            EnablePantLengthOptions(False)
            Assert.Equal(5, udtStyle.PantLenOption)
            Assert.Equal("Pant", udtStyleText.PantLenOption)
            Assert.False(PantLengthBtns(1).Enabled)
            ' The combo shows the finished length in screen units truncated to an integer, for
            ' example 40 inches at dUnits 1 shows "40".
            Assert.Equal(CInt(udtSetting.PantsFinLength * udtGlobal.dUnits).ToString, cmbPantLength.Text)
        End Sub

        <Fact>
        Public Sub Closures_TheResetCodesAreTheButtonsOfTheirNames()
            BodywearStart.OpenGarmentType(ACTIVEWEAR)
            BodywearStart.PickStyle("Bodysuit")
            ResetFrontClosureOption()
            ' The stored code indexes the button array, so the reset text must equal that button's
            ' caption and the button must be checked.
            Assert.Equal(udtStyleText.UClosure, UClosureBtns(udtStyle.UClosure).Text)
            Assert.True(UClosureBtns(udtStyle.UClosure).Checked)
            ResetBackClosureOption()
            Assert.Equal(udtStyleText.BClosure, BClosureBtns(udtStyle.BClosure).Text)
            Assert.True(BClosureBtns(udtStyle.BClosure).Checked)
        End Sub

        ''' <summary>
        ''' A back placket on a top with a waistline carries a back opening into the skirt: the lower
        ''' closure's name is the one its number's button on the pants screen shows.
        ''' </summary>
        <Fact>
        Public Sub Closures_ABackPlacketGivesTheSkirtTheBackClosureItsNumberNames()
            BodywearStart.OpenGarmentType(PANTS)
            ' The pants screen's caption is read before switching, because OpenGarmentType closes
            ' every garment screen except the welcome screen.
            Dim sBackOpening As String = LClosureBtns(3).Text
            BodywearStart.OpenGarmentType(ACTIVEWEAR)
            BodywearStart.PickStyle("Classic")
            ' ULength 1 is the waistline case the summary describes, so the skirt takes the back
            ' opening.
            udtStyle.ULength = 1
            udtStyle.BClosure = 3
            udtStyleText.BClosure = BClosureBtns(3).Text
            SetStyleOptions("BClosure")
            ' Lets the form events raised by SetStyleOptions finish before the lower closure is
            ' read.
            Application.DoEvents()
            Assert.Equal(3, udtStyle.LClosure)
            Assert.Equal(sBackOpening, udtStyleText.LClosure)
        End Sub

        ''' <summary>A closure the waist allows stays when the closures are offered again; a fitted waist moves only "No Closure" to the back zipper.</summary>
        <Fact>
        Public Sub Closures_APantClosureTheWaistAllowsStays()
            BodywearStart.OpenGarmentType(PANTS)
            BodywearStart.PickStyle("Classic")
            ' Outside a load, EnableLowerClosures may replace a closure the waist does not allow.
            gbLoadStyle = False
            udtStyle.LWaist = 2
            udtStyle.WaistFit = 1
            udtStyle.LClosure = 4
            udtStyleText.LClosure = "Side Zipper"
            EnableLowerClosures(True)
            Assert.Equal(4, udtStyle.LClosure)
            ' With WaistFit 1, only "No Closure" (0) is moved, here to 3.
            udtStyle.LClosure = 0
            EnableLowerClosures(True)
            Assert.Equal(3, udtStyle.LClosure)
            ' WaistFit 2 keeps a front zipper (2) that the waist allows.
            udtStyle.WaistFit = 2
            udtStyle.LClosure = 2
            udtStyleText.LClosure = "Front Zipper"
            EnableLowerClosures(True)
            Assert.Equal(2, udtStyle.LClosure)
        End Sub

        <Fact>
        Public Sub Closures_TheFittingLeotardClosesWithTheBackZipper()
            BodywearStart.OpenGarmentType(SLOPER)
            ' Starting from "No Closure" shows that picking the style itself sets the back zipper.
            udtStyle.BClosure = 0
            udtStyleText.BClosure = "No Closure"
            BodywearStart.PickStyle("Fitting Leotard")
            Assert.Equal(1, udtStyle.BClosure)
            Assert.Equal("Back Zipper", udtStyleText.BClosure)
        End Sub

        ''' <summary>A wrist-only sleeve hem stores the wrist length in inches and shows it in the screen's units.</summary>
        <Fact>
        Public Sub SleeveLength_AWristOnlyHemKeepsTheLengthInInchesWhateverTheUnits()
            BodywearStart.OpenGarmentType(ACTIVEWEAR)
            BodywearStart.PickStyle("Classic")
            Dim dUnits As Double = udtGlobal.dUnits
            ' Units are global and shared, so the original value is restored even if an assert
            ' fails.
            Try
                udtGlobal.dUnits = 2.54
                udtStyle.SleeveHemShape = 8
                SetSleeveHemShape()
                ' Stored length stays in inches within 0.1 although the screen uses centimetres.
                Assert.InRange(udtSetting.SleeveLength, udtDefault.SleeveWristLen - 0.1, udtDefault.SleeveWristLen + 0.1)
                ' Displayed text is the wrist length times 2.54 rounded to RoundUnits, for example
                ' 9 inches shows 22.86 at two places.
                Assert.Equal(Math.Round(udtDefault.SleeveWristLen * 2.54, udtGlobal.RoundUnits).ToString(), cmbSleeveLength.Text)
            Finally
                udtGlobal.dUnits = dUnits
            End Try
        End Sub

        <Fact>
        Public Sub DressWaistLength_FollowsTheBodiceLengthButtonsAndTheGarmentType()
            BodywearStart.OpenGarmentType(ACTIVEWEAR)
            BodywearStart.PickStyle("Leotard")
            udtSetting.RaiseWaist = 1.5
            udtSetting.SeamAll = 0.5
            udtSetting.HemWidth = 1
            ' GetDressWaistLength writes its three results back through these variables.
            Dim dFront, dBack, dHem As Double
            udtStyle.ULength = 1 ' Waist
            GetDressWaistLength(dFront, dBack, dHem)
            ' At the waist, the front length equals RaiseWaist and the hem equals SeamAll rather
            ' than HemWidth.
            Assert.Equal(1.5, dFront)
            Assert.Equal(0.5, dHem)
            udtStyle.ULength = 0 ' No Waistline: the leotard runs to the leg
            GetDressWaistLength(dFront, dBack, dHem)
            Assert.Equal(0.0, dFront)
            Assert.Equal(0.0, dHem)
            ' the sloper's Fitting Leotard has its own case, not the pants'
            giGarmentType = SLOPER
            udtStyleText.UStyle = "Fitting Leotard"
            GetDressWaistLength(dFront, dBack, dHem)
            Assert.Equal(0.0, dHem)
            ' Put back so that later tests start on the activewear type.
            giGarmentType = ACTIVEWEAR
        End Sub

        <Fact>
        Public Sub CrotchPanel_IsDrawnOnTheCrotchPanelLayer()
            BodywearStart.OpenGarmentType(FOUNDATIONS)
            BodywearStart.PickStyle("Body Shaper")
            udtStyle.CrotchPanel = True
            UpdateStyle()
            ' Layer 107 must hold the drawn panel and layer 21 must stay empty.
            Assert.True(gActiveCAD.GetLayerHasData(107))
            Assert.False(gActiveCAD.GetLayerHasData(21))
        End Sub

    End Class

End Namespace
