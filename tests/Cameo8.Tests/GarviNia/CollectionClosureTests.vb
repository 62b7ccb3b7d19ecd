' Opens the ethnic designer from the collections page, sets a button closure with neckline 43 and
' runs EnableCollectionsFrontClosures, expecting the closure reset to 0 and the button combo
' disabled. Both style fields are restored in Finally, and the watched dialogs must log no
' messages.
Imports Xunit

Namespace Global.GarviNia.Tests

    ''' <summary>The closure buttons and combos of a collection designer after a neckline rules a closure out.</summary>
    <Collection("Daywear")>
    Public Class CollectionClosureTests

        <Fact>
        Public Sub EthnicDesigner_ANecklineThatRulesOutButtonsTurnsTheButtonComboOff()
            DaywearStart.OpenForm("frmCollections")
            My.MyProject.Forms.frmCollections.GetStyleName("PMB08", 20)
            Application.DoEvents()
            DaywearStart.WatchDialogs()
            Dim iNeckline As Integer = udtStyle.FNeckline, iClosure As Integer = udtStyle.UClosure
            Try
                udtStyle.UClosure = 1
                udtStyle.FNeckline = 43
                EnableCollectionsFrontClosures(True)
                Application.DoEvents()
                Assert.Equal(0, CInt(udtStyle.UClosure))
                Assert.False(My.MyProject.Forms.frmEthnic.cmbButton.Enabled)
            Finally
                udtStyle.FNeckline = iNeckline : udtStyle.UClosure = iClosure
            End Try
            Assert.True(DaywearStart.Messages.Count = 0, String.Join(" || ", DaywearStart.Messages))
        End Sub

    End Class

End Namespace
