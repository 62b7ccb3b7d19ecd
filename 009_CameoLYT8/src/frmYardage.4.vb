''' <summary>
''' The on-screen key buttons of the marker editor (Enter, Escape, Space) and the snap to the
''' midpoint of two points: each does what its key or the engine's snap does on the drawing.
''' </summary>
Partial Public Class frmYardage

	Private Sub btnEnter_ItemClick(sender As System.Object, e As System.EventArgs) Handles btnEnter.ItemClick
		CAD1_EnterKey()
	End Sub

	Private Sub btnEscape_ItemClick(sender As System.Object, e As System.EventArgs) Handles btnEscape.ItemClick
		CAD1_EscapeKey()
	End Sub

	Private Sub btnSpace_ItemClick(sender As System.Object, e As System.EventArgs) Handles btnSpace.ItemClick
		CAD1_SpaceBar()
	End Sub

	Private Sub btnSnapMid2Pts_ItemClick(sender As System.Object, e As System.EventArgs) Handles btnSnapMid2Pts.ItemClick
		gActiveCAD.SnapMidPointTool()
	End Sub

End Class
