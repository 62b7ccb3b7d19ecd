' Tests the Defaults screen opened from a garment screen's toolbar. One test edits fit and design
' boxes, saves, and reads the values back from the styles database. Both tests check that Done
' returns to the calling screen. They share global state set by DaywearStart.OpenForm, such as
' udtDefault, udtMeas and gsFormFlag.
Imports Xunit

Namespace Global.GarviNia.Tests

    ''' <summary>The Defaults screen: fit and design defaults saved through the program's own toolbar and Save.</summary>
    <Collection("Daywear")>
    Public Class DefaultsTests

        ''' <summary>
        ''' Reads one column from the row keyed by chart name (empty when there is none), garment
        ''' type and program flag, the same key the save uses; with no matching row, CDbl turns
        ''' Nothing into 0.
        ''' </summary>
        Private Shared Function ReadDefault(sTable As String, sColumn As String) As Double
            Using cn As New SqlServerCe.SqlCeConnection(gsLibStylesData)
                cn.Open()
                Using cmd As New SqlServerCe.SqlCeCommand("SELECT " & sColumn & " FROM " & sTable & " WHERE ChartName = @c AND GarmentType = @g AND ProgramFlag = @f", cn)
                    cmd.Parameters.AddWithValue("@c", If(udtMeas.ChartName, String.Empty))
                    cmd.Parameters.AddWithValue("@g", udtDefault.GarmentType)
                    cmd.Parameters.AddWithValue("@f", udtGlobal.ProgramFlag)
                    Return CDbl(cmd.ExecuteScalar())
                End Using
            End Using
        End Function

        <Fact>
        Public Sub Defaults_FitAndDesignDefaultsChangedOnTheDefaultsScreenAreSaved()
            ' The classic skirts screen sets none of the women's fit boxes the fit save reads.
            DaywearStart.OpenForm("frmSkirts")
            GarmentToolbars("tbDefaults")
            Application.DoEvents()
            Dim frm = My.MyProject.Forms.frmDefaults
            Try
                Assert.True(frm.Visible)
                ' The skirts screen leaves garment type 8, so ReadDefault reads that row.
                Assert.Equal(8, udtDefault.GarmentType)
                frm.cmbChestEase.Text = "3"
                frm.cmbSeams.Text = "0.5"
                frm.btnSave.PerformClick()
                Application.DoEvents()
                ' Any message raised by the save fails the test, and all of them are joined into
                ' the failure text.
                Assert.True(DaywearStart.Messages.Count = 0, String.Join(" || ", DaywearStart.Messages))
                Assert.Equal(3.0, ReadDefault("FitDefaults", "ChestEase"))
                Assert.Equal(0.5, ReadDefault("Defaults", "Seams"))
            Finally
                ' Done runs even when an assert fails, so later tests in the collection don't
                ' start with Defaults still open.
                frm.btnDone.PerformClick()
                Application.DoEvents()
            End Try
            Assert.Equal("frmSkirts", gsFormFlag)
        End Sub

        <Fact>
        Public Sub Defaults_DoneShowsAnInchUsersSeamAllowanceInTheTopsSeamsBox()
            DaywearStart.OpenForm("frmBlouses")
            ' The seam allowance is taken before Defaults opens, so Done must leave it unchanged.
            Dim dSeams As Double = udtSetting.SeamAll
            GarmentToolbars("tbDefaults")
            Application.DoEvents()
            My.MyProject.Forms.frmDefaults.btnDone.PerformClick()
            Application.DoEvents()
            Assert.Equal("frmBlouses", gsFormFlag)
            ' the box shows the inches the draft takes, and the draft keeps them
            Assert.Equal(dSeams.ToString, My.MyProject.Forms.frmBlouses.cmbSeams.Text)
            Assert.Equal(dSeams, udtSetting.SeamAll)
        End Sub

    End Class

End Namespace
