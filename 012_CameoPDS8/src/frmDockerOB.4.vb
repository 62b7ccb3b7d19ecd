' Lets the user edit the color, width and line style stored on objCameo for each element type, and
' sets up symbol placement from the same panel. Choosing a type in cboType copies that type's
' stored values into TempColor, TempWidth and TempStyle and shows them in the editors. The editor
' handlers update those Temp fields, and Apply writes them back to the matching objCameo fields
' and saves with UpdatePDSSettings. Reset restores factory settings and pushes Obj's values to the
' editors, the CAD control and the sb status-bar editors. Choosing a symbol in cboYP enables its
' inputs, and cmdYPApply checks them, loads the .sym file and starts user tool 2182.
Imports DevExpress.XtraEditors
Imports System.IO
Imports System.Windows.Forms
Imports DevExpress.XtraBars
Imports DevExpress.Utils

Partial Public Class frmDockerOB
    Inherits XtraForm

#Region "Properties"

    ''' <summary>
    ''' Loads the stored settings for the chosen element type into the Temp fields, then shows them
    ''' in the color, style and width editors. It does nothing while bIsLoading is True, so
    ''' programmatic filling of cboType leaves the Temp fields alone.
    ''' </summary>
    Private Sub cboType_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cboType.SelectedIndexChanged

        Dim i As Integer = 0

        If bIsLoading = True Then Exit Sub

        sType = cboType.Text

        Select sType
            ' Only Sew Lines (14) and Cut Lines (1) assign TempType, so every other type keeps the
            ' TempType of the last type that set it.
            Case "Sew Lines"
                TempType = 14
                TempColor = objCameo.SEColor
                TempWidth = objCameo.SEWidth
                TempStyle = objCameo.SEStyle
            Case "Cut Lines"
                TempType = 1
                TempColor = objCameo.CEColor
                TempWidth = objCameo.CEWidth
                TempStyle = objCameo.CEStyle
            Case "Internal Lines"
                TempColor = objCameo.IEColor
                TempWidth = objCameo.IEWidth
                TempStyle = objCameo.IEStyle
            Case "Cut Outs"
                TempColor = objCameo.COColor
                TempWidth = objCameo.COWidth
                TempStyle = objCameo.COStyle
            Case "Dart Legs"
                TempColor = objCameo.DEColor
                TempWidth = objCameo.DEWidth
                TempStyle = objCameo.DEStyle
            Case "Grainlines"
                TempColor = objCameo.GEColor
                TempWidth = objCameo.GEWidth
                TempStyle = objCameo.GEStyle
            Case "Foldlines", "Mirror Lines"
                TempColor = objCameo.FLColor
                TempWidth = objCameo.FLWidth
                TempStyle = objCameo.FLStyle

            Case "Grade Ref Lines"
                TempColor = objCameo.GRColor
                TempWidth = objCameo.GRWidth
                TempStyle = objCameo.GRStyle
            ' Notches, Drill Holes and Symbols store no style, so TempStyle keeps its previous
            ' value for these three.
            Case "Notches"
                TempColor = objCameo.NEColor
                TempWidth = objCameo.NEWidth
            Case "Drill Holes"
                TempColor = objCameo.DHColor
                TempWidth = objCameo.DHWidth
            Case "Symbols"
                TempColor = objCameo.SYColor
                TempWidth = objCameo.SYWidth
            Case "Stripe Lines"
                TempColor = objCameo.STColor
                TempWidth = objCameo.STWidth
                TempStyle = objCameo.STStyle
            Case "Plaid Lines"
                TempColor = objCameo.PLColor
                TempWidth = objCameo.PLWidth
                TempStyle = objCameo.PLStyle
            ' An unrecognised type falls back to the Sew Lines settings for display.
            Case Else
                TempColor = objCameo.SEColor
                TempWidth = objCameo.SEWidth
                TempStyle = objCameo.SEStyle
        End Select

        ' Change To Array Index
        Select Case TempStyle
            Case 0
                i = 0
            Case 18
                i = 1
            Case 38
                i = 2
            Case 41
                i = 3
            Case 44
                i = 4
            Case 47
                i = 5
            Case 37
                i = 6
            Case 26
                i = 7
        End Select

        ' A color whose ARGB is all zero, fully transparent black, is shown as Color.Black.
        If TempColor = Color.FromArgb(0, 0, 0, 0) Then TempColor = Color.Black

        cboColorEdit.Color = TempColor
        ' Setting these editors can raise their own change handlers, which then rewrite TempStyle
        ' and TempWidth from the control state, because bIsLoading is not set here.
        cboStyle.SelectedIndex = i

        ' A width outside 0 to 4 leaves the width buttons as they were.
        Select Case TempWidth
            Case 0
                btnWidth0.Checked = True
            Case 1
                btnWidth1.Checked = True
            Case 2
                btnWidth2.Checked = True
            Case 3
                btnWidth3.Checked = True
            Case 4
                btnWidth4.Checked = True
        End Select

    End Sub

    ''' <summary>
    ''' Takes the picked color into TempColor but rejects white, replacing it with black in both
    ''' TempColor and the editor. This handler has no bIsLoading check, so it also runs when code
    ''' sets the color.
    ''' </summary>
    Private Sub cboColorEdit_EditValueChanged(sender As System.Object, e As System.EventArgs) Handles cboColorEdit.EditValueChanged

        TempColor = cboColorEdit.EditValue

        ' Color equality also compares the named-color identity, so Color.FromArgb(255, 255, 255,
        ' 255) does not equal Color.White. The RGB test catches that case too, whatever the alpha.
        If TempColor = Color.White Or (TempColor.R = 255 And TempColor.G = 255 And TempColor.B = 255) Then
            iResponse = CustomBox("Please choose a color other than white.", 1)
            TempColor = Color.Black
            cboColorEdit.EditValue = Color.Black
        End If

    End Sub

    ''' <summary>
    ''' One handler serves all five width buttons, and each button's Tag holds the width value it
    ''' stands for, for example btnWidth3 carries 3.
    ''' </summary>
    Private Sub btnWidth(sender As System.Object, e As System.EventArgs) _
    Handles btnWidth0.CheckedChanged, btnWidth1.CheckedChanged, btnWidth2.CheckedChanged, btnWidth3.CheckedChanged, _
            btnWidth4.CheckedChanged

        If bIsLoading = True Then Exit Sub

        Dim button As CheckButton = DirectCast(sender, CheckButton)

        If button IsNot Nothing Then
            TempWidth = button.Tag
        End If

    End Sub

    ''' <summary>
    ''' Converts the selected list position back into a stored style code through LineStyleArray,
    ''' the reverse of the mapping in cboType_SelectedIndexChanged.
    ''' </summary>
    Private Sub cboStyle_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cboStyle.SelectedIndexChanged

        Dim i As Integer

        If bIsLoading = True Then Exit Sub

        i = cboStyle.SelectedIndex

        ' Change to actual Style value
        TempStyle = LineStyleArray(i)

    End Sub

    ''' <summary>
    ''' Commits the Temp fields to the objCameo fields of the type named by sType. sType is set only
    ''' in the cboType handler.
    ''' </summary>
    Private Sub btnOPApply_Click(sender As System.Object, e As System.EventArgs) Handles btnOPApply.Click

        Select Case sType
            Case "Sew Lines"
                objCameo.SEColor = TempColor
                objCameo.SEWidth = TempWidth
                objCameo.SEStyle = TempStyle
            Case "Cut Lines"
                objCameo.CEColor = TempColor
                objCameo.CEWidth = TempWidth
                objCameo.CEStyle = TempStyle
            Case "Internal Lines"
                objCameo.IEColor = TempColor
                objCameo.IEWidth = TempWidth
                objCameo.IEStyle = TempStyle
            Case "Cut Outs"
                objCameo.COColor = TempColor
                objCameo.COWidth = TempWidth
                objCameo.COStyle = TempStyle
            Case "Dart Legs"
                objCameo.DEColor = TempColor
                objCameo.DEWidth = TempWidth
                objCameo.DEStyle = TempStyle
            Case "Grainlines"
                objCameo.GEColor = TempColor
                objCameo.GEWidth = TempWidth
                objCameo.GEStyle = TempStyle
            Case "Grade Ref Lines"
                objCameo.GRColor = TempColor
                objCameo.GRWidth = TempWidth
                objCameo.GRStyle = TempStyle
            ' As when loading, Notches, Drill Holes and Symbols save color and width only.
            Case "Notches"
                objCameo.NEColor = TempColor
                objCameo.NEWidth = TempWidth
            Case "Drill Holes"
                objCameo.DHColor = TempColor
                objCameo.DHWidth = TempWidth
            Case "Symbols"
                objCameo.SYColor = TempColor
                objCameo.SYWidth = TempWidth
            Case "Foldlines", "Mirror Lines"
                objCameo.FLColor = TempColor
                objCameo.FLWidth = TempWidth
                objCameo.FLStyle = TempStyle
            Case "Stripe Lines"
                objCameo.STColor = TempColor
                objCameo.STWidth = TempWidth
                objCameo.STStyle = TempStyle
            Case "Plaid Lines"
                objCameo.PLColor = TempColor
                objCameo.PLWidth = TempWidth
                objCameo.PLStyle = TempStyle
            ' For an unmatched type nothing is written to objCameo, but settings are still saved
            ' and the confirmation is still shown.
            Case Else

        End Select

        ' When the defaults box is checked, PropertiesEvent also receives TempType, which is set
        ' only for Sew Lines and Cut Lines.
        If chkOPDefaults.Checked = True Then
            PropertiesEvent(sType, TempType, TempColor, TempWidth, TempStyle)
        End If

        ' Update settings in DB
        UpdatePDSSettings()

        sMsg = "Settings have been saved for " + sType + "."
        CustomBox(sMsg, 1)

    End Sub

    ''' <summary>
    ''' Restores factory settings after confirmation and spreads Obj's values to the panel editors,
    ''' the active CAD control and the status-bar editors.
    ''' </summary>
    Private Sub btnOPReset_Click(sender As System.Object, e As System.EventArgs) Handles btnOPReset.Click

        sMsg = "This command cannot be undone.  Reset to factory settings?"
        iResponse = CustomBox(sMsg, 2)

        Try
            ' CustomBox with mode 2 asks a question, and only a reply of 2 goes ahead with the
            ' reset.
            If iResponse = 2 Then
                FactorySettings()

                ' These assignments come after FactorySettings, so they show Obj's restored
                ' values.
                cboColorEdit.Color = Obj.Color
                cboStyle.SelectedIndex = GetLineStyle()
                ' Changing the type selection can start the cboType handler, which reloads the
                ' Temp fields from objCameo for the new type.
                cboType.SelectedIndex = Obj.Type

                ' A width outside 0 to 4 leaves the width buttons unchanged.
                Select Case Obj.Width
                    Case 0
                        btnWidth0.Checked = True
                    Case 1
                        btnWidth1.Checked = True
                    Case 2
                        btnWidth2.Checked = True
                    Case 3
                        btnWidth3.Checked = True
                    Case 4
                        btnWidth4.Checked = True
                End Select

                ' Color
                gActiveCAD.SetLayer(-1, Obj.Layer)
                ' The first argument to each gActiveCAD call is -1.
                gActiveCAD.SetColor(-1, Obj.Color)
                ' Width
                gActiveCAD.SetLineWidth(-1, Obj.Width + 1)
                ' Style
                gActiveCAD.SetLineType(-1, Obj.Style)

                ' Update Elements
                sbcboType.EditValue = sType

                ' Update Elements
                sbColorEdit.EditValue = Obj.Color

                ' Update Elements
                sbcboWidth.EditValue = Obj.Width

                ' Update Elements
                sbcboStyle.EditValue = ricboStyle.Items(GetLineStyle())

            End If
        Catch ex As System.Exception
            ' Errors are logged with the method's name and no dialog, so a failed reset leaves the
            ' editors as far as they got.
            Dim currentMethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name

            GeneralErrorNoDialog(currentMethodName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Sets which inputs apply to the chosen symbol. The shared controls are enabled first, and
    ''' then each case turns inputs off or on and focuses the size box the symbol uses.
    ''' </summary>
    Private Sub cboYP_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cboYP.SelectedIndexChanged

        If bIsLoading = True Then Exit Sub

        txtYP0.Enabled = True
        txtYP1.Enabled = True
        cmdYPApply.Enabled = True
        cmdYPAlign.Enabled = True
        cmdYPFlip0.Enabled = True
        cmdYPFlip1.Enabled = True
        cmdYPRotate.Enabled = True
        cmdYPScale.Enabled = True
        cmdYPTilt0.Enabled = True
        cmdYPTilt1.Enabled = True
        txtYPCopies.Enabled = True
        txtYPOffset.Enabled = True
        cboPSColorEdit.Enabled = True

        ' Sized shapes use txtYPLength and round ones use txtYPDiam. For example, "Circle" enables
        ' the diameter, disables the length and focuses txtYPDiam.
        Select Case cboYP.Text
            Case "Vertical Buttonhole"
                txtYPLength.Enabled = True
                txtYPDiam.Enabled = False
                txtYPCopies.Enabled = True
                txtYPOffset.Enabled = True
                optYPDirection0.Enabled = True
                optYPDirection1.Enabled = True
                txtYPLength.Select()
            Case "Horizontal Buttonhole"
                txtYPLength.Enabled = True
                txtYPDiam.Enabled = False
                txtYPCopies.Enabled = True
                txtYPOffset.Enabled = True
                optYPDirection0.Enabled = True
                optYPDirection1.Enabled = True
                txtYPLength.Select()
            Case "Circles", "Circle", "Filled Circle"
                txtYPLength.Enabled = False
                txtYPDiam.Enabled = True
                txtYPCopies.Enabled = True
                txtYPOffset.Enabled = True
                optYPDirection0.Enabled = True
                optYPDirection1.Enabled = True
                txtYPDiam.Select()
            Case "Square", "Filled Square", "Diamond", "Filled Diamond", "Triangle", "Filled Triangle", "Star", "X Mark", "Cross"
                txtYPLength.Enabled = True
                txtYPDiam.Enabled = False
                txtYPCopies.Enabled = True
                txtYPOffset.Enabled = True
                optYPDirection0.Enabled = True
                optYPDirection1.Enabled = True
                txtYPLength.Select()
            ' The test square is the only choice that also disables the color editor, along with
            ' copies, offset and direction.
            Case "Print Test Square"
                txtYPLength.Enabled = True
                txtYPDiam.Enabled = False
                txtYPCopies.Enabled = False
                txtYPOffset.Enabled = False
                cboPSColorEdit.Enabled = False
                optYPDirection0.Enabled = False
                optYPDirection1.Enabled = False
                txtYPLength.Select()
            ' Drill holes take a diameter but no direction, so the direction check in cmdYPApply
            ' does not apply to them.
            Case "Drill Holes", "Drill Hole"
                txtYPLength.Enabled = False
                txtYPDiam.Enabled = True
                txtYPCopies.Enabled = True
                txtYPOffset.Enabled = True
                optYPDirection0.Enabled = False
                optYPDirection1.Enabled = False
                txtYPDiam.Select()
            Case "Place on Fold"
                txtYPLength.Enabled = True
                txtYPDiam.Enabled = False
                txtYPCopies.Enabled = False
                txtYPOffset.Enabled = False
                optYPDirection0.Enabled = True
                optYPDirection1.Enabled = True
                txtYPLength.Select()
            Case "Grainlines", "One-way Grain", "Two-way Grain"
                txtYPLength.Enabled = True
                txtYPDiam.Enabled = False
                txtYPCopies.Enabled = False
                txtYPOffset.Enabled = False
                optYPDirection0.Enabled = True
                optYPDirection1.Enabled = True
                txtYPLength.Select()
            ' Any other symbol has no size input, only copies and offset.
            Case Else
                txtYPLength.Enabled = False
                txtYPDiam.Enabled = False
                txtYPCopies.Enabled = True
                txtYPOffset.Enabled = True
                optYPDirection0.Enabled = False
                optYPDirection1.Enabled = False
        End Select

    End Sub

    ''' <summary>
    ''' Both direction options share this handler, and each one's Tag holds the value stored in
    ''' iSymPlaceDirection. The value -1 means no direction was chosen, as tested in cmdYPApply.
    ''' </summary>
    Private Sub optYPDirectionButtons(sender As System.Object, e As System.EventArgs) _
    Handles optYPDirection0.Click, optYPDirection1.Click

        If bIsLoading = True Then Exit Sub

        Dim b As CheckEdit = DirectCast(sender, CheckEdit)
        Dim iTag As Integer = b.Tag

        iSymPlaceDirection = iTag


    End Sub

    ''' <summary>
    ''' Checks the placement inputs, loads the symbol's definitions into the CAD control, then
    ''' starts the placement tool that takes the user's clicks.
    ''' </summary>
    Private Sub cmdYPApply_Click(sender As System.Object, e As System.EventArgs) Handles cmdYPApply.Click

        Dim sSymName As String
        Dim sSymPath As String

        Try

            ' CInt throws on empty or non-numeric copies text; the Catch below logs it and no tool
            ' is started.
            If CInt(txtYPCopies.Text) > 1 Then
                If txtYPOffset.Text = String.Empty Then
                    sMsg = My.Resources.str902
                    CustomBox(sMsg, 1)
                    txtYPOffset.Select()
                    Exit Sub
                End If
            End If

            ' If user selected Buttonhole, check
            If optYPDirection0.Enabled = True And optYPDirection1.Enabled = True _
            And iSymPlaceDirection = -1 Then
                ' If user did not choose direction - warn
                sMsg = "Please select vertical or horizontal direction for the symbol placement."
                CustomBox(sMsg, 1)
                Exit Sub
            End If

            sSymName = cboYP.Text
            ' The path comes from the symbol's display name, for example "Star" gives
            ' gsSystemPath\Patterns\Symbols\Star.sym.
            sSymPath = gsSystemPath + "\Patterns\Symbols\" + sSymName + ".sym"

            ' A missing .sym file is skipped silently, and the tool still starts.
            If File.Exists(sSymPath) = True Then
                gActiveCAD.LoadDXFDefs(sSymPath)
            End If

            ' Tool Id of 2182 is for YP And Dart Position
            Dim currentTool As Long = 2182
            ' Setting the current tool id and zeroing the click count before UserTool(1) makes the
            ' tool count clicks from the first one.
            glCurrUserTool = currentTool
            glClickCount = 0

            gActiveCAD.UserTool(1)
            ' The tool id is read back from the CAD control after the tool starts.
            glToolID = gActiveCAD.GetCurrentToolId()

            ' The command label shows the prompt for the started tool.
            lblCmd.Text = My.Resources.str1700

        Catch ex As System.Exception
            Dim currentMethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name

            GeneralErrorNoDialog(currentMethodName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Passes the flip straight to FlipHorizontal; cmdYPFlip1 does the same with FlipVertical.
    ''' </summary>
    Private Sub cmdYPFlip0_Click(sender As System.Object, e As System.EventArgs) Handles cmdYPFlip0.Click

        FlipHorizontal()

    End Sub

    Private Sub cmdYPFlip1_Click(sender As System.Object, e As System.EventArgs) Handles cmdYPFlip1.Click

        FlipVertical()

    End Sub

    ''' <summary>
    ''' Passes the rotation to RotateSymbols with no checks of its own.
    ''' </summary>
    Private Sub cmdYPRotate_Click(sender As System.Object, e As System.EventArgs) Handles cmdYPRotate.Click

        RotateSymbols()

    End Sub

    Private Sub cmdYPTilt0_Click(sender As System.Object, e As System.EventArgs) Handles cmdYPTilt0.Click

        ' Tilt buttons share TiltSymbols, and this button passes 0 as its argument.
        TiltSymbols(0)

    End Sub

#End Region

End Class
