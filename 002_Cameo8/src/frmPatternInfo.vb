' Collects per-piece pattern information for one style's CAD drawing (name, piece type, body side
' and seven dart counts) into the shared udtPatterns arrays, and mirrors it in a tree view. Load
' configures the CAD control, opens the style's drawing and uses CheckForSymbols to choose entry
' mode (Apply only) or edit mode (Change and Save). In entry mode, btnSetQty sizes the arrays,
' then each Apply validates the form, fills slot giPieceCounter, adds a tree branch, marks the
' selected CAD geometry with the piece name and advances the counter until NumPieces is reached.
' In edit mode, clicking a tree node sets iChangeIndex, refills the controls and selects the
' matching symbol; Change writes the values back and updates the records. The global
' gbApply/gbChange/gbDelete/gbSave flags gate the button handlers alongside each button's Enabled
' state, and Save writes the records, the drawing files and a PNG image.
Option Strict Off
Option Explicit On

Imports System.Reflection
Imports CADEngine.NET
Imports DevExpress.XtraEditors

Public Class frmPatternInfo

    ''' <summary>
    ''' Shared message buffer; every prompt in the form writes it just before calling CustomBox or
    ''' TimedDialog.
    ''' </summary>
    Dim sMsg As String

    ''' <summary>
    ''' Holds the last CustomBox answer; the handlers here go ahead only when it equals 2.
    ''' </summary>
    Dim iResponse As Integer

    ''' <summary>
    ''' True while the Load handler runs; its Finally block resets it even when loading fails.
    ''' </summary>
    Dim bIsLoading As Boolean = True

    Dim bPatternSelected As Boolean

    ''' <summary>
    ''' Stays 0 until SavePatternSheet runs; btnDone_Click warns about unsaved data only while it is
    ''' 0.
    ''' </summary>
    Dim iSaveDataFlag As Integer
    'Tracks whether the data has been saved

    Dim iDeleteFlag As Boolean
    'Deletion mode flag

    Dim iChangeFlag As Boolean
    'Change mode flag

    Dim iChangeIndex As Integer = -1
    'Index to organizer array

    Dim sImagePath As String
    'Path for exporting pattern images

    Dim Nodx As TreeNode = Nothing
    ''' <summary>
    ''' Working node references that SetPatternTree reuses for each root and child it adds.
    ''' </summary>
    Dim RootNode As TreeNode = Nothing

    ''' <summary>
    ''' Body side label, written both by the option click handler (the option's caption) and by
    ''' SetPatternTree (mapped from the stored index).
    ''' </summary>
    Dim sBodySide As String

    ''' <summary>
    ''' Construction point state read from the CAD control just before btnConstPts toggles it.
    ''' </summary>
    Dim bConstPoints As Boolean


    ''' <summary>
    ''' Load points gActiveCAD at CAD1 before any gActiveCAD call, so the shared routines used by
    ''' this form all act on this form's control.
    ''' </summary>
    Private Sub frmPatternInfo_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Try
            bIsLoading = True

            LookAndFeel.SetSkinStyle(udtGlobal.SkinName)

            ' From here on, gActiveCAD and CAD1 refer to the same control, and later methods use
            ' the two names interchangeably.
            gActiveCAD = CAD1

            txtStyleNum.Text = udtStyle.StyleNum
            txtStyleName.Text = udtStyle.StyleName
            txtGarmentType.Text = udtStyle.sGarmentType

            LoadPatternInfoArrays()

            LoadPieceTypes()

            udtGlobal.PatternType = 1

            Dim sFileName As String

            ' The file name joins gsFilePath, the style number and gsFileExt; for example, "P\"
            ' with "S100" and ".ext" gives "P\S100.ext".
            sFileName = gsFilePath & udtStyle.StyleNum & gsFileExt

            gActiveCAD.SetAutoFocus(False)
            gActiveCAD.ShowScrollBars(False)
            gActiveCAD.SetConstructionPoint(True)
            gActiveCAD.InterceptCommand(True)

            gActiveCAD.SetPreviewMode(False)

            ' The drawing is cleared before LoadLAS, so nothing from an earlier style stays on
            ' screen.
            gActiveCAD.ClearDrawing()

            gActiveCAD.RedrawTool()

            gActiveCAD.LoadLAS(sFileName)

            gActiveCAD.PurgeErased()
            'purge all of the soft erased objects

            gActiveCAD.ZoomAllTool()

            gbChange = True
            gbDelete = True

            ' When CheckForSymbols is true the form opens in entry mode with only Apply usable;
            ' otherwise it opens in edit mode, with the count and name boxes locked.
            If (CheckForSymbols()) Then

                gbApply = True
                gbChange = False
                gbDelete = False
                gbSave = False

                btnApply.Enabled = True
                btnChange.Enabled = False
                btnSave.Enabled = False

            ElseIf Not (CheckForSymbols()) Then

                gbApply = False
                gbChange = True
                gbDelete = True
                gbSave = True

                btnApply.Enabled = False
                btnChange.Enabled = True
                btnSave.Enabled = True

                txtNumPieces.Enabled = False
                txtPieceName.Enabled = False
                txtNumPieces.Text = udtPatterns.NumPieces.ToString

            End If

            ' For a style that already has a pattern sheet, the stored records are loaded and the
            ' tree is rebuilt from every piece.
            If (udtStyle.PatternSheet = True) Then

                LoadPatternRecord()
                'load the pattern

                LoadDartTypesRecord()
                'load the dart types record

                tvPatterns.Nodes.Clear()

                For i As Integer = 0 To udtPatterns.NumPieces - 1
                    SetPatternTree(i)
                Next

                ' Nodes(0) needs at least one piece; with NumPieces at 0 the index throws and the
                ' Catch reports it.
                tvPatterns.SelectedNode = tvPatterns.Nodes(0)
                'always open the first pattern

                giPieceCounter = udtPatterns.NumPieces

                txtNumPieces.Text = udtPatterns.NumPieces.ToString

            End If

        Catch ex As Exception

            ' Errors are reported as "FormName_MethodName" through GeneralError; every handler in
            ' this form follows the same pattern.
            Dim strProc As String = System.Reflection.MethodInfo.GetCurrentMethod.Name

            GeneralError(Me.Name & "_" & strProc, ex)

        Finally

            bIsLoading = False

        End Try

    End Sub


    Private Sub CAD1_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles CAD1.Resize

        ' The check uses udtFormSettings.WindowState rather than the form's own state, and zooming
        ' is skipped while that is Minimized.
        If Not udtFormSettings.WindowState = FormWindowState.Minimized Then

            Me.CAD1.DelayZoomAllTool(100)

        End If

    End Sub


    ''' <summary>
    ''' Each action handler checks its global flag as well as the button's Enabled state, so
    ''' clearing the flag alone blocks the action.
    ''' </summary>
    Private Sub btnApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApply.ItemClick

        If (gbApply) Then ApplySettings()

    End Sub


    Private Sub btnChange_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChange.ItemClick

        If (gbChange) Then ChangeSettings()

    End Sub


    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.ItemClick

        ' The evaluation mode check runs before gbSave, so nothing is saved unless gbRetailMode is
        ' set.
        If Not gbRetailMode Then

            sMsg = "This program is running in evaluation mode." _
                & "  Saving pattern sheets has been disabled."

            CustomBox(sMsg, 1)

            Exit Sub

        End If

        If gbSave Then SavePatternSheet()

    End Sub


    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.ItemClick

        frmHelp.Show()
        frmHelp.BringToFront()

    End Sub


    ''' <summary>
    ''' giPieceCounter is reset only when the form closes, so it keeps its value when the user declines and stays
    ''' on the form. CustomBox style 2 returns 2 to confirm and 1 to decline, as used here.
    ''' </summary>
    Private Sub btnDone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDone.ItemClick

        Try
            ' In evaluation mode saving is impossible, so the unsaved-data prompt appears only in
            ' retail mode.
            If iSaveDataFlag = 0 And gbRetailMode Then

                sMsg = "Pattern information has not been saved.  Exit Pattern Information?"

                iResponse = CustomBox(sMsg, 2)

                If (iResponse = 2) Then

                    gbApply = False
                    gbChange = False
                    gbDelete = False
                    gbSave = False

                    giPieceCounter = 0

                    ' The form is disposed first, and gsFormFlag then tells ShowForm which form to
                    ' open next.
                    Me.Dispose()

                    gsFormFlag = "frmWelcome"

                    ShowForm()

                ElseIf (iResponse = 1) Then

                    Exit Sub

                End If

            Else

                giPieceCounter = 0

                Me.Dispose()

                gsFormFlag = "frmWelcome"

                ShowForm()

            End If


        Catch ex As Exception

            GeneralError(Me.Name & "_" & MethodInfo.GetCurrentMethod.Name, ex)

        End Try

    End Sub


    ''' <summary>
    ''' The option's Tag holds its index as text ("0", "1" or "2") and is stored straight into
    ''' BodySide. Clicks are ignored until NumPieces is above 0.
    ''' </summary>
    Private Sub optBodySide_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
    optBodySide0.Click, optBodySide1.Click, optBodySide2.Click

        Dim bSelectedValue As Boolean = True

        Try
            If udtPatterns.NumPieces > 0 Then

                Dim iIndex As String = CStr(CType(sender, CheckEdit).Tag)

                sBodySide = CType(sender, CheckEdit).Text

                ' In change mode with a tree node selected, the edit goes to iChangeIndex;
                ' otherwise it goes to giPieceCounter, the slot being entered. The body side is
                ' therefore stored at click time, not when Apply or Change runs.
                If (gbChange) Then
                    Select Case bPatternSelected
                        Case False
                            udtPatterns.BodySide(giPieceCounter) = iIndex

                        Case bSelectedValue
                            udtPatterns.BodySide(iChangeIndex) = iIndex

                    End Select
                Else
                    udtPatterns.BodySide(giPieceCounter) = iIndex
                End If
            End If

        Catch ex As Exception

            GeneralError(Me.Name & "_" & MethodInfo.GetCurrentMethod.Name, ex)

        End Try

    End Sub


    Private Sub chkShowDetails_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkShowDetails.CheckedChanged

        Select Case chkShowDetails.Checked

            Case True
                tvPatterns.ExpandAll()

            Case False
                tvPatterns.CollapseAll()

        End Select

    End Sub


    ''' <summary>
    ''' Reads the seven dart combos in a fixed order (center, neck, shoulder, armscye, side, above
    ''' waist, below waist) into slot iDartIndex. NumDarts is their sum; for example, 1,0,2,0,0,1,0
    ''' gives 4. If a combo holds non-numeric text, CInt throws: the Catch reports it, NumDarts is
    ''' not updated and the combos are not reset.
    ''' </summary>
    Private Sub SetDarts(ByVal iDartIndex As Integer)
        'Stores the darts in the structure 

        Try
            udtPatterns.CenterDart(iDartIndex) = CInt(cboDarts(0).Text)
            udtPatterns.NeckDart(iDartIndex) = CInt(cboDarts(1).Text)
            udtPatterns.ShoulderDart(iDartIndex) = CInt(cboDarts(2).Text)
            udtPatterns.ArmscyeDart(iDartIndex) = CInt(cboDarts(3).Text)
            udtPatterns.SideDart(iDartIndex) = CInt(cboDarts(4).Text)
            udtPatterns.AboveWaistDart(iDartIndex) = CInt(cboDarts(5).Text)
            udtPatterns.BelowWaistDart(iDartIndex) = CInt(cboDarts(6).Text)

            udtPatterns.NumDarts(iDartIndex) = udtPatterns.CenterDart(iDartIndex) + udtPatterns.NeckDart(iDartIndex) _
            + udtPatterns.ShoulderDart(iDartIndex) + udtPatterns.ArmscyeDart(iDartIndex) + udtPatterns.SideDart(iDartIndex) _
            + udtPatterns.AboveWaistDart(iDartIndex) + udtPatterns.BelowWaistDart(iDartIndex)

            'reset the darts

            For i As Integer = 0 To 6

                ' The combos are reset to "0" so the next piece starts from zero darts.
                cboDarts(i).Text = "0"

            Next

        Catch ex As Exception

            Dim strProc As String = System.Reflection.MethodInfo.GetCurrentMethod.Name

            GeneralError(Me.Name & "_" & strProc, ex)

        End Try

    End Sub


    Private Sub LoadPieceTypes()
        'Loads the garment pieces

        Try
            ' Maps the garment type name to its numeric code before LoadPieceIDCombo runs. A name
            ' not listed here leaves iGarmentType unchanged.
            Select Case udtStyle.sGarmentType

                Case "Blouse", "Shirt", "Sheath"
                    udtStyle.iGarmentType = 1

                Case "Dress", "Jacket"
                    udtStyle.iGarmentType = 3

                Case "Jumpsuit", "Coverall", "Bodysuit"
                    udtStyle.iGarmentType = 6

                Case "Skirt"
                    udtStyle.iGarmentType = 8

                Case "Pants"
                    udtStyle.iGarmentType = 9

                Case "Leotard"
                    udtStyle.iGarmentType = 11

            End Select

            LoadPieceIDCombo()

            cboPiecetype.Enabled = True

        Catch ex As Exception

            Dim strProc As String = System.Reflection.MethodInfo.GetCurrentMethod.Name

            GeneralError(Me.Name & "_" & strProc, ex)

        End Try

    End Sub


    ''' <summary>
    ''' Validation runs in order, and each failure shows a message and exits. NumPieces, the piece
    ''' name and the piece type are stored as each check passes, so a later failure leaves those
    ''' earlier writes in place.
    ''' </summary>
    Private Sub ApplySettings()
        'Applies the settings for the pattern piece

        Try
            If txtNumPieces.Text = "" Then

                sMsg = "Please enter total number of patterns."

                CustomBox(sMsg, 1)

                Exit Sub

            End If

            udtPatterns.NumPieces = CInt(txtNumPieces.Text)

            If txtPieceName.Text = "" Then

                sMsg = "Please enter a pattern name."

                CustomBox(sMsg, 1)

                txtPieceName.Focus()

                Exit Sub

            End If

            ' The upper-cased name is also what SymbolCreateAutoRefPoint receives and what
            ' ReloadControls compares symbol names against.
            udtPatterns.PieceNames(giPieceCounter) = txtPieceName.Text.ToUpper
            '***needs to be all caps for organizer arrays to find it 

            If (cboPiecetype.SelectedIndex = -1) Then

                sMsg = "Please select a pattern type."

                CustomBox(sMsg, 1)

                Exit Sub

            End If

            udtPatterns.PieceTypes(giPieceCounter) = cboPiecetype.Text

            ' A value of -1 means no side was chosen for this slot; the slot for the next piece is
            ' reset to -1 after each successful Apply.
            If (CInt(udtPatterns.BodySide(giPieceCounter)) = -1) Then

                sMsg = "Please select the body side."

                CustomBox(sMsg, 1)

                Exit Sub

            End If

            ' The piece is tied to whatever geometry is currently selected in CAD1, so something
            ' must be selected first.
            If Not CAD1.IsAnythingSelected() Then

                sMsg = "Please select a pattern."

                CustomBox(sMsg, 1)

                Exit Sub

            End If

            ' SetDarts runs before SetPatternTree so the new branch shows this piece's dart
            ' counts; SetDarts also clears the combos.
            SetDarts(giPieceCounter)

            SetPatternTree(giPieceCounter)
            'set the pattern piece tree

            tvPatterns.SelectedNode = tvPatterns.Nodes(0)
            'select the first pattern

            txtNumPieces.Enabled = False
            'disable the number of pattern pieces so this value cannot 
            'be changed after the first pattern piece has been added

            SetUIDS()
            'set the UIDS for the pattern

            Dim sPattName As String = udtPatterns.PieceNames(giPieceCounter)

            CAD1.SymbolCreateAutoRefPoint(sPattName)
            'make an auto reference point for the symbol

            CAD1.SetDoNotExplodeDef(sPattName, False)

            ' The counter advances only after every step above has succeeded.
            giPieceCounter += 1

            CAD1.DeSelectAll()

            CAD1.ZoomAllTool()

            txtPieceName.Text = ""
            txtPieceName.Focus()

            cboPiecetype.Text = ""
            cboPiecetype.SelectedIndex = -1

            optBodySide(0).Checked = False
            optBodySide(1).Checked = False
            optBodySide(2).Checked = False

            ' The arrays are sized with upper bound NumPieces, so this index is still valid after
            ' the last piece. For example, with NumPieces 3 the indices run 0..3, and after the
            ' third Apply the counter is 3.
            udtPatterns.BodySide(giPieceCounter) = -1

            ' Once every slot is filled, the form switches to edit mode: Apply off, Change and
            ' Save on.
            If giPieceCounter = udtPatterns.NumPieces Then

                txtPieceName.Enabled = False

                gbApply = False
                gbChange = True
                gbDelete = True
                gbSave = True

                btnApply.Enabled = False
                btnChange.Enabled = True
                btnSave.Enabled = True

            End If

        Catch ex As Exception

            Dim strProc As String = System.Reflection.MethodInfo.GetCurrentMethod.Name

            GeneralError(Me.Name & "_" & strProc, ex)

        End Try

    End Sub


    ''' <summary>
    ''' Requires a tree node chosen through NodeMouseClick. Only the piece type and darts are
    ''' written here; the body side was already stored by the option click handler, and the name is
    ''' not written back.
    ''' </summary>
    Private Sub ChangeSettings()
        'Changes the settings for the pattern piece

        Try
            If Not (bPatternSelected) Then

                sMsg = "Please select the pattern to change."

                CustomBox(sMsg, 1)

                Exit Sub

            End If

            sMsg = "Change information for pattern " & udtPatterns.PieceNames(iChangeIndex) & "?"

            iResponse = CustomBox(sMsg, 2)

            If iResponse <> 2 Then

                Exit Sub

            End If

            'set the change flag so that the reloaded control changed event
            'does not fire and change values incorrectly

            iChangeFlag = True

            udtPatterns.PieceTypes(iChangeIndex) = cboPiecetype.Text

            SetDarts(iChangeIndex)

            'rebuild the pattern tree

            tvPatterns.Nodes.Clear()

            'first rebuild the tree

            For i As Integer = 0 To udtPatterns.NumPieces - 1

                SetPatternTree(i)

            Next

            tvPatterns.SelectedNode = tvPatterns.Nodes(0)
            'select the first pattern

            'update the database records

            UpdatePatternRecord()
            UpdateDartTypesRecord()

            txtPieceName.Text = ""

            cboPiecetype.Text = ""

            optBodySide(0).Checked = False
            optBodySide(1).Checked = False
            optBodySide(2).Checked = False

            For i As Integer = 0 To 6

                cboDarts(i).Text = "0"

            Next

            ' Resetting these means the next node click starts a fresh selection and
            ' ReloadControls is allowed to run again.
            iChangeFlag = False
            iChangeIndex = -1
            bPatternSelected = False

            'deselect all patterns

            Dim bResults As Boolean = CAD1.DeSelectAll

            sMsg = "Pattern information has been changed."

            CustomBox(sMsg, 1)

        Catch ex As Exception

            Dim strProc As String = System.Reflection.MethodInfo.GetCurrentMethod.Name

            GeneralError(Me.Name & "_" & strProc, ex)

        End Try

    End Sub


    ''' <summary>
    ''' Save order: validate the count, update the records if one exists, set the pattern sheet
    ''' flag, write the drawing (type 2 first when TagsDone &gt; 0, then always type 1), and finally
    ''' export a PNG.
    ''' </summary>
    Private Sub SavePatternSheet()
        'Save the pattern information

        Dim sFileName As String

        Dim lDimX As Long
        Dim lDimY As Long

        Try
            If (txtNumPieces.Text = "") Then

                sMsg = "Please enter the total number of patterns."

                CustomBox(sMsg, 1)

                txtNumPieces.Enabled = True

                txtNumPieces.Focus()

                Exit Sub

            End If

            udtPatterns.NumPieces = CInt(txtNumPieces.Text)

            ' The records are updated only when CheckForPatternRecord reports an existing record.
            If CheckForPatternRecord() Then

                UpdatePatternRecord()

                UpdateDartTypesRecord()

            End If

            udtStyle.PatternSheet = True
            'after all pieces have been entered

            'update pattern sheet flag

            SavePatternSheetFlag()
            'update all pattern peices flag in database

            iSaveDataFlag = 1

            If (udtPatterns.TagsDone > 0) Then

                udtGlobal.PatternType = 2

                ' sFileName is built after each GetPatternFilePath call, so it uses gsFilePath as
                ' that call leaves it for the PatternType just set.
                GetPatternFilePath()

                sFileName = gsFilePath & udtStyle.StyleNum & gsFileExt

                gActiveCAD.SaveLAS(sFileName)

                ' EraseRulesLayer runs between the two saves, so whatever it removes from the
                ' drawing is present only in the type 2 file.
                EraseRulesLayer()

            End If

            ' PatternType is left at 1 after saving, the same value Load sets.
            udtGlobal.PatternType = 1

            GetPatternFilePath()

            sFileName = gsFilePath & udtStyle.StyleNum & gsFileExt

            gActiveCAD.SaveLAS(sFileName)

            'save the display as a bitmap
            'gets the file path for the report

            GetReportsFilePath("Patterns", udtFilePaths.ReportCurrPath, sImagePath)

            ' For example, sImagePath "R\" and style "S100" give "R\S100_Pattern.png".
            sFileName = sImagePath & udtStyle.StyleNum & "_Pattern.png"

            'export the image as a bitmap

            gActiveCAD.SaveBitmap(sFileName, lDimX, lDimY)

            sMsg = "Pattern sheet for style " & udtStyle.StyleNum & " has been saved."

            TimedDialog(sMsg, 3000)

            iSaveDataFlag = 1

        Catch ex As Exception

            Dim strProc As String = System.Reflection.MethodInfo.GetCurrentMethod.Name

            GeneralError(Me.Name & "_" & strProc, ex)

        End Try

    End Sub


    ''' <summary>
    ''' Names are stored upper case, so the entry is upper-cased before comparing. The loop stops
    ''' before giPieceCounter, which excludes the slot of the piece being entered. An empty name is
    ''' never checked. On a duplicate, focus returns to the box and the back color is not reset.
    ''' </summary>
    Private Sub txtPieceName_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPieceName.Leave

        'tests if the inputed pattern name already exists

        Try
            ' The loop compares against slots 0 to giPieceCounter - 1; for example, with a counter
            ' of 2 it checks slots 0 and 1.
            If giPieceCounter <= udtPatterns.NumPieces Then

                For i As Integer = 0 To giPieceCounter - 1

                    If Not (txtPieceName.Text = "") Then

                        If (udtPatterns.PieceNames(i) = txtPieceName.Text.ToUpper) Then

                            sMsg = "Piece name has already been used.  Please choose another."

                            CustomBox(sMsg, 1)

                            txtPieceName.Focus()

                            Exit Sub

                        End If

                    End If

                Next

            End If

            txtPieceName.BackColor = System.Drawing.Color.White

        Catch Ex As Exception

            Dim strProc As String = System.Reflection.MethodInfo.GetCurrentMethod.Name

            GeneralError(Me.Name & "_" & strProc, Ex)

        End Try

    End Sub


    ''' <summary>
    ''' Appends one root node for piece i, tagged with the index i, and its child rows. The type and
    ''' body side rows are tagged with i, while dart rows are tagged with the upper-cased name,
    ''' which is why NodeMouseClick reads the tag of the root. Image indexes 0 to 9 give each row
    ''' kind its own icon.
    ''' </summary>
    Private Sub SetPatternTree(ByVal i As Integer)

        'adds the pattern information to the tree

        RootNode = tvPatterns.Nodes.Add(udtPatterns.PieceNames(i).ToUpper)
        RootNode.Tag = i

        RootNode.ImageIndex = 0
        RootNode.SelectedImageIndex = 0

        Nodx = RootNode.Nodes.Add("Pattern Type: " & udtPatterns.PieceTypes(i))
        Nodx.ImageIndex = 1
        Nodx.SelectedImageIndex = 1
        Nodx.Tag = i

        ' Maps the stored index to a label; for example, "1" gives "Body Side: Left". Any other
        ' value, such as -1, matches no case and reuses the previous sBodySide.
        Select Case udtPatterns.BodySide(i)

            Case "0"
                sBodySide = "Right"

            Case "1"
                sBodySide = "Left"

            Case "2"
                sBodySide = "Both"

        End Select

        Nodx = RootNode.Nodes.Add("Body Side: " & sBodySide)
        Nodx.ImageIndex = 2
        Nodx.SelectedImageIndex = 2
        Nodx.Tag = i

        ' A dart row is added only when its count is above 0, so a piece without darts shows just
        ' the type and body side rows.
        If udtPatterns.CenterDart(i) > 0 Then

            Nodx = RootNode.Nodes.Add("Center Darts: " & udtPatterns.CenterDart(i))
            Nodx.ImageIndex = 3
            Nodx.SelectedImageIndex = 3
            Nodx.Tag = udtPatterns.PieceNames(i).ToUpper

        End If

        If udtPatterns.NeckDart(i) > 0 Then

            Nodx = RootNode.Nodes.Add("Neck Darts: " & udtPatterns.NeckDart(i))
            Nodx.ImageIndex = 4
            Nodx.SelectedImageIndex = 4
            Nodx.Tag = udtPatterns.PieceNames(i).ToUpper

        End If

        If udtPatterns.ShoulderDart(i) > 0 Then

            Nodx = RootNode.Nodes.Add("Shoulder Darts: " & udtPatterns.ShoulderDart(i))
            Nodx.ImageIndex = 5
            Nodx.SelectedImageIndex = 5
            Nodx.Tag = udtPatterns.PieceNames(i).ToUpper

        End If

        If udtPatterns.ArmscyeDart(i) > 0 Then

            Nodx = RootNode.Nodes.Add("Armscye Darts: " & udtPatterns.ArmscyeDart(i))
            Nodx.ImageIndex = 6
            Nodx.SelectedImageIndex = 6
            Nodx.Tag = udtPatterns.PieceNames(i).ToUpper

        End If

        If udtPatterns.SideDart(i) > 0 Then

            Nodx = RootNode.Nodes.Add("Side Darts: " & udtPatterns.SideDart(i))
            Nodx.ImageIndex = 7
            Nodx.SelectedImageIndex = 7
            Nodx.Tag = udtPatterns.PieceNames(i).ToUpper

        End If

        If udtPatterns.AboveWaistDart(i) > 0 Then

            Nodx = RootNode.Nodes.Add("Above Waist Darts: " & udtPatterns.AboveWaistDart(i))
            Nodx.ImageIndex = 8
            Nodx.SelectedImageIndex = 8
            Nodx.Tag = udtPatterns.PieceNames(i).ToUpper

        End If

        If udtPatterns.BelowWaistDart(i) > 0 Then

            Nodx = RootNode.Nodes.Add("Below Waist Darts: " & udtPatterns.BelowWaistDart(i))
            Nodx.ImageIndex = 9
            Nodx.SelectedImageIndex = 9
            Nodx.Tag = udtPatterns.PieceNames(i).ToUpper

        End If

        ' Expanding and scrolling to the new branch keeps the most recently added piece in view.
        RootNode.ExpandAll()
        RootNode.EnsureVisible()

    End Sub


    Private Sub tvPatterns_NodeMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles tvPatterns.NodeMouseClick
        'If you click on a pattern name then select the pattern

        Try

            ' Nothing is selected unless change or delete is allowed.
            If gbChange Or gbDelete Then

                Dim nodeClicked As TreeNode = e.Node
                ' A click on a child row climbs to its root, whose Tag always holds the piece
                ' index; dart rows hold a name, which CInt could not convert.
                If nodeClicked.Parent IsNot Nothing Then nodeClicked = nodeClicked.Parent

                iChangeIndex = CInt(nodeClicked.Tag)

                ReloadControls()

                ' bPatternSelected is set after ReloadControls, which routes later body side
                ' clicks and Change to iChangeIndex.
                bPatternSelected = True

            End If

        Catch ex As Exception

            GeneralError(Me.Name & "_" & MethodInfo.GetCurrentMethod.Name, ex)

        End Try

    End Sub


    ''' <summary>
    ''' Does nothing while iChangeFlag or iDeleteFlag is set. Otherwise, when gbChange is set, it
    ''' fills the controls from slot iChangeIndex, then selects the first CAD symbol whose name
    ''' equals the upper-cased piece name box.
    ''' </summary>
    Private Sub ReloadControls()
        'Reloads the information control into the form

        Dim bResults As Boolean

        Dim lSymbolEnum As Long = -1

        Try
            If iChangeFlag Or iDeleteFlag Then Exit Sub

            If gbChange Then

                'Load the current values for editing or deletion

                txtPieceName.Text = udtPatterns.PieceNames(iChangeIndex)
                cboPiecetype.Text = udtPatterns.PieceTypes(iChangeIndex)
                cboDarts(0).Text = udtPatterns.CenterDart(iChangeIndex).ToString
                cboDarts(1).Text = udtPatterns.NeckDart(iChangeIndex).ToString
                cboDarts(2).Text = udtPatterns.ShoulderDart(iChangeIndex).ToString
                cboDarts(3).Text = udtPatterns.ArmscyeDart(iChangeIndex).ToString
                cboDarts(4).Text = udtPatterns.SideDart(iChangeIndex).ToString
                cboDarts(5).Text = udtPatterns.AboveWaistDart(iChangeIndex).ToString
                cboDarts(6).Text = udtPatterns.BelowWaistDart(iChangeIndex).ToString

                If udtPatterns.BodySide(iChangeIndex) <> -1 Then

                    ' The stored side (0 to 2) is used directly as the index into the optBodySide
                    ' control array.
                    optBodySide(udtPatterns.BodySide(iChangeIndex)).Checked = True

                End If

            End If

            bResults = gActiveCAD.DeSelectAll()

            ' When gbChange is off, the box keeps its earlier contents, and that text is what gets
            ' matched.
            Dim sSymbolName As String = CStr(txtPieceName.Text.ToUpper)
            'make all symbol name upper case for easier verifying

            'selects the pattern

            bResults = gActiveCAD.First(lSymbolEnum)

            While bResults = True

                Dim sName As String = gActiveCAD.GetSymbolName(lSymbolEnum)

                If sName = sSymbolName Or sName = sSymbolName.ToUpper Then

                    gActiveCAD.SetSelected(lSymbolEnum, True)
                    'selects the symbol

                    Exit While

                End If

                bResults = gActiveCAD.Next(lSymbolEnum)

            End While

            gActiveCAD.ZoomAllTool()

        Catch ex As Exception

            Dim strProc As String = System.Reflection.MethodInfo.GetCurrentMethod.Name

            GeneralError(Me.Name & "_" & strProc, ex)

        End Try

    End Sub


    Private Sub btnBack_ItemClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBack.ItemClick

        ' Declining leaves the form open and unchanged; confirming disposes it and shows
        ' frmPatternSelect inside frmMain.
        sMsg = "This commmand cannot be undone. Any unsaved data will be lost.  Return to the previous screen?"
        iResponse = CustomBox(sMsg, 2)

        If (iResponse = 2) Then

            Me.Dispose()

            frmPatternSelect.MdiParent = frmMain

            frmPatternSelect.Show()

            Exit Sub

        End If

    End Sub

    Private Sub btnConstPts_ItemClick(sender As Object, e As EventArgs) Handles btnConstPts.ItemClick

        ' Handle points follow the construction point state; for example, if construction points
        ' are on, both are turned off. The redraw then shows the change.
        bConstPoints = gActiveCAD.GetConstructionPoint()

        If bConstPoints = False Then

            gActiveCAD.SetConstructionPoint(True)
            gActiveCAD.SetHandlePoint(True)

        Else

            gActiveCAD.SetConstructionPoint(False)
            gActiveCAD.SetHandlePoint(False)

        End If

        gActiveCAD.RedrawTool()

    End Sub

    Private Sub btnSetQty_Click(sender As Object, e As EventArgs) Handles btnSetQty.Click

        Try

            ' A value of 0 or an empty box is rejected with a message, and non-numeric text makes
            ' CInt throw into the Catch.
            If (udtStyle.PatternSheet = False) Then
                'The first time the pattern sheet is opened ths value can only be entered once

                If txtNumPieces.Text = "" Then

                    sMsg = "Please enter the number of patterns."

                    CustomBox(sMsg, 1)

                    Exit Sub

                End If

                If CInt(txtNumPieces.Text) = 0 Then

                    sMsg = "Please enter the number of patterns."

                    CustomBox(sMsg, 1)

                Else

                    txtPieceName.Enabled = True
                    cboPiecetype.Enabled = True

                    optBodySide0.Enabled = True
                    optBodySide1.Enabled = True
                    optBodySide2.Enabled = True

                    udtPatterns.NumPieces = CInt(txtNumPieces.Text)
                    'get the number of total pattern pieces

                    ''redim all arrays

                    ReDim udtPatterns.PieceNames(udtPatterns.NumPieces)
                    ReDim udtPatterns.PieceTypes(udtPatterns.NumPieces)
                    ReDim udtPatterns.BodySide(udtPatterns.NumPieces)
                    ReDim udtPatterns.NumDarts(udtPatterns.NumPieces)
                    ReDim udtPatterns.CenterDart(udtPatterns.NumPieces)
                    ReDim udtPatterns.NeckDart(udtPatterns.NumPieces)
                    ReDim udtPatterns.ShoulderDart(udtPatterns.NumPieces)
                    ReDim udtPatterns.ArmscyeDart(udtPatterns.NumPieces)
                    ReDim udtPatterns.SideDart(udtPatterns.NumPieces)
                    ReDim udtPatterns.AboveWaistDart(udtPatterns.NumPieces)
                    ReDim udtPatterns.BelowWaistDart(udtPatterns.NumPieces)

                    If CheckForSymbols() Then

                        txtPieceName.Enabled = True

                    End If

                    ' The warning appears when CheckForGroupedPatterns returns a value no greater
                    ' than NumPieces; the arrays stay sized either way.
                    If CheckForGroupedPatterns() <= udtPatterns.NumPieces Then
                        'If patterns have been grouped prior to opening the pattern sheet disaply an error message

                        sMsg = "Patterns may have been grouped prior to creating the pattern sheet." _
                            & "  Patterns must not be grouped prior to creating the pattern sheet."

                        CustomBox(sMsg, 1)

                    End If

                End If

            Else
                'after the pattern sheet is opened, if you change the value and add parts the value can only be increased

                giNumPiecesAdded = CInt(txtNumPieces.Text) - udtPatterns.NumPieces

                LoadDartTypesRecord()

            End If

            ' The box's back color is reset to white after a successful entry and after the
            ' zero-count message, but not after an empty-box exit or an error.
            txtNumPieces.BackColor = Color.White

        Catch ex As Exception

            Dim strProc As String = System.Reflection.MethodInfo.GetCurrentMethod.Name

            GeneralError(Me.Name & "_" & strProc, ex)

        End Try

    End Sub


End Class
