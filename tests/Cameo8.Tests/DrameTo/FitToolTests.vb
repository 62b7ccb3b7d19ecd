Imports Xunit

Namespace Global.DrameTo.Tests

    ''' <summary>
    ''' The reminders dialog and the selection tools of the full screen (select -> length of
    ''' the selection in its command line, flip), each through the program's code.
    ''' </summary>
    <Collection("DrameTo")>
    Public Class FitToolTests

        Private Shared Function OpenFullScreen() As frmFullScreen
            Dim frm = CType(FitStart.OpenSloperScreen(eBodyType.Women), frmWSlopers)
            FitStart.PickStyle("Skirt")
            frm.tbFullScreen.PerformClick()
            FitStart.Pump()
            Return My.MyProject.Forms.frmFullScreen
        End Function

        <Fact>
        Public Sub FullScreen_SelectionShowsItsLength()
            Dim frm = OpenFullScreen()
            Assert.True(frm.Visible)
            Assert.True(FitStart.EntityCount(frm.CADAll) > 20)
            frm.lblCmd.Text = ""
            frm.CADAll.SelectAll()
            Application.DoEvents()
            Assert.StartsWith("Length of selected objects: ", frm.lblCmd.Text)
            Dim sLength As String = frm.lblCmd.Text.Substring("Length of selected objects: ".Length)
            Assert.EndsWith(" " & udtGlobal.sUnitsAbr, sLength)
            Assert.True(CDbl(sLength.Split(" "c)(0)) > 10)
            frm.CADAll.DeSelectAll()
            Assert.Empty(FitStart.Boxes)
        End Sub

        <Fact>
        Public Sub FullScreen_FlipTurnsTheSelectionOver()
            Dim frm = OpenFullScreen()
            Dim iCount As Integer = FitStart.EntityCount(frm.CADAll)
            Dim k As Integer = iCount \ 2
            Dim xa, ya, xb, yb As Double
            frm.CADAll.GetPoint(0, 0, xa, ya)
            frm.CADAll.GetPoint(k, 0, xb, yb)
            frm.CADAll.SelectAll()
            frm.tbFH.PerformClick()
            Application.DoEvents()
            ' the turned pieces follow the originals, which are kept erased for undo
            Assert.Equal(2 * iCount, FitStart.EntityCount(frm.CADAll))
            Dim xa1, ya1, xb1, yb1 As Double
            frm.CADAll.GetPoint(iCount, 0, xa1, ya1)
            frm.CADAll.GetPoint(iCount + k, 0, xb1, yb1)
            ' mirrored about one horizontal line: X kept, y + y' the same for every point
            Assert.Equal(xa, xa1, 6)
            Assert.Equal(xb, xb1, 6)
            Assert.NotEqual(ya, ya1)
            Assert.Equal(ya + ya1, yb + yb1, 6)
            Assert.Empty(FitStart.Boxes)
        End Sub

        <Fact>
        Public Sub Reminders_PrintingWithoutSeamAllowancesAsksFirst()
            FitStart.OpenSloperScreen(eBodyType.Women)
            Dim dSeams As Double = udtSetting.SeamAll
            Try
                udtSetting.SeamAll = 0
                udtReminders.PrintNoSeams = True
                FitStart.ReminderAnswer = "No"
                PrintStyle()
                FitStart.Pump()
                Assert.Equal({"reminder:Seam allowances are set to zero.  Do you want to print this style?"}, FitStart.Boxes.ToArray())
            Finally
                udtSetting.SeamAll = dSeams
                FitStart.ReminderAnswer = Nothing
            End Try
        End Sub

        ''' <summary>The reminder's Yes and No answer as its callers read them (PrintStyle and frmPrint print on 2).</summary>
        <Fact>
        Public Sub Reminders_YesAndNoAnswerAsThePrintRoutinesRead()
            FitStart.Home(eBodyType.Women)
            udtReminders.Reminder = eReminders.SEAMALLOWANCE
            FitStart.ReminderAnswer = "Yes"
            Assert.Equal(2, Reminders(2))
            FitStart.ReminderAnswer = "No"
            Assert.Equal(1, Reminders(2))
            Assert.Equal(2, FitStart.Boxes.Count)
            FitStart.ReminderAnswer = Nothing
        End Sub

    End Class

End Namespace
