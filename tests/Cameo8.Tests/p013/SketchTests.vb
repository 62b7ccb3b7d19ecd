Imports Xunit

Namespace Global.GarviNia.Tests

    ''' <summary>
    ''' The front and back sketches (gsDrawFrontCAD, gsDrawBackCAD) that a pick on a classic screen draws
    ''' beside the pattern: each part of the garment is one symbol of the drawing library, placed by its
    ''' name, once.
    ''' </summary>
    <Collection("p013")>
    Public Class SketchTests

        ''' <summary>A click on a control, as Windows Forms raises it (OnClick).</summary>
        Private Shared Sub ClickOn(c As Control)
            c.GetType().GetMethod("OnClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic, Nothing,
                New Type() {GetType(EventArgs)}, Nothing).Invoke(c, New Object() {EventArgs.Empty})
            Application.DoEvents()
        End Sub

        ''' <summary>How many symbols of that name a sketch holds.</summary>
        Private Shared Function Placed(cad As CADEngine.NET.CADControl, sName As String) As Integer
            Dim iCount As Integer = 0
            Dim lHandle As Long
            Dim bOK As Boolean = cad.FirstValid(lHandle)
            While bOK
                If cad.GetSymbolName(lHandle) = sName Then iCount += 1
                bOK = cad.NextValid(lHandle)
            End While
            Return iCount
        End Function

        <Fact>
        Public Sub Blouses_TheTieTopIsSketchedAsTheTieBlouseFrontAndBack()
            DaywearStart.OpenForm("frmBlouses")
            lstMainStyles.SelectedIndex = lstMainStyles.FindStringExact("Tie Top")
            ClickOn(lstMainStyles)
            Assert.Equal("Tie Top", udtStyleText.UStyle)
            Assert.Equal(1, Placed(gsDrawFrontCAD, "TieBlouse"))
            Assert.Equal(1, Placed(gsDrawBackCAD, "TieBlouseBack"))
            Assert.True(DaywearStart.Messages.Count = 0, String.Join(" || ", DaywearStart.Messages))
        End Sub

        ''' <summary>Blouson darts (11) at the Empire bodice length: one blouson outline, and on the dress one set of front darts.</summary>
        <Fact>
        Public Sub EmpireBlouson_IsSketchedOnceWithOneSetOfDarts()
            DaywearStart.OpenForm("frmDresses")
            Dim frmD = My.MyProject.Forms.frmDresses
            ClickOn(frmD.optBodLength3)
            ClickOn(frmD.optFDarts11)
            Try
                Assert.True(udtStyle.ULength = 3 AndAlso udtStyle.FDarts = 11, udtStyle.ULength & "/" & udtStyle.FDarts)
                Assert.Equal(1, Placed(gsDrawFrontCAD, "EmpireBlouson"))
                Assert.Equal(1, Placed(gsDrawFrontCAD, "FrontDarts"))
            Finally
                ClickOn(frmD.optFDarts0)
                ClickOn(frmD.optBodLength1)
            End Try

            DaywearStart.OpenForm("frmJumpsuits")
            Dim frmJ = My.MyProject.Forms.frmJumpsuits
            ClickOn(frmJ.optBodLength3)
            ClickOn(frmJ.optFDarts11)
            Try
                Assert.True(udtStyle.ULength = 3 AndAlso udtStyle.FDarts = 11, udtStyle.ULength & "/" & udtStyle.FDarts)
                Assert.Equal(1, Placed(gsDrawFrontCAD, "EmpireBlouson"))
                Assert.Equal(1, Placed(gsDrawBackCAD, "EmpireBlouson"))
            Finally
                ClickOn(frmJ.optFDarts0)
                ClickOn(frmJ.optBodLength1)
            End Try
            Assert.True(DaywearStart.Messages.Count = 0, String.Join(" || ", DaywearStart.Messages))
        End Sub

        ''' <summary>
        ''' A Midriff bodice has its empire seam (fitted) and its natural waistline, each once, on the
        ''' front and back sketches.
        ''' </summary>
        <Fact>
        Public Sub MidriffBodice_IsSketchedWithItsWaistlinesOnce()
            DaywearStart.OpenForm("frmDresses")
            Dim frm = My.MyProject.Forms.frmDresses
            ClickOn(frm.optBodLength2)
            Try
                ClickOn(frm.optWaistFit2)
                Assert.True(udtStyle.ULength = 2 AndAlso udtStyle.WaistFit = 2, udtStyle.ULength & "/" & udtStyle.WaistFit)
                For Each cad In {gsDrawFrontCAD, gsDrawBackCAD}
                    Assert.Equal(1, Placed(cad, "UnfittedWaistline"))
                Next
                ClickOn(frm.optWaistFit1)
                Assert.Equal(1, udtStyle.WaistFit)
                For Each cad In {gsDrawFrontCAD, gsDrawBackCAD}
                    Assert.Equal(1, Placed(cad, "EmpireFittedWaistline"))
                    Assert.Equal(1, Placed(cad, "FittedWaistline"))
                Next
            Finally
                ClickOn(frm.optWaistFit1)
                ClickOn(frm.optBodLength1)
            End Try
            Assert.True(DaywearStart.Messages.Count = 0, String.Join(" || ", DaywearStart.Messages))
        End Sub

    End Class

End Namespace
