' Runs the garment screen's toolbar jobs and the screens they lead to in evaluation mode, then
' checks the shared globals, the catalogue and print lists, and the message texts that
' ChildrenStart's timer collects while answering the boxes. Tests that add styles delete them
' again through the catalogue, so a later test sees no leftover record. Each test clears Boxes
' just before the step it checks, so only that step's messages count.
Imports Xunit

Namespace Global.BriroRia.Tests

    ''' <summary>
    ''' The save, print, catalogue, full-screen and help jobs, walked as from the garment screen's
    ''' toolbar in evaluation mode (message boxes answered by ChildrenStart).
    ''' </summary>
    <Collection("BriroRia")>
    Public Class ChildrenToolbarJobTests

        <Fact>
        Public Sub Save_RefusedInEvaluationModeWithTheCodesMessage()
            ChildrenStart.OpenGarmentForm("frmBlouses")
            ' Cleared after opening the screen, so messages from the start or the screen's load
            ' don't satisfy the Contains check.
            ChildrenStart.Boxes.Clear()
            GarmentToolbars("tbSave")
            Application.DoEvents()
            Assert.Contains(ChildrenStart.Boxes, Function(s) s.Contains("Saving patterns has been disabled"))
            ' The form flag is still the garment screen, so the refused save left no other screen
            ' in its place.
            Assert.Equal("frmBlouses", gsFormFlag)
            Assert.False(gbSaveStyle)
        End Sub

        <Fact>
        Public Sub Catalog_ASavedStyleShowsInItsGroupOpensAndDeletes()
            ChildrenStart.OpenGarmentForm("frmBlouses")
            ChildrenStart.SaveTestStyle("Kids_Test_Top")
            ' The program's screen switch: record the current screen as the previous one, unload
            ' it, set the new flag, then ShowForm.
            gsPrevFormLoadedFlag = gsFormFlag
            UnloadPrevFormLoaded()
            gsFormFlag = "frmCatalog"
            ShowForm()
            Application.DoEvents()
            Dim frm = My.MyProject.Forms.frmCatalog
            ' First throws if the catalogue has no Tops group, which fails the test.
            Dim grpTops = frm.navbarGarments.Groups.Cast(Of DevExpress.XtraNavBar.NavBarGroup).First(Function(g) g.Caption = "Tops")
            Assert.True(grpTops.Visible)
            Assert.Contains(grpTops.ItemLinks.Cast(Of DevExpress.XtraNavBar.NavBarItemLink), Function(l) l.Caption = "Kids_Test_Top")
            ' Opening the style with garment type 2 sets giGarmentType to 2 and selects the
            ' summary tab, which is the state the delete button works from.
            frm.GetOpenStyleName("Kids_Test_Top", 2)
            Assert.Equal(2, giGarmentType)
            Assert.Same(frm.tabSummary, frm.tabAll.SelectedTabPage)
            ChildrenStart.Boxes.Clear()
            ' The timer answers the confirmation box with Yes, so the style is really deleted and
            ' CheckForStyleRecord then finds no record.
            CatalogDeleteBtn()
            Assert.Contains(ChildrenStart.Boxes, Function(s) s.Contains("Delete style: Kids_Test_Top"))
            udtStyle.StyleName = "Kids_Test_Top"
            Assert.False(CheckForStyleRecord())
        End Sub

        <Fact>
        Public Sub Catalog_EmailWithNoConnectionFallsBackToTheTextRequest()
            ChildrenStart.Start()
            ChildrenStart.Boxes.Clear()
            Dim frm = My.MyProject.Forms.frmEmail
            frm.Show()
            Application.DoEvents()
            ' Showing the form without a connection both shows this message and leaves
            ' gbInternetConnection False.
            Assert.Contains(ChildrenStart.Boxes, Function(s) s.Contains("An internet connection was not found"))
            Assert.False(gbInternetConnection)
            ' An empty address makes Send stop at the prompt instead of writing a request.
            frm.txtEmail.Text = ""
            frm.btnSend.PerformClick()
            Application.DoEvents()
            Assert.Contains(ChildrenStart.Boxes, Function(s) s.Contains("Please enter your email address."))
            frm.btnDone.PerformClick()
            Application.DoEvents()
        End Sub

        <Fact>
        Public Sub Print_ListsTheSavedStylesOfTheGarmentType()
            ChildrenStart.OpenGarmentForm("frmBlouses")
            ChildrenStart.SaveTestStyle("Kids_Print_Top")
            GarmentToolbars("tbPrint")
            Application.DoEvents()
            Dim frm = My.MyProject.Forms.frmStyleName
            Assert.True(frm.Visible)
            Assert.True(gbPrintStyle)
            ' The list holds objects, so each is turned to text before the Contains check.
            Assert.Contains("Kids_Print_Top", frm.lstStyles.Items.Cast(Of Object).Select(Function(i) i.ToString))
            frm.btnCancel.PerformClick()
            Application.DoEvents()
            Assert.Equal("frmBlouses", gsFormFlag)
            ' The style is deleted where the program deletes styles, in the catalogue.
            gsPrevFormLoadedFlag = gsFormFlag
            UnloadPrevFormLoaded()
            gsFormFlag = "frmCatalog"
            ShowForm()
            ' Delete works on the style the catalogue has opened, so it is opened first.
            My.MyProject.Forms.frmCatalog.GetOpenStyleName("Kids_Print_Top", 2)
            CatalogDeleteBtn()
            udtStyle.StyleName = "Kids_Print_Top"
            Assert.False(CheckForStyleRecord())
        End Sub

        <Fact>
        Public Sub FullScreen_ShowsThePatternsAndDoneReturns()
            ChildrenStart.OpenGarmentForm("frmBlouses")
            ' Counted before the switch; the full-screen drawing must hold at least this many
            ' entities.
            Dim iPattern As Integer = ChildrenStart.EntityCount(My.MyProject.Forms.frmBlouses.CAD1)
            GarmentToolbars("tbFullScreen")
            Application.DoEvents()
            Dim frm = My.MyProject.Forms.frmFullScreen
            Assert.True(gbFullScreenFlag)
            ' While full screen is open the shared active drawing is its CADAll, so drawing calls
            ' go there.
            Assert.Same(frm.CADAll, gActiveCAD)
            Assert.True(ChildrenStart.EntityCount(frm.CADAll) >= iPattern)
            frm.tbDone.PerformClick()
            Application.DoEvents()
            ' Done clears the flag and returns to the garment screen.
            Assert.False(gbFullScreenFlag)
            Assert.Equal("frmBlouses", gsFormFlag)
        End Sub

        <Fact>
        Public Sub Help_OpensAndTheSupportTicketFallsBackToATextFile()
            ChildrenStart.OpenGarmentForm("frmBlouses")
            GarmentToolbars("tbHelp")
            Application.DoEvents()
            Assert.True(My.MyProject.Forms.frmHelp.Visible)
            Dim sTicket As String = gsSystemPath & "\TechSupport.txt"
            ' An earlier run's file is removed, so the Exists check below proves this Send wrote
            ' it.
            If IO.File.Exists(sTicket) Then IO.File.Delete(sTicket)
            ChildrenStart.Boxes.Clear()
            Dim frm = My.MyProject.Forms.frmTechSupport
            frm.Show()
            Application.DoEvents()
            Assert.Contains(ChildrenStart.Boxes, Function(s) s.Contains("An internet connection was not found"))
            frm.txtName.Text = "Kids Tester"
            frm.txtComments.Text = "Children's Library ticket"
            frm.btnSend.PerformClick()
            Application.DoEvents()
            Assert.True(IO.File.Exists(sTicket))
            Dim sText As String = IO.File.ReadAllText(sTicket)
            ' The ticket file carries the name and comments under these labels.
            Assert.Contains("Registered Owner: Kids Tester", sText)
            Assert.Contains("Comments: Children's Library ticket", sText)
            frm.btnDone.PerformClick()
            My.MyProject.Forms.frmHelp.Close()
            Application.DoEvents()
        End Sub

    End Class

End Namespace
