' Keeps the dart settings in udtStyle and udtStyleText in step with the dart option buttons when
' the garment, bodice length or style changes. SetBackTorsoDarts usually copies the back torso
' dart count into the back waist dart count. It then enables or clears the back dart position and
' waist pleat controls according to the back dart style. The two bodice-length routines disable
' front dart buttons that do not apply at the current length. If the current selection has just
' become unavailable, they move it to an allowed option, either directly or through
' ResetFrontDartOption.
Option Explicit On

Imports CADEngine

Imports System.Windows.Forms.CheckBox
Imports System.Windows.Forms.DataGrid

Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.XtraMessageBox
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.Utils

Imports System.Data.SqlServerCe
Partial Module modDartsNavigation

    ''' <summary>
    ''' Expects NumBTorsoDarts to be set already; BWaistDartBtns is indexed by the waist dart count,
    ''' so that count must be a valid index into the button array.
    ''' </summary>
    Friend Sub SetBackTorsoDarts()
        ' Enables back waist darts based on number of back body darts or if princess/A-line then toggles with back side darts

        ' If Skirt Shape or Combo Skirts then same number of LDarts as Side Body Darts
        Select Case giGarmentType
            ' For garment types 3 and 5, waist darts follow torso darts only at lengths 0, 3 and
            ' 4; at any other length the existing waist dart count is kept.
            Case 3, 5
                Select Case udtStyle.ULength
                    Case 0, 3, 4
                        udtStyle.NumBWaistDarts = udtStyle.NumBTorsoDarts
                    Case Else
                End Select
                ' Set back waist dart position = the back torso dart position if classic princess
                If udtStyle.WaistFit = 2 Then
                    ' With WaistFit 2, a zero torso count forces zero waist darts, and the button
                    ' for the resulting count is checked so the screen matches the record.
                    If udtStyle.NumBTorsoDarts = 0 Then udtStyle.NumBWaistDarts = 0
                    BWaistDartBtns(udtStyle.NumBWaistDarts).Checked = True
                End If

            Case Else
                udtStyle.NumBWaistDarts = udtStyle.NumBTorsoDarts
        End Select

        Select Case udtStyle.BDarts
            Case 5, 6, 7
                ' Princess Lines
                ' Allow side darts -- disable pleats
                If udtStyle.NumBTorsoDarts > 1 Then
                    cmbBTorsoDartPosition.Enabled = True
                    chkBWaistPleats.Enabled = True
                Else
                    cmbBTorsoDartPosition.Enabled = False
                    ' While a style is loading, the saved pleat setting and checkbox are left
                    ' alone; they are cleared only on interactive changes.
                    If gbLoadStyle = False Then
                        udtStyle.BWaistPleats = False
                        chkBWaistPleats.Enabled = False
                        chkBWaistPleats.Checked = False
                    End If
                End If
            Case 8
                ' A-Line
                ' Allow side darts -- disable tucks
                udtStyle.BWaistPleats = False
                chkBWaistPleats.Enabled = False
                chkBWaistPleats.Checked = False

            Case Else
                If udtStyle.NumBTorsoDarts > 0 Then
                    cmbBTorsoDartPosition.Enabled = True
                    chkBWaistPleats.Enabled = True
                Else
                    cmbBTorsoDartPosition.Enabled = False
                    If gbLoadStyle = False Then
                        udtStyle.BWaistPleats = False
                        chkBWaistPleats.Enabled = False
                        chkBWaistPleats.Checked = False
                    End If
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Rules are chosen first by ULength, then by the UStyle text, so these string comparisons must
    ''' match the stored style names exactly.
    ''' </summary>
    Friend Sub EnableDressDartsByBodiceLength()
        Select Case udtStyle.ULength
            Case 0
                UFDartBtns(11).Enabled = False
                ' Option 11 is not allowed at length 0, so a selection of 11 is moved to 1, and
                ' its text and button are updated together.
                If udtStyle.FDarts = 11 Then
                    udtStyle.FDarts = 1
                    udtStyleText.FDarts = "Side"
                    UFDartBtns(udtStyle.FDarts).Checked = True
                End If

            Case 1
                Select Case udtStyleText.UStyle
                    Case "Jumper", "Tie Top"
                        ' All front dart buttons are disabled and only 0 and 3 are re-enabled; any
                        ' other selection, for example 1, is forced to 3.
                        EnableFrontDarts(False)
                        UFDartBtns(0).Enabled = True
                        UFDartBtns(3).Enabled = True
                        If udtStyle.FDarts <> 0 And udtStyle.FDarts <> 3 Then
                            udtStyle.FDarts = 3
                            udtStyleText.FDarts = "Waist"
                            UFDartBtns(udtStyle.FDarts).Checked = True
                        End If
                    Case Else
                        UFDartBtns(3).Enabled = False
                        If udtStyle.FDarts = 3 Then Call ResetFrontDartOption()
                End Select
                UFDartBtns(16).Enabled = False
                '*** Added 06-08-17
                If udtStyle.FDarts = 16 Then Call ResetFrontDartOption()

            Case 2, 3
                Select Case udtStyleText.UStyle
                    Case "Dolman", "Kimono", "Jumper", "Tie Top", "Sundress", "Yoked"
                        UFDartBtns(0).Enabled = True
                    Case Else
                        UFDartBtns(0).Enabled = False
                End Select
                UFDartBtns(16).Enabled = False
                UFDartBtns(2).Enabled = False
                UFDartBtns(10).Enabled = False

                ' Selections disabled just above are reset; 0 is reset here whatever the style,
                ' even when its button was re-enabled.
                Select Case udtStyle.FDarts
                    Case 0, 2, 10, 16
                        Call ResetFrontDartOption()
                End Select

            Case 4
                Select Case udtStyleText.UStyle
                    Case "Asian", "Off Shoulder", "Criss Cross", "Strapless", "One Shoulder", "Jumper", "Tie Top"
                        UFDartBtns(16).Enabled = False
                    Case Else
                        UFDartBtns(16).Enabled = True
                End Select

                ' For Raglan at this length, any selection other than option 1 is reset.
                If udtStyleText.UStyle = "Raglan" And udtStyle.FDarts <> 1 Then Call ResetFrontDartOption()
        End Select
    End Sub
    ''' <summary>
    ''' Follows the same pattern as the dress routine, and length 0 is handled the same way.
    ''' </summary>
    Friend Sub EnableJumpsuitDartsByBodiceLength()
        Select Case udtStyle.ULength

            Case 0 ' Crotch Length
                UFDartBtns(11).Enabled = False
                If udtStyle.FDarts = 11 Then
                    udtStyle.FDarts = 1
                    udtStyleText.FDarts = "Side"
                    UFDartBtns(udtStyle.FDarts).Checked = True
                End If

            Case 2, 3  ' Knee Length or Tunic Length
                UFDartBtns(0).Enabled = False
                UFDartBtns(2).Enabled = False
                UFDartBtns(3).Enabled = False

                ' The reset runs before the style-specific re-enables below, so a Kimono with
                ' selection 0 is still reset even though button 0 is then re-enabled.
                Select Case udtStyle.FDarts
                    Case 0, 2, 3
                        Call ResetFrontDartOption()
                End Select

                Select Case udtStyleText.UStyle
                    Case "Sundress"
                        UFDartBtns(11).Enabled = False

                    Case "Kimono", "Dolman"
                        UFDartBtns(0).Enabled = True

                    Case "Halter"
                        UFDartBtns(3).Enabled = True
                End Select

        End Select
    End Sub

End Module
