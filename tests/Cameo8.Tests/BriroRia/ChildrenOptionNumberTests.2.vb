Imports Xunit

Namespace Global.BriroRia.Tests

    ''' <summary>
    ''' The toddler and infant tabs and boxes through their screens' own routines, the jumpsuits' leg and the
    ''' skirts' A-Line numbers, the skirts' hidden dart button 0, and Defaults → Done back to the style's buttons.
    ''' </summary>
    Partial Public Class ChildrenOptionNumberTests

        Private Shared Sub CloseGarmentForms()
            For Each f As Form In My.MyProject.Forms.frmMain.MdiChildren
                If f.Name <> "frmWelcome" Then f.Close()
            Next
        End Sub

        ''' <summary>The toddlers' Collar tab lists the toddler collars (no Nehru) and drafts the one picked; it and the Sleeve tab raise no box.</summary>
        <Fact>
        Public Sub Toddlers_TheCollarAndSleeveTabsTakeTheToddlerLists()
            ChildrenStart.SaveAndLoadChart("Kids Little", "3 T", 22, 21, 22)
            Try
                Dim frm = CType(ChildrenStart.OpenFromWelcome("btnToddlers"), frmToddlers)
                ChildrenStart.Boxes.Clear()
                frm.tabAll.SelectedTabPage = frm.tabCollar
                Application.DoEvents()
                Assert.Equal(2, giComponentFlag)
                Assert.Contains("No Collar", Items(frm.lstCollarStyles))
                Assert.DoesNotContain("Nehru", Items(frm.lstCollarStyles))
                frm.CAD1.ClearDrawing()
                ClickItem(frm.lstCollarStyles, "Peter Pan")
                Assert.Equal("Peter Pan", udtStyleText.CollarStyle)
                Assert.True(ChildrenStart.EntityCount(frm.CAD1) > 0)
                frm.tabAll.SelectedTabPage = frm.tabSleeve
                Application.DoEvents()
                Assert.Equal(3, giComponentFlag)
                Assert.Empty(ChildrenStart.Boxes)
            Finally
                CloseGarmentForms()
                ChildrenStart.DropChart("Kids Little")
            End Try
        End Sub

        ''' <summary>The toddlers' Center Front Pleat and Shoulder Placket boxes set their fields and change the draft.</summary>
        <Fact>
        Public Sub Toddlers_TheDetailsBoxesChangeTheDraft()
            ChildrenStart.SaveAndLoadChart("Kids Little", "3 T", 22, 21, 22)
            Try
                Dim frm = CType(ChildrenStart.OpenFromWelcome("btnToddlers"), frmToddlers)
                Dim iDraft As Integer = ChildrenStart.EntityCount(frm.CAD1)
                frm.chkCfBoxPleat.Checked = True
                Application.DoEvents()
                Assert.True(udtStyle.CFBoxPleat)
                Assert.NotEqual(iDraft, ChildrenStart.EntityCount(frm.CAD1))
                iDraft = ChildrenStart.EntityCount(frm.CAD1)
                frm.chkShoulderPlacket.Checked = True
                Application.DoEvents()
                Assert.True(udtStyle.ShoulderPlacket)
                Assert.NotEqual(iDraft, ChildrenStart.EntityCount(frm.CAD1))
            Finally
                CloseGarmentForms()
                ChildrenStart.DropChart("Kids Little")
            End Try
        End Sub

        ''' <summary>The infants' Lapped Shoulder box sets its field and takes the placket off (SetInfantShoulderOptions).</summary>
        <Fact>
        Public Sub Infants_TheLappedShoulderBoxTakesTheShoulderOptions()
            ChildrenStart.SaveAndLoadChart("Kids Baby", "12 mo", 19, 19, 19)
            Try
                Dim frm = CType(ChildrenStart.OpenFromWelcome("btnInfants"), frmInfants)
                ClickItem(frm.lstMainStyles, "Shirt")
                Dim iDraft As Integer = ChildrenStart.EntityCount(frm.CAD1)
                frm.chkLapShoulder.Checked = True
                Application.DoEvents()
                Assert.True(udtStyle.LappedShoulder)
                Assert.False(frm.chkShoulderPlacket.Enabled)
                Assert.NotEqual(iDraft, ChildrenStart.EntityCount(frm.CAD1))
            Finally
                CloseGarmentForms()
                ChildrenStart.DropChart("Kids Baby")
            End Try
        End Sub

        ''' <summary>The level lines (wider than 2) on a layer of a drawing.</summary>
        Private Shared Function LevelLines(cad As CADEngine.NET.CADControl, iLayer As Integer) As Integer
            Dim iCount As Integer = 0
            Dim lHandle As Long
            Dim bOK As Boolean = cad.FirstValid(lHandle)
            While bOK
                Dim x0, y0, x1, y1 As Double
                If cad.GetKind(lHandle) = KIND_LINE AndAlso cad.GetLayer(lHandle) = iLayer Then
                    cad.GetPoint(lHandle, 0, x0, y0)
                    cad.GetPoint(lHandle, 1, x1, y1)
                    If Math.Abs(y1 - y0) < 0.01 AndAlso Math.Abs(x1 - x0) > 2 Then iCount += 1
                End If
                bOK = cad.NextValid(lHandle)
            End While
            Return iCount
        End Function

        ''' <summary>The Overalls' Straight leg button gives the leg the hem line and allowance that Slim Cut leaves off.</summary>
        <Fact>
        Public Sub Jumpsuits_TheStraightLegOverallsDraftTheirHem()
            Dim frm = CType(ChildrenStart.OpenFromWelcome("btnJumpsuits"), frmJumpsuits)
            ClickItem(frm.lstMainStyles, "Overalls")
            Click(frm.optLegCut1)
            Dim iSlim As Integer = LevelLines(frm.CAD1, 100)
            Click(frm.optLegCut4)
            Assert.Equal(4, udtStyle.PantLegStyle)
            Assert.Equal(iSlim + 2, LevelLines(frm.CAD1, 100))
        End Sub

        ''' <summary>The Leotard's Leg Style buttons (Hip Cut to Flounced) can each be picked, and give their number.</summary>
        <Fact>
        Public Sub Jumpsuits_EveryLeotardLegButtonCanBePicked()
            Dim frm = CType(ChildrenStart.OpenFromWelcome("btnJumpsuits"), frmJumpsuits)
            ClickItem(frm.lstMainStyles, "Leotard")
            For i = 1 To 6
                Dim opt = CType(frm.Controls.Find("optLeotardLegCut" & i, True)(0), DevExpress.XtraEditors.CheckEdit)
                Assert.True(opt.Enabled, opt.Text & " greyed")
                Click(opt)
                Assert.Equal(i, udtStyle.LeotardLegStyle)
            Next
        End Sub

        ''' <summary>A Culotte Cut crotch default (4, which the jumpsuit screen has no button for) leaves its pant style buttons as they are.</summary>
        <Fact>
        Public Sub Jumpsuits_ACulotteCutDefaultLeavesThePantStyleAsItIs()
            Dim frm = CType(ChildrenStart.OpenFromWelcome("btnJumpsuits"), frmJumpsuits)
            Try
                Assert.True(frm.optPStyle1.Checked)
                udtDefault.PantCrotchCut = 4
                LoadJumpsuitComboBoxes()
                Assert.False(frm.optPStyle4.Checked, "the Culottes style button was ticked")
                Assert.True(frm.optPStyle1.Checked)
            Finally
                udtDefault.PantCrotchCut = 1
                CloseGarmentForms()
            End Try
        End Sub

        ''' <summary>The Jumpsuits' Pleats and Casing hem buttons give their own hemline numbers (11 and 14).</summary>
        <Fact>
        Public Sub Jumpsuits_PleatsAndCasingHemsGiveTheirOwnNumbers()
            Dim frm = CType(ChildrenStart.OpenFromWelcome("btnJumpsuits"), frmJumpsuits)
            Click(frm.optHem11)
            Assert.Equal(11, udtStyle.PantsHemline)
            Click(frm.optHem14)
            Assert.Equal(14, udtStyle.PantsHemline)
        End Sub

        ''' <summary>A-Line as the skirts' first pick presets two darts front and back and drafts as it does after Gathered.</summary>
        <Fact>
        Public Sub Skirts_ALineFirstDraftsItsTwoDarts()
            Dim frm = CType(ChildrenStart.OpenFromWelcome("btnSkirts"), frmSkirts)
            ClickItem(frm.lstMainStyles, "A-Line")
            Assert.Equal(2, udtStyle.NumFWaistDarts)
            Assert.True(frm.optFWaistDarts2.Checked)
            Dim iFirst As Integer = ChildrenStart.EntityCount(frm.CAD1)
            ClickItem(frm.lstMainStyles, "Gathered")
            ClickItem(frm.lstMainStyles, "A-Line")
            Assert.Equal(ChildrenStart.EntityCount(frm.CAD1), iFirst)
        End Sub

        ''' <summary>On an unfitted skirt (no torso dart) the 2 Darts button takes the darts off (the hidden button 0) with no box.</summary>
        <Fact>
        Public Sub Skirts_TwoFrontDartsRaiseNoBox()
            Dim frm = CType(ChildrenStart.OpenFromWelcome("btnSkirts"), frmSkirts)
            ChildrenStart.Boxes.Clear()
            Click(frm.optWaistFit3)
            Click(frm.optFWaistDarts2)
            Assert.Equal(0, udtStyle.NumFWaistDarts)
            Assert.Same(frm, FWaistDartBtns(0).FindForm())
            Assert.Empty(ChildrenStart.Boxes)
        End Sub

        ''' <summary>After Defaults → Done the toddler screen shows the style's Front Button, not the defaults' closure.</summary>
        <Fact>
        Public Sub Toddlers_DefaultsDoneShowsTheStylesClosure()
            ChildrenStart.SaveAndLoadChart("Kids Little", "3 T", 22, 21, 22)
            Try
                Dim frm = CType(ChildrenStart.OpenFromWelcome("btnToddlers"), frmToddlers)
                Click(frm.optClosure1)
                Assert.Equal(1, udtStyle.UClosure)
                GarmentToolbars("tbDefaults")
                Application.DoEvents()
                My.MyProject.Forms.frmDefaults.btnDone.PerformClick()
                Application.DoEvents()
                Assert.Equal("frmToddlers", gsFormFlag)
                Assert.Equal(1, udtStyle.UClosure)
                Assert.True(My.MyProject.Forms.frmToddlers.optClosure1.Checked)
            Finally
                CloseGarmentForms()
                ChildrenStart.DropChart("Kids Little")
            End Try
        End Sub

    End Class

End Namespace
