' Checks the rules that the screens' jobs depend on by calling the shared routines directly and
' reading the global udtStyle, udtStyleText and udtGlobal records they change. These cover the
' unit toggle, the names of the garment types, style tags, the defaults some screens force on a
' style, and the refusal to print in evaluation mode. Several tests hold only on a particular
' screen, so they open it first with ChildrenStart.OpenGarmentForm. Where a test changes a shared
' setting, it puts the setting back for the tests that follow.
Imports Xunit

Namespace Global.BriroRia.Tests

    ''' <summary>Rules the jobs rest on: units, garment-type names, design defaults records.</summary>
    <Collection("BriroRia")>
    Public Class ChildrenRuleTests

        <Fact>
        Public Sub UnitsButton_SwitchesToCentimetresWithTheFactor254AndBack()
            ChildrenStart.Start()
            Dim iUnits As Integer = udtGlobal.iUnits
            ' The test starts from inches (0), so the first press must switch to centimetres.
            udtGlobal.iUnits = 0
            MeasureUnitsBtn()
            Assert.Equal(1, udtGlobal.iUnits)
            ' In centimetres, dUnits is the number of centimetres in an inch. In inches it is 1.0.
            Assert.Equal(2.54, udtGlobal.dUnits)
            MeasureUnitsBtn()
            Assert.Equal(0, udtGlobal.iUnits)
            Assert.Equal(1.0, udtGlobal.dUnits)
            ' Only iUnits is put back to the value that earlier tests left.
            udtGlobal.iUnits = iUnits
        End Sub

        <Theory>
        <InlineData(1, "FitGarments")>
        <InlineData(2, "Tops")>
        <InlineData(6, "Pants")>
        <InlineData(13, "Infants")>
        <InlineData(14, "Toddlers")>
        Public Sub GarmentTypeName_NamesTheDesignerColumnOfEachScreen(iType As Integer, sName As String)
            ChildrenStart.Start()
            Assert.Equal(sName, GetGarmentTypeName(iType))
        End Sub

        <Fact>
        Public Sub StyleTag_UnknownStyleKeepsTheCallersTag()
            ChildrenStart.Start()
            ' The tag lookup is made with the garment type set to Tops.
            udtStyle.sGarmentType = "Tops"
            Dim iTag As Integer = 77
            GetMainStyleTag("No Such Style", iTag)
            ' A name not found leaves the variable passed in unchanged, at 77. A known style such
            ' as Raglan overwrites it, here with 7.
            Assert.Equal(77, iTag)
            GetMainStyleTag("Raglan", iTag)
            Assert.Equal(7, iTag)
        End Sub

        <Fact>
        Public Sub DressRules_TheWaistLengthFallbackIsTheDressesScreensAlone()
            ChildrenStart.OpenGarmentForm("frmDresses")
            gbLoadStyle = False
            udtStyle.ULength = DressLengths.HipLength
            ' On the dresses screen, disabling the waist lengths moves a hip-length style to
            ' Medium and its text to "Waist Length". On the tops screen below, the same call
            ' leaves HipLength in place.
            EnableDressWaistLengths(False)
            Assert.Equal(DressLengths.Medium, udtStyle.ULength)
            Assert.Equal("Waist Length", udtStyleText.ULength)
            ' The waist lengths are enabled again so that later tests find them on.
            EnableDressWaistLengths(True)
            ChildrenStart.OpenGarmentForm("frmBlouses")
            udtStyle.ULength = DressLengths.HipLength
            EnableDressWaistLengths(False)
            Assert.Equal(DressLengths.HipLength, udtStyle.ULength)
            EnableDressWaistLengths(True)
        End Sub

        <Fact>
        Public Sub BodiceRules_TopsLoseTheBeltsAndDressesKeepThem()
            ChildrenStart.OpenGarmentForm("frmBlouses")
            ChildrenStart.Boxes.Clear()
            udtStyle.BeltedFront = True
            ' On the tops screen the initial settings clear the belted front. On the dresses
            ' screen they keep it. No message box is expected in either case.
            EnableInitialStyleSettings()
            Assert.False(udtStyle.BeltedFront)
            ChildrenStart.OpenGarmentForm("frmDresses")
            udtStyle.BeltedFront = True
            EnableInitialStyleSettings()
            Assert.True(udtStyle.BeltedFront)
            udtStyle.BeltedFront = False
            Assert.Empty(ChildrenStart.Boxes)
        End Sub

        <Fact>
        Public Sub Print_RefusedInEvaluationMode()
            ChildrenStart.Start()
            ' The test depends on the retail-mode tests having turned gbRetailMode back off.
            Assert.False(gbRetailMode)
            Dim iBefore As Integer = ChildrenStart.EntityCount(My.MyProject.Forms.frmPrint.CADAll)
            RePrintStyle(gsReprintsPath & "none.pat")
            ' In evaluation mode the reprint adds nothing to the print screen's drawing.
            Assert.Equal(iBefore, ChildrenStart.EntityCount(My.MyProject.Forms.frmPrint.CADAll))
        End Sub

        ''' <summary>The Princess Maillot's princess front takes no Little Boy leg cut, which its leg cut drafts no curve for: picked from the list after it, or with the Style Line None; another leg cut picked before stays.</summary>
        <Fact>
        Public Sub SwimwearRules_ThePrincessMaillotKeepsLegCutFiveShut()
            ChildrenStart.OpenGarmentForm("frmSwimwear")
            Dim frm = My.MyProject.Forms.frmSwimwear
            ' This does what a user's click does: it calls the protected OnClick through
            ' reflection and then lets the screen's handlers run.
            Dim Click = Sub(c As Control)
                            GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
                            Application.DoEvents()
                        End Sub
            frm.lstMainStyles.SelectedIndex = frm.lstMainStyles.FindStringExact("Tank Maillot")
            Click(frm.lstMainStyles)
            ' Leg cut 5 is picked on the Tank Maillot first, so the Princess Maillot has a cut 5
            ' to drop.
            Click(frm.optLegCut5)
            Assert.Equal(5, udtStyle.LeotardLegStyle)
            frm.lstMainStyles.SelectedIndex = frm.lstMainStyles.FindStringExact("Princess Maillot")
            Click(frm.lstMainStyles)
            Assert.Equal("Princess Maillot", udtStyleText.UStyle)
            ' Changing to the Princess Maillot moves a cut 5 back to cut 1 and disables the
            ' button.
            Assert.Equal(1, udtStyle.LeotardLegStyle)
            Assert.False(frm.optLegCut5.Enabled)
            Click(frm.optStyleline1)
            Assert.False(frm.optLegCut5.Enabled)
            frm.lstMainStyles.SelectedIndex = frm.lstMainStyles.FindStringExact("Tank Maillot")
            Click(frm.lstMainStyles)
            Click(frm.optLegCut3)
            frm.lstMainStyles.SelectedIndex = frm.lstMainStyles.FindStringExact("Princess Maillot")
            Click(frm.lstMainStyles)
            ' A cut other than 5 that was picked on the Tank Maillot, here 3, is kept after the
            ' change.
            Assert.Equal(3, udtStyle.LeotardLegStyle)
        End Sub

    End Class

End Namespace
