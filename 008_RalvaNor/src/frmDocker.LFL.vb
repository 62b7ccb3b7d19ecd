''' <summary>
''' The Apply buttons of frmDocker's panels that the Line for Line editor's tools open and 011's
''' frmDocker leaves unjoined: offset, radial copy, rotate by units, segment, square line and
''' specification send their panel's values to the events of modEditorDockerEvents, grid settings
''' to 012's modGridTools, mitre and rounding to 012's modDockerEvents. Pattern Design's tools open
''' the same panels: 012 links this file, where the events are its modDockerEvents'.
''' </summary>
Partial Public Class frmDocker

    Private Sub cmdOFApply_Click(sender As Object, e As EventArgs) Handles cmdOFApply.Click
        Call OffsetEvent(iOFWidth, iOFStyle, iOFLayer, iOFColor)
    End Sub

    Private Sub cmdRCApply_Click(sender As Object, e As EventArgs) Handles cmdRCApply.Click
        Call RadialCopyEvent()
    End Sub

    Private Sub optRUDirection_Click(sender As Object, e As EventArgs) Handles optRUDirection0.Click, optRUDirection1.Click
        iRotateDirection = CInt(CType(sender, Control).Tag)
    End Sub

    Private Sub cmdRUApply_Click(sender As Object, e As EventArgs) Handles cmdRUApply.Click
        Call RotateByUnitsEvent(iRotateDirection)
    End Sub

    Private Sub cmdSGApply_Click(sender As Object, e As EventArgs) Handles cmdSGApply.Click
        Call SegmentEvent()
    End Sub

    Private Sub cmdSQApply_Click(sender As Object, e As EventArgs) Handles cmdSQApply.Click
        Call SquareLineEvent(iRotateDirection)
    End Sub

    Private Sub btnSQFlip_Click(sender As Object, e As EventArgs) Handles btnSQFlip.Click
        Call FlipSquareLine()
    End Sub

    Private Sub cmdSKApply_Click(sender As Object, e As EventArgs) Handles cmdSKApply.Click
        Call SpecEvent()
    End Sub

    Private Sub cmdMTApply_Click(sender As Object, e As EventArgs) Handles cmdMTApply.Click
        Call MitreEvent()
    End Sub

    Private Sub cmdRNApply_Click(sender As Object, e As EventArgs) Handles cmdRNApply.Click
        Call RoundingEvent()
    End Sub

    Private Sub cmdGRApply_Click(sender As Object, e As EventArgs) Handles cmdGRApply.Click
        Call GridEvent(CDbl(txtGRHeight.Text) / udtGlobal.dUnits, CDbl(txtGRWidth.Text) / udtGlobal.dUnits, CInt(txtGRRows.Text), CInt(txtGRSts.Text))
    End Sub

End Class
