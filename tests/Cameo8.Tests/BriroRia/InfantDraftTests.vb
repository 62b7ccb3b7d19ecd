Imports Xunit

Namespace Global.BriroRia.Tests

    ''' <summary>Infant styles picked on the infants' screen draft what the screen shows.</summary>
    <Collection("BriroRia")>
    Public Class InfantDraftTests

        Private Shared Sub ClickItem(lst As DevExpress.XtraEditors.BaseListBoxControl, sItem As String)
            lst.SelectedItem = sItem
            Assert.Equal(sItem, lst.Text)
            GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(lst, {EventArgs.Empty})
            Application.DoEvents()
        End Sub

        ''' <summary>The texts on a layer of a drawing.</summary>
        Private Shared Function Texts(cad As CADEngine.NET.CADControl, iLayer As Integer) As List(Of String)
            Dim lst As New List(Of String)
            Dim lHandle As Long
            Dim bOK As Boolean = cad.FirstValid(lHandle)
            While bOK
                Dim s As String = cad.GetTextString(lHandle)
                If cad.GetLayer(lHandle) = iLayer AndAlso Not String.IsNullOrEmpty(s) Then lst.Add(s)
                bOK = cad.NextValid(lHandle)
            End While
            Return lst
        End Function

        ''' <summary>
        ''' The raglan's sleeve label goes with the sleeve piece (layer 120, where its back half is merged): none is
        ''' left behind on the back sleeve's layer 119.
        ''' </summary>
        <Fact>
        Public Sub Infants_TheRaglanSleeveLabelGoesWithTheSleeve()
            ChildrenStart.SaveAndLoadChart("Kids Baby", "12 mo", 19, 19, 19)
            Try
                Dim frm = CType(ChildrenStart.OpenFromWelcome("btnInfants"), frmInfants)
                ClickItem(frm.lstMainStyles, "Raglan")
                Assert.Contains("Pattern: Sleeve", Texts(frm.CAD1, 120))
                Assert.Empty(Texts(frm.CAD1, 119))
            Finally
                For Each f As Form In My.MyProject.Forms.frmMain.MdiChildren
                    If f.Name <> "frmWelcome" Then f.Close()
                Next
                ChildrenStart.DropChart("Kids Baby")
            End Try
        End Sub

        ''' <summary>The least and greatest X of the ends of a layer's lines and arcs.</summary>
        Private Shared Function XRange(cad As CADEngine.NET.CADControl, iLayer As Integer) As (Min As Double, Max As Double)
            Dim dMin As Double = Double.MaxValue, dMax As Double = Double.MinValue
            Dim lHandle As Long
            Dim bOK As Boolean = cad.FirstValid(lHandle)
            While bOK
                If cad.GetLayer(lHandle) = iLayer AndAlso (cad.GetKind(lHandle) = KIND_LINE OrElse cad.GetKind(lHandle) = KIND_ARC) Then
                    For Each i In {0, cad.GetPointCount(lHandle) - 1}
                        Dim x, y As Double
                        cad.GetPoint(lHandle, i, x, y)
                        dMin = Math.Min(dMin, x) : dMax = Math.Max(dMax, x)
                    Next
                End If
                bOK = cad.NextValid(lHandle)
            End While
            Return (dMin, dMax)
        End Function

        ''' <summary>
        ''' The overlap shrug drafted after the shrug: its back sleeve reaches as far from centre back as the front's
        ''' from centre front, the back neck point mirroring the front's.
        ''' </summary>
        <Fact>
        Public Sub Infants_TheOverlapShrugsBackSleeveMirrorsTheFront()
            ChildrenStart.SaveAndLoadChart("Kids Baby", "12 mo", 19, 19, 19)
            Dim dSeam As Double = udtSetting.SeamAll
            Try
                Dim frm = CType(ChildrenStart.OpenFromWelcome("btnInfants"), frmInfants)
                ClickItem(frm.lstMainStyles, "Shrug")
                udtSetting.SeamAll = 0
                frm.CAD1.ClearDrawing()
                InfantOverlapShrugFront()
                Dim front = XRange(frm.CAD1, 100), back = XRange(frm.CAD1, 104)
                Assert.Equal(-front.Min, back.Max - back.Min, 3)
            Finally
                udtSetting.SeamAll = dSeam
                For Each f As Form In My.MyProject.Forms.frmMain.MdiChildren
                    If f.Name <> "frmWelcome" Then f.Close()
                Next
                ChildrenStart.DropChart("Kids Baby")
            End Try
        End Sub

    End Class

End Namespace
