Imports DevExpress.XtraBars
Imports DevExpress.Utils

''' <summary>
''' Marker editor helpers its forms and modCommands call: guide lines, the piece preview, the
''' toolbox switch, the status bar and the toolbar tips.
''' </summary>
Module modLYTTools

    ''' <summary>
    ''' Enables or disables the piece tools of the marker editor (move, copy, flip, rotate, scale,
    ''' tilt, mirror, marry); frmYardage turns them on once a layout is set and with Override.
    ''' </summary>
    Friend Sub EnableToolbox(ByVal bEnable As Boolean)
        With frmYardage
            .btnCopy.Enabled = bEnable
            .btnFlipH.Enabled = bEnable
            .btnFlipV.Enabled = bEnable
            .btnRotate.Enabled = bEnable
            .btnScaleUp.Enabled = bEnable
            .btnScaleDown.Enabled = bEnable
            .btnTiltPlus.Enabled = bEnable
            .btnTiltMinus.Enabled = bEnable
            .btnMirror.Enabled = bEnable
            .btnLeft.Enabled = bEnable
            .btnRight.Enabled = bEnable
            .btnUp.Enabled = bEnable
            .btnDown.Enabled = bEnable
            .btnMarry.Enabled = bEnable
            .btnUnmarry.Enabled = bEnable
        End With
    End Sub

    ''' <summary>Tilts the selected pieces one degree (LAY_TILTDOWN).</summary>
    Friend Sub Tilt()
        modLayoutTools.TiltPlus()
    End Sub

    ''' <summary>Writes sText into the status bar item in the given back colour.</summary>
    Friend Sub DisplayStringToStatusBar_AnyColor(ByVal sText As String, ByVal iPanel As Integer, ByVal clrBack As Color, ByVal sbItem As BarStaticItem)
        sbItem.Caption = sText
        sbItem.Appearance.BackColor = clrBack
    End Sub

    ''' <summary>The hint of each toolbar button of the marker editor that has none is its caption.</summary>
    Friend Sub SetToolTips()
        For Each item As BarItem In frmYardage.barToolbars.Items
            If TypeOf item Is BarButtonItem AndAlso item.Hint = "" Then item.Hint = item.Caption
        Next
    End Sub

    ''' <summary>Gives each toolbar button of the marker editor a super tip: caption as title, hint as text.</summary>
    Friend Sub LoadSuperToolTips()
        For Each item As BarItem In frmYardage.barToolbars.Items
            If TypeOf item Is BarButtonItem Then
                Dim tip As New SuperToolTip
                tip.Items.AddTitle(item.Caption)
                If item.Hint <> "" Then tip.Items.Add(item.Hint)
                item.SuperTip = tip
            End If
        Next
    End Sub

End Module

Partial Module modFunctionCalls

    ''' <summary>Adds a marker guide line from dpP0 to dpP1 on the current layer (frmLayoutGuides sets it).</summary>
    Friend Sub AddGuideLineBP(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d)
        gActiveCAD.AddLine(dpP0.X, dpP0.Y, dpP1.X, dpP1.Y)
    End Sub

    ''' <summary>Places a piece symbol from the pattern preview drawing onto the preview at dpP0.</summary>
    Friend Sub PlacePreviewSymbolBP(ByVal SymName As String, ByVal dpP0 As Point2d)
        gPatternsCAD.SymbolPlace(SymName, dpP0.X, dpP0.Y)
    End Sub

End Module

''' <summary>Change Setup applied to the selected pieces (LAY_CHANGE).</summary>
Module ModChange

    ''' <summary>Opens Change Setup for the selected pieces; with nothing selected, it asks for a selection.</summary>
    Friend Sub ChangeSelected()
        If CheckForSelected() Then frmChangeSetup.ShowDialog()
    End Sub

End Module
