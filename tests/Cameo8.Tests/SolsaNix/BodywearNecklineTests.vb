' Tests that check the values the neckline drafts and the collar summary record. Each one sets the
' program's global style and setting fields directly, then calls the drafting or summary routine
' itself.
Imports Xunit

Namespace Global.SolsaNix.Tests

    ''' <summary>Values the drafts and the summary record.</summary>
    <Collection("SolsaNix")>
    Public Class BodywearNecklineTests

        ''' <summary>A raglan front's scoop keeps the neck length the scoop measured.</summary>
        <Fact>
        Public Sub RaglanScoopFront_RecordsTheScoopsNeckLength()
            BodywearStart.OpenGarmentType(ACTIVEWEAR)
            BodywearStart.PickStyle("Bike Shirt")
            udtStyle.FNeckline = 3
            ' The raglan front is drafted first and its recorded neck length is kept, so the scoop
            ' drawn afterwards from the mid-neck point must leave that length unchanged.
            DrawRaglanFrontNeckline(0, 0)
            Dim dRaglan As Double = gdFNeckLength
            DrawScoopNeckline(gdpFMidNeck)
            Assert.Equal(gdFNeckLength, dRaglan, 6)
        End Sub

        ''' <summary>A spaghetti strap bodice resets the back neckline to the Scoop its list and summary show.</summary>
        <Fact>
        Public Sub SpaghettiStrapBodice_TheBackNecklineIsTheScoopItShows()
            BodywearStart.OpenGarmentType(ACTIVEWEAR)
            BodywearStart.PickStyle("Classic")
            Dim frm As frmActivewear = My.MyProject.Forms.frmActivewear
            frm.lstBodiceStyle.SelectedIndex = frm.lstBodiceStyle.FindStringExact("Spaghetti Strap")
            ' OnClick is protected, so it is called through reflection to run the list's click
            ' handling.
            GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(frm.lstBodiceStyle, {EventArgs.Empty})
            Application.DoEvents()
            Assert.Equal("Spaghetti Strap", udtStyleText.BodiceStyle)
            Assert.Equal("Scoop", udtStyleText.BNeckline)
            Assert.Equal(2, udtStyle.BNeckline)
        End Sub

        ''' <summary>The summary's collar table shows the notch and lapel angles in degrees, in metric too.</summary>
        <Fact>
        Public Sub CollarSettingsTable_ShowsTheAnglesInDegrees()
            BodywearStart.Start()
            Dim dUnits As Double = udtGlobal.dUnits
            Dim iCollar As Integer = udtStyle.CollarStyle
            ' CollarSettingsTable writes into the global doc, so doc is pointed at a throwaway
            ' document and put back afterwards.
            Dim oldDoc = doc
            Using server As New DevExpress.XtraRichEdit.RichEditDocumentServer()
                doc = server.Document
                udtStyle.CollarStyle = 26
                udtSetting.NotchAngle = 80
                udtSetting.LapelAngle = -15
                ' With metric units, angles scaled by units would read 203.2 for 80 and -38.1 for
                ' -15; the last two asserts rule that out.
                udtGlobal.dUnits = 2.54
                CollarSettingsTable()
                udtGlobal.dUnits = dUnits
                udtStyle.CollarStyle = iCollar
                doc = oldDoc
                Dim sText As String = server.Document.GetText(server.Document.Range)
                Assert.Contains("80", sText)
                Assert.Contains("-15", sText)
                Assert.DoesNotContain("203", sText)
                Assert.DoesNotContain("38.1", sText)
            End Using
        End Sub

    End Class

End Namespace
